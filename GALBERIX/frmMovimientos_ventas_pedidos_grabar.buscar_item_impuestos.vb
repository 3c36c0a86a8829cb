' Handles the item and tax work of a sales order form: adding an item to the order grid,
' rebuilding the automatically determined tax rows, and resetting the header for an occasional
' customer. Adding an item checks the customer and price list, runs an item search, and passes the
' context to the item detail dialog. It then copies the dialog's values into a new ITEMS row and
' calls TOTALIZA. The tax rebuild resets inclusion flags on the shared
' oImpuestos.ColeccionImpuestos and sets them from three database checks in a fixed order. It then
' reads each included tax's computed values and adds non-zero, included ones as
' VENTAS_FACTURAS_IMPUESTOS rows.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Datos_GT.oTABLA_BASICOS_CODIGOS

Imports Fenix_Codigo_Impuestos_Dinamico_GT
Imports Fenix_Codigo_Impuestos_Dinamico_GT.oImpuestos

Partial Public Class frmMovimientos_ventas_pedidos_grabar
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Before any search, requires a registered customer that exists and a chosen price list. Only
    ''' a confirmed item dialog adds a grid row; every failed check shows a message and leaves the
    ''' order unchanged.
    ''' </summary>
    Private Sub BuscarItemVentaToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuscarItemVentaToolStripButton1.Click

        ' A half-edited grid row must not mix with a new item. CancelEdit reverts only the pending
        ' edit of the current row, and the user has to click again to search.
        If dg.IsCurrentRowDirty Then
            dg.CancelEdit()
            bsITEMS.CancelEdit()
            Exit Sub
        End If

        ' Holds the customer number sent to the item dialog; Integer.MinValue marks an occasional
        ' customer.
        Dim numero_cliente As Integer

        If opCliente_registrado.Checked Then
            ' TryParse rejects empty or non-numeric text, so a box holding "12a" stops here before
            ' any database lookup.
            If Not Integer.TryParse(txtNumero_cliente.Text, numero_cliente) Then
                MessageBox.Show("Número de cliente inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            If Not oTABLA_CLIENTES.EXISTE(numero_cliente) Then
                MessageBox.Show("Número de cliente inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        Else
            ' Occasional customers have no customer record, so this value takes the place of a
            ' number.
            numero_cliente = Integer.MinValue
        End If

        ' SelectedIndex -1 means no list is chosen, and the search needs a list to price items.
        If Me.txtCodigo_lista_precios.SelectedIndex = -1 Then
            MessageBox.Show("Indique el código de lista de precios.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.txtCodigo_lista_precios.Focus()
            Exit Sub
        End If

        Dim codigo As String

        ' Only a non-empty code continues; any other result ends the click without opening the
        ' detail dialog.
        codigo = oBuscar_items_venta_con_precio.Facil(Me.txtCodigo_lista_precios.SelectedValue)

        If codigo <> "" Then
            ' Every PARAMETRO_ value is set before ShowDialog, so the dialog has the customer,
            ' price list, IVA condition and benefit type while it runs.
            With frmMovimientos_ventas_pedidos_grabar_item
                .txtCodigo.Text = codigo
                .PARAMETRO_NUMERO_CLIENTE = numero_cliente
                .PARAMETRO_CODIGO_LISTA_PRECIOS = Me.txtCodigo_lista_precios.SelectedValue
                .PARAMETRO_TIPO_CONDICION_IVA = CType(Me.txtTipo_condicion_iva.SelectedValue, TiposCondicionIVAClientesENUM)
                .PARAMETRO_TIPO_BENEFICIO_DCTO_567_2019 = Me.TIPO_BENEFICIO_INSCRIPTOS_DCTO_567_2019
                .ShowDialog()
                ' A cancelled dialog skips straight to Dispose, so no row is added and renglon
                ' does not advance.
                If Not .CANCELADO Then
                    If Not .CANCELADO Then

                        ' The code is read back from the dialog because the tax lookups below use
                        ' the item the user confirmed.
                        codigo = .txtCodigo.Text

                        Dim precio As Decimal
                        ' Decimal.Parse uses the current culture and throws on text it cannot
                        ' read, so the dialog's price and IVA boxes must hold numbers in that
                        ' format.
                        precio = Decimal.Parse(.txtPrecio_neto.Text)

                        Dim impuesto_iva_valor As Decimal
                        impuesto_iva_valor = Decimal.Parse(.txtPorcentaje_iva_valor.Text)

                        Dim precio_final As Decimal
                        ' The final price combines the net price and IVA value with four per-item
                        ' tax values, each read from the item table by code.
                        precio_final = Fenix_Datos_GT.mDB.CALCULA_PRECIO_FINAL(precio, impuesto_iva_valor, Fenix_Datos_GT.oTABLA_ITEMS_VENTA.SELECT_PORCENTAJE_IMPUESTO_INTERNO(codigo), Fenix_Datos_GT.oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_INTERNO_FIJO(codigo), Fenix_Datos_GT.oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_ICLYGN(codigo), Fenix_Datos_GT.oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_TH(codigo))

                        Dim row_ As DataSetMovimientos_ventas_pedidos.ITEMSRow
                        ' renglon is a form-level counter raised before use, so each added row
                        ' gets a number one above the last one added here; the Find below looks
                        ' the row up by that number.
                        renglon += 1
                        row_ = dtITEMS.NewITEMSRow
                        row_.RENGLON = renglon
                        row_.CODIGO = .txtCodigo.Text
                        row_.DESCRIPCION = .txtDescripcion.Text
                        row_.DETALLES = ""
                        row_.TIPO_UNIDAD_MEDIDA = Short.Parse(.txtTipo_unidad_medida.Text)
                        row_.UNIDAD_MEDIDA = .txtUnidad_medida.Text
                        ' The same four tax values used for the final price are stored on the row,
                        ' so the row matches the price computed for it.
                        row_.PORCENTAJE_IMPUESTO_INTERNO = Fenix_Datos_GT.oTABLA_ITEMS_VENTA.SELECT_PORCENTAJE_IMPUESTO_INTERNO(codigo)
                        row_.IMPUESTO_INTERNO_FIJO = Fenix_Datos_GT.oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_INTERNO_FIJO(codigo)
                        row_.IMPUESTO_ICLYGN = Fenix_Datos_GT.oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_ICLYGN(codigo)
                        row_.IMPUESTO_TH = Fenix_Datos_GT.oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_TH(codigo)
                        ' Quantity is parsed and reformatted with FORMATO_CANTIDAD, so the stored
                        ' text uses one display format whatever the user typed.
                        row_.CANTIDAD = Format(Decimal.Parse(.txtCantidad.Text), FORMATO_CANTIDAD())
                        row_.PRECIO_NETO = .txtPrecio_neto.Text
                        row_.PRECIO_FINAL = Format(precio_final, FORMATO_PRECIO())
                        row_.PORCENTAJE_BONIFICACION = .txtPorcentaje_bonificacion.Text
                        row_.IMPORTE_BONIFICACION = .txtImporte_bonificacion_neto.Text
                        row_.TIPO_PORCENTAJE_IVA = Byte.Parse(.txtTipo_porcentaje_iva.Text)
                        row_.PORCENTAJE_IVA = .PORCENTAJE_IVA
                        row_.TIPO_ITEM_STOCK = .TIPO_ITEM_STOCK
                        ' A new line has nothing imputed or annulled yet, so both counters start
                        ' at zero.
                        row_.CANTIDAD_IMPUTADO = 0
                        row_.CANTIDAD_ANULADO = 0
                        row_.CODIGO_LISTA_PRECIOS = Me.txtCodigo_lista_precios.SelectedValue

                        'Precio sin descuento por cantidad y sin porcentaje de recargo
                        row_.PRECIO_TABLA_ITEMS = oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO(codigo, Me.txtCodigo_lista_precios.SelectedValue)

                        dtITEMS.AddITEMSRow(row_)

                        ' Find returns the index of the row whose RENGLON equals the new number,
                        ' and setting Position selects the added line in the grid.
                        bsITEMS.Position = bsITEMS.Find("RENGLON", renglon)

                        ' Totals are recomputed only after the row is in dtITEMS, so the new line
                        ' is counted.
                        TOTALIZA(True)

                    End If
                End If
                ' The dialog's fields are all read above this point, because they are not used
                ' after Dispose.
                .Dispose()
            End With

        End If

    End Sub


    ''' <summary>
    ''' Returns False when no IVA condition is chosen or a tax calculation fails, after showing the
    ''' failure message; otherwise returns True with the automatic tax rows rebuilt. Rows the user
    ''' modified or deleted are kept, and their taxes are left out of the recalculation.
    ''' </summary>
    Private Function VENTAS_PEDIDOS_IMPUESTOS_TABLA_IMPUESTOS_VENTAS() As Boolean

        Dim ROWS As DataRow()
        Dim ROW_ As DataSetMovimientos_ventas_facturas_impuestos.VENTAS_FACTURAS_IMPUESTOSRow
        Dim a As Integer

        ' Both the IVA condition query and IniciarParametros need this value, so nothing is
        ' touched when it is missing.
        If Me.txtTipo_condicion_iva.SelectedValue Is Nothing Then
            Return False
        End If

        ' Only rows created automatically by this function carry this determination type; rows of
        ' other types are never looked at.
        ROWS = dsMovimientos_ventas_facturas_impuestos.VENTAS_FACTURAS_IMPUESTOS.Select("TIPO_DETERMINACION = " & CByte(TiposDeterminaciones_CuentasCorrientes.COMBOS_MANUALES_TABLA_IMPUESTOS_VENTAS))

        ' ROWS is a separate array, so removing its rows from the table inside the loop does not
        ' shift the indexes being walked.
        For a = 0 To ROWS.Count - 1

            ROW_ = ROWS(a)

            ' A row that is neither modified nor deleted is dropped so it can be regenerated. A
            ' row the user touched is kept, and its tax is marked _excluir_calculo so no second
            ' row is added for it.
            If (ROW_.MODIFICADO Or ROW_.BORRADO) = False Then
                dsMovimientos_ventas_facturas_impuestos.VENTAS_FACTURAS_IMPUESTOS.Rows.Remove(ROWS(a))
            Else
                ' Collection keys are "K" followed by the tax code, so code 7 is found as "K7".
                CType(oImpuestos.ColeccionImpuestos.Item("K" & (ROW_.CODIGO.ToString)), Fenix_Datos_GT.ClassImpuesto)._excluir_calculo = True
            End If

        Next

        ' Every flag goes back to False first, so a tax is included only if one of the checks
        ' below includes it on this run.
        For Each _impuesto As Fenix_Datos_GT.ClassImpuesto In oImpuestos.ColeccionImpuestos
            _impuesto._inclusion_estatica = False
        Next

        Dim impuesto As Fenix_Datos_GT.ClassImpuesto
        Dim cmdstring As String

        ' One connection serves every per-tax query of the IVA condition check.
        Using conn As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            conn.Open()

            'Este codigo busca en los impuestos registrados en tablas auxiliares, los impuestos activos....

            For Each impuesto In oImpuestos.ColeccionImpuestos

                ' Matches a tax set up for this point of sale whose period covers the current
                ' month and which applies to the chosen IVA condition. Each stored period puts the
                ' month in its first two characters and the year in its last four. It is rebuilt
                ' as year/month and compared as text against today's date formatted yyyy/MM; the
                ' fixed width makes text order match calendar order.
                cmdstring = "SELECT TABLA_PUNTOS_VENTA_IMPUESTOS.* " & vbCrLf &
                             "FROM TABLA_PUNTOS_VENTA_IMPUESTOS " & vbCrLf &
                             "INNER JOIN TABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IVA ON" & vbCrLf &
                             "TABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IVA.REGISTRO_CUIT = TABLA_PUNTOS_VENTA_IMPUESTOS.REGISTRO_CUIT AND " & vbCrLf &
                             "TABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IVA.CODIGO = TABLA_PUNTOS_VENTA_IMPUESTOS.CODIGO_IMPUESTO" & vbCrLf &
                             "WHERE " & vbCrLf &
                             "TABLA_PUNTOS_VENTA_IMPUESTOS.REGISTRO_CUIT = @REGISTRO_CUIT AND " & vbCrLf &
                             "TABLA_PUNTOS_VENTA_IMPUESTOS.NUMERO = @NUMERO AND " & vbCrLf &
                             "TABLA_PUNTOS_VENTA_IMPUESTOS.CODIGO_IMPUESTO = @CODIGO_IMPUESTO AND " & vbCrLf &
                             "RIGHT(TABLA_PUNTOS_VENTA_IMPUESTOS.PERIODO_DESDE, 4) + '/' + LEFT(TABLA_PUNTOS_VENTA_IMPUESTOS.PERIODO_DESDE, 2) <= '" & Format(DateSerial(Date.Today.Year, Date.Today.Month, Date.Today.Day), "yyyy/MM") & "' AND" & vbCrLf &
                             "RIGHT(TABLA_PUNTOS_VENTA_IMPUESTOS.PERIODO_HASTA, 4) + '/' + LEFT(TABLA_PUNTOS_VENTA_IMPUESTOS.PERIODO_HASTA, 2) >= '" & Format(DateSerial(Date.Today.Year, Date.Today.Month, Date.Today.Day), "yyyy/MM") & "' AND" & vbCrLf &
                             "TIPO_CONDICION_IVA = " & Me.txtTipo_condicion_iva.SelectedValue.ToString

                Using cmd As New System.Data.SqlClient.SqlCommand(cmdstring, conn)
                    cmd.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
                    cmd.Parameters.AddWithValue("@NUMERO", PARAMETRO_PUNTO_VENTA)
                    cmd.Parameters.AddWithValue("@CODIGO_IMPUESTO", impuesto.codigo)
                    Dim dr As SqlClient.SqlDataReader
                    dr = cmd.ExecuteReader()
                    ' One matching row is enough; the key is built from the code the query
                    ' returned, which equals the tax being checked.
                    If dr.Read Then
                        CType(oImpuestos.ColeccionImpuestos.Item("K" & dr("CODIGO_IMPUESTO").ToString), Fenix_Datos_GT.ClassImpuesto)._inclusion_estatica = True
                    End If
                    dr.Close()
                End Using

            Next

        End Using

        ' Only a registered customer has a gross income (IIBB) condition on record, so this check
        ' is skipped for occasional customers. It can only turn inclusion on, adding to the IVA
        ' check.
        If Me.opCliente_registrado.Checked Then
            Using conn2 As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

                conn2.Open()

                For Each impuesto In oImpuestos.ColeccionImpuestos

                    ' Same shape as the IVA query, but joined to the IIBB condition table and
                    ' filtered by the customer's IIBB condition read from the customer table.
                    cmdstring = "SELECT TABLA_PUNTOS_VENTA_IMPUESTOS.* " & vbCrLf &
                                "FROM TABLA_PUNTOS_VENTA_IMPUESTOS " & vbCrLf &
                                "INNER JOIN TABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IIBB ON" & vbCrLf &
                                "TABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IIBB.REGISTRO_CUIT = TABLA_PUNTOS_VENTA_IMPUESTOS.REGISTRO_CUIT AND " & vbCrLf &
                                "TABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IIBB.CODIGO = TABLA_PUNTOS_VENTA_IMPUESTOS.CODIGO_IMPUESTO" & vbCrLf &
                                "WHERE " & vbCrLf &
                                "TABLA_PUNTOS_VENTA_IMPUESTOS.REGISTRO_CUIT = @REGISTRO_CUIT AND " & vbCrLf &
                                "TABLA_PUNTOS_VENTA_IMPUESTOS.NUMERO = @NUMERO AND " & vbCrLf &
                                "TABLA_PUNTOS_VENTA_IMPUESTOS.CODIGO_IMPUESTO = @CODIGO_IMPUESTO AND " & vbCrLf &
                                "RIGHT(TABLA_PUNTOS_VENTA_IMPUESTOS.PERIODO_DESDE, 4) + '/' + LEFT(TABLA_PUNTOS_VENTA_IMPUESTOS.PERIODO_DESDE, 2) <= '" & Format(DateSerial(Date.Today.Year, Date.Today.Month, Date.Today.Day), "yyyy/MM") & "' AND" & vbCrLf &
                                "RIGHT(TABLA_PUNTOS_VENTA_IMPUESTOS.PERIODO_HASTA, 4) + '/' + LEFT(TABLA_PUNTOS_VENTA_IMPUESTOS.PERIODO_HASTA, 2) >= '" & Format(DateSerial(Date.Today.Year, Date.Today.Month, Date.Today.Day), "yyyy/MM") & "' AND" & vbCrLf &
                                "TIPO_CONDICION_IIBB = " & Fenix_Datos_GT.oTABLA_CLIENTES.SELECT_CONDICION_IIBB(Integer.Parse(Me.txtNumero_cliente.Text))

                    Using cmd As New System.Data.SqlClient.SqlCommand(cmdstring, conn2)
                        cmd.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
                        cmd.Parameters.AddWithValue("@NUMERO", PARAMETRO_PUNTO_VENTA)
                        cmd.Parameters.AddWithValue("@CODIGO_IMPUESTO", impuesto.codigo)
                        Dim dr As SqlClient.SqlDataReader
                        dr = cmd.ExecuteReader()
                        If dr.Read Then
                            CType(oImpuestos.ColeccionImpuestos.Item("K" & dr("CODIGO_IMPUESTO").ToString), Fenix_Datos_GT.ClassImpuesto)._inclusion_estatica = True
                        End If
                        dr.Close()
                    End Using
                Next

            End Using
        End If

        ' Customer exclusions run last so they override any inclusion set by the two checks above.
        If Me.opCliente_registrado.Checked Then
            Using conn As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                conn.Open()

                For Each _impuesto As Fenix_Datos_GT.ClassImpuesto In oImpuestos.ColeccionImpuestos

                    cmdstring = "SELECT * " & vbCrLf &
                                "FROM TABLA_CLIENTES_EXCLUSION_IMPUESTOS " & vbCrLf &
                                "WHERE " & vbCrLf &
                                "REGISTRO_CUIT = @REGISTRO_CUIT AND " & vbCrLf &
                                "CODIGO_IMPUESTO = @CODIGO_IMPUESTO AND " & vbCrLf &
                                "NUMERO = @NUMERO"

                    Using cmd As New SqlClient.SqlCommand(cmdstring, conn)
                        cmd.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
                        cmd.Parameters.AddWithValue("@CODIGO_IMPUESTO", CInt(_impuesto.codigo))
                        ' The customer number is passed as the box's text.
                        cmd.Parameters.AddWithValue("@NUMERO", Me.txtNumero_cliente.Text)
                        Dim dr As SqlClient.SqlDataReader
                        dr = cmd.ExecuteReader()
                        If dr.Read Then
                            ' An exclusion record for this customer and tax clears inclusion, even
                            ' when both earlier checks set it.
                            CType(oImpuestos.ColeccionImpuestos.Item("K" & dr("CODIGO_IMPUESTO").ToString), Fenix_Datos_GT.ClassImpuesto)._inclusion_estatica = False
                        End If
                        dr.Close()
                    End Using
                Next

            End Using
        End If

        ' The calculation is set up with the order discount, the IVA condition and the order's
        ' item rows. It must run after all inclusion flags are final and before any tax value is
        ' read below.
        oImpuestos.IniciarParametros(1, Decimal.Parse(Me.txtPorcentaje_descuento.Text), CType(Me.txtTipo_condicion_iva.SelectedValue, TiposCondicionIVAClientesENUM), dsVENTAS_PEDIDOS.VENTAS_PEDIDOS_ITEMS)
        ' Clearing the flag keeps a failure left over from an earlier run from stopping this one.
        oImpuestos.FALLA_CALCULO = False

        Dim porcentaje_iva As Single
        Dim base As Decimal
        Dim porcentaje As Single
        Dim importe As Decimal
        Dim incluir As Boolean

        ' Each property read is followed by a FALLA_CALCULO check, so a failure raised while
        ' computing that value ends the function with its message. Rows already added in this pass
        ' stay in the table.
        For Each _impuesto As Fenix_Datos_GT.ClassImpuesto In oImpuestos.ColeccionImpuestos
            If _impuesto._excluir_calculo = False Then
                If _impuesto._inclusion_estatica Then
                    porcentaje_iva = _impuesto.PORCIVA
                    If oImpuestos.FALLA_CALCULO Then
                        MessageBox.Show(oImpuestos.FALLA_MENSAJE, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Return False
                    End If
                    base = _impuesto.BASE
                    If oImpuestos.FALLA_CALCULO Then
                        MessageBox.Show(oImpuestos.FALLA_MENSAJE, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Return False
                    End If
                    porcentaje = _impuesto.ALIC
                    If oImpuestos.FALLA_CALCULO Then
                        MessageBox.Show(oImpuestos.FALLA_MENSAJE, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Return False
                    End If
                    importe = _impuesto.IMPORTE
                    If oImpuestos.FALLA_CALCULO Then
                        MessageBox.Show(oImpuestos.FALLA_MENSAJE, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Return False
                    End If
                    ' INCLUIR equal to 1 means the amount is recorded; any other value leaves the
                    ' tax out.
                    incluir = _impuesto.INCLUIR = 1
                    If oImpuestos.FALLA_CALCULO Then
                        MessageBox.Show(oImpuestos.FALLA_MENSAJE, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Return False
                    End If
                    ' A tax gets a row only when its amount is non-zero and INCLUIR says to
                    ' include it.
                    If importe <> 0 Then
                        If incluir Then
                            ROW_ = dsMovimientos_ventas_facturas_impuestos.VENTAS_FACTURAS_IMPUESTOS.NewVENTAS_FACTURAS_IMPUESTOSRow
                            ROW_.RENGLON = Me.CaluclaRenglonImpuestos
                            ROW_.TIPO_DETERMINACION = TiposDeterminaciones_CuentasCorrientes.COMBOS_MANUALES_TABLA_IMPUESTOS_VENTAS
                            ROW_.CODIGO = _impuesto.codigo
                            ROW_.DESCRIPCION = _impuesto.descripcion
                            ROW_.TIPO_IMPUESTO = _impuesto.tipo_impuesto
                            ROW_.TIPO_JURISDICCION_IIBB = _impuesto.tipo_jurisdiccion_iibb
                            ROW_.JURISDICCION_MUNICIPAL = _impuesto.jurisdiccion_municipal
                            ROW_.PORCENTAJE_IVA = porcentaje_iva
                            ' Base and amount are rounded to two decimals for storage; the IVA
                            ' percentage and rate are stored as computed.
                            ROW_.BASE_IMPONIBLE = Module2.Redondeo(base, 2)
                            ROW_.ALICUOTA = porcentaje
                            ROW_.IMPORTE = Module2.Redondeo(importe, 2)
                            ROW_.CODIGO_REGIMEN = _impuesto.codigo_regimen
                            ' New rows are marked neither modified nor deleted, so the next run
                            ' removes and rebuilds them at the cleanup step above.
                            ROW_.BORRADO = False
                            ROW_.MODIFICADO = False
                            dsMovimientos_ventas_facturas_impuestos.VENTAS_FACTURAS_IMPUESTOS.AddVENTAS_FACTURAS_IMPUESTOSRow(ROW_)
                        End If
                    End If
                End If
            End If
        Next

        Return True

    End Function

    Private Sub txtCodigo_lista_precios_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo_lista_precios.KeyPress
        ' Key filtering goes to KeyPressed in Numero_sin_punto mode.
        KeyPressed(e, KeyPressedENUM.Numero_sin_punto)
    End Sub

    Private Sub cmdNuevo_cliente_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNuevo_cliente.Click
        ' The button does the same work as the add-customer menu item by calling its handler.
        AgregarClienteToolStripMenuItem_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Runs only when occasional customer becomes checked; unchecking changes nothing here. It
    ''' opens the identity fields for typing, locks the customer number and search, and clears or
    ''' resets customer data.
    ''' </summary>
    Private Sub opClienteEventual_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles opCliente_eventual.CheckedChanged

        If Me.opCliente_eventual.Checked Then

            Me.txtTipo_documento.Enabled = True
            Me.txtNumero_documento.Enabled = True
            Me.txtNombre.Enabled = True

            Me.txtTipo_condicion_iva.Enabled = True

            Me.txtNumero_cliente.Enabled = False
            Me.cmdBuscarCliente.Enabled = False

            Me.txtNumero_cliente.Text = ""
            Me.txtNombre.Text = ""

            ' The IVA condition is cleared here and set again further down, so after this method
            ' it always shows Responsable_Inscripto.
            Me.txtTipo_condicion_iva.SelectedIndex = -1

            ' Occasional customers start with cash as the sale condition.
            Me.txtCondicion_venta.SelectedValue = CInt(TiposCondicionVentaENUM.Contado)

            Me.txtCalle.Text = ""
            Me.txtNumero_casa.Text = ""
            Me.txtPiso.Text = ""
            Me.txtDpto.Text = ""
            Me.txtLocalidad.Text = ""
            Me.txtCP.Text = ""
            Me.txtCodigo_provincia.SelectedIndex = -1

            Me.txtTipo_condicion_iva.SelectedValue = CInt(TiposCondicionIVAClientesENUM.Responsable_Inscripto)

            Me.txtTipo_documento.SelectedValue = TiposDocumentoENUM.Cuit

            ' Integer.MinValue in PARAMETRO_CODIGO_LISTA_PRECIOS means no default list was given,
            ' so the combo is left empty and the item search asks for one.
            If Me.PARAMETRO_CODIGO_LISTA_PRECIOS <> Integer.MinValue Then
                Me.txtCodigo_lista_precios.SelectedValue = Me.PARAMETRO_CODIGO_LISTA_PRECIOS
            Else
                Me.txtCodigo_lista_precios.SelectedIndex = -1
            End If

            ' Zero formatted with this pattern shows as 0.00, with the current culture's decimal
            ' separator.
            Me.txtPorcentaje_descuento.Text = Format(0, "###,###,##0.00")

            Me.ErrorDatosToolStripStatusLabel2.Text = ""

            ' Focus goes to the name box, the first field the user fills in for an occasional
            ' customer.
            Me.txtNombre.Focus()

        End If

    End Sub


End Class
