' Manages the item lines of a sales delivery note (remito) and its saving, fiscal printing and
' invoice imputation. Add, modify and remove validate the destination and existing links, then
' edit dtITEMS through the item dialog, with the shared RENGLON counter giving each new line its
' number. cmdGrabar_Click validates the data, asks for the supplying warehouse on a new record,
' and settles LETRA, FECHA, PARAMETRO_PUNTO_VENTA and NUMERO2 either automatically or through the
' number dialog. It then checks that number against the point-of-sale counter before calling
' GRABAR_REMITO. Imprimir_remito_controlador_fiscal sends the remito to the fiscal printer and
' fills the same number and date fields from the printer's replies.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports ZenlaNix
Imports Fenix_Mensajes_Pantalla

Partial Public Class frmMovimientos_ventas_remitos_grabar
    Inherits System.Windows.Forms.Form




    ''' <summary>
    ''' Re-validates the destination before offering an item, because the client fields stay
    ''' editable while lines are being added. It then lets the user pick an item and opens the item
    ''' dialog. If that dialog is confirmed, it appends a new ITEMSRow with the next RENGLON number.
    ''' </summary>
    Private Sub AgregarToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles AgregarToolStripButton.Click
        Dim numero_cliente As Integer


        'VALIDO EL CLIENTE POR SI ACASO LO HUBIERAN MODIFICADO MIENTRAS
        If CType(txtTipo_destinatario.SelectedValue, TiposDestinatarioRemitosVentaENUM) = TiposDestinatarioRemitosVentaENUM.CLIENTE Then
            ' Only a registered client is checked: its number must parse as Integer and exist in
            ' the client table. An eventual client skips the check.
            If opCliente_registrado.Checked Then
                If Not Integer.TryParse(txtNumero_cliente.Text, numero_cliente) Then
                    MessageBox.Show("Número de cliente inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
                If Not oTABLA_CLIENTES.EXISTE(numero_cliente) Then
                    MessageBox.Show("Número de cliente inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            Else
                numero_cliente = 0
            End If
        End If

        ' If the search returns no code, the handler ends without opening the item dialog or
        ' touching RENGLON.
        Dim codigo_de_barra As String = oBuscar_items_venta_sin_precio.Facil(True, True, True, True, True, True, True, True, True, Nothing)
        If codigo_de_barra = "" Then Exit Sub

        'BUSCO SI ES UN ITEM DE STOCK 
        Dim frm As frmMovimientos_ventas_remitos_grabar_items
        Dim NewRowItem As DataSetMovimientos_ventas_remitos_R_items.ITEMSRow

        ' The two branches differ only in how the row is filled. Items not handled by lot get an
        ' empty NUMERO_LOTE and take the unit type parsed from the dialog's text box. Lot-handled
        ' items take the lot typed in the dialog and read the unit type from the item table.
        If Not oTABLA_ITEMS_VENTA.SELECT_STOCK_POR_LOTE(codigo_de_barra) Then
            ' This is the VB default form instance; disposing it below means the next access
            ' builds a fresh dialog, so no values carry over between adds.
            frm = frmMovimientos_ventas_remitos_grabar_items
            frm.txtCodigo.Text = codigo_de_barra

            frm.PARAMETRO_NUMERO_ALMACEN_PROVEEDOR = PARAMETRO_NUMERO_ALMACEN
            frm.ShowDialog()
            If Not frm.CANCELADO Then

                ' The counter advances only after the dialog is confirmed, so a cancelled dialog
                ' does not use up a line number. For example, with RENGLON at 3, the new row gets
                ' 4, which keeps FindByRENGLON lookups unique.
                RENGLON += CType(1, Short)

                NewRowItem = dtITEMS.NewITEMSRow
                NewRowItem.RENGLON = RENGLON
                NewRowItem.CODIGO = frm.txtCodigo.Text
                NewRowItem.DESCRIPCION = frm.txtDescripcion.Text
                ' Short.Parse throws if the dialog leaves a non-numeric unit type in the text box.
                NewRowItem.TIPO_UNIDAD_MEDIDA = Short.Parse(frm.txtTipo_unidad_medida.Text)
                NewRowItem.UNIDAD_MEDIDA = frm.txtUnidad_medida.Text
                NewRowItem.NUMERO_LOTE = ""
                NewRowItem.CANTIDAD = frm.CANTIDAD
                ' New lines start with nothing invoiced or rejected; Quitar relies on
                ' CANTIDAD_FACTURADOS staying 0 to allow removal.
                NewRowItem.CANTIDAD_FACTURADOS = 0
                NewRowItem.CANTIDAD_RECHAZADOS = 0
                NewRowItem.TIPO_ITEM_STOCK = frm.TIPO_ITEM_STOCK
                dtITEMS.AddITEMSRow(NewRowItem)

            End If
            frm.Dispose()
            frm = Nothing
        Else
            frm = frmMovimientos_ventas_remitos_grabar_items
            frm.txtCodigo.Text = codigo_de_barra

            frm.PARAMETRO_NUMERO_ALMACEN_PROVEEDOR = PARAMETRO_NUMERO_ALMACEN
            frm.ShowDialog()
            If Not frm.CANCELADO Then

                RENGLON += CType(1, Short)

                NewRowItem = dtITEMS.NewITEMSRow
                NewRowItem.RENGLON = RENGLON
                NewRowItem.CODIGO = frm.txtCodigo.Text
                NewRowItem.DESCRIPCION = frm.txtDescripcion.Text
                NewRowItem.TIPO_UNIDAD_MEDIDA = Fenix_Datos_GT.oTABLA_ITEMS_VENTA.SELECT_TIPO_UNIDAD_MEDIDA(frm.txtCodigo.Text)
                NewRowItem.UNIDAD_MEDIDA = frm.txtUnidad_medida.Text
                NewRowItem.NUMERO_LOTE = frm.txtNumero_lote.Text
                NewRowItem.CANTIDAD = frm.CANTIDAD
                NewRowItem.CANTIDAD_FACTURADOS = 0
                NewRowItem.CANTIDAD_RECHAZADOS = 0
                NewRowItem.TIPO_ITEM_STOCK = frm.TIPO_ITEM_STOCK
                dtITEMS.AddITEMSRow(NewRowItem)

            End If
            frm.Dispose()
            frm = Nothing
        End If

    End Sub


    ''' <summary>
    ''' Edits the selected line through the same item dialog, prefilled with the row's values. It
    ''' refuses when invoice links already exist for this local, record and line number.
    ''' </summary>
    Private Sub ModificarToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles ModificarToolStripButton.Click
        If dg.CurrentRow Is Nothing Then
            MessageBox.Show("Seleccione un renglón.", "ATENCINO", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        Else
            Dim numero_renglon As Short = CType(dg.CurrentRow.Cells(Me.dgcRenglon.Name).Value, Short)
            ' The check is done against stored invoice-to-remito records, so it applies only to
            ' lines already saved under PARAMETRO_REGISTRO.
            If oVENTAS_FACTURAS_REMITOS.EXISTE(PARAMETRO_NUMERO_LOCAL, PARAMETRO_REGISTRO, numero_renglon) Then
                Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("No puede modificar el renglón porque hay registros de factura de remitos relacionados.", "MOVIMIENTOS > REMITOS > Quitar", "", Nothing)
                Exit Sub
            End If
            Dim numero_cliente As Integer
            'VALIDO EL CLIENTE POR SI ACASO LO HUBIERAN MODIFICADO MIENTRAS
            Select Case CType(txtTipo_destinatario.SelectedValue, TiposDestinatarioRemitosVentaENUM)
                Case TiposDestinatarioRemitosVentaENUM.CLIENTE
                    If opCliente_registrado.Checked Then
                        If Not Integer.TryParse(txtNumero_cliente.Text, numero_cliente) Then
                            MessageBox.Show("Número de cliente inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End If
                        If Not oTABLA_CLIENTES.EXISTE(numero_cliente) Then
                            MessageBox.Show("Número de cliente inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End If
                    Else
                        numero_cliente = Integer.MinValue
                    End If
                ' For a warehouse destination, txtNumero_client holds the warehouse number, which
                ' is narrowed to Short. A value that parses as Integer but exceeds Short's range
                ' makes CType throw OverflowException.
                Case TiposDestinatarioRemitosVentaENUM.ALMACEN
                    If Not Integer.TryParse(txtNumero_cliente.Text, numero_cliente) Then
                        MessageBox.Show("Número de almacén inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
                    If Not oTABLA_ALMACENES.EXISTE(CType(numero_cliente, Short)) Then
                        MessageBox.Show("Número de almacén inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
            End Select

            ' Reads the renglon from the grid cell a second time to find the backing ITEMSRow.
            Dim row As DataSetMovimientos_ventas_remitos_R_items.ITEMSRow = dtITEMS.FindByRENGLON(CType(dg.CurrentRow.Cells(Me.dgcRenglon.Name).Value, Short))
            Dim frm As frmMovimientos_ventas_remitos_grabar_items = frmMovimientos_ventas_remitos_grabar_items
            frm.txtCodigo.Text = row.CODIGO
            frm.txtDescripcion.Text = row.DESCRIPCION
            ' The quantity is shown using FORMATO_CANTIDAD. The invoiced and rejected amounts are
            ' passed as parameters so the dialog receives them alongside the quantity.
            frm.txtCantidad.Text = Format(row.CANTIDAD, FORMATO_CANTIDAD)
            frm.txtTipo_unidad_medida.Text = row.TIPO_UNIDAD_MEDIDA.ToString
            frm.txtUnidad_medida.Text = row.UNIDAD_MEDIDA
            frm.PARAMETRO_CANTIDAD_FACTURADO = row.CANTIDAD_FACTURADOS
            frm.PARAMETRO_CANTIDAD_RECHAZADO = row.CANTIDAD_RECHAZADOS
            frm.PARAMETRO_NUMERO_ALMACEN_PROVEEDOR = Me.PARAMETRO_NUMERO_ALMACEN
            frm.ShowDialog()
            If Not frm.CANCELADO Then
                ' Only code, description, unit fields, quantity and stock type are written back.
                ' RENGLON, NUMERO_LOTE and the invoiced and rejected quantities keep their
                ' previous values.
                row.CODIGO = frm.txtCodigo.Text
                row.DESCRIPCION = frm.txtDescripcion.Text
                row.TIPO_UNIDAD_MEDIDA = Short.Parse(frm.txtTipo_unidad_medida.Text)
                row.UNIDAD_MEDIDA = frm.txtUnidad_medida.Text
                row.CANTIDAD = frm.CANTIDAD
                row.TIPO_ITEM_STOCK = frm.TIPO_ITEM_STOCK
            End If
            frm.Dispose()
            frm = Nothing
        End If
    End Sub

    ''' <summary>
    ''' With no current row it exits silently, unlike Modificar, which shows a message.
    ''' </summary>
    Private Sub QuitarToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles QuitarToolStripButton.Click
        If dg.CurrentRow Is Nothing Then Exit Sub

        Dim numero_renglon As Short = CType(dg.CurrentRow.Cells(Me.dgcRenglon.Name).Value, Short)
        ' Removal is blocked first by any nonzero invoiced quantity held in memory, and then by
        ' invoice-to-remito records already stored in the database.
        If dtITEMS.FindByRENGLON(numero_renglon).CANTIDAD_FACTURADOS <> 0 Then
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("No puede quitar el renglón porque existen cantidades facturadas.", "MOVIMIENTOS > REMITOS > Quitar", "", Nothing)
            Exit Sub
        End If

        If oVENTAS_FACTURAS_REMITOS.EXISTE(PARAMETRO_NUMERO_LOCAL, PARAMETRO_REGISTRO, numero_renglon) Then
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("No puede quitar el renglón porque hay registros de factura de remitos relacionados.", "MOVIMIENTOS > REMITOS > Quitar", "", Nothing)
            Exit Sub
        End If

        ' RENGLON is not decremented here, so later additions keep numbering after the highest
        ' number already issued.
        dg.Rows.Remove(dg.CurrentRow)
    End Sub

    ''' <summary>
    ''' The context-menu entries forward to the toolbar handlers, so both paths run the same
    ''' validations.
    ''' </summary>
    Private Sub AgregarToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AgregarToolStripMenuItem.Click
        AgregarToolStripButton_Click(sender, e)
    End Sub

    Private Sub ModificarImporteToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ModificarImporteToolStripMenuItem.Click
        ModificarToolStripButton_Click(sender, e)
    End Sub

    Private Sub BorrarToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles BorrarToolStripMenuItem.Click
        QuitarToolStripButton_Click(sender, e)
    End Sub


    Private Sub txtNumero_casa_GotFocus(sender As Object, e As System.EventArgs) Handles txtNumero_casa.GotFocus
        txtNumero_casa.SelectAll()
    End Sub

    ''' <summary>
    ''' Keystrokes go through KeyPressed in MAYUSCULAS mode; the floor and unit fields below use the
    ''' same mode.
    ''' </summary>
    Private Sub txtNumero_casa_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_casa.KeyPress

        KeyPressed(e, KeyPressedENUM.MAYUSCULAS)
    End Sub

    Private Sub txtPiso_GotFocus(sender As Object, e As System.EventArgs) Handles txtPiso.GotFocus
        txtPiso.SelectAll()
    End Sub

    Private Sub txtPiso_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtPiso.KeyPress

        KeyPressed(e, KeyPressedENUM.MAYUSCULAS)
    End Sub

    Private Sub txtDpto_GotFocus(sender As Object, e As System.EventArgs) Handles txtDpto.GotFocus
        txtDpto.SelectAll()
    End Sub

    Private Sub txtDpto_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtDpto.KeyPress

        KeyPressed(e, KeyPressedENUM.MAYUSCULAS)
    End Sub

    ''' <summary>
    ''' The province code field accepts keys through KeyPressed in SOLO_NUMEROS mode.
    ''' </summary>
    Private Sub txtProvincia_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo_provincia.KeyPress
        KeyPressed(e, KeyPressedENUM.SOLO_NUMEROS)
    End Sub

    Private Sub txtCondicion_iva_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles txtTipo_condicion_iva.SelectedIndexChanged
        If Me.txtTipo_condicion_iva.DisplayMember <> "" Then
            Dim condicion_fiscal As Object = Me.txtTipo_condicion_iva.SelectedValue
        End If
    End Sub

    ''' <summary>
    ''' Enables or disables the destination and action controls together. The client number and the
    ''' client search button are touched only when the eventual-client option is off, so for an
    ''' eventual client they keep their current state.
    ''' </summary>
    Private Sub HabilitacionControles(habilitar As Boolean)
        If Not opCliente_eventual.Checked Then
            Me.txtNumero_cliente.Enabled = habilitar
            Me.cmdBuscarCliente.Enabled = habilitar
        End If
        txtNombre.Enabled = habilitar
        txtNumero_documento.Enabled = habilitar
        txtTipo_documento.Enabled = habilitar
        txtTipo_condicion_iva.Enabled = habilitar
        txtCalle.Enabled = habilitar
        txtNumero_casa.Enabled = habilitar
        txtPiso.Enabled = habilitar
        txtDpto.Enabled = habilitar
        txtLocalidad.Enabled = habilitar
        txtCP.Enabled = habilitar
        txtCodigo_provincia.Enabled = habilitar
        txtCondicion_venta.Enabled = habilitar
        cmdCancelar.Enabled = habilitar
        cmdImprimir_impresora_fiscal.Enabled = habilitar
        opCliente_registrado.Enabled = habilitar
        opCliente_eventual.Enabled = habilitar
    End Sub


    Private Function Imprimir_remito_controlador_fiscal() As Boolean
        ' Clears anything left pending on the printer so the new document starts from a clean
        ' state.
        oDriverImpresoraFiscal.CancelarTodo()

        Try
            ' The point of sale reported by the printer overwrites PARAMETRO_PUNTO_VENTA, which is
            ' later used to format the document number.
            PARAMETRO_PUNTO_VENTA = oDriverImpresoraFiscal.NumeroPuntoDeVenta()
        Catch ex As Exception
            oMessageBox.MostrarExepcion("No se pudo obtener el número de punto de venta.", "VENTAS > REMITOS > GRABAR > Imprimir_remito_controlador_fiacal", ex, Nothing)
            Return False
        End Try
        Try
            oDriverImpresoraFiscal.EnviarBorrarDatosfijos(11)
            If Not oDriverImpresoraFiscal.comando_ok Then Return False 'SI GENERA EXCEPCION EL COMANDO ANTERIOR
        Catch ex As Exception
            oMessageBox.MostrarExepcion("No se pudo completar el comando.", "EnviarBorrarDatosFijos en Imprimir documento fiscal.", ex, "")
            Return False
        End Try

        If txtDescripcion.Text.Length <> 0 Then
            Try
                oDriverImpresoraFiscal.EnviarPonerDatosFijo(11, CType(Me.txtDescripcion.Text, String))
            Catch ex As Exception
                oMessageBox.MostrarExepcion("No se pudo completar el comando.", "EnviarPonerDatosFijos en Imprimir documento fiscal.", ex, "")
                Return False
            End Try
        End If

        Try
            ' The address is split over two printer lines. For example, street "A" and number "10"
            ' give "A Nº 10", and floor "2" with unit "B" give "PISO: 2 DPTO: B". The document and
            ' VAT types are cast from the combo values to Short.
            oDriverImpresoraFiscal.DatosComprobante(txtNombre.Text, CType(txtTipo_documento.SelectedValue, Short), txtNumero_documento.Text, CType(txtTipo_condicion_iva.SelectedValue, Short), txtCalle.Text & " Nº " & txtNumero_casa.Text, "PISO: " & txtPiso.Text & " DPTO: " & txtDpto.Text, txtLocalidad.Text, TiposComprobanteENUM.CLIENTE)
        Catch ex As Exception
            oMessageBox.MostrarExepcion("Error de datos del comprobante.", "DatosComprobante en Imprimir documento fiscal.", ex, "")
            Return False
        End Try


        oDriverImpresoraFiscal.EnviarAbrirDNFHRemitoX()
        ' If opening fails, only the remito X is cancelled, since no lines have been printed yet.
        If Not oDriverImpresoraFiscal.comando_ok Then
            oDriverImpresoraFiscal.EnviarCancelarRemitoX()
            Return False
        End If

        For Each row As DataSetMovimientos_ventas_remitos_R_items.ITEMSRow In dtITEMS.Rows
            oDriverImpresoraFiscal.EnviarImprimirRenglonRemitoX(row.DESCRIPCION, row.CANTIDAD)
            ' A failure in the middle of printing items cancels everything on the printer, so no
            ' partial remito is left open.
            If Not oDriverImpresoraFiscal.comando_ok Then
                oDriverImpresoraFiscal.CancelarTodo()
                Return False
            End If
        Next
        oDriverImpresoraFiscal.EnviarCerrarRemitoX()
        If Not oDriverImpresoraFiscal.comando_ok Then
            oDriverImpresoraFiscal.EnviarCancelarRemitoX()
            Return False
        End If

        ' Integer.MinValue marks a missing number in the close response. In that case the user is
        ' warned and the remito is given the number 0.
        NUMERO2 = CType(oDriverImpresoraFiscal.Respuesta_CerrarRemitoX_numero_comprobante, Integer)
        If NUMERO2 = Integer.MinValue Then
            MessageBox.Show("Error falta" & Chr(13) & "No se pudo obtener el número de comprobante." & Chr(13) & "Se le asignará el número cero (0).", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            NUMERO2 = 0
        End If


        Try
            ' If reading the printer's date throws for any reason, today's local date is used
            ' instead, so printing still counts as successful.
            oDriverImpresoraFiscal.EnviarObtenerFecha()
            FECHA = oDriverImpresoraFiscal.Respuesta_EnviarObtenerFecha()
        Catch ex As Exception
            FECHA = System.DateTime.Today
        End Try

        Return True
    End Function

    Private Sub txtNumero_Transportista_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_Transportista.KeyPress
        KeyPressed(e, KeyPressedENUM.SOLO_NUMEROS)
    End Sub

    ''' <summary>
    ''' Saves the remito after ValidaDatos passes. Any cancelled dialog, duplicate number or number
    ''' above the counter ends the handler before GRABAR_REMITO runs, and the form stays open.
    ''' </summary>
    Private Sub cmdGrabar_Click(sender As System.Object, e As System.EventArgs) Handles cmdGrabar.Click
        If ValidaDatos() Then
            ' PARAMETRO_REGISTRO 0 marks a new remito. A new remito needs a supplying warehouse;
            ' if the search returns 0, nothing is chosen and the save is abandoned.
            If PARAMETRO_REGISTRO = 0 Then
                MessageBox.Show("Haga click en Aceptar y luego seleccione el Almacén que provee los Items.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
                oBuscar_numero_almacen.Buscar(PARAMETRO_NUMERO_ALMACEN)
                If oBuscar_numero_almacen.NUMERO = 0 Then Exit Sub
                PARAMETRO_NUMERO_ALMACEN = oBuscar_numero_almacen.NUMERO
            End If

            'TRANSFORMO EL BOOLEANO DE ALTA EN UN FLAG PARA MARCAR ALTA YA QUE PARAMETRO_REGISTRO = 0 POR AHORA
            Dim alta As Boolean
            If PARAMETRO_REGISTRO = 0 Then
                alta = True
            Else
                alta = False
            End If

            ' Outside fully manual mode, a new remito gets today's date, a letter from its remito
            ' type, and the next counter value. For example, an R counter of 41 gives NUMERO2 =
            ' 42. An existing remito instead opens the number dialog, prefilled with its current
            ' values.
            If PARAMETRO_TIPO_FORMA_EMISION <> TiposFormaEmisionRemitosENUM.FECHA_Y_NUMERO_MANUAL Then
                If alta Then
                    'LO CALCULO AUTOMATICAMENTE
                    FECHA = System.DateTime.Today
                    If PARAMETRO_TIPO_REMITO_VENTA = TiposRemitoVentaENUM.R Then
                        LETRA = "R"
                        NUMERO2 = oTABLA_PUNTOS_VENTA.SELECT_CONTADOR_REMITO_R(PARAMETRO_PUNTO_VENTA) + 1
                    Else
                        LETRA = "X"
                        NUMERO2 = oTABLA_PUNTOS_VENTA.SELECT_CONTADOR_REMITO_X(PARAMETRO_PUNTO_VENTA) + 1
                    End If
                Else
                    With frmMovimientos_ventas_remitos_grabar_dialogo_numero
                        .txtFecha.Text = Format(FECHA, "dd/MM/yyyy")
                        .txtLetra.Text = LETRA
                        ' The point of sale is padded to 5 digits and the number to 8 digits; for
                        ' example, 3 and 42 show as 00003 and 00000042.
                        .txtNumero1.Text = Format(PARAMETRO_PUNTO_VENTA, "00000")
                        .txtNumero2.Text = Format(NUMERO2, "00000000")

                        .ShowDialog()
                        Dim cancelado As Boolean
                        If Not .CANCELADO Then
                            cancelado = False

                            Dim ok As Boolean
                            ' The lookup result is used as a condition, so any nonzero value
                            ' counts as an existing match. A match is accepted only when it equals
                            ' PARAMETRO_REGISTRO, meaning the number belongs to this same remito;
                            ' any other match is reported as a duplicate.
                            If oVENTAS_REMITOS.SELECT_REGISTRO(.txtLetra.Text, Short.Parse(.txtNumero1.Text), Integer.Parse(.txtNumero2.Text)) Then
                                If oVENTAS_REMITOS.SELECT_REGISTRO(.txtLetra.Text, Short.Parse(.txtNumero1.Text), Integer.Parse(.txtNumero2.Text)) = PARAMETRO_REGISTRO Then
                                    ok = True
                                    cancelado = False
                                Else
                                    oMessageBox.MostrarError("Número de comprobante duplicado.", "MOVIMIENTOS > REMITOS DE VENTA > Grabar.", "El sistema encontró otro registro que ya tiene el número que está indicando. Verifique el número.", Nothing)
                                    ok = False
                                    cancelado = True
                                End If
                            Else
                                ok = True
                                cancelado = False
                            End If

                            If ok Then
                                LETRA = .txtLetra.Text
                                ' The date text is converted with the current culture's date
                                ' rules; text it cannot read raises an exception here.
                                FECHA = CType(.txtFecha.Text, Date)
                                PARAMETRO_PUNTO_VENTA = Short.Parse(.txtNumero1.Text)
                                NUMERO2 = Integer.Parse(.txtNumero2.Text)
                                ' Any letter other than "R" sets the remito type to X.
                                If .txtLetra.Text = "R" Then
                                    PARAMETRO_TIPO_REMITO_VENTA = TiposRemitoVentaENUM.R
                                Else
                                    PARAMETRO_TIPO_REMITO_VENTA = TiposRemitoVentaENUM.X
                                End If
                            End If
                        Else
                            cancelado = True
                        End If
                        .Dispose()
                        If cancelado Then Exit Sub

                    End With
                End If
            Else
                ' In fully manual mode the dialog is always shown, prefilled only when editing.
                ' Here the lookup must equal PARAMETRO_REGISTRO exactly, so for a new remito (0)
                ' the typed number is accepted only when the lookup returns 0.
                With frmMovimientos_ventas_remitos_grabar_dialogo_numero
                    If Not alta Then
                        .txtFecha.Text = Format(FECHA, "dd/MM/yyyy")
                        .txtLetra.Text = LETRA
                        .txtNumero1.Text = Format(PARAMETRO_PUNTO_VENTA, "00000")
                        .txtNumero2.Text = Format(NUMERO2, "00000000")
                    End If

                    .ShowDialog()

                    Dim cancelado As Boolean
                    If Not .CANCELADO Then
                        cancelado = False

                        Dim ok As Boolean
                        If oVENTAS_REMITOS.SELECT_REGISTRO(.txtLetra.Text, Short.Parse(.txtNumero1.Text), Integer.Parse(.txtNumero2.Text)) = PARAMETRO_REGISTRO Then
                            ok = True
                            cancelado = False
                        Else
                            oMessageBox.MostrarError("Número de comprobante duplicado.", "MOVIMIENTOS > REMITOS DE VENTA > Grabar.", "El sistema encontró otro registro que ya tiene el número que está indicando. Verifique el número.", Nothing)
                            ok = False
                            cancelado = True
                        End If

                        If ok Then
                            LETRA = .txtLetra.Text
                            FECHA = CType(.txtFecha.Text, Date)
                            PARAMETRO_PUNTO_VENTA = Short.Parse(.txtNumero1.Text)
                            NUMERO2 = Integer.Parse(.txtNumero2.Text)
                            If .txtLetra.Text = "R" Then
                                PARAMETRO_TIPO_REMITO_VENTA = TiposRemitoVentaENUM.R
                            Else
                                PARAMETRO_TIPO_REMITO_VENTA = TiposRemitoVentaENUM.X
                            End If
                        End If
                    Else
                        cancelado = True
                    End If
                    .Dispose()
                    If cancelado Then Exit Sub
                End With
            End If

            'TODO LO ANTERIOR ESTABA HECHO SI ERES LOCAL
            If mDB.P_NUMERO_LOCAL = PARAMETRO_NUMERO_LOCAL Then
                ' If the configured emission mode for the letter is not 1, the number may not
                ' exceed the point of sale's current counter. For example, with a counter of 41,
                ' the number 40 passes and 42 is rejected.
                If PARAMETRO_TIPO_REMITO_VENTA = TiposRemitoVentaENUM.R Then
                    If oConfiguracionLocalEmpresa.TIPO_FORMA_EMISION_REMITOS_R <> 1 Then
                        Dim ultimo_numero As Integer = oTABLA_PUNTOS_VENTA.SELECT_CONTADOR_REMITO_R(PARAMETRO_PUNTO_VENTA)
                        If NUMERO2 > ultimo_numero Then
                            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("No se admite un número superior al contador actual de remitos " & LETRA & " (" & ultimo_numero & ").", "MOVIMIENTOS > REMITOS DE VENTA > Grabar", "Verifique el número de remito.", Nothing)
                            Exit Sub
                        End If
                    End If
                Else
                    If oConfiguracionLocalEmpresa.TIPO_FORMA_EMISION_REMITOS_X <> 1 Then
                        Dim ultimo_numero As Integer = oTABLA_PUNTOS_VENTA.SELECT_CONTADOR_REMITO_X(PARAMETRO_PUNTO_VENTA)

                        If NUMERO2 > ultimo_numero Then
                            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("No se admite un número superior al contador actual de remitos " & LETRA & " (" & ultimo_numero & ").", "MOVIMIENTOS > REMITOS DE VENTA > Grabar", "Verifique el número de remito.", Nothing)
                            Exit Sub
                        End If
                    End If
                End If
            End If

            ' GRABAR_REMITO runs only after every check above has passed.
            GRABAR_REMITO()

            MessageBox.Show("El remito ha sido grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

            ' The form is hidden rather than closed and CANCELADO is cleared, so the caller can
            ' still read the form's state after ShowDialog returns.
            Me.CANCELADO = False
            Me.Hide()
        End If
    End Sub

    ''' <summary>
    ''' Opens the invoice imputation dialog for a registered, existing client. It passes the
    ''' dataset's VENTAS_REMITOS_FACTURAS table and the client number, and hands the confirmed
    ''' imputations to PROCESAR_REFERENCIA_FACTURA.
    ''' </summary>
    Private Sub ImputarFacturasToolStripButton1_Click(sender As System.Object, e As System.EventArgs) Handles ImputarFacturasToolStripButton1.Click

        ' Eventual clients have no client number, so invoices cannot be looked up for them.
        If opCliente_eventual.Checked Then
            MessageBox.Show("No puede imputar facturas si la venta es a cliente enventual.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim nc As Integer
        ' On an invalid or unknown number, focus goes back to the client field so it can be
        ' corrected.
        If Not Integer.TryParse(txtNumero_cliente.Text, nc) Then
            MessageBox.Show("Número de cliente inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero_cliente.Focus()
            Exit Sub
        End If

        If Not oTABLA_CLIENTES.EXISTE(nc) Then
            MessageBox.Show("Número de cliente inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero_cliente.Focus()
            Exit Sub
        End If

        Dim frm As frmMovimientos_ventas_remitos_dialogo_imputar_facturas
        frm = frmMovimientos_ventas_remitos_dialogo_imputar_facturas
        frm.PARAMETRO_DATATABLE_VENTAS_REMITOS_FACTURAS = dsVENTAS_REMITOS.VENTAS_REMITOS_FACTURAS
        frm.PARAMETRO_NUMERO_CLIENTE = nc
        frm.ShowDialog()
        If Not frm.CANCELADO Then
            ' Imputations are processed only when the dialog was confirmed. The dialog is disposed
            ' either way, so the next call starts with a new default instance.
            PROCESAR_REFERENCIA_FACTURA(frm.IMPUTACIONES_FACTURAS)
        End If
        frm.Dispose()
        frm = Nothing
    End Sub

End Class
