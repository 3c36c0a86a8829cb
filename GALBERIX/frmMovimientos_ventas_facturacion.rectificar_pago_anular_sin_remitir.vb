' Two menu handlers on the sales-invoice grid act on the selected invoice: one re-edits how it was
' paid, the other opens the dialog that cancels quantities not yet delivered. The payment handler
' checks permission, cancellation, transmission and cash-closing state. It then loads the
' invoice's treasury entry and its detail tables into one typed dataset and hands that dataset to
' the collections dialog or the payments dialog, chosen by the voucher sign. On acceptance it
' writes the treasury entry and the invoice's cash, paid, sale-condition and cash-box fields in
' one local transaction, updates purchase vouchers on the central server in a second transaction,
' commits locally and reloads the grid row. The cancel handler applies stricter transmission
' checks, rejects credit notes and invoices whose delivery control is not ConRemito, and passes
' only the invoice key to its dialog.
Imports Fenix_Datos_GT
Imports Fenix_Seguridad_SQLServer_GT
Imports Fenix_Mensajes_Pantalla

Partial Public Class frmMovimientos_ventas_facturacion
    Inherits System.Windows.Forms.Form

#Region "RUTINAS"

    ''' <summary>
    ''' Rewrites the payments of the selected sales invoice. Every step needs the local number and
    ''' register read from the current grid row, and the treasury entry found from them. When
    ''' editing is blocked, the same dialog can still be opened read-only through vFlagModificar.
    ''' </summary>
    Private Sub RectificarPagoToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RectificarPagoToolStripMenuItem.Click
        ' Without MODIFICAR permission on this screen the handler ends silently, with no message.
        If oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "FACTURAS DE VENTA") Then
            Dim vTRetencionPracticadaGanancias As mTiposGeneral.TRetencionPracticadaGanancias


            If Me.dg.CurrentRow Is Nothing Then
                MessageBox.Show("Seleccione un comprobante.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                Exit Sub
            Else

                ' The local number and register together form the invoice key that is passed to
                ' every oVENTAS_FACTURAS call below.
                Dim vNumeroLocalVenta As Byte = CType(Me.dg.CurrentRow.Cells(Me.dgcNumero_local.Name).Value, Byte)
                Dim vRegistroVenta As Integer = CType(Me.dg.CurrentRow.Cells(Me.dgcRegistro.Name).Value, Integer)

                ' Cancelled invoices are rejected before any cash-box or treasury data is queried.
                If oVENTAS_FACTURAS.SELECT_ANULADO(vNumeroLocalVenta, vRegistroVenta) = True Then
                    MessageBox.Show("La factura está anulada.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                    Exit Sub
                End If

                ' Cash box and closing number are read up front because the closing check below
                ' needs both, and INSERT later stores them on a new treasury entry.
                Dim vNumeroCaja As Int16 = oVENTAS_FACTURAS.SELECT_NUMERO_CAJA(vNumeroLocalVenta, vRegistroVenta)
                Dim vNumeroCierreCaja As Integer = oVENTAS_FACTURAS.SELECT_NUMERO_CIERRE_CAJA(vNumeroLocalVenta, vRegistroVenta)

                ' Starts editable, and each of the two checks below can switch it off. The dialogs
                ' receive it as PARAMETRO_FLAG_MODIFICA.
                Dim vFlagModificar As Boolean = True


                ' Both checks run only when mDB.P_NUMERO_LOCAL is non-zero. With zero, the payment
                ' always stays editable.
                If mDB.P_NUMERO_LOCAL <> 0 Then
                    ' A False archive flag is treated as already transmitted: editing is switched
                    ' off and the user may still go on to view only. Answering Yes does not skip
                    ' the closing check that follows, so the user can be asked twice.
                    If oVENTAS_FACTURAS.SELECT_FLAG_ARCHIVAR(vNumeroLocalVenta, vRegistroVenta) = False Then
                        vFlagModificar = False
                        oMessageBox.MostrarError("El registro ya fue transmitido al Servidor Central.", "MOVIMIENTOS > REMITOS > Modificar", "", Nothing)
                        If MessageBox.Show("Desea ver el pago si modificar?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = System.Windows.Forms.DialogResult.No Then
                            Exit Sub
                        End If
                    End If
                    ' If the invoice's cash box and closing number match an existing cash closing,
                    ' the payment is locked in the same way and the user may only view it.
                    If oCIERRES_CAJA.EXISTE(vNumeroLocalVenta, vNumeroCaja, vNumeroCierreCaja) Then
                        vFlagModificar = False
                        oMessageBox.MostrarError("El movimiento está incluido en el cierre de la caja Nº: " & CType(vNumeroCaja, String) & " CIERRE: " & CType(vNumeroCierreCaja, String) & ".", "MOVIMIENTOS > REMITOS > Modificar", "Solicite en administración la rectificación que desea realizar luego del procedimiento de transmisión al Servidor central.", Nothing)
                        If MessageBox.Show("Desea ver el pago sin modificar?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = System.Windows.Forms.DialogResult.No Then
                            Exit Sub
                        End If
                    End If
                End If

                ' Only an editable payment lets the user pick a cash box, starting from the
                ' invoice's current one. The chosen box is later written to the invoice and to any
                ' new treasury entry.
                If vFlagModificar = True Then
                    vNumeroCaja = oBuscar_numero_cajas.Buscar(False, vNumeroCaja)
                    ' For an Int16, Nothing compares as 0, so a search that returns 0 ends the
                    ' handler without saving.
                    If vNumeroCaja = Nothing Then
                        Exit Sub
                    End If
                End If

                ' Finds the treasury entry recorded for this invoice as a FacturasVenta movement.
                ' Its local number and register key every detail query below, and a register of 0
                ' later decides between INSERT and UPDATE.
                Dim vNumeroLocalTesoreria As Byte = oASIENTOS_TESORERIA.SELECT_NUMERO_LOCAL(mTiposGeneral.TiposMovimientosTesoreriaENUM.FacturasVenta, vNumeroLocalVenta, vRegistroVenta)
                Dim vRegistroTesoreria As Integer = oASIENTOS_TESORERIA.SELECT_REGISTRO(mTiposGeneral.TiposMovimientosTesoreriaENUM.FacturasVenta, vNumeroLocalVenta, vRegistroVenta)

                ' This dataset carries the payment breakdown into the dialog and back out. The
                ' dialog returns it edited, and it then goes to the treasury INSERT or UPDATE and
                ' to the purchase-voucher update.
                Dim vDataSetAsientosTesoreria As New DataSetASIENTOS_TESORERIA


                ' Keeps its default field values if no IVA withholding row is found below.
                Dim vRetencionSufridaIVA As New mTiposGeneral.TRetencionSufridaIVA


                Dim vCancelado As Boolean
                Dim vTotalPagos As Decimal

                Dim vTotalVenta, vTotalPagadoOriginal, vTotalContado As Decimal

                Dim vMensaje As String

                ' All detail tables are read on this one connection, filtered by company CUIT
                ' register and the treasury key.
                Using vCN As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER())
                    vCN.Open()

                    ' Adds the payment-type description as DESCRIPCION_TIPO_MEDIO_PAGO next to
                    ' each imputation row by joining TIPOS_MEDIO_PAGO on the payment-type code.
                    Using vDA As New SqlClient.SqlDataAdapter("SELECT *, TIPOS_MEDIO_PAGO.DESCRIPCION AS DESCRIPCION_TIPO_MEDIO_PAGO FROM ASIENTOS_TESORERIA_IMPUTACIONES INNER JOIN TIPOS_MEDIO_PAGO ON TIPOS_MEDIO_PAGO.TIPO = ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO WHERE ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT = @REGISTRO_CUIT AND ASIENTOS_TESORERIA_IMPUTACIONES.NUMERO_LOCAL = @NUMERO_LOCAL AND ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO = @REGISTRO", vCN)
                        vDA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                        vDA.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", vNumeroLocalTesoreria)
                        vDA.SelectCommand.Parameters.AddWithValue("@REGISTRO", vRegistroTesoreria)
                        vDA.Fill(vDataSetAsientosTesoreria.ASIENTOS_TESORERIA_IMPUTACIONES)
                    End Using

                    ' Debit cards, third-party cheques, own cheques and purchase vouchers each
                    ' fill their own table of the typed dataset, using the same three parameters.
                    Using vDA As New SqlClient.SqlDataAdapter("SELECT * FROM ASIENTOS_TESORERIA_TARJETAS_DEBITO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", vCN)
                        vDA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                        vDA.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", vNumeroLocalTesoreria)
                        vDA.SelectCommand.Parameters.AddWithValue("@REGISTRO", vRegistroTesoreria)
                        vDA.Fill(vDataSetAsientosTesoreria.ASIENTOS_TESORERIA_TARJETAS_DEBITO)
                    End Using

                    Using vDA As New SqlClient.SqlDataAdapter("SELECT * FROM ASIENTOS_TESORERIA_CHEQUES_TERCEROS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", vCN)
                        vDA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                        vDA.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", vNumeroLocalTesoreria)
                        vDA.SelectCommand.Parameters.AddWithValue("@REGISTRO", vRegistroTesoreria)
                        vDA.Fill(vDataSetAsientosTesoreria.ASIENTOS_TESORERIA_CHEQUES_TERCEROS)
                    End Using

                    Using vDA As New SqlClient.SqlDataAdapter("SELECT * FROM ASIENTOS_TESORERIA_CHEQUES_PROPIOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", vCN)
                        vDA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                        vDA.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", vNumeroLocalTesoreria)
                        vDA.SelectCommand.Parameters.AddWithValue("@REGISTRO", vRegistroTesoreria)
                        vDA.Fill(vDataSetAsientosTesoreria.ASIENTOS_TESORERIA_CHEQUES_PROPIOS)
                    End Using

                    Using vDA As New SqlClient.SqlDataAdapter("SELECT * FROM ASIENTOS_TESORERIA_VALES_COMPRA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", vCN)
                        vDA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                        vDA.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", vNumeroLocalTesoreria)
                        vDA.SelectCommand.Parameters.AddWithValue("@REGISTRO", vRegistroTesoreria)
                        vDA.Fill(vDataSetAsientosTesoreria.ASIENTOS_TESORERIA_VALES_COMPRA)
                    End Using


                    ' Only the first IVA withholding row is read, field by field, into
                    ' vRetencionSufridaIVA. Any further rows are ignored.
                    Using vCM As New SqlClient.SqlCommand("SELECT * FROM ASIENTOS_TESORERIA_RETENCION_IVA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", vCN)
                        vCM.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                        vCM.Parameters.AddWithValue("@NUMERO_LOCAL", vNumeroLocalTesoreria)
                        vCM.Parameters.AddWithValue("@REGISTRO", vRegistroTesoreria)

                        Using vDR As SqlClient.SqlDataReader = vCM.ExecuteReader
                            If vDR.Read() = True Then
                                vRetencionSufridaIVA.fecha = CType(vDR("FECHA"), Date)
                                vRetencionSufridaIVA.codigo_regimen = CType(vDR("codigo_regimen"), Int16)
                                vRetencionSufridaIVA.numero_certificado = vDR("numero_certificado").ToString
                                vRetencionSufridaIVA.importe = Convert.ToDecimal(vDR("importe"))
                            End If
                        End Using
                    End Using

                    ' Unlike the other loads, this adapter gets the connection string instead of
                    ' vCN, so the fill opens and closes a connection of its own.
                    Using vCM As New SqlClient.SqlDataAdapter("SELECT * FROM ASIENTOS_TESORERIA_RETENCION_IIBB WHERE REGISTRO_CUIT = @REGISTRO_CUIT And NUMERO_LOCAL = @NUMERO_LOCAL And REGISTRO = @REGISTRO", mDB.CADENA_CONEXION_SQLSERVER)
                        vCM.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                        vCM.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", vNumeroLocalTesoreria)
                        vCM.SelectCommand.Parameters.AddWithValue("@REGISTRO", vRegistroTesoreria)
                        vCM.Fill(vDataSetAsientosTesoreria.ASIENTOS_TESORERIA_RETENCION_SUFRIDA_IIBB)
                    End Using

                    Using vCM As New SqlClient.SqlCommand("SELECT * FROM ASIENTOS_TESORERIA_RETENCION_PRACTICADA_GANANCIAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", vCN)
                        vCM.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                        vCM.Parameters.AddWithValue("@NUMERO_LOCAL", vNumeroLocalTesoreria)
                        vCM.Parameters.AddWithValue("@REGISTRO", vRegistroTesoreria)
                        Using vDR As SqlClient.SqlDataReader = vCM.ExecuteReader
                            If vDR.Read = True Then
                                vTRetencionPracticadaGanancias.fecha = CType(vDR("FECHA"), Date)
                                vTRetencionPracticadaGanancias.importe_pagos_mes = CType(vDR("IMPORTE_PAGOS_MES"), Decimal)
                                vTRetencionPracticadaGanancias.importe_retencion_acumulada_mes = CType(vDR("IMPORTE_RETENCIONES_MES"), Decimal)
                                vTRetencionPracticadaGanancias.importe_neto_orden_pago = CType(vDR("IMPORTE_NETO"), Decimal)
                                vTRetencionPracticadaGanancias.porcentaje = CType(vDR("PORCENTAJE"), Decimal)
                                vTRetencionPracticadaGanancias.importe_retencion = CType(vDR("IMPORTE_RETENCION"), Decimal)
                                vTRetencionPracticadaGanancias.importe_retenido = CType(vDR("IMPORTE_RETENIDO"), Decimal)
                                vTRetencionPracticadaGanancias.numero_certificado = CType(vDR("NUMERO_CERTIFICADO"), Integer)
                                vTRetencionPracticadaGanancias.codigo_regimen = CType(vDR("CODIGO_REGIMEN"), Int16)
                            End If
                        End Using
                    End Using

                End Using


                ' The dialogs work in the main currency, so the invoice total is multiplied by its
                ' rate. Example: a total of 100 at a rate of 2 gives 200.
                vTotalVenta = oVENTAS_FACTURAS.SELECT_IMPORTE_TOTAL(vNumeroLocalVenta, vRegistroVenta) * oVENTAS_FACTURAS.SELECT_COTIZACION_MONEDA(vNumeroLocalVenta, vRegistroVenta)

                ' A voucher sign of 1 opens the collections dialog. Any other sign, such as the
                ' negative sign used by credit notes, opens the payments dialog.
                If oTIPOS_COMPROBANTE.SELECT_SIGNO(oVENTAS_FACTURAS.SELECT_TIPO_COMPROBANTE(vNumeroLocalVenta, vRegistroVenta)) = 1 Then

                    ' Accessing the form through its default instance and disposing it at the end
                    ' means the next use starts with a fresh form.
                    With frmMovimientos_tesoreria_cobros
                        .PARAMETRO_NOMBRE = oVENTAS_FACTURAS.SELECT_NOMBRE(vNumeroLocalVenta, vRegistroVenta)

                        .PARAMETRO_NUMERO_CAJA = vNumeroCaja

                        .PARAMETRO_TIPO_MOVIMIENTO = mTiposGeneral.TiposMovimientosTesoreriaENUM.FacturasVenta

                        .PARAMETRO_NUMERO_LOCAL_MOVIMIENTO = vNumeroLocalVenta
                        .PARAMETRO_REGISTRO_MOVIMIENTO = vRegistroVenta

                        .PARAMETRO_TOTAL_COMPROBANTE = vTotalVenta

                        ' Withholdings are never offered when collecting. The payments branch
                        ' allows them only for CUIT document types.
                        .PARAMETRO_ADMITE_RETENCIONES = False

                        .PARAMETRO_ASIENTOS_TESORERIA = vDataSetAsientosTesoreria

                        .PARAMETRO_RETENCION_SUFRIDA_IVA = vRetencionSufridaIVA

                        .PARAMETRO_FECHA = oVENTAS_FACTURAS.SELECT_FECHA(vNumeroLocalVenta, vRegistroVenta)

                        .PARAMETRO_FLAG_MODIFICA = vFlagModificar

                        .ShowDialog()

                        ' When not cancelled, the edited dataset and IVA withholding replace the
                        ' local copies.
                        If Not .CANCELADO Then
                            vDataSetAsientosTesoreria = .PARAMETRO_ASIENTOS_TESORERIA
                            vRetencionSufridaIVA = .PARAMETRO_RETENCION_SUFRIDA_IVA
                            ' The dialog's payment figure is converted back to invoice currency.
                            ' Example: 200 shown at a rate of 2 gives vTotalPagos 100.
                            vTotalPagos = Decimal.Parse(.txtImporte_pagos.Text) / oVENTAS_FACTURAS.SELECT_COTIZACION_MONEDA(vNumeroLocalVenta, vRegistroVenta)
                            vCancelado = False
                        Else
                            vCancelado = True
                        End If

                        .Dispose()
                    End With

                Else
                    With frmMovimientos_tesoreria_pagos
                        .PARAMETRO_NUMERO_PROVEEDOR = Integer.MinValue

                        .PARAMETRO_NUMERO_CAJA = vNumeroCaja

                        .PARAMETRO_TIPO_MOVIMIENTO = mTiposGeneral.TiposMovimientosTesoreriaENUM.FacturasVenta
                        .PARAMETRO_NUMERO_LOCAL_MOVIMIENTO = vNumeroLocalVenta
                        .PARAMETRO_REGISTRO_MOVIMIENTO = vRegistroVenta
                        ' Withholdings are enabled only when the invoice's document type is CUIT.
                        .PARAMETRO_ADMITE_RETENCIONES = (oVENTAS_FACTURAS.SELECT_TIPO_DOCUMENTO(vNumeroLocalVenta, vRegistroVenta) = mTiposGeneral.TiposCodigoDocumentoENUM.CUIT)
                        ' The total is passed negated and converted with the exchange rate, as in
                        ' the cobros dialog.
                        .PARAMETRO_TOTAL_COMPROBANTE = -vTotalVenta
                        .PARAMETRO_DATASET_ASIENTOS_TESORERIA = vDataSetAsientosTesoreria
                        .PARAMETRO_FECHA = oVENTAS_FACTURAS.SELECT_FECHA(vNumeroLocalVenta, vRegistroVenta)
                        .PARAMETRO_FLAG_MODIFICA = vFlagModificar

                        .ShowDialog()

                        If Not .CANCELADO Then
                            vDataSetAsientosTesoreria = .PARAMETRO_DATASET_ASIENTOS_TESORERIA
                            ' Credit-type invoices get the total negated, so their payments are
                            ' stored as a negative amount. As in the cobros branch, the dialog's
                            ' figure is divided by the rate to get back to invoice currency.
                            vTotalPagos = Decimal.Negate(Decimal.Parse(.txtTotal_pagos.Text) / oVENTAS_FACTURAS.SELECT_COTIZACION_MONEDA(vNumeroLocalVenta, vRegistroVenta))
                            vCancelado = False
                        Else
                            vCancelado = True
                        End If

                        .Dispose()
                    End With
                End If

                ' Nothing is written if the dialog was cancelled.
                If vCancelado = False Then
                    ' The paid and cash amounts are read before any update so the new paid amount
                    ' can be rebuilt from them.
                    vTotalPagadoOriginal = oVENTAS_FACTURAS.SELECT_IMPORTE_PAGADO(vNumeroLocalVenta, vRegistroVenta)
                    vTotalContado = oVENTAS_FACTURAS.SELECT_IMPORTE_CONTADO(vNumeroLocalVenta, vRegistroVenta)

                    Using vCN As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER())
                        vCN.Open()

                        ' All local writes below share vTR, and it is committed only after the
                        ' central purchase-voucher update has succeeded.
                        Dim vTR As SqlClient.SqlTransaction = vCN.BeginTransaction()

                        ' A zero payment total removes the treasury entry and leaves the whole
                        ' invoice on current account. Any other total saves the entry.
                        If vTotalPagos <> 0 Then

                            ' A non-zero register means an entry already exists and is updated in
                            ' place. Otherwise INSERT creates one, also storing the cash box and
                            ' closing number, and returns the new register.
                            If vRegistroTesoreria <> 0 Then
                                oASIENTOS_TESORERIA.UPDATE(vTR, vNumeroLocalTesoreria, vRegistroTesoreria, mTiposGeneral.TiposMovimientosTesoreriaENUM.FacturasVenta, vNumeroLocalVenta, vRegistroVenta, oVENTAS_FACTURAS.SELECT_TIPO_COMPROBANTE(vNumeroLocalVenta, vRegistroVenta), oVENTAS_FACTURAS.SELECT_FECHA(vNumeroLocalVenta, vRegistroVenta), oTIPOS_COMPROBANTE.SELECT_DESCRIPCION_CORTA(oVENTAS_FACTURAS.SELECT_TIPO_COMPROBANTE(vNumeroLocalVenta, vRegistroVenta)), oVENTAS_FACTURAS.SELECT_LETRA(vNumeroLocalVenta, vRegistroVenta), oVENTAS_FACTURAS.SELECT_NUMERO1(vNumeroLocalVenta, vRegistroVenta), oVENTAS_FACTURAS.SELECT_NUMERO2(vNumeroLocalVenta, vRegistroVenta), oVENTAS_FACTURAS.SELECT_NUMERO_CLIENTE(vNumeroLocalVenta, vRegistroVenta), Integer.MinValue, oVENTAS_FACTURAS.SELECT_TIPO_DOCUMENTO(vNumeroLocalVenta, vRegistroVenta), oVENTAS_FACTURAS.SELECT_NUMERO_DOCUMENTO(vNumeroLocalVenta, vRegistroVenta), oVENTAS_FACTURAS.SELECT_NOMBRE(vNumeroLocalVenta, vRegistroVenta), oVENTAS_FACTURAS.SELECT_DESCRIPCION(vNumeroLocalVenta, vRegistroVenta), vTotalPagos, oVENTAS_FACTURAS.SELECT_TIPO_MONEDA(vNumeroLocalVenta, vRegistroVenta), oVENTAS_FACTURAS.SELECT_COTIZACION_MONEDA(vNumeroLocalVenta, vRegistroVenta), vDataSetAsientosTesoreria, vRetencionSufridaIVA, Nothing, Nothing, Nothing)
                            Else
                                vRegistroTesoreria = oASIENTOS_TESORERIA.INSERT(vTR, mTiposGeneral.TiposMovimientosTesoreriaENUM.FacturasVenta, vNumeroLocalVenta, vRegistroVenta, oVENTAS_FACTURAS.SELECT_TIPO_COMPROBANTE(vNumeroLocalVenta, vRegistroVenta), oVENTAS_FACTURAS.SELECT_FECHA(vNumeroLocalVenta, vRegistroVenta), oTIPOS_COMPROBANTE.SELECT_DESCRIPCION_CORTA(oVENTAS_FACTURAS.SELECT_TIPO_COMPROBANTE(vNumeroLocalVenta, vRegistroVenta)), oVENTAS_FACTURAS.SELECT_LETRA(vNumeroLocalVenta, vRegistroVenta), oVENTAS_FACTURAS.SELECT_NUMERO1(vNumeroLocalVenta, vRegistroVenta), oVENTAS_FACTURAS.SELECT_NUMERO2(vNumeroLocalVenta, vRegistroVenta), oVENTAS_FACTURAS.SELECT_NUMERO_CLIENTE(vNumeroLocalVenta, vRegistroVenta), Integer.MinValue, oVENTAS_FACTURAS.SELECT_TIPO_DOCUMENTO(vNumeroLocalVenta, vRegistroVenta), oVENTAS_FACTURAS.SELECT_NUMERO_DOCUMENTO(vNumeroLocalVenta, vRegistroVenta), oVENTAS_FACTURAS.SELECT_NOMBRE(vNumeroLocalVenta, vRegistroVenta), oVENTAS_FACTURAS.SELECT_DESCRIPCION(vNumeroLocalVenta, vRegistroVenta), vTotalPagos, oVENTAS_FACTURAS.SELECT_TIPO_MONEDA(vNumeroLocalVenta, vRegistroVenta), oVENTAS_FACTURAS.SELECT_COTIZACION_MONEDA(vNumeroLocalVenta, vRegistroVenta), vNumeroCaja, vNumeroCierreCaja, vDataSetAsientosTesoreria, vRetencionSufridaIVA, Nothing, Nothing, Nothing, Nothing)
                            End If

                        Else
                            ' The text argument is the reason handed to DELETE: payments removed
                            ' and moved to current account.
                            oASIENTOS_TESORERIA.DELETE(vTR, vNumeroLocalTesoreria, vRegistroTesoreria, "ELIMINA PAGOS Y PASA A CUENTA CORRIENTE")
                        End If

                        ' The cash amount becomes exactly the new payment total, which the next
                        ' line relies on to replace the old cash share.
                        oVENTAS_FACTURAS.UPDATE_IMPORTE_CONTADO(vTR, vNumeroLocalVenta, vRegistroVenta, vTotalPagos)
                        ' Example: paid 150, of which 50 was cash, and new payments of 80, give
                        ' 150 - 50 + 80 = 180.
                        oVENTAS_FACTURAS.UPDATE_IMPORTE_PAGADO(vTR, vNumeroLocalVenta, vRegistroVenta, vTotalPagadoOriginal - vTotalContado + vTotalPagos) ' Resto lo entregado y sumo lo actual.

                        ' Absolute values let credit-type invoices, whose payments are negative,
                        ' match as well. Example: payments of -100 on a total of 100 give Contado,
                        ' while -60 gives Cuotas.
                        If Math.Abs(vTotalPagos) = Math.Abs(oVENTAS_FACTURAS.SELECT_IMPORTE_TOTAL(vNumeroLocalVenta, vRegistroVenta)) Then
                            oVENTAS_FACTURAS.UPDATE_CONDICION_VENTA(vTR, vNumeroLocalVenta, vRegistroVenta, mTiposGeneral.TiposCondicionVentaENUM.Contado)
                        Else
                            oVENTAS_FACTURAS.UPDATE_CONDICION_VENTA(vTR, vNumeroLocalVenta, vRegistroVenta, mTiposGeneral.TiposCondicionVentaENUM.Cuotas)
                        End If
                        ' Only the cash box is changed here. The closing number stays as stored.
                        oVENTAS_FACTURAS.UPDATE_NUMERO_CAJA(vTR, vNumeroLocalVenta, vRegistroVenta, vNumeroCaja)


                        ' Purchase vouchers live on the central server, so they are updated there
                        ' in a separate connection and transaction while the local transaction
                        ' stays open and uncommitted.
                        If vDataSetAsientosTesoreria.ASIENTOS_TESORERIA_VALES_COMPRA.Count > 0 Then
                            Dim vGrabado As Boolean
                            ' Repeats until the central update commits. Each failure asks the user
                            ' whether to retry.
                            Do
                                Try
                                    Using vCNC As New SqlClient.SqlConnection(oDBCentral.CADENA_CONEXION_SQLSERVER_CENTRAL)
                                    vCNC.Open()

                                    Dim vTRC As SqlClient.SqlTransaction = vCNC.BeginTransaction

                                    For Each vValeCompra As DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_VALES_COMPRARow In vDataSetAsientosTesoreria.ASIENTOS_TESORERIA_VALES_COMPRA
                                        ' Records each voucher row's IMPORTE as the used amount of
                                        ' the voucher identified by REGISTRO_VALE_COMPRA.
                                        oVALES_COMPRA.UPDATE_IMPORTE_USADO(vTRC, vValeCompra.REGISTRO_VALE_COMPRA, vValeCompra.IMPORTE)
                                    Next

                                    vTRC.Commit()
                                    vCNC.Close()
                                    vGrabado = True
                                    End Using

                                Catch ex As Exception
                                    vGrabado = False
                                    ' Answering No runs End, which stops the whole application at
                                    ' once, so vTR is never committed.
                                    If oMessageBox.MostrarErrorReintentoSiNo("ERROR CRITICO: Falló la operación de actualizar Vales de Compra en Servidor Central." & vbNewLine & "No será posible emitir contravale. Tome nota del tique/factura de venta y comuníquelo a administración de inmediato." & vbNewLine & vbNewLine & "Excepción: " & ex.Message, "PUNTO DE VENTA > TIQUES > GRABAR > Grabando baja de tique de compra.", MessageBoxDefaultButton.Button1) = System.Windows.Forms.DialogResult.No Then
                                        End
                                    End If
                                End Try
                            Loop While vGrabado = False
                        End If

                        ' The local changes are committed only after the central voucher update,
                        ' or straight away when there are no voucher rows.
                        vTR.Commit()
                    End Using


                    ' The edited row is dropped from the grid and the table, then reloaded from
                    ' the database with its new values.
                    dg.Rows.Remove(Me.dg.CurrentRow)
                    Me.dtREGISTROS.AcceptChanges()

                    ' vMensaje holds the main-currency invoice query, narrowed to this single
                    ' invoice's key.
                    vMensaje = oVENTAS_FACTURAS.SQL(mTiposGeneral.TiposConversionMonetariaENUM.MonedaPrincipal) & " WHERE VENTAS_FACTURAS.REGISTRO_CUIT = @REGISTRO_CUIT AND VENTAS_FACTURAS.NUMERO_LOCAL = @NUMERO_LOCAL AND VENTAS_FACTURAS.REGISTRO = @REGISTRO"

                    Using vDA As New SqlClient.SqlDataAdapter(vMensaje, mDB.CADENA_CONEXION_SQLSERVER())
                        vDA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                        vDA.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", vNumeroLocalVenta)
                        vDA.SelectCommand.Parameters.AddWithValue("@REGISTRO", vRegistroVenta)
                        Dim vDT As New DataTable
                        vDA.Fill(vDT)
                        ' Assumes the invoice is still present after saving, since row 0 is read
                        ' without checking the count.
                        Me.dtREGISTROS.ImportRow(vDT.Rows(0))
                        ' Moves the binding back to the reloaded row by matching CLAVE_UNICA.
                        Me.bsREGISTROS.Position = Me.bsREGISTROS.Find("CLAVE_UNICA", vDT.Rows(0).Item("CLAVE_UNICA"))
                    End Using

                    ' Runs after the refreshed row has been imported, so it sees the updated
                    ' values.
                    Call TOTALIZA()

                    MessageBox.Show("El registro ha sido grabado." & vbNewLine & vbNewLine & "IMPORTANTE: Note que pudo cambiar el número de caja sin embargo para cambiar el número de cierre debe hacerlo por la correspondiente opción de Cambiar el número de cierre de caja.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the dialog that cancels undelivered quantities of the selected invoice. It uses the
    ''' same permission and selection checks as the payment handler.
    ''' </summary>
    Private Sub AnularFacturasSinRemitirToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AnularFacturasSinRemitirToolStripMenuItem.Click
        If oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "FACTURAS DE VENTA") Then
            If Me.dg.CurrentRow Is Nothing Then
                MessageBox.Show("Seleccione un comprobante.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                Exit Sub
            Else

                Dim vNumeroLocal As Byte = CType(Me.dg.CurrentRow.Cells(Me.dgcNumero_local.Name).Value, Byte)
                Dim vRegistro As Integer = CType(Me.dg.CurrentRow.Cells(Me.dgcRegistro.Name).Value, Integer)


                ' Unlike the payment handler, a record already transmitted stops here with no
                ' read-only option. When mDB.P_NUMERO_LOCAL is zero the check is skipped.
                If mDB.P_NUMERO_LOCAL <> 0 Then
                    If oVENTAS_FACTURAS.SELECT_FLAG_ARCHIVAR(vNumeroLocal, vRegistro) = False Then
                        oMessageBox.MostrarError("El registro ya fue transmitido al Servidor Central.", "MOVIMIENTOS > REMITOS > Modificar", "", Nothing)
                        Exit Sub
                    End If
                End If

                ' Credit notes are rejected first. Next, any invoice whose delivery control is not
                ' ConRemito is rejected. Only what remains reaches the dialog.
                If oTIPOS_COMPROBANTE.SELECT_SIGNO(oVENTAS_FACTURAS.SELECT_TIPO_COMPROBANTE(vNumeroLocal, vRegistro)) < 0 Then
                    oMessageBox.MostrarError("Las Notas de crédito no están alcanzadas por el control de remisión.", "Anular facturas sin remitir.", "Seleccione una factura y reintente.", Nothing)
                ElseIf oVENTAS_FACTURAS.SELECT_TIPO_CONTROL_ENTREGA(vNumeroLocal, vRegistro) <> mTiposGeneral.TiposControlEntregaFacturaVentaENUM.ConRemito Then
                    oMessageBox.MostrarError("Las facturas en mostrador no generan facturas sin remitir.", "Anular facturas sin remitir.", "Seleccione una factura con tipo de entrega con remito.", Nothing)
                Else
                    ' The dialog receives only the invoice key. This handler does not reload the
                    ' grid or totals after the dialog closes.
                    With frmMovimientos_ventas_facturas_anular_cantidad

                        .PARAMETRO_NUMERO_LOCAL = vNumeroLocal
                        .PARAMETRO_REGISTRO = vRegistro

                        .ShowDialog()
                        .Dispose()
                    End With
                End If
            End If
        End If
    End Sub

#End Region

End Class
