' Saves a point-of-sale ticket of comprobante type 1001 and handles its payment and credit checks.
' CERRAR_COMPROBANTE_TIPO_1001 writes the ticket straight into sales invoices under the next
' type-1001 counter number and may print it. GRABAR_COLA writes the same data into a queue table
' instead, GRABAR_TIQUE later moves a queued row into invoices, and BORRAR_COLA only marks a queue
' row with a state. The save methods share form-level fields (NUMERO1, NUMERO2, FECHA, totals,
' IMPORTE_PAGOS, IMPORTE_VUELTO) and the dsASIENTOS_TESORERIA dataset; VENTANA_PAGOS sets the
' payment amounts and empties that dataset, so it runs before a save. Purchase-voucher amounts are
' written to a central database in a second transaction that retries until it succeeds or the
' operator ends the application.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports ZenlaNix
Imports Fenix_Mensajes_Pantalla
Imports System.Data.SqlClient
Imports Gma.QrCodeNet.Encoding
Imports Gma.QrCodeNet.Encoding.Windows.Render
Imports System.Drawing.Printing
Imports Newtonsoft.Json

Partial Public Class frmPV_Movimientos_punto_de_venta
    Inherits System.Windows.Forms.Form


#Region "Variables 1001"


#End Region

#Region "Cerrar comprobante 1001"
    ''' <summary>
    ''' Returns True when the ticket is committed, even if printing then fails, and False when any
    ''' step inside the Try throws.
    ''' </summary>
    Private Function CERRAR_COMPROBANTE_TIPO_1001() As Boolean
        Dim numero_cliente As Integer

        ' The emission form is kept in a form field, so GRABAR_COLA will also use COMPROBANTE_X if
        ' it runs after this method.
        TIPO_FORMA_EMISION = TiposFormaEmisionFacturaENUM.COMPROBANTE_X
        ' The next number is the stored type-1001 counter of point of sale NUMERO1 plus one. For
        ' example, a counter of 41 gives ticket 42. The counter is written back only at the end of
        ' the transaction, so a failed save leaves it unchanged.
        NUMERO2 = oTABLA_PUNTOS_VENTA.SELECT_CONTADOR_FACTURAS(NUMERO1, 1001) + 1
        FECHA = Today

        ' An empty customer box becomes Integer.MinValue, which is passed as the customer number
        ' to the insert. The parse runs before the Try, so non-numeric text throws to the caller
        ' instead of showing the save error.
        If txtNumero_cliente.Text <> "" Then
            numero_cliente = Integer.Parse(txtNumero_cliente.Text)
        Else
            numero_cliente = Integer.MinValue
        End If

        Try
            Using cn As New SqlConnection(CADENA_CONEXION_SQLSERVER)
                cn.Open()
                Dim tr As SqlTransaction

                ' One local transaction holds the invoice insert, the last-register update and the
                ' counter update; all three take effect together at the commit.
                tr = cn.BeginTransaction

                'INSERTO LA FACTURA EN FACTURAS
                REGISTRO = oVENTAS_FACTURAS.INSERT(tr, TiposRegimenFacturacionENUM.NO_DEFINIDO, TIPO_FORMA_EMISION, FECHA, TIPO_COMPROBANTE, oTIPOS_COMPROBANTE.SELECT_LETRA(TIPO_COMPROBANTE), NUMERO1, NUMERO2, NUMERO2, numero_cliente, TIPO_CONDICION_IVA, TIPO_DOCUMENTO, NUMERO_DOCUMENTO, txtNombre_cliente.Text, "", "", "", "", "", "", oTABLA_PUNTOS_VENTA.SELECT_CODIGO_JURISDICCION(REGISTRO_CUIT, NUMERO1), "", TIPO_CONDICION_VENTA, TiposConceptoFacturaVentaENUM.PRODUCTOS,,,, PORCENTAJE_DESCUENTO - PORCENTAJE_RECARGO_CTACTE, SUMA_IMPORTE_DESCUENTO, SUMA_IMPORTE_GRAVADO, SUMA_IMPORTE_EXENTO, SUMA_IMPORTE_NO_GRAVADO, SUMA_IMPORTE_IVA, SUMA_IMPORTE_IMPUESTOS_INTERNOS, SUMA_IMPORTE_IMPUESTO_ICLYGN, SUMA_IMPORTE_IMPUESTO_TH, 0, 0, SUMA_IMPORTE_PERCEPCION_IIBB, SUMA_IMPORTE_PERCEPCION_MUNICIPAL, 0, 0, Decimal.Parse(txtImporte_total.Text), IMPORTE_PAGOS - IMPORTE_VUELTO, REDONDEO_CONTABLE, 0, "", PARAMETRO_NUMERO_VENDEDOR, TiposControlEntregaFacturaVentaENUM.SI, oConfiguracionLocalEmpresa.NUMERO_ALMACEN, "",, IMPORTE_PAGOS - IMPORTE_VUELTO, 0, PARAMETRO_NUMERO_CAJA, oTABLA_CAJAS.SELECT_NUMERO_CIERRE(PARAMETRO_NUMERO_CAJA),,,, 1, 1,, NUMERO_UNIDAD_NEGOCIO, NUMERO_ESTABLECIMIENTO, TiposMonedaENUM.PESOS, 1, TiposCobranzaFacturaCreditoENUM.CONTADO, False, dsVENTAS_FACTURAS, Nothing, oPV_Movimientos_punto_de_venta.dsASIENTOS_TESORERIA,,, Application.ProductVersion)

                '********************************************************************************************************************************************
                'Actualizar importes usado de vales de compra de EFT, si corresponde
                '********************************************************************************************************************************************
                If oPV_Movimientos_punto_de_venta.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_VALES_COMPRA.Count > 0 Then
                    ' Voucher amounts go to the central database on their own connection and
                    ' transaction, not inside tr. They are committed before tr, so they stay
                    ' written even if the local commit later fails.
                    Dim grabado_vales_usado As Boolean

                    ' Repeats the whole central update until it succeeds. If the operator answers
                    ' No, End stops the application at once and the local transaction is never
                    ' committed.
                    Do
                        Try
                            ' crear la conexión a la D.B. Central
                            Using cn_central As New SqlConnection(oDBCentral.CADENA_CONEXION_SQLSERVER_CENTRAL)
                            cn_central.Open()
                            Dim trCentral As SqlTransaction
                            trCentral = cn_central.BeginTransaction

                            For Each row In oPV_Movimientos_punto_de_venta.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_VALES_COMPRA
                                ' Passes each voucher row's record number and amount to the
                                ' central update, all inside trCentral.
                                oVALES_COMPRA.UPDATE_IMPORTE_USADO(trCentral, row.REGISTRO_VALE_COMPRA, row.IMPORTE)
                            Next row

                            trCentral.Commit()
                            cn_central.Close()
                            End Using
                            ' Logs only after the central commit has returned.
                            oMessageBox.GrabarArchivoLog("Log de control", "Los importes usado de vales de compra del tique " & NUMERO1.ToString("00000") & " - " & NUMERO2.ToString("00000000") & " han sido actualizados.", "MOVIMIENTOS > PUNTOS DE VENTA > Grabar", DialogResult.OK)
                            grabado_vales_usado = True
                        Catch ex As Exception
                            grabado_vales_usado = False
                            If oMessageBox.MostrarErrorReintentoSiNo("ERROR CRITICO: Falló la operación de actualizar Vales de Compra en Servidor Central." & vbNewLine &
                                                                    "No será posible emitir contravale. Tome nota del tique/factura de venta y comuníquelo a administración de inmediato." & vbNewLine & vbNewLine &
                                                                    "Excepción: " & ex.Message, "PUNTO DE VENTA > TIQUES > GRABAR > Grabando baja de tique de compra.") = DialogResult.No Then
                                End
                            End If
                        End Try
                    Loop Until grabado_vales_usado
                End If

                ' Records the new invoice register as the point of sale's last one and stores
                ' NUMERO2 as the new type-1001 counter, so the next call gets NUMERO2 + 1.
                oTABLA_PUNTOS_VENTA.UPDATE_ULTIMO_REGISTRO(tr, NUMERO1, REGISTRO)
                oTABLA_PUNTOS_VENTA.UPDATE_CONTADOR_FACTURAS(tr, NUMERO1, 1001, NUMERO2)
                tr.Commit()
            End Using
        Catch ex As Exception
            ' Leaving the Using without a commit disposes the connection, so the uncommitted
            ' invoice insert is rolled back.
            oMessageBox.MostrarError("Error al intentar grabar." & vbNewLine & vbNewLine & ex.Message, "MOVIMIENTOS > PUNTO DE VENTA > GRABAR")
            Return False
        End Try

        oMessageBox.GrabarArchivoLog("Log de control", "El tique número " & NUMERO1.ToString("00000") & " - " & NUMERO2.ToString("00000000") & " registro " & REGISTRO.ToString & " ha sido grabado en cola.", "MOVIMIENTOS > PUNTOS DE VENTA > Grabar", DialogResult.OK)

        'Impresión del comprobante X
        If oVENTAS_FACTURAS.SELECT_CONDICION_VENTA(P_NUMERO_LOCAL, REGISTRO) = TiposCondicionVentaENUM.CUENTA_CORRIENTE And oConfiguracionLocalEmpresa.IMPRIMIR_TIQUES_OTROS_CUENTA_CORRIENTE Or oVENTAS_FACTURAS.SELECT_CONDICION_VENTA(P_NUMERO_LOCAL, REGISTRO) = TiposCondicionVentaENUM.CONTADO And oConfiguracionLocalEmpresa.IMPRIMIR_TIQUES_1001_CONTADO Then
            ' Printing depends on the sale condition read back from the saved record. Because And
            ' binds tighter than Or, a current-account sale prints only when
            ' IMPRIMIR_TIQUES_OTROS_CUENTA_CORRIENTE is set, and a cash sale only when
            ' IMPRIMIR_TIQUES_1001_CONTADO is set.
            Dim impresora As String
            ' Uses the configured counter printer when one is named, otherwise the default
            ' printer.
            If oConfiguracionLocalEmpresa.IMPRESORA_CAJA_CONSUMIDOR_FINAL <> "" Then
                impresora = oConfiguracionLocalEmpresa.IMPRESORA_CAJA_CONSUMIDOR_FINAL
            Else
                impresora = oMovimientosVentasFacturacion.ObtenerDefaultPrinterName()
            End If

            Try
                ' The format code picks the layout. Codes 1 and 3 go through Crystal and get no
                ' printer name. Codes 2, 4 and 5 print to the chosen printer. Any other code
                ' prints nothing.
                Select Case oConfiguracionLocalEmpresa.FORMATO_IMPRESION_FACTURA_X_CONSUMIDOR_FINAL
                    Case 1
                        oMovimientos_ventas_facturas_imprimir_crystal_facturaX.ImprimirA4NormalCrystal(P_NUMERO_LOCAL, REGISTRO)
                    Case 2
                        oMovimientos_ventas_facturas_imprimir_facturaX_printer_object_A4.ImprimirA4EcoVerticalPrinterObject(P_NUMERO_LOCAL, REGISTRO, impresora)
                    Case 3
                        oMovimientos_ventas_facturas_imprimir_crystal_facturaX.ImprimirA4SinMembreteCrystal(P_NUMERO_LOCAL, REGISTRO)
                    Case 4
                        oMovimientos_ventas_facturas_imprimir_printer_rollo_facturaX.ImprimirTiqueRolloConEncabezadoRolloAncho(P_NUMERO_LOCAL, REGISTRO, impresora)
                    Case 5
                        oMovimientos_ventas_facturas_imprimir_printer_rollo_facturaX.ImprimirTiqueRolloAnchoSinMebrete(P_NUMERO_LOCAL, REGISTRO, impresora)
                End Select
            Catch ex As Exception
                ' A print failure only shows a message, because the ticket is already committed
                ' and can be reprinted.
                oMessageBox.MostrarExepcion("No fue posible imprimir el comprobante X en cuenta corriente.", "MOVIMIENTOS > PUNTOS DE VENTA > TIQUES > Grabar", ex, "Imprima el tique desde Facturación una vez resueldo el problema en windows.")
            End Try
        End If

        Return True
    End Function
