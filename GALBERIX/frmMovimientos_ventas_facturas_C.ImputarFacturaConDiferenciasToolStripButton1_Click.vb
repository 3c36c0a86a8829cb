' Adds invoice item lines that charge a customer for price differences on invoices chosen from a
' selection dialog. The click handler first validates the customer number. It then copies the
' checked invoices into a fresh dataset and passes it to CalcularDiferencia, which returns one
' difference amount per row. If the amounts add up to something other than zero, it appends one
' ITEMS row for each nonzero amount and advances the form's renglon counter for each. A price-list
' item code is required for this, and TOTALIZA runs at the end.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Datos_GT.mVariablesGlobales
Imports Fenix_Mensajes_Pantalla

Partial Public Class frmMovimientos_ventas_facturas_C
    Inherits System.Windows.Forms.Form

    Public Delegate Sub GraboEventHandler(ByVal registro As Integer)

    'GENERAR FACTURAS POR DIFERENCIA DE PRECIOS
    Private Sub ImputarFacturaConDiferenciasToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImputarFacturaConDiferenciasToolStripButton1.Click
        Dim CANCELADO As Boolean
        Dim facturas As DataSetMovimientos_ventas_facturas_calculo_diferencia_precios = New DataSetMovimientos_ventas_facturas_calculo_diferencia_precios

        Dim NUMERO_CLIENTE_FACTURAS As Integer
        ' TryParse fails on empty or non-numeric text such as "12a", so the error is shown before
        ' the dialog opens.
        If Not Integer.TryParse(Me.txtNumero_cliente.Text, NUMERO_CLIENTE_FACTURAS) Then
            oMessageBox.MostrarError("Número de cliente inválido.", "MOVIMIENTOS > VENTAS > FACTURAS > Factura por cambios de precio.", "", Nothing)
            Exit Sub
        End If

        With frmMovimientos_ventas_facturas_calcular_diferencia_precios_seleccionar_facturas
            ' The customer number is set before ShowDialog so the dialog has it while it is open.
            .PARAMETRO_NUMERO_CLIENTE = NUMERO_CLIENTE_FACTURAS

            .ShowDialog()

            ' The flag is copied out because the dialog is disposed at the end of this block and
            ' the outcome is needed afterwards.
            CANCELADO = .CANCELADO

            If Not .CANCELADO Then
                For indice As Integer = 0 To .FACTURAS.FACTURAS.Count - 1
                    If .FACTURAS.FACTURAS(indice).CHECKED Then
                        ' Only NUMERO_LOCAL and REGISTRO are copied; these two fields are all the
                        ' difference calculation receives for each checked invoice.
                        Dim nRENGLON_FACTURA As DataSetMovimientos_ventas_facturas_calculo_diferencia_precios.FACTURASRow = facturas.FACTURAS.NewFACTURASRow

                        nRENGLON_FACTURA.NUMERO_LOCAL = .FACTURAS.FACTURAS(indice).NUMERO_LOCAL
                        nRENGLON_FACTURA.REGISTRO = .FACTURAS.FACTURAS(indice).REGISTRO

                        facturas.FACTURAS.AddFACTURASRow(nRENGLON_FACTURA)
                    End If
                Next
            End If
            .Dispose()
        End With

        If Not CANCELADO Then
            Dim IMPORTES_DIFERENCIA As DataSetMovimientos_ventas_facturas_calculo_diferencia_precios

            'BUSCA LAS DIFERENCIAS DE PRECIOS
            IMPORTES_DIFERENCIA = oMovimientos_ventas_facturas_calcular_diferencia_precios_seleccionar_facturas_buscar.CalcularDiferencia(facturas)

            Dim IMPORTE_A_COBRAR As Decimal = 0

            ' The amounts are summed with their signs, so +50 and -50 give 0 and no line is added
            ' even though each amount is nonzero.
            For indice As Integer = 0 To IMPORTES_DIFERENCIA.IMPORTES_DIFERENCIA.Count - 1
                IMPORTE_A_COBRAR = IMPORTE_A_COBRAR + IMPORTES_DIFERENCIA.IMPORTES_DIFERENCIA(indice).IMPORTE_DIFERENCIA
            Next

            If IMPORTE_A_COBRAR = 0 Then
                oMessageBox.MostrarError("No se encontraron diferencias por cambio de precios.", "MOVIMIENTOS > VENTAS > FACTURAS > Factura por cambios de precio.", "", Nothing)

                Exit Sub
            Else
                Dim NUMERO_CLIENTE As Integer = Integer.Parse(txtNumero_cliente.Text)
                Dim CODIGO_ITEM As String

                ' The item code comes from the selected price list; an empty code ends the handler
                ' with no message and no lines added.
                CODIGO_ITEM = oBuscar_items_venta_con_precio.Facil(txtCodigo_lista_precios.SelectedValue)

                If CODIGO_ITEM <> "" Then
                    Dim renglones As Integer = 0

                    For indice As Integer = 0 To IMPORTES_DIFERENCIA.IMPORTES_DIFERENCIA.Count - 1
                        Dim renglon_importe As DataSetMovimientos_ventas_facturas_calculo_diferencia_precios.IMPORTES_DIFERENCIARow = IMPORTES_DIFERENCIA.IMPORTES_DIFERENCIA(indice)

                        ' Zero amounts are skipped so only invoices with a real difference get a
                        ' line; renglones counts the lines actually added.
                        If renglon_importe.IMPORTE_DIFERENCIA <> 0 Then
                            renglones = renglones + 1

                            Dim FILA As DataSetMovimientos_ventas_facturas_C.ITEMSRow

                            ' The form-level counter is incremented before use, so new lines
                            ' continue after the existing ones: if renglon is 3, two added lines
                            ' get 4 and 5.
                            Me.renglon += 1

                            FILA = dsMovimientos_ventas_facturas.ITEMS.NewITEMSRow
                            FILA.RENGLON = Me.renglon
                            FILA.CODIGO = CODIGO_ITEM
                            FILA.DESCRIPCION = oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION(CODIGO_ITEM, Nothing)
                            FILA.TIPO_UNIDAD_MEDIDA = oTABLA_ITEMS_VENTA.SELECT_TIPO_UNIDAD_MEDIDA(CODIGO_ITEM)
                            FILA.UNIDAD_MEDIDA = oTABLA_ITEMS_VENTA.SELECT_UNIDAD_MEDIDA(CODIGO_ITEM, Nothing)
                            ' Quantity is fixed at 1 and the price equals the difference, so each
                            ' line's amount is the difference itself, negative ones included.
                            FILA.CANTIDAD = "1"
                            FILA.PRECIO = Format(renglon_importe.IMPORTE_DIFERENCIA, mVariablesGlobales.FORMATO_PRECIO)
                            FILA.PORCENTAJE_BONIFICACION = Format(0, mVariablesGlobales.FORMATO_PRECIO)
                            FILA.IMPORTE_BONIFICACION = 0
                            FILA.CANTIDAD_REMITIDO = 0
                            FILA.NUMERO_LOTE = ""
                            FILA.TIPO_ITEM_STOCK = ""
                            FILA.CODIGO_LISTA_PRECIOS = 0
                            FILA.PRECIO_TABLA_ITEMS = 0
                            dsMovimientos_ventas_facturas.ITEMS.AddITEMSRow(FILA)

                            ' Moves the binding source onto the row just added, which leaves the
                            ' last inserted line selected.
                            bsITEMS.Position = bsITEMS.Find("RENGLON", renglon)
                        End If
                    Next

                    If renglones = 0 Then
                        oMessageBox.MostrarInformacion("No se encontraron diferencias de precio.", "MOVIMIENTOS > VENTAS > COMPROBANTES > Facturación por diferencias de precio.")

                        Exit Sub
                    Else
                        ' Totals are recalculated once, after all lines are in the table.
                        TOTALIZA()

                        oMessageBox.MostrarInformacion("Se establecio el importe a cobrar por diferencia de precios.", "MOVIMIENTOS > VENTAS > COMPROBANTES > Facturación por diferencias de precio.")
                    End If
                End If

            End If
        End If
    End Sub

End Class
