' Event handlers for the form that records a receipt and the earlier on-account payments it
' applies. PARAMETRO_REGISTRO drives the whole form: 0 means a new receipt, any other value is the
' record being edited. cmdGrabar_Click checks and saves the receipt and prints it if it is new.
' The toolbar handlers add, change and remove rows in
' dsMovimientos_recibos.RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA, and each path ends in TOTALIZA, which
' rebuilds every total from the dataset tables. On both cancel and success the form only hides and
' leaves CANCELADO set, so the caller reads the outcome after ShowDialog returns.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mDB
Imports Fenix_Mensajes_Pantalla

Partial Public Class frmMovimientos_recibos_grabar
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Hide ends the modal ShowDialog without disposing the form, so CANCELADO and the other fields
    ''' can still be read afterwards.
    ''' </summary>
    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click

        Dim Mensaje As Byte
        Mensaje = MessageBox.Show("Está seguro que desea cancelar el comprobante?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

        ' No is the default button, so Enter keeps the form open; only Yes cancels.
        If Mensaje <> vbNo Then
            CANCELADO = True

            Me.Hide()

        End If

    End Sub

    ''' <summary>
    ''' Each GotFocus handler here selects all the text so that typing replaces the old value. Each
    ''' KeyPress handler passes the key event to KeyPressed with a category, and the fields differ
    ''' only in that category.
    ''' </summary>
    Private Sub txtCalle_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCalle.GotFocus

        txtCalle.SelectAll()

    End Sub

    Private Sub txtCalle_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCalle.KeyPress

        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Otros)

    End Sub

    Private Sub txtNumero_casa_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero_casa.GotFocus

        txtNumero_casa.SelectAll()

    End Sub

    Private Sub txtNumero_casa_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_casa.KeyPress

        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Otros)

    End Sub

    Private Sub txtPiso_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPiso.GotFocus

        txtPiso.SelectAll()

    End Sub

    Private Sub txtPiso_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPiso.KeyPress

        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Otros)

    End Sub

    Private Sub txtDpto_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDpto.GotFocus

        txtDpto.SelectAll()

    End Sub

    Private Sub txtDpto_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDpto.KeyPress

        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Otros)

    End Sub

    ''' <summary>
    ''' This handler is wired to txtCodigo_provincia. It is the only address field given the Numeros
    ''' category, and that control has no select-all handler here.
    ''' </summary>
    Private Sub txtProvincia_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo_provincia.KeyPress

        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Numeros)

    End Sub

    Private Sub txtLocalidad_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLocalidad.GotFocus

        txtLocalidad.SelectAll()

    End Sub

    Private Sub txtLocalidad_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLocalidad.KeyPress

        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Otros)

    End Sub

    Private Sub txtCP_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCP.GotFocus

        txtCP.SelectAll()

    End Sub

    Private Sub txtCP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCP.KeyPress

        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Otros)

    End Sub

    ''' <summary>
    ''' A failed check or a duplicate number exits early, which leaves the form open and CANCELADO
    ''' unchanged.
    ''' </summary>
    Private Sub cmdGrabar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdGrabar.Click

        If ValidaDatos() = False Then Exit Sub

        Dim REGISTRO As Integer

        ' A new receipt takes today's date and the point of sale's stored counter plus one, so a
        ' counter of 41 gives 42. This method reads the counter but does not write it back.
        If PARAMETRO_REGISTRO = 0 Then

            FECHA = Date.Today
            NUMERO2 = oTABLA_PUNTOS_VENTA.SELECT_CONTADOR_RECIBO(PARAMETRO_PUNTO_VENTA) + 1

        Else

            ' When editing, the number dialog opens with padded values, so point of sale 3 shows
            ' as "00003" and number 42 as "00000042". Accepting copies the edited date and numbers
            ' back into FECHA, PARAMETRO_PUNTO_VENTA and NUMERO2; cancelling disposes the dialog
            ' and saves nothing.
            With frmMovimientos_recibos_grabar_dialogo_numero

                .txtFecha.Text = Format(FECHA, "dd/MM/yyyy")
                .txtNumero1.Text = Format(PARAMETRO_PUNTO_VENTA, "00000")
                .txtNumero2.Text = Format(NUMERO2, "00000000")
                .ShowDialog()

                If .cancelado = False Then
                    ' CDate and Parse throw if the dialog returns text that is not a valid date or
                    ' number.
                    FECHA = CDate(.txtFecha.Text)
                    PARAMETRO_PUNTO_VENTA = Int16.Parse(.txtNumero1.Text)
                    NUMERO2 = Int32.Parse(.txtNumero2.Text)
                Else
                    .Dispose()
                    Exit Sub
                End If

                .Dispose()

            End With

        End If

        ' The result is treated as 0 when no receipt has this point of sale and number.
        REGISTRO = oRECIBOS.SELECT_REGISTRO(PARAMETRO_PUNTO_VENTA, NUMERO2)

        ' A new receipt is rejected on any match. An edited one is rejected only if the match is
        ' another record: editing record 15 passes if the lookup returns 15 and fails if it
        ' returns 20.
        If REGISTRO <> 0 Then

            If PARAMETRO_REGISTRO <> 0 Then

                'modificacion
                If REGISTRO <> PARAMETRO_REGISTRO Then

                    oMessageBox.MostrarError("Número de comprobante existente.", "MOVIMIENTOS > RECIBOS > Grabar", "", Nothing)

                    Exit Sub

                End If

            Else

                oMessageBox.MostrarError("Número de comprobante existente.", "MOVIMIENTOS > RECIBOS > Grabar", "", Nothing)

                Exit Sub

            End If

        End If

        ' Only new receipts are printed; an edit just saves.
        If PARAMETRO_REGISTRO = 0 Then
            If GRABAR_RECIBO() = False Then Exit Sub

            Dim report As CrystalDecisions.CrystalReports.Engine.ReportDocument

            Me.Cursor = Cursors.WaitCursor
            report = oMovimientos_recibos.ReporteReciboX(PARAMETRO_REGISTRO)
            Me.Cursor = Cursors.Default

            With frmReportesViewerRecibos

                .Text = "RECIBOS"
                .crv1.ReportSource = report
                .ShowDialog()
                .Dispose()

            End With

            ' The report is disposed only after the viewer that used it as ReportSource has been
            ' closed and disposed.
            If report IsNot Nothing Then report.Dispose()

        Else
            If GRABAR_RECIBO() = False Then Exit Sub
        End If

        ' Success is signalled the same way as cancel, with CANCELADO False instead of True.
        CANCELADO = False

        Me.Hide()

    End Sub

    Private Sub AgregarImputacionPagosCuentaToolStripButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AgregarImputacionPagosCuentaToolStripButton1.Click

        If opClienteEventual.Checked = True Then

            MessageBox.Show("No es un cliente registrado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)

            Exit Sub

        End If

        Dim NUMERO_CLIENTE As Integer

        Dim tableRecibos As DataTable
        Dim cSQL As String

        ' The customer number must parse as an integer. Empty or non-numeric text leaves it at 0.
        Int32.TryParse(txtNumero_cliente.Text, NUMERO_CLIENTE)

        ' A customer number of 0, whether typed or the result of a failed parse, is rejected
        ' before any query runs.
        If NUMERO_CLIENTE = 0 Then

            MessageBox.Show("Número de cliente inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)

            Exit Sub

        End If

        tableRecibos = New DataTable()

        ' The query offers the customer's other receipts under the same REGISTRO_CUIT that are not
        ' annulled and still have an on-account balance, where balance = paid minus already
        ' imputed (1000 − 400 = 600). It skips receipts that this receipt has already imputed in
        ' the database. For a new receipt @REGISTRO is 0.
        cSQL = "SELECT REGISTRO, " & _
               "TABLA_PUNTOS_VENTA.NUMERO_UNIDAD_NEGOCIO, " & _
               "IMPORTE_PAGO_A_CUENTA - IMPORTE_PAGO_A_CUENTA_IMPUTADO AS SALDO_IMPORTE_PAGO_A_CUENTA " & _
               "FROM RECIBOS " & _
               "LEFT JOIN TABLA_PUNTOS_VENTA ON " & _
               "TABLA_PUNTOS_VENTA.REGISTRO_CUIT = RECIBOS.REGISTRO_CUIT AND " & _
               "TABLA_PUNTOS_VENTA.NUMERO = RECIBOS.NUMERO1 " & _
               "WHERE RECIBOS.REGISTRO_CUIT = @REGISTRO_CUIT AND " & _
               "RECIBOS.NUMERO_CLIENTE = @NUMERO_CLIENTE AND " & _
               "RECIBOS.REGISTRO <> @REGISTRO AND " & _
               "RECIBOS.REGISTRO NOT IN (SELECT RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.REGISTRO_RECIBO FROM RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA WHERE RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.REGISTRO_CUIT = @REGISTRO_CUIT AND RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.REGISTRO = @REGISTRO) AND " & _
               "RECIBOS.IMPORTE_PAGO_A_CUENTA - RECIBOS.IMPORTE_PAGO_A_CUENTA_IMPUTADO <> 0 AND " & _
               "RECIBOS.ANULADO = 0"

        Using dataAdapter As New SqlClient.SqlDataAdapter(cSQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            dataAdapter.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
            dataAdapter.SelectCommand.Parameters.AddWithValue("@NUMERO_CLIENTE", NUMERO_CLIENTE)
            dataAdapter.SelectCommand.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO)

            dataAdapter.Fill(tableRecibos)

        End Using

        ' When editing, the receipts this one already imputed, excluded above, are added back.
        ' Their balance is raised by this receipt's own imputed amount: paid 1000, imputed 400, of
        ' which 150 came from here, gives 750. These rows skip the ANULADO and nonzero checks.
        If PARAMETRO_REGISTRO <> 0 Then

            cSQL = "SELECT * FROM RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA " & _
                   "WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND " & _
                   "REGISTRO = @REGISTRO"

            Using dataAdapter As New SqlClient.SqlDataAdapter(cSQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))

                dataAdapter.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                dataAdapter.SelectCommand.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO)

                Dim tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA As DataTable
                tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA = New DataTable

                dataAdapter.Fill(tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA)

                For Each rowRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA As DataRow In tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.Rows

                    cSQL = "SELECT REGISTRO, " & _
                           "TABLA_PUNTOS_VENTA.NUMERO_UNIDAD_NEGOCIO, " & _
                           "IMPORTE_PAGO_A_CUENTA - IMPORTE_PAGO_A_CUENTA_IMPUTADO + @IMPORTE AS SALDO_IMPORTE_PAGO_A_CUENTA " & _
                           "FROM RECIBOS " & _
                           "LEFT JOIN TABLA_PUNTOS_VENTA ON " & _
                           "TABLA_PUNTOS_VENTA.REGISTRO_CUIT = RECIBOS.REGISTRO_CUIT AND " & _
                           "TABLA_PUNTOS_VENTA.NUMERO = RECIBOS.NUMERO1 " & _
                           "WHERE RECIBOS.REGISTRO_CUIT = @REGISTRO_CUIT AND " & _
                           "RECIBOS.REGISTRO = @REGISTRO_RECIBO"

                    Using dataAdapter2 As New SqlClient.SqlDataAdapter(cSQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))

                        dataAdapter2.SelectCommand.Parameters.AddWithValue("@IMPORTE", CDec(rowRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA("IMPORTE")))
                        dataAdapter2.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                        dataAdapter2.SelectCommand.Parameters.AddWithValue("@REGISTRO_RECIBO", rowRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA("REGISTRO_RECIBO"))

                        dataAdapter2.Fill(tableRecibos)

                    End Using
                Next


            End Using

        End If

        ' REGISTRO (column 0) becomes the key so Find can match receipts. Setting the key throws
        ' if any REGISTRO appears twice in the table.
        tableRecibos.PrimaryKey = New DataColumn() {tableRecibos.Columns(0)}

        Dim rowRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA2 As DataSetMovimientos_ventas_recibos.RECIBOS_IMPUTACIONES_PAGOS_A_CUENTARow

        ' This drops receipts already listed in the on-screen imputation table, including rows
        ' added in this session and not yet saved, so the same receipt cannot be offered twice.
        For Each rowRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA2 In dsMovimientos_recibos.RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.Rows

            Dim row As DataRow
            row = tableRecibos.Rows.Find(rowRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA2.REGISTRO_RECIBO)
            If row IsNot Nothing Then
                tableRecibos.Rows.Remove(row)
            End If

        Next

        ' An empty list, whether from no matches or from everything being listed already, ends
        ' with a message before the dialog opens.
        If tableRecibos.Rows.Count = 0 Then

            MessageBox.Show("No hay pagos a cuenta para imputar.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

            Exit Sub

        End If

        ' Each row the dialog returns in DATATABLE_PAGOS_A_CUENTA_SELECCIONADOS has the receipt
        ' REGISTRO in column 0 and the amount to impute under "importe".
        With frmMovimientos_ventas_recibos_dialogo_imputacion_pagos_a_cuenta

            .PARAMETRO_DATATABLE_PAGOS_A_CUENTA = tableRecibos

            .ShowDialog()

            If .CANCELADO = False Then

                Dim rowRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA As DataSetMovimientos_ventas_recibos.RECIBOS_IMPUTACIONES_PAGOS_A_CUENTARow

                ' One connection is opened and reused for the lookup of every selected receipt.
                Using cn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))

                    cn.Open()

                    For Each rowPAGOS_A_CUENTA As DataRow In .DATATABLE_PAGOS_A_CUENTA_SELECCIONADOS.Rows

                        ' The typed row is created first and filled from the receipt that is read
                        ' back, and its letter is always "X".
                        rowRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA = dsMovimientos_recibos.RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.NewRECIBOS_IMPUTACIONES_PAGOS_A_CUENTARow

                        cSQL = "SELECT REGISTRO, " & _
                               "NUMERO1, " & _
                               "NUMERO2, " & _
                               "FECHA, " & _
                               "DESCRIPCION, " & _
                               "NUMERO_UNIDAD_NEGOCIO " & _
                               "FROM RECIBOS " & _
                               "WHERE RECIBOS.REGISTRO_CUIT = @REGISTRO_CUIT AND " & _
                               "RECIBOS.REGISTRO = @REGISTRO AND " & _
                               "RECIBOS.ANULADO = 0"

                        Using cmd2 As New SqlClient.SqlCommand(cSQL, cn)

                            cmd2.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                            cmd2.Parameters.AddWithValue("@REGISTRO", rowPAGOS_A_CUENTA.Item(0))

                            Dim dr As SqlClient.SqlDataReader = cmd2.ExecuteReader
                            dr.Read()

                            ' The line counter is a form-level field and is incremented before
                            ' use, so with three existing lines the new rows get 4 and 5. Removing
                            ' rows does not lower it.
                            renglon_imputaciones_pagos_a_cuenta += 1

                            rowRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.RENGLON = renglon_imputaciones_pagos_a_cuenta
                            rowRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.REGISTRO_RECIBO = Convert.ToInt32(dr("registro"))
                            rowRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.LETRA = "X"
                            rowRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.NUMERO1 = dr("NUMERO1")
                            rowRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.NUMERO2 = Convert.ToInt32(dr("NUMERO2"))
                            rowRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.FECHA = Convert.ToDateTime(dr("FECHA"))

                            ' The amount is the one chosen in the dialog, not the receipt's full
                            ' balance.
                            rowRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.IMPORTE = rowPAGOS_A_CUENTA.Item("importe")
                            rowRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.DESCRIPCION = dr("descripcion").ToString()
                            rowRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.NUMERO_UNIDAD_NEGOCIO = dr("NUMERO_UNIDAD_NEGOCIO")

                            ' REGISTRO_RECIBO is this table's key, which FindByREGISTRO_RECIBO
                            ' relies on. That is why the offer list above excludes receipts
                            ' already present.
                            dsMovimientos_recibos.RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.AddRECIBOS_IMPUTACIONES_PAGOS_A_CUENTARow(rowRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA)

                            dr.Close()

                        End Using

                    Next

                End Using

            End If

            .Dispose()

        End With

        ' Totals are recomputed even when the dialog was cancelled.
        TOTALIZA()

    End Sub

    Private Sub txtImporte_adelanto_ctacte_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtImporte_adelanto_ctacte.GotFocus

        txtImporte_adelanto_ctacte.SelectAll()

    End Sub

    Private Sub txtImporte_adelanto_ctacte_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtImporte_adelanto_ctacte.KeyPress

        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Decimales)

    End Sub

    ''' <summary>
    ''' Text that parses is reformatted with grouping and two decimals, so 1234.5 shows as
    ''' "1,234.50" under a culture that uses commas, and then the totals are updated. Text that does
    ''' not parse is left as typed and the totals are not touched.
    ''' </summary>
    Private Sub txtImporte_adelanto_ctacte_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtImporte_adelanto_ctacte.LostFocus

        Dim importe_dolares As Decimal

        If Decimal.TryParse(txtImporte_adelanto_ctacte.Text, importe_dolares) = True Then

            txtImporte_adelanto_ctacte.Text = Format(importe_dolares, "###,###,##0.00")

            TOTALIZA()

        End If

    End Sub

    ''' <summary>
    ''' The ceiling given to the dialog is the source receipt's saved balance plus what this receipt
    ''' already imputed from it in the database, so a balance of 300 plus 200 imputed gives 500.
    ''' Both lookups use saved data, not unsaved dataset rows.
    ''' </summary>
    Private Sub ModificarImputacionPagosCuentaToolStripButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ModificarImputacionPagosCuentaToolStripButton2.Click

        If dgIMPUTACION_PAGOS_A_CUENTA.CurrentRow Is Nothing Then

            MessageBox.Show("No ha seleccionado el registro que desea modificar.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)

            Exit Sub

        End If

        Dim REGISTRO_RECIBOS As Integer
        Dim IMPORTE As Decimal

        ' The receipt id is taken from the dgcRegistro_recibo column of the selected grid row.
        REGISTRO_RECIBOS = dgIMPUTACION_PAGOS_A_CUENTA.CurrentRow.Cells(dgcRegistro_recibo.Name).Value

        IMPORTE = oRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.SELECT_MONTO(PARAMETRO_REGISTRO, REGISTRO_RECIBOS)

        With frmMovimientos_ventas_recibos_modificar_importe_pago_a_cuenta

            .importe_saldo_pago_a_cuenta = oRECIBOS.SELECT_SALDO_PAGO_A_CUENTA(REGISTRO_RECIBOS) + IMPORTE

            .ShowDialog()

            If .cancelado = False Then

                Dim renglon As DataSetMovimientos_ventas_recibos.RECIBOS_IMPUTACIONES_PAGOS_A_CUENTARow

                ' The change goes only to the dataset row, found by its key; nothing is written to
                ' the database here.
                renglon = dsMovimientos_recibos.RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.FindByREGISTRO_RECIBO(REGISTRO_RECIBOS)

                renglon.IMPORTE = Decimal.Parse(.txtImporte.Text)

                TOTALIZA()

            End If

            .Dispose()

        End With

    End Sub

    ''' <summary>
    ''' Rows.Remove takes the row out of the table entirely rather than marking it Deleted.
    ''' </summary>
    Private Sub QuitarImputacionPagosCuentaToolStripButton3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles QuitarImputacionPagosCuentaToolStripButton3.Click

        If dgIMPUTACION_PAGOS_A_CUENTA.CurrentRow Is Nothing Then

            MessageBox.Show("No ha seleccionado el comprobante que desea quitar.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)

            Exit Sub

        End If

        Dim renglon As DataSetMovimientos_ventas_recibos.RECIBOS_IMPUTACIONES_PAGOS_A_CUENTARow

        renglon = dsMovimientos_recibos.RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.FindByREGISTRO_RECIBO(dgIMPUTACION_PAGOS_A_CUENTA.CurrentRow.Cells(dgcRegistro_recibo.Name).Value)

        dsMovimientos_recibos.RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.Rows.Remove(renglon)

        ' The customer controls stay locked while any invoice, imputation or voucher row exists or
        ' IMPORTE_PAGO_A_CUENTA_IMPUTADO is nonzero. This handler only disables them and never
        ' enables them again.
        If dsMovimientos_recibos.RECIBOS_FACTURAS.Count > 0 Or _
           dsMovimientos_recibos.RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.Count > 0 Or _
           dsMovimientos_recibos.RECIBOS_VALES_COMPRA.Count > 0 Or _
           IMPORTE_PAGO_A_CUENTA_IMPUTADO <> 0 Then

            txtNumero_cliente.Enabled = False
            cmdBuscarCliente.Enabled = False
            cmdNuevo_cliente.Enabled = False

        End If

        TOTALIZA()

    End Sub

    ''' <summary>
    ''' Every total is rebuilt from the dataset tables. The receipt total is cleared first, so if
    ''' the advance does not parse it stays blank while the other totals keep their old values.
    ''' </summary>
    Private Sub TOTALIZA()

        txtTotal_recibo.Text = ""

        Dim IMPORTE_DIFERENCIA_DE_CAMBIO_ADELANTO As Decimal
        Dim IMPORTE_ADELANTO As Decimal

        If Decimal.TryParse(txtImporte_adelanto_ctacte.Text, IMPORTE_ADELANTO) = True Then

            Dim IMPORTE_FACTURAS As Decimal
            Dim IMPORTE_TIQUES As Decimal = 0

            For Each rowFactura As DataSetMovimientos_ventas_recibos.RECIBOS_FACTURASRow In dsMovimientos_recibos.RECIBOS_FACTURAS.Rows

                ' An invoice in the receipt's currency is added as it is. When the receipt code is
                ' 1 and the invoice code differs, the amount is multiplied by the invoice's rate
                ' (100 × 350 = 35000). Otherwise it is divided by the receipt rate (35000 / 350 =
                ' 100). The Parse calls throw on invalid text.
                If Byte.Parse(txtTipo_moneda.Text) = rowFactura.TIPO_MONEDA Then

                    IMPORTE_FACTURAS = IMPORTE_FACTURAS + rowFactura.IMPORTE

                ElseIf Byte.Parse(txtTipo_moneda.Text) = 1 Then

                    'pago en pesos y factura en dolares
                    IMPORTE_FACTURAS = IMPORTE_FACTURAS + rowFactura.IMPORTE * rowFactura.COTIZACION_MONEDA_FACTURA

                Else

                    'pago en dolares y factura en pesos
                    IMPORTE_FACTURAS = IMPORTE_FACTURAS + rowFactura.IMPORTE / Decimal.Parse(txtCotizacion_moneda.Text)

                End If

                ' When the menu option is checked, each invoice adds amount × (receipt rate −
                ' invoice rate), so 100 × (360 − 350) = 1000. The sum goes to the advance, not to
                ' the invoices.
                If CalcularDiferenciaDeCambioToolStripMenuItem.Checked = True Then

                    IMPORTE_DIFERENCIA_DE_CAMBIO_ADELANTO = IMPORTE_DIFERENCIA_DE_CAMBIO_ADELANTO + rowFactura.IMPORTE * (rowFactura.COTIZACION_MONEDA_RECIBO - rowFactura.COTIZACION_MONEDA_FACTURA)

                End If

            Next

            Dim IMPORTE_VALES_COMPRA As Decimal

            For Each rowVALE_COMPRA As DataSetMovimientos_ventas_recibos.RECIBOS_VALES_COMPRARow In dsMovimientos_recibos.RECIBOS_VALES_COMPRA

                IMPORTE_VALES_COMPRA = IMPORTE_VALES_COMPRA + rowVALE_COMPRA.IMPORTE

            Next

            Dim IMPORTE_OTROS As Decimal

            For Each rowOTROS_CONCEPTOS As DataSetMovimientos_ventas_recibos.RECIBOS_OTROS_CONCEPTOSRow In dsMovimientos_recibos.RECIBOS_OTROS_CONCEPTOS.Rows
                IMPORTE_OTROS = IMPORTE_OTROS + rowOTROS_CONCEPTOS.IMPORTE
            Next

            Dim IMPORTE_PAGO_CUENTA As Decimal

            For Each renglon As DataSetMovimientos_ventas_recibos.RECIBOS_IMPUTACIONES_PAGOS_A_CUENTARow In dsMovimientos_recibos.RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.Rows
                IMPORTE_PAGO_CUENTA = IMPORTE_PAGO_CUENTA + renglon.IMPORTE
            Next

            txtTotal_facturas.Text = Format(IMPORTE_FACTURAS, "###,###,##0.00")
            txtTotal_tiques.Text = Format(IMPORTE_TIQUES, "###,###,##0.00")
            txtTotal_vales_compra.Text = Format(IMPORTE_VALES_COMPRA, "###,###,##0.00")
            txtTotal_otros.Text = Format(IMPORTE_OTROS, "###,###,##0.00")
            txtImporte_pagos_a_cuenta_imputados.Text = Format(IMPORTE_PAGO_CUENTA, "###,###,##0.00")

            ' The advance shown includes the exchange difference and uses a format without
            ' grouping.
            txtImporte_adelanto.Text = Format(IMPORTE_ADELANTO + IMPORTE_DIFERENCIA_DE_CAMBIO_ADELANTO, "0.00")
            txtImporte_adelanto_diferencia_cambio.Text = Format(IMPORTE_DIFERENCIA_DE_CAMBIO_ADELANTO, "0.00")

            ' On-account payments are subtracted: 1000 + 0 + 50 + 20 + 100 + 10 − 300 = 880.
            txtTotal_recibo.Text = Format(IMPORTE_FACTURAS + IMPORTE_TIQUES + IMPORTE_VALES_COMPRA + IMPORTE_OTROS + IMPORTE_ADELANTO + IMPORTE_DIFERENCIA_DE_CAMBIO_ADELANTO - IMPORTE_PAGO_CUENTA, "###,###,##0.00")

        End If

    End Sub

    ''' <summary>
    ''' When a customer is created, the form switches to a registered customer and fills in the new
    ''' number. Sending Tab then moves focus on from the number field as if the user had pressed
    ''' Tab.
    ''' </summary>
    Private Sub cmdNuevo_cliente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNuevo_cliente.Click

        With frmArchivos_clientes_grabar

            .ShowDialog()

            If .CANCELADO = False Then

                opCliente_registrado.Checked = True
                txtNumero_cliente.Text = .txtNumero.Text
                txtNumero_cliente.Focus()

                SendKeys.Send("{TAB}")

            End If

            .Dispose()

        End With

    End Sub

    Private Sub cmdBuscarCuentaContable_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdBuscarCuentaContable.Click

        Dim String_Cuenta_Contable As String

        String_Cuenta_Contable = oBuscar_cuenta_contable.Buscar

        ' An empty string from the search means nothing was chosen, and the fields are left
        ' unchanged.
        If String_Cuenta_Contable <> "" Then

            txtCodigo_imputacion.Text = String_Cuenta_Contable
            txtDescripcion_imputacion.Text = oTABLA_CUENTAS_CONTABLES.SELECT_DESCRIPCION(String_Cuenta_Contable)

            txtCodigo_imputacion.Focus()

        End If

    End Sub

    Private Sub txtCodigo_imputacion_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo_imputacion.GotFocus

        txtCodigo_imputacion.SelectAll()

    End Sub

    Private Sub txtCodigo_imputacion_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo_imputacion.KeyPress

        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Otros)

    End Sub

    ''' <summary>
    ''' The result sums IMPORTE_DEBE minus IMPORTE_HABER over the treasury imputation rows whose
    ''' TIPO_MEDIO_PAGO is 7, 8, 9 or 10, accumulating in the function's implicit return variable.
    ''' It starts at 0, so an empty table gives 0, and a row with debit 500 and credit 0 adds 500.
    ''' </summary>
    Private Function IMPORTE_RETENCIONES() As Decimal

        For Each rowAsientosImputaciones As DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONESRow In dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.Rows

            If rowAsientosImputaciones.TIPO_MEDIO_PAGO = 7 _
               Or rowAsientosImputaciones.TIPO_MEDIO_PAGO = 8 _
               Or rowAsientosImputaciones.TIPO_MEDIO_PAGO = 9 _
               Or rowAsientosImputaciones.TIPO_MEDIO_PAGO = 10 Then

                IMPORTE_RETENCIONES = IMPORTE_RETENCIONES + rowAsientosImputaciones.IMPORTE_DEBE - rowAsientosImputaciones.IMPORTE_HABER

            End If

        Next

    End Function

End Class