#End Region

#Region "Grabar el Tique ya LISTO PARA GRABAR"
    ''' <summary>
    ''' Has no Try, so any exception reaches the caller, and the Using rolls back the uncommitted
    ''' insert and queue mark together. Returns the new invoice register.
    ''' </summary>
    Public Function GRABAR_TIQUE(ByVal registro_cola As Integer) As Integer
        Dim r As Integer      'registro insertado en facturas (objetivo)

        Using cn As New SqlConnection(CADENA_CONEXION_SQLSERVER)
            cn.Open()
            Dim tr As SqlTransaction

            ' The invoice copied from queue row registro_cola and the marking of that row as
            ' deleted with state OK share this transaction, so a queued ticket is never both
            ' invoiced and still pending.
            tr = cn.BeginTransaction

            'INSERTO LA FACTURA EN FACTURAS
            r = oVENTAS_FACTURAS.INSERT_FROM_COLA_VENTAS_FACTURAS(tr, P_NUMERO_LOCAL, registro_cola, "", Date.MinValue, Application.ProductVersion)

            'BORRO LA FACTURA DE LA COLA
            oCOLA_VENTAS_FACTURAS.UPDATE_BORRADO_TRUE(tr, P_NUMERO_LOCAL, registro_cola, TiposEstadoColaENUM.OK)

            '********************************************************************************************************************************************
            'Actualizar importes usado de vales de compra de EFT, si corresponde
            '********************************************************************************************************************************************
            If oPV_Movimientos_punto_de_venta.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_VALES_COMPRA.Count > 0 Then
                ' Reads the vouchers from the form's current dataset, not from the queued row, so
                ' the dataset must still hold this sale's vouchers. The retry loop behaves as in
                ' CERRAR_COMPROBANTE_TIPO_1001, and End leaves tr uncommitted.
                Dim grabado_vales_usado As Boolean

                Do
                    Try
                        ' crear la conexión a la D.B. Central
                        Using cn_central As New SqlConnection(oDBCentral.CADENA_CONEXION_SQLSERVER_CENTRAL)
                        cn_central.Open()
                        Dim trCentral As SqlTransaction
                        trCentral = cn_central.BeginTransaction

                        For Each row In oPV_Movimientos_punto_de_venta.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_VALES_COMPRA
                            oVALES_COMPRA.UPDATE_IMPORTE_USADO(trCentral, row.REGISTRO_VALE_COMPRA, row.IMPORTE)
                        Next row

                        trCentral.Commit()
                        cn_central.Close()
                        End Using
                        oMessageBox.GrabarArchivoLog("Log de control", "Los importes usado de vales de compra del tique " & NUMERO1.ToString("00000") & " - " & NUMERO2.ToString("00000000") & " han sido actualizados.", "MOVIMIENTOS > PUNTOS DE VENTA > Grabar", DialogResult.OK)
                        grabado_vales_usado = True
                    Catch ex As Exception
                        grabado_vales_usado = False
                        If oMessageBox.MostrarErrorReintentoSiNo("ERROR CRITICO: Falló la operación de actualizar Vales de Compra en Servidor Central." & vbNewLine &
                                                                "No será posible emitir contravale. Tome nota del tique/factura de venta y comuníquelo a administración de inmediato." & vbNewLine & vbNewLine &
                                                                "Excepción: " & ex.Message, "PUNTO DE VENTA > TIQUES > GRABAR > Grabando baja de tique de compra.") = DialogResult.No Then
                            End
                        End If
                    End Try
                Loop Until grabado_vales_usado
            End If

            ' Only the last register is updated here; this path reads and writes no type-1001
            ' counter.
            oTABLA_PUNTOS_VENTA.UPDATE_ULTIMO_REGISTRO(tr, NUMERO1, r)
            tr.Commit()

            ' The log uses the form's NUMERO1 and NUMERO2 fields, not numbers read from the queued
            ' row.
            oMessageBox.GrabarArchivoLog("Log de control", "El tique número " & NUMERO1.ToString("00000") & " - " & NUMERO2.ToString("00000000") & " registro " & r.ToString & " ha sido grabado.", "MOVIMIENTOS > PUNTOS DE VENTA > Grabar", DialogResult.OK)
        End Using

        Return r
    End Function

