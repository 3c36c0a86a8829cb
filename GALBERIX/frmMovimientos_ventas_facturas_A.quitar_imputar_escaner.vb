' Handles the line-item side of a type A sales invoice form: it removes grid rows, opens the
' dialogs that impute delivery notes and orders to the invoice, and turns barcode-scanner input
' into new items. Scanner text goes from txtEscaner into ParseEscaner. That routine either stores
' a quantity in a status label or resolves an item code and passes it to ParseEscanerCodigoNormal,
' which reads the label, loads the item's data and price, and calls ADD_ITEM. Both imputation
' handlers run the same checks (registered client, IVA condition Inscripto, price list chosen) and
' then pass the form's dataset tables to modal dialogs. After a row is removed or an edit is
' cancelled, TOTALIZA recalculates the totals.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.Module1
Imports Fenix_Datos_GT.Module2
Imports Fenix_Mensajes_Pantalla.oMessageBox
Partial Public Class frmMovimientos_ventas_facturas_A
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Removes the grid's current row. It refuses when the form is editing a credit note tied to an
    ''' invoice, or when the row's line number still has delivery-note imputations. An uncommitted
    ''' edit is cancelled instead of being removed.
    ''' </summary>
    Private Sub QuitarToolStripButton_Click(sender As Object, e As EventArgs) Handles QuitarToolStripButton.Click

        ' Integer.MinValue means no invoice is being cancelled by a credit note; any other value
        ' locks the lines against removal.
        If PARAMETRO_REGISTRO_FACTURA_NC <> Integer.MinValue Then
            MostrarError("No puede cambiar notas de crédito que anulan factura.", "Quitar renglón en comprobantes NC.",
                        "Si desea emitir notas de crédito por devoluciónes parciales u otros no lo ingrese como nota de crédito de factura.")
            Exit Sub

        End If

        If dg.CurrentRow Is Nothing Then Exit Sub

        ' A row whose line number is empty or zero has no committed line, so cancelling the edit
        ' is all that is done.
        If IsDBNull(dg.CurrentRow.Cells(dgcRenglon.Name).Value) OrElse CInt(dg.CurrentRow.Cells(dgcRenglon.Name).Value) = 0 Then
            dg.CancelEdit()
            Exit Sub
        End If

        If Not dg.CurrentRow.IsNewRow Then
            If Not dg.CurrentRow.Cells(dgcRenglon.Name).Value Is DBNull.Value Then
                Dim renglon As Int16 = dg.CurrentRow.Cells(dgcRenglon.Name).Value
                Dim oRowItemsFacturado As DataSetMovimientos_ventas_facturas.ITEMSRow

                ' Takes the first ITEMS row whose RENGLON matches the current line number.
                oRowItemsFacturado = CType(dsMovimientos_ventas_factura.ITEMS.Select("RENGLON = '" & renglon.ToString & "'")(0), DataSetMovimientos_ventas_facturas.ITEMSRow)
                ' Rows in VENTAS_FACTURAS_REMITOS carrying this RENGLON tie the line to delivery
                ' notes. Those ties must be cleared through the imputation dialog before the line
                ' can go.
                If dsVENTAS_FACTURAS.VENTAS_FACTURAS_REMITOS.Select("RENGLON = " & renglon).Count > 0 Then
                    'TENÉES QUE QUITAR LAS IMPUTACIONES A ESTE RENGLÓN
                    MostrarError("El renglón contiene imputaciones a Remitos.", "Quitar renglón en Factura automática A.",
                                 "Haga click en imputacion de remitos y elimine el renglón quitando las imputaciones.")
                    Exit Sub
                End If

            End If
        End If

        ' A dirty row only has its edit cancelled; only a clean row that is not the new-row
        ' placeholder is deleted from the grid.
        If dg.IsCurrentRowDirty And CInt(dg.CurrentRow.Cells(dgcRenglon.Name).Value) = 0 Then
            dg.CancelEdit()
        ElseIf dg.IsCurrentRowDirty Then
            dg.CancelEdit()
        Else
            If Not dg.CurrentRow.IsNewRow Then
                dg.Rows.Remove(dg.CurrentRow)
            End If
        End If

        ' Totals are recalculated on every path that reaches here, including when only an edit was
        ' cancelled.
        TOTALIZA()


    End Sub
    ''' <summary>
    ''' Opens the delivery-note imputation dialog after checking that the sale is to a registered
    ''' Inscripto client and that a price list is selected.
    ''' </summary>
    Private Sub ImputarRemitosToolStripButton1_Click(sender As Object, e As EventArgs) Handles ImputarRemitosToolStripButton1.Click

        If dg.IsCurrentRowDirty Then
            dg.CancelEdit()
        End If
        ' AcceptChanges commits the ITEMS row states: added rows become unchanged and deleted rows
        ' are dropped. This happens before any imputation result is processed.
        dsMovimientos_ventas_factura.ITEMS.AcceptChanges()

        ' Occasional-client sales are rejected before the client number is even parsed.
        If opCliente_eventual.Checked = True Then
            MessageBox.Show("No puede imputar remitos si la venta es a cliente enventual.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim NUMERO_CLIENTE As Integer

        If Integer.TryParse(txtNumero_cliente.Text, NUMERO_CLIENTE) = False Then
            MessageBox.Show("Número de cliente inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero_cliente.Focus()
            Exit Sub
        End If

        If Fenix_Datos_GT.oTABLA_CLIENTES.EXISTE(NUMERO_CLIENTE) = False Then
            MessageBox.Show("Número de cliente inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero_cliente.Focus()
            Exit Sub
        End If
        ' Only Inscripto clients may receive this type A invoice; any other condition sends the
        ' user back to invoice B.
        If Fenix_Datos_GT.oTABLA_CLIENTES.SELECT_CONDICION_IVA(NUMERO_CLIENTE) <> Fenix_Datos_GT.mTiposGeneral.TiposCondicionIVAClientesENUM.INSCRIPTO Then
            MostrarError("La condición en el IVA del cliente no es Inscripto.", "MOVIMIENTOS > VENTAS > Facturación.", "Cancelar y volver a facturar con la opción de FACTURA B.")
            txtNumero_cliente.Focus()
            Exit Sub
        End If

        If txtCodigo_lista_precios.SelectedIndex = -1 Then
            MessageBox.Show("Indique el código de lista de precios.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCodigo_lista_precios.Focus()
            Exit Sub
        End If

        ' The dialog receives the form's own VENTAS_FACTURAS_REMITOS table and the client number.
        ' PROCESA_IMPUTACION_REMITOS runs only when the dialog reports it was not cancelled.
        With frmMovimientos_ventas_facturas_dialogo_imputar_remitos
            .PARAMETRO_DATATABLE_VENTAS_FACTURAS_REMITOS = dsVENTAS_FACTURAS.VENTAS_FACTURAS_REMITOS
            .PARAMETRO_NUMERO_CLIENTE = NUMERO_CLIENTE
            .ShowDialog()
            If .cancelado = False Then
                PROCESA_IMPUTACION_REMITOS(.RETORNO_IMPUTACIONES_REMITOS)
            End If
            ' Disposing the default form instance means the next use of this dialog creates a
            ' fresh one with no leftover state.
            .Dispose()
        End With

    End Sub
    ''' <summary>
    ''' Order-imputation counterpart of the delivery-note handler. It runs the same client checks
    ''' plus a check that the IVA condition combo has a value. It then passes
    ''' VENTAS_FACTURAS_PEDIDOS to the orders dialog and hands the result to
    ''' PROCESA_IMPUTACION_PEDIDO.
    ''' </summary>
    Private Sub ToolStripButton6_Click(sender As Object, e As EventArgs) Handles ImputacionPedidosToolStripButton1.Click

        If txtTipo_condicion_iva.SelectedValue Is Nothing Then
            MostrarError("Condición en IVA del cliente inválido.", "Comprobante A", "")
            Exit Sub
        End If

        If dg.IsCurrentRowDirty Then
            dg.CancelEdit()
        End If
        dsMovimientos_ventas_factura.ITEMS.AcceptChanges()

        Dim NUMERO_CLIENTE As Integer

        If opCliente_eventual.Checked = True Then
            MessageBox.Show("No puede imputar remitos si la venta es a cliente enventual.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        If Integer.TryParse(txtNumero_cliente.Text, NUMERO_CLIENTE) = False Then
            MessageBox.Show("Número de cliente inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero_cliente.Focus()
            Exit Sub
        End If

        If Fenix_Datos_GT.oTABLA_CLIENTES.EXISTE(NUMERO_CLIENTE) = False Then
            MessageBox.Show("Número de cliente inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero_cliente.Focus()
            Exit Sub
        End If
        If Fenix_Datos_GT.oTABLA_CLIENTES.SELECT_CONDICION_IVA(NUMERO_CLIENTE) <> Fenix_Datos_GT.mTiposGeneral.TiposCondicionIVAClientesENUM.INSCRIPTO Then
            MostrarError("La condición en el IVA del cliente no es Inscripto.", "MOVIMIENTOS > VENTAS > Facturación.", "Cancelar y volver a facturar con la opción de FACTURA B.")
            txtNumero_cliente.Focus()
            Exit Sub
        End If

        If txtCodigo_lista_precios.SelectedIndex = -1 Then
            MessageBox.Show("Indique el código de lista de precios.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' Same dialog contract as for delivery notes: the table is passed in, results are read
        ' back only when CANCELADO is False, and the instance is disposed afterwards.
        With frmMovimientos_ventas_facturas_dialogo_imputar_pedidos
            .PARAMETRO_DATATABLE_VENTAS_FACTURAS_PEDIDOS = dsVENTAS_FACTURAS.VENTAS_FACTURAS_PEDIDOS

            .PARAMETRO_NUMERO_CLIENTE = NUMERO_CLIENTE
            .ShowDialog()
            If .CANCELADO = False Then
                PROCESA_IMPUTACION_PEDIDO(.RETORNO_IMPUTACIONES_PEDIDOS)
            End If
            .Dispose()
        End With


    End Sub
    ''' <summary>
    ''' The context-menu entries call the toolbar handlers, so both routes apply the same checks.
    ''' </summary>
    Private Sub BorrarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BorrarToolStripMenuItem.Click
        QuitarToolStripButton_Click(sender, e)
    End Sub
    Private Sub AgregarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AgregarToolStripMenuItem.Click
        BuscarItemVentaToolStripButton1_Click(sender, e)
    End Sub
    Private Sub ModificarImporteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ModificarToolStripMenuItem.Click
        ModificarToolStripButton_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Every character entered in the scanner box is upper-cased before it is stored.
    ''' </summary>
    Private Sub txtEscaner_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtEscaner.KeyPress
        e.KeyChar = UCase(e.KeyChar)
    End Sub
    ''' <summary>
    ''' Keyboard shortcuts for the scanner box. Enter processes the text, F3 opens the item search
    ''' and returns focus here, F10 emits the document, Escape cancels it, and Tab is marked
    ''' handled.
    ''' </summary>
    Private Sub txtEscaner_KeyDown(sender As Object, e As KeyEventArgs) Handles txtEscaner.KeyDown
        If e.KeyCode = Keys.Enter Then
            ParseEscaner(txtEscaner.Text)
        ElseIf e.KeyCode = Keys.F3 Then
            BuscarItemVentaToolStripButton1_Click(sender, e)
            txtEscaner.Focus()
        ElseIf e.KeyCode = Keys.F10 Then
            e.Handled = True
            ' F10 on an empty grid is refused before any emission button is tried.
            If dg.Rows.Count = 0 Then
                MessageBox.Show("No hay renglones.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' F10 triggers the first visible emission button, in this order: fiscal printer, CAE
            ' request, Windows printer. If none is visible, nothing happens.
            If cmdImprimirImpresoraFiscal.Visible Then
                cmdImprimirImpresoraFiscal_Click(sender, e)
            ElseIf cmdSolicitarCAE.Visible Then
                cmdSolicitarCAE_Click(sender, e)
            ElseIf cmdImprimirImpresoraWindows.Visible Then
                cmdImprimirImpresoraWindows_Click(sender, e)

            End If

        ElseIf e.KeyCode = Keys.Escape Then
            e.Handled = True
            cmdCancelar_Click(sender, e)

        ElseIf e.KeyCode = Keys.Tab Then
            e.Handled = True

        End If

    End Sub
    ''' <summary>
    ''' Dispatches one scanner entry by its first character. "*" sets the quantity for the items
    ''' that follow, "'" introduces a typed item code, and anything else is treated as a barcode.
    ''' The box is cleared after each handled entry.
    ''' </summary>
    Private Sub ParseEscaner(ByVal codigo_escaner As String)

        If txtEscaner.Text.Trim.Length = 0 Then Exit Sub

        ' Example: "*2.5" has its decimal point converted to the Windows separator and parses as
        ' 2.5. The value is rounded to DECIMALES_CANTIDAD places and shown in
        ' CantidadEscaner2ToolStripStatusLabel, which ParseEscanerCodigoNormal later parses as the
        ' quantity. An unparseable value leaves the previous quantity unchanged.
        If txtEscaner.Text.Substring(0, 1) = "*" Then
            Dim Cantidad As Decimal
            If Decimal.TryParse(Fenix_Datos_GT.Module2.ReemplazoPuntoDecimalConSeparadorDecimalWindows(txtEscaner.Text.Substring(1, txtEscaner.Text.Length - 1)), _
                Cantidad) Then
                CantidadEscaner2ToolStripStatusLabel.Text = Format(Fenix_Datos_GT.Module2.Redondeo(Cantidad, mVariablesGlobales.DECIMALES_CANTIDAD), _
                                    mDB.FORMATO_NUMERICO_SIMPLE(mVariablesGlobales.DECIMALES_CANTIDAD))
            End If
            txtEscaner.Text = ""

            Exit Sub

        End If

        ' Example: "'ABC12" passes "ABC12" straight to ParseEscanerCodigoNormal as an item code,
        ' with no barcode lookup.
        If codigo_escaner.Substring(0, 1) = "'" Then  'solo si tiene ' ingresó código 
            If txtCodigo_lista_precios.SelectedValue Is Nothing Then
                MessageBox.Show("Debe indicar la lista de precios.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtCodigo_lista_precios.Focus()
                txtEscaner.Text = ""
                Exit Sub
            End If

            ' A lone apostrophe is ignored and, unlike the other exits, is left in the box.
            If codigo_escaner.Length = 1 Then Exit Sub

            Dim codigo As String = codigo_escaner.Substring(1, codigo_escaner.Length - 1)
            ParseEscanerCodigoNormal(codigo)

            txtEscaner.Text = ""
            Exit Sub
        ElseIf txtEscaner.Text.Trim.Length <> 0 Then
            If txtCodigo_lista_precios.SelectedValue Is Nothing Then
                MessageBox.Show("Debe indicar la lista de precios.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtCodigo_lista_precios.Focus()
                txtEscaner.Text = ""
                Exit Sub
            End If

            Dim esPesable As Boolean
            ' A barcode counts as weighable only when it is exactly 13 characters long and begins
            ' with PREFIJO_CODIGO_BARRA_PESABLES. Every other barcode is resolved as a normal item
            ' barcode.
            If codigo_escaner.Length = 13 Then
                If txtEscaner.Text.Substring(0, PREFIJO_CODIGO_BARRA_PESABLES.Length) = PREFIJO_CODIGO_BARRA_PESABLES Then
                    esPesable = True
                Else
                    esPesable = False
                End If
            Else
                esPesable = False
            End If

            If esPesable = False Then
                ' A normal barcode is mapped to the item's own code before
                ' ParseEscanerCodigoNormal runs.
                If Fenix_Datos_GT.oTABLA_ITEMS_VENTA.EXISTE_CODIGO_BARRAS(Fenix_Datos_GT.mTiposGeneral.TiposCodigoBarraENUM.ITEMS_NORMAL, codigo_escaner) = False Then
                    MessageBox.Show("Código de barras inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtEscaner.Text = ""
                    Exit Sub
                End If
                Dim CODIGO As String
                CODIGO = Fenix_Datos_GT.oTABLA_ITEMS_VENTA.SELECT_CODIGO_POR_CODIGO_BARRAS(Fenix_Datos_GT.mTiposGeneral.TiposCodigoBarraENUM.ITEMS_NORMAL, codigo_escaner)
                ParseEscanerCodigoNormal(CODIGO)
            Else
                ParseEscanerCodigoPesables(codigo_escaner)
            End If

            ' The box is cleared without checking whether the parse routines actually added the
            ' item.
            txtEscaner.Text = ""

        End If

    End Sub
    ''' <summary>
    ''' Adds one item to the invoice from its code. It returns False without adding anything if the
    ''' IVA condition is missing, the code is unknown, or the stock-type lookup yields no type. The
    ''' quantity comes from the scanner status label and the price from the selected list.
    ''' </summary>
    Private Function ParseEscanerCodigoNormal(ByVal escaner As String) As Boolean

        Dim DESCRIPCION_ITEM As String = ""
        Dim TIPO_PORCENTAJE_IVA As Fenix_Datos_GT.mTiposGeneral.TiposPorcentajeIvaENUM
        Dim PRECIO, IMPUESTO_INTERNO_FIJO, IMPUESTO_ICLYGN, IMPUESTO_TH, MONTO_IMPUESTO_DADEP As Decimal
        Dim TIPO_AFECTACION_STOCK As String
        Dim otabla_items_venta As New DataTable
        If txtTipo_condicion_iva.SelectedValue Is Nothing Then
            MostrarError("No ha seleccionado la condicón frente al IVA.", Me.Text & " > Escaner", "")
            txtTipo_condicion_iva.Focus()
            Return False
        End If

        Dim CODIGO As String

        ' A 13-character argument is treated as a normal-item barcode and translated to a code. An
        ' empty result means no item carries that barcode.
        If escaner.Length = 13 Then 'Es pesable
            CODIGO = Fenix_Datos_GT.oTABLA_ITEMS_VENTA.SELECT_CODIGO_POR_CODIGO_BARRAS(Fenix_Datos_GT.mTiposGeneral.TiposCodigoBarraENUM.ITEMS_NORMAL, _
                                                                        escaner)
        Else
            CODIGO = escaner
        End If

        If CODIGO = "" Then
            MessageBox.Show("Código de barra inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If

        If Fenix_Datos_GT.oTABLA_ITEMS_VENTA.EXISTE(CODIGO) = False Then
            MostrarError("Código inexistente.", "MOVIMIENTOS > FACTURAS", "")
            Return False
        End If

        ' Loads the item's full row for the current company registration, passing both values as
        ' query parameters.
        Using da_tabla As New SqlClient.SqlDataAdapter("SELECT * FROM TABLA_ITEMS_VENTA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND " &
            "CODIGO = @CODIGO", mDB.CADENA_CONEXION_SQLSERVER)
            da_tabla.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            da_tabla.SelectCommand.Parameters.AddWithValue("@CODIGO", CODIGO)
            da_tabla.Fill(otabla_items_venta)
        End Using
        Dim orowitem As DataRow = otabla_items_venta.Rows(0)

        ' Non-tique documents, and tiques without the short-description setting, use DESCRIPCION.
        ' Otherwise DESCRIPCION_TIQUE is used, and when it is empty DESCRIPCION is cut to its
        ' first 20 characters (a 35-character description keeps characters 1 to 20).
        If PARAMETRO_TIPO_FORMA_EMISION <> Fenix_Datos_GT.mTiposGeneral.TiposFormaEmisionFacturaENUM.FISCAL_TIQUE Then
            DESCRIPCION_ITEM = orowitem.Item("DESCRIPCION").ToString
        Else
            If ZenlaNix.oConfiguracionLocalEmpresa.IMPRIMIR_DESCRIPCION_CORTA = False Then
                DESCRIPCION_ITEM = orowitem.Item("DESCRIPCION").ToString
            Else
                If orowitem.Item("DESCRIPCION_TIQUE").ToString <> "" Then
                    DESCRIPCION_ITEM = orowitem.Item("DESCRIPCION_TIQUE").ToString
                Else
                    DESCRIPCION_ITEM = Microsoft.VisualBasic.Left(orowitem.Item("DESCRIPCION").ToString, 20)
                End If
            End If

        End If

        ' Items listed in the stock-type table take their type from oBuscarTiposItemStock, and an
        ' empty TIPO stops the add. Items not listed get an empty stock type.
        If Fenix_Datos_GT.oTABLA_ITEMS_VENTA_TIPOS_ITEM_STOCK.EXISTE(CODIGO) Then
            oBuscarTiposItemStock.Buscar(CODIGO)
            If oBuscarTiposItemStock.TIPO = String.Empty Then Return False
            TIPO_AFECTACION_STOCK = oBuscarTiposItemStock.TIPO
        Else
            TIPO_AFECTACION_STOCK = String.Empty
        End If

        PRECIO = Fenix_Datos_GT.oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO(CODIGO, txtCodigo_lista_precios.SelectedValue)

        ' The IVA rate type depends on the client's IVA condition, on TIPO_BENEFICIO_DCTO_567_2019
        ' and on the item itself.
        TIPO_PORCENTAJE_IVA = Fenix_Datos_GT.mDB.DeterminarTipoPorcentajeIVADcto567Inscriptos(txtTipo_condicion_iva.SelectedValue,
                                                                                              TIPO_BENEFICIO_DCTO_567_2019, CODIGO)
        Fenix_Datos_GT.oTIPOS_PORCENTAJE_IVA.SELECT_PORCENTAJE(TIPO_PORCENTAJE_IVA)

        ' The fixed internal tax and the two other tax amounts are read directly from the item
        ' row.
        IMPUESTO_INTERNO_FIJO = orowitem.Item("IMPUESTO_INTERNO_FIJO")
        IMPUESTO_ICLYGN = orowitem.Item("IMPUESTO_ICLYGN")
        IMPUESTO_TH = orowitem.Item("IMPUESTO_TH")
        ' A zero price only raises a warning; the item is still added at zero.
        If PRECIO = Decimal.Zero Then MostrarExclamacion("El precio no está establecido.", Me.Text)
        Dim Cantidad As Decimal
        ' The label text was produced by Format in the current culture, so Decimal.Parse reads the
        ' same quantity back.
        Cantidad = Decimal.Parse(CantidadEscaner2ToolStripStatusLabel.Text)
        Dim CODIGO_TIPO_IMPUESTO_SIN_COMPONENTES As String = ""

        ' The line amount is price times quantity rounded to 2 decimals, for example 12.50 × 3 =
        ' 37.50. MONTO_IMPUESTO_DADEP is never assigned, so 0 is passed. The list price is queried
        ' again for the final argument.
        ADD_ITEM(CODIGO, DESCRIPCION_ITEM, orowitem.Item("TIPO_UNIDAD_MEDIDA"), orowitem.Item("UNIDAD_MEDIDA").ToString, Decimal.Parse(CantidadEscaner2ToolStripStatusLabel.Text),
                 PRECIO, TIPO_PORCENTAJE_IVA, Redondeo(PRECIO * Cantidad, 2), MONTO_IMPUESTO_DADEP,
                 IMPUESTO_INTERNO_FIJO, IMPUESTO_ICLYGN, IMPUESTO_TH, CODIGO_TIPO_IMPUESTO_SIN_COMPONENTES, TIPO_AFECTACION_STOCK,
                 txtCodigo_lista_precios.SelectedValue,
                 oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO(CODIGO, txtCodigo_lista_precios.SelectedValue))

        Return True
    End Function

End Class
