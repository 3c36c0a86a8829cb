' Payment-entry dialog for a point-of-sale sale. It lists the payment methods enabled for one cash
' register, lets the user record one or more payments against PARAMETRO_TOTAL_VENTA, and reports
' the outcome to the caller through CANCELADO and PAGOS. Each payment opens a per-method dialog,
' is checked against the sale total when the method gives no change, and is stored as a row of
' ASIENTOS_TESORERIA_IMPUTACIONES in the dataset held by oPV_Movimientos_punto_de_venta, plus a
' detail row for cards, cheques and vouchers. After each add or edit, TOTALIZA recomputes the paid
' amount in the main currency, the change, the remaining balance and that balance in the selected
' row's currency. The caller sets the PARAMETRO_ fields before showing the form; F10 or F11 close
' it with CANCELADO False, and Escape closes it with CANCELADO True.
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmPV_Movimientos_punto_de_venta_pago
    ''' <summary>
    ''' Read by the caller after the dialog closes. It starts True and only F10 and F11 set it
    ''' False, so any other way of closing the form counts as cancelled.
    ''' </summary>
    Public CANCELADO As Boolean = True
    ''' <summary>
    ''' Sum of every imputation in the shared dataset converted to the main currency. TOTALIZA
    ''' rebuilds it from zero on each call.
    ''' </summary>
    Public PAGOS As Decimal = 0
    Public PARAMETRO_ADMITE_CUENTA_CORRIENTE As Boolean
    ''' <summary>
    ''' Register whose enabled payment methods the Load query lists. It must be set before the form
    ''' is shown.
    ''' </summary>
    Public PARAMETRO_NUMERO_CAJA As Short
    ''' <summary>
    ''' Sale total in the main currency. It is shown in txtImporte_total and compared with PAGOS in
    ''' TOTALIZA.
    ''' </summary>
    Public PARAMETRO_TOTAL_VENTA As Decimal
    ''' <summary>
    ''' Copied into NOMBRE of every cheque row added by NuevoPagoCheque.
    ''' </summary>
    Public PARAMETRO_NOMBRE As String
    ''' <summary>
    ''' Local dataset that only holds the MEDIOS_PAGO list bound to the grid. The payments
    ''' themselves go to the dataset owned by oPV_Movimientos_punto_de_venta.
    ''' </summary>
    Private dsPuntos_venta_tique As New DataSetPuntos_venta_tique
    ''' <summary>
    ''' Counter for the RENGLON key of new imputation rows. It is incremented before each add, so
    ''' after Load sets it to 1 the first payment gets 2, the next 3, and so on.
    ''' </summary>
    Private RENGLON_IMPUTACION As Short = 0
    Private Sub frmMovimientos_punto_de_venta_pago_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'MONEDA 1 PRINCIPAL
        Dim MEDIORow As DataSetPuntos_venta_tique.MEDIOS_PAGORow = dsPuntos_venta_tique.MEDIOS_PAGO.NewMEDIOS_PAGORow
        ' Code 1 is added by hand as a cash method and the query below excludes it. It is
        ' therefore always present and, after sorting, always the first row, whichever methods the
        ' register has.
        MEDIORow.CODIGO = 1
        MEDIORow.DESCRIPCION = oTABLA_MEDIOS_PAGO.SELECT_DESCRIPCION(1)
        MEDIORow.TIPO_MEDIO_PAGO = TiposMedioPagoENUM.Efectivo
        MEDIORow.IMPORTE_TOTAL = 0
        dsPuntos_venta_tique.MEDIOS_PAGO.AddMEDIOS_PAGORow(MEDIORow)
        RENGLON_IMPUTACION = 1
        ' Connection used only to load the list; the Using blocks close it before the form is
        ' displayed.
        Using oConn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            oConn.Open()
            ' Only methods linked to this register in TABLA_CAJAS_MEDIOS_PAGO and flagged COBROS =
            ' 1 are loaded, limited to the current REGISTRO_CUIT. Fill appends them after the
            ' hand-made cash row.
            Dim Sql As String = "SELECT * FROM TABLA_MEDIOS_PAGO WHERE REGISTRO_CUIT = @REGISTRO_CUIT" & _
            " AND CODIGO <> 1 AND EXISTS (SELECT * FROM TABLA_CAJAS_MEDIOS_PAGO WHERE REGISTRO_CUIT = TABLA_MEDIOS_PAGO.REGISTRO_CUIT AND NUMERO = @NUMERO" & _
            " AND CODIGO = TABLA_MEDIOS_PAGO.CODIGO) AND COBROS = 1 ORDER BY CODIGO"
            Using oDA As New SqlClient.SqlDataAdapter(Sql, oConn)
                oDA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                oDA.SelectCommand.Parameters.AddWithValue("@NUMERO", PARAMETRO_NUMERO_CAJA)
                oDA.Fill(dsPuntos_venta_tique.MEDIOS_PAGO)
                ' Sorting by CODIGO keeps code 1 at the top. With AutoGenerateColumns off, only
                ' the designer columns such as dgcCodigo, dgcDescripcion, dgcTipo_medio_pago and
                ' dgcImporte_total are shown.
                Dim oBS As New BindingSource
                oBS.DataSource = dsPuntos_venta_tique.MEDIOS_PAGO
                oBS.Sort = "CODIGO"
                dg.AutoGenerateColumns = False
                dg.DataSource = oBS
                dg.ColumnHeadersVisible = False
            End Using
        End Using
        ' Shown with group separators. Every later Decimal.Parse of these text boxes reads them
        ' back with the current culture, whose default number style accepts those separators.
        txtImporte_total.Text = Format(PARAMETRO_TOTAL_VENTA, "###,###,##0.00")
        ' Computes the initial paid amount, change and balance from whatever imputations the
        ' shared dataset already holds, and fills the balance for the current row.
        TOTALIZA()
    End Sub
    ''' <summary>
    ''' The whole form is driven from the grid's keyboard. Each key either confirms, cancels, adds
    ''' or edits a payment for the selected method.
    ''' </summary>
    Private Sub dg_KeyDown(sender As Object, e As KeyEventArgs) Handles dg.KeyDown
        ' F10 confirms and needs a non-zero paid amount that is not below the total. Example: with
        ' a total of 1,500.00, payments of 1,200.00 are refused, while 1,600.00 closes the form,
        ' with TOTALIZA having already shown 100.00 of change.
        If e.KeyCode = Keys.F10 Then
            e.Handled = True
            If Decimal.Parse(txtImporte_pagos.Text) = 0 Then
                MessageBox.Show("No ha ingresado los medios de pago.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                If Decimal.Parse(txtImporte_pagos.Text) < Decimal.Parse(txtImporte_total.Text) Then
                    MessageBox.Show("El monto ingresado es inferior al total.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Else
                    CANCELADO = False
                    Me.Close()
                End If
            End If
        ElseIf e.KeyCode = Keys.F11 Then
            ' F11 accepts leaving part of the sale unpaid. It is allowed only while the balance is
            ' above zero, so it cannot be used once payments cover the whole sale.
            If Decimal.Parse(txtImporte_saldo.Text) <= 0 Then
                oMessageBox.MostrarError("El pago fue hecho al contado en su totalidad.",
                                         "MOVIMIENTOS > PUNTOS DE VENTA > PAGO EN CUENTA CORRIENTE", "", Nothing)
            Else
                e.Handled = True
                CANCELADO = False
                Me.Close()
            End If
        ElseIf e.KeyCode = Keys.Escape Then
            ' Escape only flags cancellation. Imputation rows already added remain in the shared
            ' dataset.
            e.Handled = True
            CANCELADO = True
            Me.Close()
        ElseIf e.KeyCode = Keys.Enter Then
            ' Methods whose currency has a rate of 0 are refused. AGREGA stores that rate as
            ' TIPO_CAMBIO and TOTALIZA multiplies by it, so such a payment would add nothing to
            ' PAGOS.
            If oTIPOS_MONEDA.SELECT_COTIZACION(oTABLA_MEDIOS_PAGO.SELECT_TIPO_MONEDA(dg.CurrentRow.Cells(dgcCodigo.Index).Value)) = 0 Then
                oMessageBox.MostrarError("No se ha establecido la contización de la moneda " & oTABLA_MEDIOS_PAGO.SELECT_DESCRIPCION(dg.CurrentRow.Cells(dgcCodigo.Index).Value), "PUNTO DE VENTA > TIQUES > COBRO", "", Nothing)
            Else
                e.Handled = True
                NuevoPago()
            End If
        ElseIf e.KeyCode = Keys.F2 Then
            e.Handled = True
            ' F2 edits payments already recorded for the selected method instead of adding one.
            ModificaPago()
        ElseIf e.KeyCode = Keys.Delete Then
            ' Marking Delete as handled stops the grid from processing the key any further, so a
            ' payment-method row is not removed by it.
            e.Handled = True
        End If
    End Sub
    Private Sub NuevoPago()
        ' Dispatches Enter by the payment type of the selected row. Each branch ends up calling
        ' AGREGA or MODIFICA, which retotal.
        Select Case CType(dg.CurrentRow.Cells("dgcTipo_medio_pago").Value, TiposMedioPagoENUM)
            Case TiposMedioPagoENUM.Efectivo
                ' Cash keeps at most one imputation per method code. If one exists, Enter edits it
                ' instead of adding a second one.
                If oPV_Movimientos_punto_de_venta.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.Select("CODIGO_MEDIO_PAGO = " & dg.CurrentRow.Cells(dgcCodigo.Index).Value).Count = 0 Then
                    NuevoPagoEfectivo()
                Else
                    ModificaEfectivo()
                End If
            ' Cards and cheques can be added any number of times, and each payment gets its own
            ' imputation and detail row.
            Case TiposMedioPagoENUM.TarjetaDebito
                NuevoPagoTarjetaDebito()
            Case TiposMedioPagoENUM.TarjetaCredito
                NuevoPagoTarjetaCredito()
            Case TiposMedioPagoENUM.Cheque
                NuevoPagoCheque()
            Case TiposMedioPagoENUM.CreditoBancario
                ' Bank credit follows the same single-row rule as cash.
                If oPV_Movimientos_punto_de_venta.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.Select("CODIGO_MEDIO_PAGO = " & dg.CurrentRow.Cells(dgcCodigo.Index).Value).Count = 0 Then
                    NuevoPagoCreditoBancario()
                Else
                    ModificarPagoCreditoBancario()
                End If
            Case TiposMedioPagoENUM.ValeCompra
                ' Vouchers are read from the central server, so the connection is tried first. If
                ' it fails, the voucher dialog is not opened.
                If Not oSERVIDOR_CENTRAL.TratarDeAbrirConexion Then
                    oMessageBox.MostrarError("No se pudo establecer conexión con el Servidor Central.",
                                             "MOVIMIENTOS > PUNTO DE VENTA > PAGOS",
                                             "Asegúrese de que el Servidor Central está en operación y existe conectividad.", Nothing)
                Else
                    NuevoPagoValeCompra()
                End If
            Case TiposMedioPagoENUM.OtrosValores
                Dim CODIGO_MEDIO_PAGO As Short = dg.CurrentRow.Cells(dgcCodigo.Name).Value
                ' Other values also keep a single imputation per method code.
                If oPV_Movimientos_punto_de_venta.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.Select("CODIGO_MEDIO_PAGO = " & CODIGO_MEDIO_PAGO).Count = 0 Then
                    NuevoPagoOtrosValores()
                Else
                    ModificaPagoOtrosValores()
                End If
            Case TiposMedioPagoENUM.Mercadopago

        End Select
        ' Retotals after any branch, including when the sub-dialog was cancelled, so the grid's
        ' per-method total always matches the dataset.
        TOTALIZA()
    End Sub
    Private Sub ModificaPago()
        Dim TIPO_MEDIO_PAGO As TiposMedioPagoENUM = dg.CurrentRow.Cells(dgcTipo_medio_pago.Index).Value
        ' The counter advances here although no row is added. Later RENGLON values therefore stay
        ' unique but may skip numbers.
        RENGLON_IMPUTACION += 1
        ' Cash, bank credit and other values edit the payment already made with this method.
        Dim CON_PAGO As Boolean = oPV_Movimientos_punto_de_venta.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.Select("CODIGO_MEDIO_PAGO = " & dg.CurrentRow.Cells(dgcCodigo.Index).Value).Count > 0
        Select Case TIPO_MEDIO_PAGO
            Case TiposMedioPagoENUM.Efectivo
                ' Cash, bank credit and other values have no edit dialog of their own. They are
                ' edited only when an imputation exists, because their edit routines read the
                ' first matching row.
                If CON_PAGO Then ModificaEfectivo()
            Case TiposMedioPagoENUM.TarjetaDebito
                ' Card, cheque and voucher edits open dedicated dialogs. The card and cheque
                ' dialogs receive the totals they need to apply the change rule themselves.
                ModificaPagoTarjetaDebito()
            Case TiposMedioPagoENUM.TarjetaCredito
                ModificaPagoTarjetaCredito()
            Case TiposMedioPagoENUM.Cheque
                ModificarPagoCheque()
            Case TiposMedioPagoENUM.CreditoBancario
                If CON_PAGO Then ModificarPagoCreditoBancario()
            Case TiposMedioPagoENUM.ValeCompra
                If Not oSERVIDOR_CENTRAL.TratarDeAbrirConexion Then
                    oMessageBox.MostrarError("No se pudo establecer conexión con el Servidor Central.",
                                             "MOVIMIENTOS > PUNTO DE VENTA > PAGOS",
                                             "Asegúrese de que el Servidor Central está en operación y existe conectividad.", Nothing)
                Else
                    ModificarPagoValeCompra()
                End If
            Case TiposMedioPagoENUM.OtrosValores
                If CON_PAGO Then ModificaPagoOtrosValores()
            Case TiposMedioPagoENUM.Mercadopago

        End Select
        TOTALIZA()
    End Sub
    ''' <summary>
    ''' Adds a cash payment. The dialog is used through its default form instance, and Dispose at
    ''' the end makes the next access create a fresh instance. Because of this, everything needed
    ''' from the dialog is read before Dispose.
    ''' </summary>
    Private Sub NuevoPagoEfectivo()
        Dim CODIGO_MEDIO_PAGO As Short = dg.CurrentRow.Cells(dgcCodigo.Index).Value
        With frmPV_Movimientos_punto_de_venta_pago_efectivo
            .Text = oTABLA_MEDIOS_PAGO.SELECT_DESCRIPCION(CODIGO_MEDIO_PAGO)
            .txtTitulo.Text = oTABLA_MEDIOS_PAGO.SELECT_DESCRIPCION(CODIGO_MEDIO_PAGO)
            ' Passes the balance already converted to this method's currency, so the dialog can
            ' show what remains in that currency.
            .txtLeyendaSaldoTipoCambioToolStripStatusLabel6.Text = txtLeyendaSaldoTipoCambioToolStripStatusLabel6.Text
            .txtImporte_saldo_tipo_cambio.Text = txtImporte_saldo_tipo_cambio.Text
            .ShowDialog()
            If Not .CANCELADO Then
                Dim TOTAL_ADMITE_VUELTO As Boolean
                ' Change rule: when the method gives no change, the new amount plus what is
                ' already paid may not exceed the total. Example: total 1,000.00, paid 700.00;
                ' entering 400.00 gives 1,100.00 and is refused, while 300.00 is accepted.
                If Not oTABLA_MEDIOS_PAGO.SELECT_ADMITE_VUELTO(CODIGO_MEDIO_PAGO) Then
                    If Decimal.Parse(txtImporte_pagos.Text) + Decimal.Parse(.txtImporte.Text) <= Decimal.Parse(txtImporte_total.Text) Then
                        TOTAL_ADMITE_VUELTO = True
                    Else
                        oMessageBox.MostrarError("El importe supera saldo del comprobante lo que no está admitido para este medio de pago.",
                                         "PUNTO DE VENTA > TIQUES CONSUMIDOR FINAL > Pagos", "", Nothing)
                        TOTAL_ADMITE_VUELTO = False
                    End If
                Else
                    TOTAL_ADMITE_VUELTO = True
                End If
                If TOTAL_ADMITE_VUELTO Then
                    ' The counter only advances when a row is actually added, so a refused amount
                    ' does not use up a number.
                    RENGLON_IMPUTACION += 1
                    ' Cash has no document number, so the detail is the method's description from
                    ' the grid.
                    AGREGA_ASIENTOS_TESORERIA_IMPUTACIONES(RENGLON_IMPUTACION,
                                                           dg.CurrentRow.Cells(dgcCodigo.Name).Value,
                                                           dg.CurrentRow.Cells(dgcDescripcion.Name).Value.ToString,
                                                           Decimal.Parse(.txtImporte.Text))
                End If
            End If
            .Dispose()
        End With
    End Sub
    ''' <summary>
    ''' Adds a debit card payment. Besides the imputation, a card row with the same
    ''' RENGLON_IMPUTACION records the card name, coupon number and amount, which lets the two rows
    ''' be matched later.
    ''' </summary>
    Private Sub NuevoPagoTarjetaDebito()
        Dim CODIGO_MEDIO_PAGO As Short = dg.CurrentRow.Cells(dgcCodigo.Name).Value
        With frmPV_Movimientos_punto_de_venta_pago_tarjeta_debito
            ' The card name defaults to the method's description.
            .txtNombre_tarjeta.Text = oTABLA_MEDIOS_PAGO.SELECT_DESCRIPCION(CODIGO_MEDIO_PAGO)
            .ShowDialog()
            If Not .CANCELADO Then
                Dim TOTAL_ADMITE_VUELTO As Boolean
                If Not oTABLA_MEDIOS_PAGO.SELECT_ADMITE_VUELTO(CODIGO_MEDIO_PAGO) Then
                    If Decimal.Parse(txtImporte_pagos.Text) + Decimal.Parse(.txtImporte.Text) <= Decimal.Parse(txtImporte_total.Text) Then
                        TOTAL_ADMITE_VUELTO = True
                    Else
                        oMessageBox.MostrarError("El importe supera saldo del comprobante lo que no está admitido para este medio de pago.",
                                         "PUNTO DE VENTA > TIQUES CONSUMIDOR FINAL > Pagos", "", Nothing)
                        TOTAL_ADMITE_VUELTO = False
                    End If
                Else
                    TOTAL_ADMITE_VUELTO = True
                End If
                If TOTAL_ADMITE_VUELTO Then
                    RENGLON_IMPUTACION += 1
                    Dim ASIENTOS_TESORERIA_TARJETAS_DEBITORow As DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_TARJETAS_DEBITORow
                    ASIENTOS_TESORERIA_TARJETAS_DEBITORow = oPV_Movimientos_punto_de_venta.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_TARJETAS_DEBITO.NewASIENTOS_TESORERIA_TARJETAS_DEBITORow
                    ASIENTOS_TESORERIA_TARJETAS_DEBITORow.RENGLON_IMPUTACION = RENGLON_IMPUTACION
                    ASIENTOS_TESORERIA_TARJETAS_DEBITORow.NOMBRE = .txtNombre_tarjeta.Text
                    ASIENTOS_TESORERIA_TARJETAS_DEBITORow.NUMERO_CUPON = .txtNumero_cupon.Text
                    ASIENTOS_TESORERIA_TARJETAS_DEBITORow.IMPORTE = Decimal.Parse(.txtImporte.Text)
                    oPV_Movimientos_punto_de_venta.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_TARJETAS_DEBITO.AddASIENTOS_TESORERIA_TARJETAS_DEBITORow(ASIENTOS_TESORERIA_TARJETAS_DEBITORow)
                    ' The detail joins the card name and coupon. For example, card name X with
                    ' coupon 123 gives "X CUPON Nº 123".
                    AGREGA_ASIENTOS_TESORERIA_IMPUTACIONES(RENGLON_IMPUTACION, CODIGO_MEDIO_PAGO, .txtNombre_tarjeta.Text & " CUPON Nº " & .txtNumero_cupon.Text, Decimal.Parse(.txtImporte.Text))
                End If
            End If
            .Dispose()
        End With
    End Sub
    ''' <summary>
    ''' Same flow as the debit card, but the detail row goes to ASIENTOS_TESORERIA_TARJETAS_CREDITO.
    ''' </summary>
    Private Sub NuevoPagoTarjetaCredito()
        Dim CODIGO_MEDIO_PAGO As Short = dg.CurrentRow.Cells(dgcCodigo.Name).Value
        With frmPV_Movimientos_punto_de_venta_pago_tarjeta_credito
            .txtNombre_tarjeta.Text = oTABLA_MEDIOS_PAGO.SELECT_DESCRIPCION(CODIGO_MEDIO_PAGO)
            .ShowDialog()
            If Not .cancelado Then
                Dim TOTAL_ADMITE_VUELTO As Boolean
                If Not oTABLA_MEDIOS_PAGO.SELECT_ADMITE_VUELTO(CODIGO_MEDIO_PAGO) Then
                    If Decimal.Parse(txtImporte_pagos.Text) + Decimal.Parse(.txtImporte.Text) <= Decimal.Parse(txtImporte_total.Text) Then
                        TOTAL_ADMITE_VUELTO = True
                    Else
                        oMessageBox.MostrarError("El importe supera saldo del comprobante lo que no está admitido para este medio de pago.",
                                         "PUNTO DE VENTA > TIQUES CONSUMIDOR FINAL > Pagos", "", Nothing)
                        TOTAL_ADMITE_VUELTO = False
                    End If
                Else
                    TOTAL_ADMITE_VUELTO = True
                End If
                If TOTAL_ADMITE_VUELTO Then
                    RENGLON_IMPUTACION += 1
                    Dim ASIENTOS_TESORERIA_TARJETAS_CREDITORow As DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_TARJETAS_CREDITORow
                    ASIENTOS_TESORERIA_TARJETAS_CREDITORow = oPV_Movimientos_punto_de_venta.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_TARJETAS_CREDITO.NewASIENTOS_TESORERIA_TARJETAS_CREDITORow
                    ASIENTOS_TESORERIA_TARJETAS_CREDITORow.RENGLON_IMPUTACION = RENGLON_IMPUTACION
                    ASIENTOS_TESORERIA_TARJETAS_CREDITORow.NOMBRE = .txtNombre_tarjeta.Text
                    ASIENTOS_TESORERIA_TARJETAS_CREDITORow.NUMERO_CUPON = .txtNumero_cupon.Text
                    ASIENTOS_TESORERIA_TARJETAS_CREDITORow.IMPORTE = Decimal.Parse(.txtImporte.Text)
                    oPV_Movimientos_punto_de_venta.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_TARJETAS_CREDITO.AddASIENTOS_TESORERIA_TARJETAS_CREDITORow(ASIENTOS_TESORERIA_TARJETAS_CREDITORow)
                    AGREGA_ASIENTOS_TESORERIA_IMPUTACIONES(RENGLON_IMPUTACION, CODIGO_MEDIO_PAGO, .txtNombre_tarjeta.Text & " CUPON Nº " & .txtNumero_cupon.Text, Decimal.Parse(.txtImporte.Text))
                End If
            End If
            .Dispose()
        End With
    End Sub
    ''' <summary>
    ''' Adds a third-party cheque. It writes a cheque row and an imputation that share
    ''' RENGLON_IMPUTACION, after checking for duplicates and applying the change rule.
    ''' </summary>
    Private Sub NuevoPagoCheque()
        Dim CODIGO_MEDIO_PAGO As Short = dg.CurrentRow.Cells(dgcCodigo.Name).Value
        Dim NOMBRE As String = dg.CurrentRow.Cells(dgcDescripcion.Name).Value.ToString
        With frmPV_Movimientos_punto_de_venta_pago_cheque
            .ShowDialog()
            If Not .CANCELADO Then
                ' The cheque table is looked up by bank plus cheque number. A pair already in the
                ' dataset is refused before any amount check.
                If oPV_Movimientos_punto_de_venta.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_TERCEROS.FindByBANCONUMERO_CHEQUE(.txtBanco.Text, .txtNumero_cheque.Text) Is Nothing Then
                    Dim TOTAL_ADMITE_VUELTO As Boolean
                    If Not oTABLA_MEDIOS_PAGO.SELECT_ADMITE_VUELTO(CODIGO_MEDIO_PAGO) Then
                        If Decimal.Parse(txtImporte_pagos.Text) + Decimal.Parse(.txtImporte.Text) <= Decimal.Parse(txtImporte_total.Text) Then
                            TOTAL_ADMITE_VUELTO = True
                        Else
                            oMessageBox.MostrarError("El importe supera saldo del comprobante lo que no está admitido para este medio de pago.",
                                             "PUNTO DE VENTA > TIQUES CONSUMIDOR FINAL > Pagos", "", Nothing)
                            TOTAL_ADMITE_VUELTO = False
                        End If
                    Else
                        TOTAL_ADMITE_VUELTO = True
                    End If
                    If TOTAL_ADMITE_VUELTO Then
                        RENGLON_IMPUTACION += 1
                        Dim FilaCheque As DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_TERCEROSRow
                        FilaCheque = oPV_Movimientos_punto_de_venta.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_TERCEROS.NewASIENTOS_TESORERIA_CHEQUES_TERCEROSRow
                        ' The drawer name comes from the caller, not the dialog. Bank code,
                        ' account and branch are stored as empty strings and TIPO_CLAUSULA as 0.
                        FilaCheque.NOMBRE = PARAMETRO_NOMBRE
                        FilaCheque.BANCO = .txtBanco.Text
                        FilaCheque.CODIGO_BANCO = ""
                        FilaCheque.NUMERO_CUENTA = ""
                        FilaCheque.CODIGO_SUCURSAL = ""
                        FilaCheque.NUMERO_CHEQUE = .txtNumero_cheque.Text
                        FilaCheque.TIPO_CLAUSULA = 0
                        FilaCheque.FECHA_EMISION = Date.Parse(.txtFecha_emision.Text)
                        ' The masked date box reads "  /  /" when left blank. That case stores
                        ' DBNull instead of parsing, which would throw.
                        If .txtFecha_cobro.Text <> "  /  /" Then
                            FilaCheque.FECHA_COBRO = Date.Parse(.txtFecha_cobro.Text)
                        Else
                            FilaCheque("FECHA_COBRO") = DBNull.Value
                        End If
                        ' Cheques received here are marked as usable for later payments.
                        FilaCheque.HABILITADO_PARA_PAGO = True
                        FilaCheque.IMPORTE = Decimal.Parse(.txtImporte.Text)
                        FilaCheque.RENGLON_IMPUTACION = RENGLON_IMPUTACION
                        oPV_Movimientos_punto_de_venta.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_TERCEROS.AddASIENTOS_TESORERIA_CHEQUES_TERCEROSRow(FilaCheque)
                        ' The detail is built from the bank, cheque number and issue date as typed
                        ' in the dialog.
                        AGREGA_ASIENTOS_TESORERIA_IMPUTACIONES(RENGLON_IMPUTACION, CODIGO_MEDIO_PAGO, "CHEQUE " & .txtBanco.Text & " Nº " & .txtNumero_cheque.Text & " DEL " & .txtFecha_emision.Text, Decimal.Parse(.txtImporte.Text))
                    End If
                Else
                    oMessageBox.MostrarError("Número de cheque repetido.",
                                             "PUNTO DE VENTA > TIQUES CONSUMIDOR FINAL > Pagos", "", Nothing)
                    ' The duplicate path disposes the dialog and returns on its own, so the shared
                    ' Dispose below is not reached twice.
                    .Dispose()
                    Exit Sub
                End If
            End If
            .Dispose()
        End With
    End Sub
    ''' <summary>
    ''' Adds the single bank-credit imputation for this method. It creates no detail row, and the
    ''' detail text is whatever the user typed in the dialog.
    ''' </summary>
    Private Sub NuevoPagoCreditoBancario()
        Dim CODIGO_MEDIO_PAGO As Short = dg.CurrentRow.Cells(dgcCodigo.Index).Value
        Dim NOMBRE As String = dg.CurrentRow.Cells(dgcDescripcion.Index).Value.ToString
        With frmPV_Movimientos_punto_de_venta_pago_credito_bancario
            .Text = oTABLA_MEDIOS_PAGO.SELECT_DESCRIPCION(CODIGO_MEDIO_PAGO)
            .txtTitulo.Text = oTABLA_MEDIOS_PAGO.SELECT_DESCRIPCION(CODIGO_MEDIO_PAGO)
            ' As with cash, the dialog is given the balance in this method's currency.
            .txtLeyendaSaldoTipoCambioToolStripStatusLabel6.Text = txtLeyendaSaldoTipoCambioToolStripStatusLabel6.Text
            .txtImporte_saldo_tipo_cambio.Text = txtImporte_saldo_tipo_cambio.Text
            .ShowDialog()
            If Not .CANCELADO Then
                Dim TOTAL_ADMITE_VUELTO As Boolean
                If Not oTABLA_MEDIOS_PAGO.SELECT_ADMITE_VUELTO(CODIGO_MEDIO_PAGO) Then
                    If Decimal.Parse(txtImporte_pagos.Text) + Decimal.Parse(.txtImporte.Text) <= Decimal.Parse(txtImporte_total.Text) Then
                        TOTAL_ADMITE_VUELTO = True
                    Else
                        oMessageBox.MostrarError("El importe supera saldo del comprobante lo que no está admitido para este medio de pago.",
                                         "PUNTO DE VENTA > TIQUES CONSUMIDOR FINAL > Pagos", "", Nothing)
                        TOTAL_ADMITE_VUELTO = False
                    End If
                Else
                    TOTAL_ADMITE_VUELTO = True
                End If
                If TOTAL_ADMITE_VUELTO Then
                    RENGLON_IMPUTACION += 1
                    AGREGA_ASIENTOS_TESORERIA_IMPUTACIONES(RENGLON_IMPUTACION,
                                                           dg.CurrentRow.Cells(dgcCodigo.Index).Value,
                                                           .txtDetalle.Text,
                                                           Decimal.Parse(.txtImporte.Text))
                End If
            End If
            .Dispose()
        End With
    End Sub
    ''' <summary>
    ''' Adds a purchase-voucher payment. The voucher dialog picks a voucher, and its data is then
    ''' read from the central database to build the voucher detail row and the imputation.
    ''' </summary>
    Private Sub NuevoPagoValeCompra()
        Dim CODIGO_MEDIO_PAGO As Short = dg.CurrentRow.Cells(dgcCodigo.Name).Value
        With frmPV_Movimientos_punto_de_venta_pago_vales_compra
            ' The dialog receives the shared dataset and the remaining balance, total minus paid.
            ' Example: 1,000.00 − 650.00 gives 350.00 as PARAMETRO_IMPORTE.
            .PARAMETRO_dsASIENTOS_TESORERIA = oPV_Movimientos_punto_de_venta.dsASIENTOS_TESORERIA
            .PARAMETRO_IMPORTE = Decimal.Parse(txtImporte_total.Text) - Decimal.Parse(txtImporte_pagos.Text)
            .ShowDialog()
            If Not .CANCELADO Then
                Dim TOTAL_ADMITE_VUELTO As Boolean
                If Not oTABLA_MEDIOS_PAGO.SELECT_ADMITE_VUELTO(CODIGO_MEDIO_PAGO) Then
                    If Decimal.Parse(txtImporte_pagos.Text) + Decimal.Parse(.txtImporte.Text) <= Decimal.Parse(txtImporte_total.Text) Then
                        TOTAL_ADMITE_VUELTO = True
                    Else
                        oMessageBox.MostrarError("El importe supera saldo del comprobante lo que no está admitido para este medio de pago.",
                                         "PUNTO DE VENTA > TIQUES CONSUMIDOR FINAL > Pagos", "", Nothing)
                        TOTAL_ADMITE_VUELTO = False
                    End If
                Else
                    TOTAL_ADMITE_VUELTO = True
                End If
                If TOTAL_ADMITE_VUELTO Then
                    RENGLON_IMPUTACION += 1
                    ' The voucher row is read by the REGISTRO the dialog returned, within the
                    ' current REGISTRO_CUIT, from the central server whose connection was tested
                    ' in NuevoPago.
                    Using oConn As New SqlClient.SqlConnection(oDBCentral.CADENA_CONEXION_SQLSERVER_CENTRAL)
                        oConn.Open()
                        Using sqlComm As New SqlClient.SqlCommand("SELECT * FROM VALES_COMPRA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", oConn)
                            sqlComm.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                            sqlComm.Parameters.AddWithValue("@REGISTRO", .REGISTRO)
                            Dim oReader As SqlClient.SqlDataReader
                            oReader = sqlComm.ExecuteReader
                            oReader.Read()
                            Dim FilaValeCompra As DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_VALES_COMPRARow
                            FilaValeCompra = oPV_Movimientos_punto_de_venta.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_VALES_COMPRA.NewASIENTOS_TESORERIA_VALES_COMPRARow
                            FilaValeCompra.REGISTRO_VALE_COMPRA = .REGISTRO
                            FilaValeCompra.SERIE = oReader("SERIE").ToString
                            FilaValeCompra.NUMERO = oReader("NUMERO")
                            FilaValeCompra.FECHA = oReader("FECHA")
                            ' The customer number on the voucher is turned into a name through
                            ' oTABLA_CLIENTES.
                            FilaValeCompra.NOMBRE = oTABLA_CLIENTES.SELECT_NOMBRE(oReader("NUMERO_CLIENTE"))
                            FilaValeCompra.USUARIO = oReader("USUARIO").ToString
                            ' IMPORTE_VALE keeps the voucher's face amount, while IMPORTE is the
                            ' part applied to this sale.
                            FilaValeCompra.IMPORTE_VALE = oReader("IMPORTE")
                            FilaValeCompra.IMPORTE = Decimal.Parse(.txtImporte.Text)
                            FilaValeCompra.RENGLON_IMPUTACION = RENGLON_IMPUTACION
                            oPV_Movimientos_punto_de_venta.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_VALES_COMPRA.AddASIENTOS_TESORERIA_VALES_COMPRARow(FilaValeCompra)
                            ' The reader is closed before AGREGA runs and retotals, so the
                            ' connection is no longer busy with it.
                            oReader.Close()
                            ' The number is padded to eight digits: series A and number 45 give
                            ' "VALE DE COMPRA Nº A-00000045".
                            AGREGA_ASIENTOS_TESORERIA_IMPUTACIONES(RENGLON_IMPUTACION, CODIGO_MEDIO_PAGO, "VALE DE COMPRA Nº " & .txtSerie.Text & "-" & Format(Integer.Parse(.txtNumero.Text), "00000000"), Decimal.Parse(.txtImporte.Text))
                        End Using
                    End Using
                End If
            End If
            .Dispose()
        End With
    End Sub
    ''' <summary>
    ''' Adds the single imputation for an other-values method, with its detail and amount taken from
    ''' the dialog. No detail row is created.
    ''' </summary>
    Private Sub NuevoPagoOtrosValores()
        Dim CODIGO_MEDIO_PAGO As Short = dg.CurrentRow.Cells(dgcCodigo.Name).Value
        Dim NOMBRE As String = dg.CurrentRow.Cells(dgcDescripcion.Name).Value.ToString
        With frmPV_Movimientos_punto_de_venta_pago_otros_valores
            .ShowDialog()
            If Not .CANCELADO Then
                Dim TOTAL_ADMITE_VUELTO As Boolean
                If Not oTABLA_MEDIOS_PAGO.SELECT_ADMITE_VUELTO(CODIGO_MEDIO_PAGO) Then
                    If Decimal.Parse(txtImporte_pagos.Text) + Decimal.Parse(.txtImporte.Text) <= Decimal.Parse(txtImporte_total.Text) Then
                        TOTAL_ADMITE_VUELTO = True
                    Else
                        oMessageBox.MostrarError("El importe supera saldo del comprobante lo que no está admitido para este medio de pago.",
                                         "PUNTO DE VENTA > TIQUES CONSUMIDOR FINAL > Pagos", "", Nothing)
                        TOTAL_ADMITE_VUELTO = False
                    End If
                Else
                    TOTAL_ADMITE_VUELTO = True
                End If
                If TOTAL_ADMITE_VUELTO Then
                    RENGLON_IMPUTACION += 1
                    AGREGA_ASIENTOS_TESORERIA_IMPUTACIONES(RENGLON_IMPUTACION,
                                                           CODIGO_MEDIO_PAGO,
                                                           .txtDetalle.Text,
                                                           Decimal.Parse(.txtImporte.Text))
                End If
            End If
            .Dispose()
        End With
    End Sub
    ''' <summary>
    ''' Edits the existing cash imputation. Precondition: a row for this method exists, since
    ''' Select(...)(0) fails on an empty result; both callers check this first.
    ''' </summary>
    Private Sub ModificaEfectivo()
        Dim CODIGO_MEDIO_PAGO As Short = dg.CurrentRow.Cells(dgcCodigo.Index).Value
        Dim ASIENTOS_TESORERIA_IMPUTACIONESRow As DataRow
        ASIENTOS_TESORERIA_IMPUTACIONESRow = oPV_Movimientos_punto_de_venta.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.Select("CODIGO_MEDIO_PAGO = " & CODIGO_MEDIO_PAGO)(0)
        With frmPV_Movimientos_punto_de_venta_pago_efectivo
            .Text = oTABLA_MEDIOS_PAGO.SELECT_DESCRIPCION(CODIGO_MEDIO_PAGO)
            .txtTitulo.Text = oTABLA_MEDIOS_PAGO.SELECT_DESCRIPCION(CODIGO_MEDIO_PAGO)
            ' The dialog opens pre-filled with the stored amount.
            .txtImporte.Text = Format(CType(ASIENTOS_TESORERIA_IMPUTACIONESRow.Item("IMPORTE_DEBE"), Decimal), "0.00")
            .txtLeyendaSaldoTipoCambioToolStripStatusLabel6.Text = txtLeyendaSaldoTipoCambioToolStripStatusLabel6.Text
            .txtImporte_saldo_tipo_cambio.Text = txtImporte_saldo_tipo_cambio.Text
            .ShowDialog()
            If Not .CANCELADO Then
                Dim TOTAL_ADMITE_VUELTO As Boolean
                If Not oTABLA_MEDIOS_PAGO.SELECT_ADMITE_VUELTO(CODIGO_MEDIO_PAGO) Then
                    ' The stored amount is subtracted so it is not counted twice. Example: total
                    ' 1,000.00 fully paid, 600.00 of it in cash; changing cash to 500.00 gives
                    ' 1,000 + 500 − 600 = 900 and is accepted.
                    If (Decimal.Parse(txtImporte_pagos.Text) + Decimal.Parse(.txtImporte.Text)) - CType(ASIENTOS_TESORERIA_IMPUTACIONESRow.Item("IMPORTE_DEBE"), Decimal) <= Decimal.Parse(txtImporte_total.Text) Then
                        TOTAL_ADMITE_VUELTO = True
                    Else
                        oMessageBox.MostrarError("El importe supera saldo del comprobante lo que no está admitido para este medio de pago.",
                                         "PUNTO DE VENTA > TIQUES CONSUMIDOR FINAL > Pagos", "", Nothing)
                        TOTAL_ADMITE_VUELTO = False
                    End If
                Else
                    TOTAL_ADMITE_VUELTO = True
                End If
                If TOTAL_ADMITE_VUELTO Then
                    ' The stored RENGLON and DETALLE are reused, so only the amount changes.
                    MODIFICA_ASIENTOS_TESORERIA_IMPUTACIONES(ASIENTOS_TESORERIA_IMPUTACIONESRow.Item("RENGLON"), CODIGO_MEDIO_PAGO, ASIENTOS_TESORERIA_IMPUTACIONESRow.Item("DETALLE").ToString, Decimal.Parse(.txtImporte.Text))
                End If
            End If
            .Dispose()
            TOTALIZA()
        End With
    End Sub
    ''' <summary>
    ''' The credit-card edit dialog gets the sale total, the amount paid and whether the method
    ''' gives change, so it can apply the change rule itself. Totals are recomputed afterwards
    ''' whatever the dialog's result.
    ''' </summary>
    Private Sub ModificaPagoTarjetaCredito()
        With frmPV_Movimientos_punto_de_venta_pago_tarjeta_credito_modifica
            Dim CODIGO_MEDIO_PAGO As Short = dg.CurrentRow.Cells(dgcCodigo.Name).Value
            .PARAMETRO_IMPORTE_COMPROBANTE = Decimal.Parse(txtImporte_total.Text)
            .PARAMETRO_IMPORTE_PAGADO = Decimal.Parse(txtImporte_pagos.Text)
            .PARAMETRO_ADMITE_VUELTO = oTABLA_MEDIOS_PAGO.SELECT_ADMITE_VUELTO(CODIGO_MEDIO_PAGO)
            .ShowDialog()
            .Dispose()
            TOTALIZA()
        End With
    End Sub
    ''' <summary>
    ''' Same inputs as the credit-card edit, but totals are recomputed only when the dialog was
    ''' confirmed.
    ''' </summary>
    Private Sub ModificaPagoTarjetaDebito()
        With frmPV_Movimientos_punto_de_venta_pago_tarjeta_debito_modifica
            Dim CODIGO_MEDIO_PAGO As Short = dg.CurrentRow.Cells(dgcCodigo.Name).Value
            .PARAMETRO_IMPORTE_COMPROBANTE = Decimal.Parse(txtImporte_total.Text)
            .PARAMETRO_IMPORTE_PAGADO = Decimal.Parse(txtImporte_pagos.Text)
            .PARAMETRO_ADMITE_VUELTO = oTABLA_MEDIOS_PAGO.SELECT_ADMITE_VUELTO(CODIGO_MEDIO_PAGO)
            .ShowDialog()
            If Not .CANCELADO Then
                TOTALIZA()
            End If
            .Dispose()
        End With
    End Sub
    ''' <summary>
    ''' The cheque edit dialog receives the same three values as the card edits, and this form
    ''' retotals after it closes.
    ''' </summary>
    Private Sub ModificarPagoCheque()
        With frmPV_Movimientos_punto_de_venta_pago_cheques_modifica
            Dim CODIGO_MEDIO_PAGO As Short = dg.CurrentRow.Cells(dgcCodigo.Name).Value
            .PARAMETRO_IMPORTE_COMPROBANTE = Decimal.Parse(txtImporte_total.Text)
            .PARAMETRO_IMPORTE_PAGADO = Decimal.Parse(txtImporte_pagos.Text)
            .PARAMETRO_ADMITE_VUELTO = oTABLA_MEDIOS_PAGO.SELECT_ADMITE_VUELTO(CODIGO_MEDIO_PAGO)
            .ShowDialog()
            .Dispose()
            TOTALIZA()
        End With
    End Sub
    ''' <summary>
    ''' Edits the single bank-credit imputation, pre-filling both amount and detail. Unlike cash,
    ''' the detail can change here. It has the same precondition that a row exists.
    ''' </summary>
    Private Sub ModificarPagoCreditoBancario()
        Dim CODIGO_MEDIO_PAGO As Short = dg.CurrentRow.Cells(dgcCodigo.Index).Value
        Dim ASIENTOS_TESORERIA_IMPUTACIONESRow As DataRow
        ASIENTOS_TESORERIA_IMPUTACIONESRow = oPV_Movimientos_punto_de_venta.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.Select("CODIGO_MEDIO_PAGO = " & CODIGO_MEDIO_PAGO)(0)
        With frmPV_Movimientos_punto_de_venta_pago_credito_bancario
            .Text = oTABLA_MEDIOS_PAGO.SELECT_DESCRIPCION(CODIGO_MEDIO_PAGO)
            .txtTitulo.Text = oTABLA_MEDIOS_PAGO.SELECT_DESCRIPCION(CODIGO_MEDIO_PAGO)
            .txtLeyendaSaldoTipoCambioToolStripStatusLabel6.Text = txtLeyendaSaldoTipoCambioToolStripStatusLabel6.Text
            .txtImporte_saldo_tipo_cambio.Text = txtImporte_saldo_tipo_cambio.Text
            .txtImporte.Text = Format(CType(ASIENTOS_TESORERIA_IMPUTACIONESRow.Item("IMPORTE_DEBE"), Decimal), "0.00")
            .txtDetalle.Text = ASIENTOS_TESORERIA_IMPUTACIONESRow.Item("DETALLE").ToString
            .ShowDialog()

            If Not .CANCELADO Then
                Dim TOTAL_ADMITE_VUELTO As Boolean
                If Not oTABLA_MEDIOS_PAGO.SELECT_ADMITE_VUELTO(CODIGO_MEDIO_PAGO) Then
                    ' The same subtract-the-old-amount check as ModificaEfectivo, so replacing a
                    ' payment does not count it twice.
                    If Decimal.Parse(txtImporte_pagos.Text) + Decimal.Parse(.txtImporte.Text) - CType(ASIENTOS_TESORERIA_IMPUTACIONESRow.Item("IMPORTE_DEBE"), Decimal) <= Decimal.Parse(txtImporte_total.Text) Then
                        TOTAL_ADMITE_VUELTO = True
                    Else
                        oMessageBox.MostrarError("El importe supera saldo del comprobante lo que no está admitido para este medio de pago.",
                                         "PUNTO DE VENTA > TIQUES CONSUMIDOR FINAL > Pagos", "", Nothing)
                        TOTAL_ADMITE_VUELTO = False
                    End If
                Else
                    TOTAL_ADMITE_VUELTO = True
                End If
                If TOTAL_ADMITE_VUELTO Then
                    MODIFICA_ASIENTOS_TESORERIA_IMPUTACIONES(ASIENTOS_TESORERIA_IMPUTACIONESRow.Item("RENGLON"), dg.CurrentRow.Cells(dgcCodigo.Index).Value, .txtDetalle.Text, Decimal.Parse(.txtImporte.Text))
                End If
            End If
            .Dispose()
        End With
    End Sub
    ''' <summary>
    ''' The voucher edit dialog takes no parameters from this form. Totals are recomputed only when
    ''' it is confirmed.
    ''' </summary>
    Private Sub ModificarPagoValeCompra()
        With frmPV_Movimientos_punto_de_venta_pago_vales_compra_modifica
            .ShowDialog()
            If Not .CANCELADO Then
                TOTALIZA()
            End If
            .Dispose()
        End With
    End Sub
    ''' <summary>
    ''' Edits the single other-values imputation, with detail and amount pre-filled. It has the same
    ''' precondition and the same subtract-the-old-amount check as the cash edit.
    ''' </summary>
    Private Sub ModificaPagoOtrosValores()
        Dim CODIGO_MEDIO_PAGO As Short = dg.CurrentRow.Cells(dgcCodigo.Name).Value
        Dim ASIENTOS_TESORERIA_IMPUTACIONESRow As DataRow
        ASIENTOS_TESORERIA_IMPUTACIONESRow = oPV_Movimientos_punto_de_venta.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.Select("CODIGO_MEDIO_PAGO = " & CODIGO_MEDIO_PAGO)(0)
        With frmPV_Movimientos_punto_de_venta_pago_otros_valores
            .Text = oTABLA_MEDIOS_PAGO.SELECT_DESCRIPCION(CODIGO_MEDIO_PAGO)
            .txtDetalle.Text = ASIENTOS_TESORERIA_IMPUTACIONESRow.Item("DETALLE").ToString
            .txtImporte.Text = Format(CType(ASIENTOS_TESORERIA_IMPUTACIONESRow.Item("IMPORTE_DEBE"), Decimal), "0.00")
            .ShowDialog()
            If Not .CANCELADO Then
                Dim TOTAL_ADMITE_VUELTO As Boolean
                If Not oTABLA_MEDIOS_PAGO.SELECT_ADMITE_VUELTO(CODIGO_MEDIO_PAGO) Then
                    If Decimal.Parse(txtImporte_pagos.Text) + Decimal.Parse(.txtImporte.Text) - CType(ASIENTOS_TESORERIA_IMPUTACIONESRow.Item("IMPORTE_DEBE"), Decimal) <= Decimal.Parse(txtImporte_total.Text) Then
                        TOTAL_ADMITE_VUELTO = True
                    Else
                        oMessageBox.MostrarError("El importe supera saldo del comprobante lo que no está admitido para este medio de pago.",
                                         "PUNTO DE VENTA > TIQUES CONSUMIDOR FINAL > Pagos", "", Nothing)
                        TOTAL_ADMITE_VUELTO = False
                    End If
                Else
                    TOTAL_ADMITE_VUELTO = True
                End If
                If TOTAL_ADMITE_VUELTO Then
                    MODIFICA_ASIENTOS_TESORERIA_IMPUTACIONES(ASIENTOS_TESORERIA_IMPUTACIONESRow.Item("RENGLON"), CODIGO_MEDIO_PAGO, .txtDetalle.Text, Decimal.Parse(.txtImporte.Text))
                End If
            End If
            .Dispose()
            TOTALIZA()
        End With
    End Sub
    ''' <summary>
    ''' Builds one debit-side imputation. Account, payment type and currency are looked up from the
    ''' method code, IMPORTE_HABER is 0, and detail and amount come from the caller. It retotals at
    ''' once.
    ''' </summary>
    Private Sub AGREGA_ASIENTOS_TESORERIA_IMPUTACIONES(renglon As Short, codigo_medio_pago As Short, detalle As String, importe As Decimal)
        Dim ASIENTOS_TESORERIA_IMPUTACIONESRow As DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONESRow
        ASIENTOS_TESORERIA_IMPUTACIONESRow = oPV_Movimientos_punto_de_venta.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.NewASIENTOS_TESORERIA_IMPUTACIONESRow
        ASIENTOS_TESORERIA_IMPUTACIONESRow.CODIGO_CUENTA = oTABLA_MEDIOS_PAGO.SELECT_CODIGO_CUENTA_TESORERIA(codigo_medio_pago)
        ASIENTOS_TESORERIA_IMPUTACIONESRow.DESCRIPCION_CUENTA = oTABLA_CUENTAS_TESORERIA.SELECT_DESCRIPCION(ASIENTOS_TESORERIA_IMPUTACIONESRow.CODIGO_CUENTA)
        ASIENTOS_TESORERIA_IMPUTACIONESRow.TIPO_MEDIO_PAGO = oTABLA_MEDIOS_PAGO.SELECT_TIPO_MEDIO_PAGO(codigo_medio_pago)
        ASIENTOS_TESORERIA_IMPUTACIONESRow.DESCRIPCION_TIPO_MEDIO_PAGO = oTIPOS_MEDIO_PAGO.SELECT_DESCRIPCION(ASIENTOS_TESORERIA_IMPUTACIONESRow.TIPO_MEDIO_PAGO)
        ASIENTOS_TESORERIA_IMPUTACIONESRow.CODIGO_MEDIO_PAGO = codigo_medio_pago
        ASIENTOS_TESORERIA_IMPUTACIONESRow.DESCRIPCION_MEDIO_PAGO = oTABLA_MEDIOS_PAGO.SELECT_DESCRIPCION(codigo_medio_pago)
        ASIENTOS_TESORERIA_IMPUTACIONESRow.DETALLE = detalle
        ASIENTOS_TESORERIA_IMPUTACIONESRow.IMPORTE_DEBE = importe
        ASIENTOS_TESORERIA_IMPUTACIONESRow.IMPORTE_HABER = 0
        ' Every row added here gets ESTADO_CONCILIACION 1.
        ASIENTOS_TESORERIA_IMPUTACIONESRow.ESTADO_CONCILIACION = 1
        ASIENTOS_TESORERIA_IMPUTACIONESRow.TIPO_MONEDA = oTABLA_MEDIOS_PAGO.SELECT_TIPO_MONEDA(codigo_medio_pago)
        ' The rate is copied onto the row when it is added. TOTALIZA uses this stored value, so a
        ' later change to the currency's rate does not change payments already entered.
        ASIENTOS_TESORERIA_IMPUTACIONESRow.TIPO_CAMBIO = oTIPOS_MONEDA.SELECT_COTIZACION(oTABLA_MEDIOS_PAGO.SELECT_TIPO_MONEDA(codigo_medio_pago))
        ' RENGLON is the key that MODIFICA finds the row by, and the value that card, cheque and
        ' voucher rows carry as RENGLON_IMPUTACION.
        ASIENTOS_TESORERIA_IMPUTACIONESRow.RENGLON = renglon
        oPV_Movimientos_punto_de_venta.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.AddASIENTOS_TESORERIA_IMPUTACIONESRow(ASIENTOS_TESORERIA_IMPUTACIONESRow)
        TOTALIZA()
    End Sub
    ''' <summary>
    ''' Finds the imputation by its RENGLON key and rewrites detail and amounts in place. Currency
    ''' and stored rate stay as they were when the row was added.
    ''' </summary>
    Private Sub MODIFICA_ASIENTOS_TESORERIA_IMPUTACIONES(renglon As Short, codigo As Short, detalle As String, importe As Decimal)
        Dim ASIENTOS_TESORERIA_IMPUTACIONESRow As DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONESRow
        ASIENTOS_TESORERIA_IMPUTACIONESRow = oPV_Movimientos_punto_de_venta.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.FindByRENGLON(renglon)
        ASIENTOS_TESORERIA_IMPUTACIONESRow.DETALLE = detalle
        ASIENTOS_TESORERIA_IMPUTACIONESRow.IMPORTE_DEBE = importe
        ASIENTOS_TESORERIA_IMPUTACIONESRow.IMPORTE_HABER = 0
        ASIENTOS_TESORERIA_IMPUTACIONESRow.RENGLON = renglon
        TOTALIZA()
    End Sub
    ''' <summary>
    ''' Recomputes every figure on the form from the shared imputation table. It is called after
    ''' each add or edit, so the text boxes always reflect the dataset.
    ''' </summary>
    Private Sub TOTALIZA()
        PAGOS = 0
        For Each ASIENTOS_TESORERIA_IMPUTACIONESRow As DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONESRow In oPV_Movimientos_punto_de_venta.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES
            ' Each amount is converted with its stored rate. Example: cash 500.00 at rate 1 plus
            ' 10.00 of another currency at rate 80 gives PAGOS = 500 + 800 = 1,300.00.
            PAGOS += ASIENTOS_TESORERIA_IMPUTACIONESRow.IMPORTE_DEBE * ASIENTOS_TESORERIA_IMPUTACIONESRow.TIPO_CAMBIO
        Next
        txtImporte_pagos.Text = Format(PAGOS, "###,###,##0.00")
        ' A surplus is shown as change with the balance at 0; otherwise change is 0 and the
        ' balance is the shortfall. Example: total 1,200.00 and PAGOS 1,300.00 give change 100.00
        ' and balance 0.00.
        If PAGOS >= PARAMETRO_TOTAL_VENTA Then
            txtImporte_vuelto.Text = Format(PAGOS - PARAMETRO_TOTAL_VENTA, "###,###,##0.00")
            txtImporte_saldo.Text = Format(0, "###,###,##0.00")
        Else
            txtImporte_vuelto.Text = Format(0, "###,###,##0.00")
            txtImporte_saldo.Text = Format(PARAMETRO_TOTAL_VENTA - PAGOS, "###,###,##0.00")
        End If
        ' Per-method total for the selected row. It sums IMPORTE_DEBE without conversion, so the
        ' grid shows it in that method's own currency. It then refreshes the balance in that
        ' currency.
        If dg.CurrentRow IsNot Nothing Then
            Dim TOTAL As Decimal = 0
            For Each oRow As DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONESRow In oPV_Movimientos_punto_de_venta.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.Select("CODIGO_MEDIO_PAGO = " & dg.CurrentRow.Cells(dgcCodigo.Name).Value.ToString)
                TOTAL += oRow.IMPORTE_DEBE
            Next
            dg.CurrentRow.Cells("dgcImporte_total").Value = TOTAL
            ' This must run after the balance text is written above, because SaldoMonedaExtrajera
            ' parses txtImporte_saldo.
            SaldoMonedaExtrajera(dg.CurrentRow.Index)
        End If

    End Sub


    ''' <summary>
    ''' Moving to another row refreshes the balance label and the converted balance for that row's
    ''' method, using the last balance TOTALIZA wrote.
    ''' </summary>
    Private Sub dg_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dg.RowEnter
        If e.RowIndex >= 0 Then
            SaldoMonedaExtrajera(e.RowIndex)
        End If
    End Sub

    ''' <summary>
    ''' Converts the remaining balance into the row's currency by dividing by its rate. Example: a
    ''' balance of 1,200.00 at rate 80 shows 15.00.
    ''' </summary>
    Private Sub SaldoMonedaExtrajera(eRowIndex As Integer)
        txtLeyendaSaldoTipoCambioToolStripStatusLabel6.Text = "SALDO : " & dg.Rows(eRowIndex).Cells(dgcDescripcion.Name).Value.ToString
        ' The balance is read back from the text box, so it reflects the last TOTALIZA call.
        Dim SALDO As Decimal = Decimal.Parse(txtImporte_saldo.Text)
        ' A rate of 0 leaves the converted balance blank, which also keeps the division below from
        ' dividing by zero.
        If oTIPOS_MONEDA.SELECT_COTIZACION(oTABLA_MEDIOS_PAGO.SELECT_TIPO_MONEDA(dg.Rows(eRowIndex).Cells(dgcCodigo.Name).Value)) = 0 Then
            txtImporte_saldo_tipo_cambio.Text = ""
        Else
            txtImporte_saldo_tipo_cambio.Text = Format(SALDO / oTIPOS_MONEDA.SELECT_COTIZACION(oTABLA_MEDIOS_PAGO.SELECT_TIPO_MONEDA(dg.Rows(eRowIndex).Cells(dgcCodigo.Name).Value)), "###,###,##0.00")
        End If

    End Sub


End Class