#End Region

#Region "Borrar cola 1001"
    ''' <summary>
    ''' Marks a queue row as deleted with the given state in its own short transaction. GRABAR_TIQUE
    ''' does the same inside its larger transaction with state OK.
    ''' </summary>
    Public Sub BORRAR_COLA(ByVal registro_cola As Integer, ByVal tipo_estado_cola As TiposEstadoColaENUM)
        Using cn As New SqlConnection(CADENA_CONEXION_SQLSERVER)
            cn.Open()
            Dim tr As SqlTransaction

            tr = cn.BeginTransaction

            oCOLA_VENTAS_FACTURAS.UPDATE_BORRADO_TRUE(tr, P_NUMERO_LOCAL, registro_cola, tipo_estado_cola)
            tr.Commit()
        End Using
    End Sub
#End Region


#Region "Grabar en Cola prioritaria 1001 -> 2003"
    ''' <summary>
    ''' Queues the ticket instead of invoicing it and returns the queue register. NUMERO2, FECHA and
    ''' TIPO_FORMA_EMISION must already be set, since no counter is read or updated here.
    ''' </summary>
    Public Function GRABAR_COLA() As Integer
        Dim r As Integer      'registro insertado
        Dim numero_cliente As Integer

        ' Same empty-customer rule as the direct save: Integer.MinValue stands for no customer.
        If txtNumero_cliente.Text <> "" Then
            numero_cliente = Integer.Parse(txtNumero_cliente.Text)
        Else
            numero_cliente = Integer.MinValue
        End If

        Dim tipo_regimen_facturacion As TiposRegimenFacturacionENUM
        ' The fiscal-controller check comes first. A comprobante type that allows both a fiscal
        ' controller and electronic invoicing gets REGIMEN_NORMAL; one that allows neither gets
        ' NO_DEFINIDO.
        If oTIPOS_COMPROBANTE.SELECT_ADMITE_CONTROLADOR_FISCAL(TIPO_COMPROBANTE) Then
            tipo_regimen_facturacion = TiposRegimenFacturacionENUM.REGIMEN_NORMAL
        ElseIf oTIPOS_COMPROBANTE.SELECT_ADMITE_FACTURA_ELECTRONICA(TIPO_COMPROBANTE) Then
            tipo_regimen_facturacion = TiposRegimenFacturacionENUM.FACTURA_ELECTRONICA
        Else
            tipo_regimen_facturacion = TiposRegimenFacturacionENUM.NO_DEFINIDO
        End If

        Using cn As New SqlConnection(CADENA_CONEXION_SQLSERVER)
            cn.Open()
            Dim tr As SqlTransaction

            tr = cn.BeginTransaction

            ' The queue row gets the same values as the direct invoice insert except for the
            ' regime chosen above.
            r = oCOLA_VENTAS_FACTURAS.INSERT(tr, tipo_regimen_facturacion, TIPO_FORMA_EMISION, FECHA, TIPO_COMPROBANTE, oTIPOS_COMPROBANTE.SELECT_LETRA(TIPO_COMPROBANTE), NUMERO1, NUMERO2, NUMERO2, numero_cliente, TIPO_CONDICION_IVA, TIPO_DOCUMENTO, NUMERO_DOCUMENTO, txtNombre_cliente.Text, "", "", "", "", "", "", oTABLA_PUNTOS_VENTA.SELECT_CODIGO_JURISDICCION(REGISTRO_CUIT, NUMERO1), "", TIPO_CONDICION_VENTA, TiposConceptoFacturaVentaENUM.PRODUCTOS,,,, PORCENTAJE_DESCUENTO - PORCENTAJE_RECARGO_CTACTE, SUMA_IMPORTE_DESCUENTO, SUMA_IMPORTE_GRAVADO, SUMA_IMPORTE_EXENTO, SUMA_IMPORTE_NO_GRAVADO, SUMA_IMPORTE_IVA, SUMA_IMPORTE_IMPUESTOS_INTERNOS, SUMA_IMPORTE_IMPUESTO_ICLYGN, SUMA_IMPORTE_IMPUESTO_TH, 0, 0, SUMA_IMPORTE_PERCEPCION_IIBB, SUMA_IMPORTE_PERCEPCION_MUNICIPAL, 0, 0, Decimal.Parse(txtImporte_total.Text), IMPORTE_PAGOS - IMPORTE_VUELTO, REDONDEO_CONTABLE, 0, "", PARAMETRO_NUMERO_VENDEDOR, TiposControlEntregaFacturaVentaENUM.SI, oConfiguracionLocalEmpresa.NUMERO_ALMACEN, "",, IMPORTE_PAGOS - IMPORTE_VUELTO, 0, PARAMETRO_NUMERO_CAJA, oTABLA_CAJAS.SELECT_NUMERO_CIERRE(PARAMETRO_NUMERO_CAJA),,,, 1, 1,, NUMERO_UNIDAD_NEGOCIO, NUMERO_ESTABLECIMIENTO, TiposMonedaENUM.PESOS, 1, TiposCobranzaFacturaCreditoENUM.CONTADO, False, dsVENTAS_FACTURAS, Nothing, oPV_Movimientos_punto_de_venta.dsASIENTOS_TESORERIA,,, Application.ProductVersion)

            tr.Commit()
        End Using
        ' Logs after the Using has closed, so the message is written only once the commit has
        ' succeeded.
        oMessageBox.GrabarArchivoLog("Log de control", "El tique número " & NUMERO1.ToString("00000") & " - " & NUMERO2.ToString("00000000") & " registro " & r.ToString & " ha sido grabado en cola.", "MOVIMIENTOS > PUNTOS DE VENTA > Grabar", DialogResult.OK)


        Return r
    End Function


#End Region


#Region "Función que realiza el pago"
    ''' <summary>
    ''' Returns True only when the payment form finishes without cancelling. The payment fields are
    ''' set only in that case.
    ''' </summary>
    Private Function VENTANA_PAGOS() As Boolean
        Dim numero_cliente As Integer
        Dim resultado As Boolean

        'cargar data set
        oPV_Movimientos_punto_de_venta.dsASIENTOS_TESORERIA = New DataSetASIENTOS_TESORERIA

        If txtNumero_cliente.Text <> "" Then
            numero_cliente = Integer.Parse(txtNumero_cliente.Text)
        Else
            numero_cliente = Integer.MinValue
        End If

        ' Uses the project's default instance of the payment form and places it over this form
        ' before setting its inputs.
        Dim f As frmPV_Movimientos_punto_de_venta_pago = My.Forms.frmPV_Movimientos_punto_de_venta_pago
        f.Top = Me.Top
        f.Left = Me.Left

        f.PARAMETRO_NUMERO_CAJA = PARAMETRO_NUMERO_CAJA
        f.PARAMETRO_TOTAL_VENTA = Decimal.Parse(txtImporte_total.Text)
        f.PARAMETRO_NOMBRE = txtNombre_cliente.Text

        ' Shown modally, so the amounts are read only after the operator closes it.
        f.ShowDialog()

        If f.CANCELADO = False Then 'Finalizó el cobro correctamente
            IMPORTE_PAGOS = Decimal.Parse(f.txtImporte_pagos.Text)
            IMPORTE_VUELTO = Decimal.Parse(f.txtImporte_vuelto.Text)
            ' The rest of the total goes to current account. For example, a total of 1000 with 700
            ' paid and no change leaves 300; 1200 paid with 200 change leaves 0.
            IMPORTE_CUENTA_CORRIENTE = IMPORTE_TOTAL - (IMPORTE_PAGOS - IMPORTE_VUELTO)

            ActualizarPanelTotalPagos()


            resultado = True
        Else
            resultado = False
        End If

        ' Disposing the default instance makes My.Forms build a new payment form on the next call,
        ' so no earlier input carries over. Setting f to Nothing clears only the local variable.
        f.Dispose()
        f = Nothing

        Return resultado
    End Function


#End Region

#Region "Validar crédito"
    ''' <summary>
    ''' Returns True when nothing goes to current account, or when the customer allows it and the
    ''' new amount fits the credit. Returns False after showing a message otherwise.
    ''' </summary>
    Private Function ValidaVentaCuentaCorriente(ByVal numero_cliente As Integer, ByVal importe_cuenta_corriente As Decimal) As Boolean

        If importe_cuenta_corriente <> 0 Then
            ' Type 2 is the one treated here as allowing current-account sales; any other type is
            ' refused at once.
            If oTABLA_CLIENTES.SELECT_TIPO_CUENTA_CORRIENTE(numero_cliente) = 2 Then 'admite ctacte
                'controlo que el importe no supere el saldo del cliente
                'obtengo importe
                If oTABLA_CLIENTES.SELECT_IMPORTE_CREDITO(numero_cliente) <> 0 Then
                    Dim importe_ctacte As Decimal

                    Try
                        ' A failure to read the balance from the central server refuses the sale
                        ' instead of assuming a balance.
                        importe_ctacte = oTABLA_CLIENTES.SELECT_CTACTE_SALDO(numero_cliente, Nothing, Nothing, True, True, 1)
                    Catch ex As Exception
                        oMessageBox.MostrarExepcion("No se pudo obtener el estado de cuenta corriente en el Servidor Central.", "MOVIMIENTOS > PUNTO DE VENTA > Ventana de pagos", ex, "Asegúrese de que el servidor está en operación.")
                        Return False
                    End Try

                    ' Equal to the limit still passes. For example, with a limit of 5000, a
                    ' balance of 4000 and 1000 on account gives 5000, which is accepted; 1200
                    ' gives 5200, which is refused.
                    If importe_ctacte + importe_cuenta_corriente > oTABLA_CLIENTES.SELECT_IMPORTE_CREDITO(numero_cliente) Then 'supera el crédito

                        Dim folio_remanente_cta_cte As Decimal
                        ' The remaining credit shown is the limit minus the balance, floored at 0.
                        ' For example, 5000 - 4200 shows 800, and a balance of 5300 shows 0. These
                        ' balance reads run outside the Try above.
                        If oTABLA_CLIENTES.SELECT_IMPORTE_CREDITO(numero_cliente) - oTABLA_CLIENTES.SELECT_CTACTE_SALDO(numero_cliente, Nothing, Nothing, True, True, 1) >= 0 Then
                            folio_remanente_cta_cte = oTABLA_CLIENTES.SELECT_IMPORTE_CREDITO(numero_cliente) - oTABLA_CLIENTES.SELECT_CTACTE_SALDO(numero_cliente, Nothing, Nothing, True, True, 1)
                        Else
                            folio_remanente_cta_cte = 0
                        End If

                        oMessageBox.MostrarError("Superó el crédito remanente de $ " & Format(folio_remanente_cta_cte, "###,###,##0.00") & vbNewLine,
                                              "MOVIMIENTOS > PUNTO DE VENTA > Pagos.")
                        Return False
                    Else 'no supera el crédito
                        Return True
                    End If
                Else
                    Return True
                End If
            Else
                oMessageBox.MostrarError("La venta en cuenta corriente no está habilitada en el cliente seleccionado.", "MOVIMIENTOS > PUNTOS DE VENTA > PAGO EN CUENTA CORRIENTE")
                Return False
            End If
        Else
            Return True
        End If


    End Function


#End Region
End Class
