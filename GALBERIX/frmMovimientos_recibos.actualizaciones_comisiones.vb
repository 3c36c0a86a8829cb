' These are the menu and search handlers of the receipts movements form, all working on the shared
' grid dg, its table dtREGISTROS and the binding source bsRegistros. The editing handlers first
' pass the MODIFICAR permission check and pick the target receipt from the current or selected
' grid rows. They then write through oRECIBOS inside a SqlTransaction on a fresh connection, and
' afterwards refill dtREGISTROS from the form-level SQL string, call TOTALIZA and move bsRegistros
' back to the edited register. SQL is only reassigned by the filter handlers (previous month,
' commission agent), so a refresh shows whatever set was last queried. Voiding a receipt also
' resets the used amount of linked credit vouchers on a central server before the local change is
' committed.
#Region "Imports"
Imports System.Windows.Forms
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Seguridad_SQLServer_GT.oSeguridad
Imports Fenix_Mensajes_Pantalla
Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT
Imports System.Data
Imports System.Data.SqlClient
#End Region

Partial Public Class frmMovimientos_recibos
    Inherits System.Windows.Forms.Form

#Region "Declaraciones"

#End Region

    ''' <summary>
    ''' Assigns one cash-closing number to every selected receipt in a single transaction, then
    ''' reloads the current query so the grid shows the new values.
    ''' </summary>
    Sub ActualizarNumeroDeCierreDeCajaToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ActualizarNumeroDeCierreDeCajaToolStripMenuItem.Click

        If MODIFICAR(USUARIO, "GESTION", "MOVIMIENTOS", "RECIBOS X") = False Then Exit Sub

        ' With no selected rows, the current row is promoted to a selection so the For Each below
        ' has at least one row to update; with neither, the user is told to pick one.
        If dg.SelectedRows.Count = 0 Then
            If IsNothing(dg.CurrentRow) Then
                oMessageBox.MostrarError("Seleccione un registro.", "MOVIMIENTOS > RECIBOS", "", Nothing)
                Exit Sub
            Else
                dg.CurrentRow.Selected = True
            End If
        End If

        ' Remembers the register the user was on so that, after the table is cleared and refilled,
        ' bsRegistros can be put back on the same receipt.
        Dim REGISTRO_FICHA As Integer = 0
        If dg.CurrentRow IsNot Nothing Then REGISTRO_FICHA = dg.CurrentRow.Cells(dgcRegistro.Name).Value Else REGISTRO_FICHA = 0

        ' InputBox returns an empty string when the user cancels, which is why "" ends the handler
        ' quietly; the default text offered is "0".
        Dim CIERRE_CAJA As String = InputBox("INGRESE EL Nº DE CIERRE", "ATENCION", "0")
        If CIERRE_CAJA = "" Then Exit Sub
        Dim i As Integer = 0
        ' TryParse rejects non-numeric text and values outside the Integer range, e.g. "12a" or
        ' "3000000000", and leaves the parsed closing number in i otherwise.
        If Not Integer.TryParse(CIERRE_CAJA, i) Then
            oMessageBox.MostrarError("Número inválido.", "MOVIMIENTOS > RECIBOS > Modificar número de cierre de caja.", "", Nothing)
            Exit Sub
        End If

        Using cnt As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cnt.Open()
            ' Every row update shares this transaction and the commit comes only after the loop,
            ' so an exception part-way leaves the transaction uncommitted and disposing the
            ' connection rolls it back.
            Dim ts As SqlClient.SqlTransaction = cnt.BeginTransaction
            For Each ROW As DataGridViewRow In dg.SelectedRows
                Dim REGISTRO As Integer = ROW.Cells(dgcRegistro.Name).Value
                oRECIBOS.UPDATE_NUMERO_CIERRE_CAJA(ts, REGISTRO, i)
            Next
            ts.Commit()
            ' The refresh reuses the form-level SQL, i.e. the last query a filter handler ran, so
            ' the user sees the same set of receipts with the updated values.
            Using dad As New SqlClient.SqlDataAdapter(SQL, cnt)
                ' Clearing first makes the fill replace the rows instead of adding the same
                ' receipts a second time.
                dtREGISTROS.Rows.Clear()
                dad.Fill(dtREGISTROS)
                TOTALIZA()
                bsRegistros.Position = bsRegistros.Find("REGISTRO", REGISTRO_FICHA)
            End Using
        End Using

        MessageBox.Show("El registro ha sido grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)


    End Sub
    ''' <summary>
    ''' Same flow as the cash-closing update, but the cash number comes from a lookup and is written
    ''' to every selected receipt.
    ''' </summary>
    Sub ActualizarNumeroCajaToolStripMenuItem3_Click(sender As System.Object, e As System.EventArgs) Handles ActualizarNumeroCajaToolStripMenuItem3.Click

        If MODIFICAR(USUARIO, "GESTION", "MOVIMIENTOS", "RECIBOS X") = False Then Exit Sub

        If dg.SelectedRows.Count = 0 Then
            If IsNothing(dg.CurrentRow) Then
                oMessageBox.MostrarError("Seleccione un registro.", "MOVIMIENTOS > RECIBOS", "", Nothing)
                Exit Sub
            Else
                dg.CurrentRow.Selected = True
            End If
        End If

        Dim REGISTRO_FICHA As Integer = 0
        If dg.CurrentRow IsNot Nothing Then REGISTRO_FICHA = dg.CurrentRow.Cells(dgcRegistro.Name).Value Else REGISTRO_FICHA = 0

        ' A return of 0 from the lookup is taken as no choice and nothing is changed.
        If oBuscar_numero_cajas.Buscar(False, 0) = 0 Then Exit Sub
        Dim NUMERO As Short = oBuscar_numero_cajas.NUMERO

        Using cnt As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cnt.Open()
            Dim ts As SqlClient.SqlTransaction = cnt.BeginTransaction
            For Each ROW As DataGridViewRow In dg.SelectedRows
                Dim REGISTRO As Integer = ROW.Cells(dgcRegistro.Name).Value
                oRECIBOS.UPDATE_NUMERO_CAJA(ts, REGISTRO, NUMERO)
            Next
            ts.Commit()
            Using dad As New SqlClient.SqlDataAdapter(SQL, cnt)
                dtREGISTROS.Rows.Clear()
                dad.Fill(dtREGISTROS)
                TOTALIZA()
                bsRegistros.Position = bsRegistros.Find("REGISTRO", REGISTRO_FICHA)
            End Using
        End Using

        oMessageBox.MostrarInformacion("El registro ha sido actualizado", "MOVIMIENTOS > RECIBOS")

    End Sub
    ''' <summary>
    ''' Opens the payment-methods dialog for the treasury entry that belongs to the current receipt.
    ''' </summary>
    Sub ConsultaMediosPagoToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ConsultaMediosPagoToolStripMenuItem.Click

        If IsNothing(dg.CurrentRow) Then
            MessageBox.Show("Seleccione un registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End If

        Dim REGISTRO As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value

        With frmMovimientos_ordenes_pago_consulta_medios_pago
            ' Both parameters are resolved from the treasury entries by the RECIBOS movement type,
            ' the local number and the receipt register, so the dialog reads the entry written for
            ' this receipt.
            .PARAMETRO_NUMERO_LOCAL = oASIENTOS_TESORERIA.SELECT_NUMERO_LOCAL(TiposMovimientosTesoreriaENUM.RECIBOS, mDB.P_NUMERO_LOCAL, REGISTRO)
            .PARAMETRO_REGISTRO = oASIENTOS_TESORERIA.SELECT_REGISTRO(TiposMovimientosTesoreriaENUM.RECIBOS, mDB.P_NUMERO_LOCAL, REGISTRO)
            .ShowDialog()
            ' Disposing the default form instance after the modal dialog closes makes the next use
            ' start from a fresh instance.
            .Dispose()
        End With

    End Sub
    ''' <summary>
    ''' Shows the imputations made from the current receipt toward other documents, passing only its
    ''' register.
    ''' </summary>
    Sub ImputacionesHaciaOtrosToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ImputacionesHaciaOtrosToolStripMenuItem.Click

        If IsNothing(dg.CurrentRow) Then
            oMessageBox.MostrarError("Seleccione un registro.", "MOVIMIENTOS > ORDENES PAGO > Imputaciones hacia otros", "", Nothing)
            Exit Sub
        End If

        Dim REGISTRO_PAGO As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value

        With frmMovimientos_recibos_imputacion_hacia_otros
            .PARAMETRO_REGISTRO = REGISTRO_PAGO
            .ShowDialog()
            .Dispose()
        End With

    End Sub
    ''' <summary>
    ''' Shows the imputations other documents made toward the current receipt, passing only its
    ''' register.
    ''' </summary>
    Sub ImputacionesDesdeOtrosToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ImputacionesDesdeOtrosToolStripMenuItem.Click

        If IsNothing(dg.CurrentRow) Then
            oMessageBox.MostrarError("Seleccione un registro.", "MOVIMIENTOS > ORDENES PAGO > Imputaciones hacia otros", "", Nothing)
            Exit Sub
        End If

        Dim REGISTRO_PAGO As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value

        With frmMovimientos_recibos_imputacion_desde_otros
            .PARAMETRO_REGISTRO = REGISTRO_PAGO
            .ShowDialog()
            .Dispose()
        End With

    End Sub
    ''' <summary>
    ''' Changes the business unit number of the current receipt only, after checking permission and
    ''' that it is not voided.
    ''' </summary>
    Sub RectificarNúmeroDeUnidadDeNegocioToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles RectificarNúmeroDeUnidadDeNegocioToolStripMenuItem.Click

        If MODIFICAR(USUARIO, "GESTION", "MOVIMIENTOS", "RECIBOS X") = False Then Exit Sub

        If dg.CurrentRow Is Nothing Then
            MessageBox.Show("Seleccione un registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End If

        Dim REGISTRO_RECIBO As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value

        ' Voided receipts are refused before any lookup or write.
        If oRECIBOS.SELECT_ANULADO(REGISTRO_RECIBO) Then
            MessageBox.Show("El registro está anulado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End If

        ' The stored unit number is handed to the lookup as its starting value; it is held in a
        ' Byte, so the chosen number must fit in 0 to 255.
        Dim NUMERO As Byte = oRECIBOS.SELECT_NUMERO_UNIDAD_NEGOCIO(REGISTRO_RECIBO)

        oBuscar_numero_unidad_negocio.Buscar(NUMERO)

        ' The lookup leaving NUMERO at 0 means the user chose nothing, so no write happens.
        If oBuscar_numero_unidad_negocio.NUMERO = 0 Then
            Exit Sub
        Else
            NUMERO = oBuscar_numero_unidad_negocio.NUMERO
        End If

        Using cnt As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cnt.Open()
            Dim ts As SqlTransaction = cnt.BeginTransaction
            oRECIBOS.UPDATE_NUMERO_UNIDAD_NEGOCIO(ts, REGISTRO_RECIBO, NUMERO)
            ts.Commit()
            Using dad As New SqlDataAdapter(SQL, cnt)
                dtREGISTROS.Rows.Clear()
                dad.Fill(dtREGISTROS)
                TOTALIZA()
                ' Repositions on the edited receipt, found by its register in the refilled table.
                bsRegistros.Position = bsRegistros.Find("REGISTRO", REGISTRO_RECIBO)
            End Using
        End Using

        oMessageBox.MostrarInformacion("El registro ha sido actualizado", "MOVIMIENTOS > RECIBOS")

    End Sub
    ''' <summary>
    ''' Loads the receipts of the previous calendar month for this company and stores the query in
    ''' SQL so later refreshes repeat it.
    ''' </summary>
    Sub MesPasadoToolStripMenuItem3_Click(sender As System.Object, e As System.EventArgs) Handles MesPasadoToolStripMenuItem3.Click

        txtBuscar.Text = ""
        dtREGISTROS.Rows.Clear()

        Using cnt As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            cnt.Open()
            ' DateSerial rolls out-of-range parts over: when the current month is 1, Month - 1
            ' gives 0, which becomes the first day of month 12 of the previous year, and day 0 of
            ' the current month is the last day of the previous month; both bounds go in as
            ' yyyyMMdd text.
            SQL = oRECIBOS.get_SQL(TiposConversionMonetariaENUM.OPERATIVA_EN_GESTION) & " 
               WHERE 
               RECIBOS.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND 
               RECIBOS.FECHA >= '" & Format(DateSerial(Date.Today.Year, Date.Today.Month - 1, 1), "yyyyMMdd") & "' AND 
               RECIBOS.FECHA <= '" & Format(DateSerial(Date.Today.Year, Date.Today.Month, 0), "yyyyMMdd") & "' 
               ORDER BY FECHA"

            Using dad As New SqlDataAdapter(SQL, cnt)
                dtREGISTROS.Rows.Clear()
                dad.Fill(dtREGISTROS)
            End Using

            ' Totals are recomputed after every reload, and an empty result is only reported, not
            ' treated as an error.
            TOTALIZA()
            If dg.Rows.Count = 0 Then
                MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        End Using

    End Sub
    ''' <summary>
    ''' Runs the commission calculation for the current receipt and, when it reports success, swaps
    ''' the grid row for a freshly read copy of that one receipt instead of reloading the whole
    ''' query.
    ''' </summary>
    Sub ComisionAdelantosToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles EstablecerComisionToolStripMenuItem1.Click

        If MODIFICAR(USUARIO, "GESTION", "MOVIMIENTOS", "RECIBOS X") = False Then Exit Sub

        If dg.CurrentRow Is Nothing Then
            oMessageBox.MostrarError("Seleccione un comprobante.", "MOVIMIENTOS > FACTURACION > Modificar número de Unidad de negocio", "", Nothing)
            Exit Sub
        End If

        Dim REGISTRO_RECIBO As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value

        ' Voided receipts are refused before the calculation runs.
        If oRECIBOS.SELECT_ANULADO(REGISTRO_RECIBO) Then
            oMessageBox.MostrarError("El reigstro está anulado. La operación no está admitida.", "MOVIMIENTOS > FACTURACION > Modificar número de Unidad de negocio", "", Nothing)
            Exit Sub
        End If

        If oMovimientos_recibos_comision_vendedores.CALCULO_COMISIONES(REGISTRO_RECIBO) Then

            ' Removing the bound grid row marks its DataRow deleted; AcceptChanges then drops it
            ' from dtREGISTROS so the re-read row can be imported without a second copy of the
            ' register.
            dg.Rows.Remove(dg.CurrentRow)
            dtREGISTROS.AcceptChanges()

            Using cnt As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                ' Unlike the filter queries, this single-receipt read binds the company and
                ' register as parameters rather than joining them into the text.
                Using dad As New SqlClient.SqlDataAdapter(oRECIBOS.get_SQL(TiposConversionMonetariaENUM.OPERATIVA_EN_GESTION) & " WHERE RECIBOS.REGISTRO_CUIT = @REGISTRO_CUIT And RECIBOS.REGISTRO = @REGISTRO", cnt)
                    dad.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    dad.SelectCommand.Parameters.AddWithValue("@REGISTRO", REGISTRO_RECIBO)
                    Dim dt As New DataTable
                    dad.Fill(dt)
                    ' ImportRow copies the first returned row, values and row state, into
                    ' dtREGISTROS; the register is then used to move the binding source onto it.
                    dtREGISTROS.ImportRow(dt.Rows(0))
                    bsRegistros.Position = bsRegistros.Find("REGISTRO", REGISTRO_RECIBO)
                End Using
            End Using

            TOTALIZA()

            oMessageBox.MostrarInformacion("El registro ha sido grabado.")

        End If

    End Sub
    ''' <summary>
    ''' Filters the list to receipts whose commission agent is the supplier picked in the lookup,
    ''' and stores the query in SQL for later refreshes.
    ''' </summary>
    Sub BuscarComisionistaToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles BuscarComisionistaToolStripMenuItem.Click

        Dim REGISTRO_DE_COMISIONISTA As Integer
        txtBuscar.Text = ""

        REGISTRO_DE_COMISIONISTA = oBuscar_proveedor.Buscar

        ' A 0 from the supplier lookup means no choice, and the current list is left as it was.
        If REGISTRO_DE_COMISIONISTA = 0 Then Exit Sub

        dtREGISTROS.Rows.Clear()

        Using cnt As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            cnt.Open()
            SQL = oRECIBOS.get_SQL(TiposConversionMonetariaENUM.OPERATIVA_EN_GESTION) & " 
                             WHERE 
                             RECIBOS.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND 
                             RECIBOS.VENDEDOR_NUMERO_PROVEEDOR = " & REGISTRO_DE_COMISIONISTA

            Using dad As New SqlClient.SqlDataAdapter(SQL, cnt)
                dad.Fill(dtREGISTROS)
            End Using

            TOTALIZA()
            If dg.Rows.Count = 0 Then
                MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        End Using

    End Sub
    ''' <summary>
    ''' Removes the commission data from the current receipt: the vendor supplier number is set to
    ''' Integer.MinValue and the three commission amounts to zero, all in one transaction.
    ''' </summary>
    Sub EliminarComisiónToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles BorrarComisionToolStripMenuItem1.Click

        If MODIFICAR(USUARIO, "GESTION", "MOVIMIENTOS", "RECIBOS X") = False Then Exit Sub

        If dg.CurrentRow Is Nothing Then
            oMessageBox.MostrarError("Seleccione un comprobante.", "MOVIMIENTOS > FACTURACION > Modificar número de Unidad de negocio", "", Nothing)
            Exit Sub
        End If

        Dim REGISTRO_RECIBO As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value

        ' Voided receipts are refused, the same rule the commission calculation applies.
        If oRECIBOS.SELECT_ANULADO(REGISTRO_RECIBO) Then
            oMessageBox.MostrarError("El reigstro está anulado. La operación no está admitida.", "MOVIMIENTOS > FACTURACION > Modificar número de Unidad de negocio", "", Nothing)
            Exit Sub
        End If

        Using cnt As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cnt.Open()
            Dim ts As SqlClient.SqlTransaction = cnt.BeginTransaction
            oRECIBOS.UPDATE_VENDEDOR_NUMERO_PROVEEDOR(ts, REGISTRO_RECIBO, Integer.MinValue)
            oRECIBOS.UPDATE_VENDEDOR_COMISION_FACTURAS(ts, REGISTRO_RECIBO, 0D)
            oRECIBOS.UPDATE_VENDEDOR_COMISION_ADELANTO(ts, REGISTRO_RECIBO, 0D)
            oRECIBOS.UPDATE_VENDEDOR_COMISION_IMPUTACION_ADELANTOS(ts, REGISTRO_RECIBO, 0D)
            ts.Commit()
            ' The row is dropped and accepted before the full refill, and the refill then brings
            ' the receipt back with its cleared commission values.
            dg.Rows.Remove(dg.CurrentRow)
            dtREGISTROS.AcceptChanges()
            Using dad As New SqlClient.SqlDataAdapter(SQL, cnt)
                dtREGISTROS.Rows.Clear()
                dad.Fill(dtREGISTROS)
                TOTALIZA()
                bsRegistros.Position = bsRegistros.Find("REGISTRO", REGISTRO_RECIBO)
            End Using
        End Using

        oMessageBox.MostrarInformacion("El registro ha sido grabado.")

    End Sub
    ''' <summary>
    ''' Replaces the client of the current receipt with one chosen in the client lookup, writing the
    ''' client number and the name read from the clients table together.
    ''' </summary>
    Sub ModificarNumeroClienteToolStripMenuItem3_Click(sender As System.Object, e As System.EventArgs)

        If MODIFICAR(USUARIO, "GESTION", "MOVIMIENTOS", "RECIBOS X") = False Then Exit Sub

        If dg.SelectedRows.Count = 0 Then
            If IsNothing(dg.CurrentRow) Then
                oMessageBox.MostrarError("Seleccione un registro.", "MOVIMIENTOS > RECIBOS", "", Nothing)
                Exit Sub
            Else
                dg.CurrentRow.Selected = True
            End If
        End If

        ' Although the selection may be promoted above, only the current row's receipt is updated
        ' here.
        Dim REGISTRO_RECIBO As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value

        Dim CLIENTE As Integer = 0
        CLIENTE = oBuscar_cliente.Buscar
        ' A 0 from the client lookup means no choice, so nothing is written.
        If CLIENTE = 0 Then Exit Sub

        Using cnt As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cnt.Open()
            Dim ts As SqlClient.SqlTransaction = cnt.BeginTransaction
            oRECIBOS.UPDATE_NUMERO_CLIENTE(ts, REGISTRO_RECIBO, CLIENTE, oTABLA_CLIENTES.SELECT_NOMBRE(CLIENTE))
            ts.Commit()
            Using dad As New SqlClient.SqlDataAdapter(SQL, cnt)
                dtREGISTROS.Rows.Clear()
                dad.Fill(dtREGISTROS)
                TOTALIZA()
                bsRegistros.Position = bsRegistros.Find("REGISTRO", REGISTRO_RECIBO)
            End Using
        End Using

        MessageBox.Show("Registro grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    ''' <summary>
    ''' Filters the bound rows as the user types; the text is escaped for the DataView LIKE syntax,
    ''' with quotes doubled and [, * and % wrapped in brackets so they match literally, e.g. typing
    ''' 50% gives TEXTO_BUSCAR LIKE '%50[%]%'.
    ''' </summary>
    Private Sub txtBuscar_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtBuscar.TextChanged

        Dim Filtro As String = "TEXTO_BUSCAR LIKE '%" & txtBuscar.Text.Replace("'", "''").Replace("[", "[[]").Replace("*", "[*]").Replace("%", "[%]") & "%'"
        bsRegistros.Filter = Filtro

    End Sub
    Private Sub txtBuscar_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtBuscar.KeyPress

        ' Each key press is passed to KeyPressed in its SQL mode before it reaches the search box.
        KeyPressed(e, KeyPressedENUM.SQL)

    End Sub

    ''' <summary>
    ''' Voids the current receipt after checking permission, that it is not already voided, that no
    ''' open imputations of payments on account point to it and that none of its third-party cheques
    ''' were used.
    ''' </summary>
    Sub AnularToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AnularToolStripMenuItem.Click

        If MODIFICAR(USUARIO, "GESTION", "MOVIMIENTOS", "RECIBOS X") = False Then Exit Sub

        If dg.CurrentRow Is Nothing Then
            MessageBox.Show("Seleccione un comprobante.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End If

        Dim REGISTRO_RECIBO As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value

        If oRECIBOS.SELECT_ANULADO(REGISTRO_RECIBO) Then
            MessageBox.Show("El registro estaba anulado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End If

        Dim c As Long
        ' Any count above zero blocks the void; the False argument is passed through to the count
        ' query as given.
        c = oRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.SELECT_COUNT_REGISTRO_RECIBO(REGISTRO_RECIBO, False)
        If c > 0 Then
            MessageBox.Show("No puede anular porque se encontraron referencias no anuladas en imputaciones de pagos a cuenta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End If

        ' The treasury entry is found by the receipt's register under the
        ' RECIBOS type, the one it is written under. The third-party cheque check and the credit-voucher
        ' lookup below both use it.
        Dim REGISTRO_ASIENTO_TESORERIA As Integer = oASIENTOS_TESORERIA.SELECT_REGISTRO(TiposMovimientosTesoreriaENUM.RECIBOS, mDB.P_NUMERO_LOCAL, REGISTRO_RECIBO)

        Dim CHEQUES_TERCEROS_USADOS As Boolean = oASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS.SELECT_EXISTE_CHEQUES_TERCEROS_USADOS(P_NUMERO_LOCAL, REGISTRO_ASIENTO_TESORERIA)
        If CHEQUES_TERCEROS_USADOS Then
            ' Used third-party cheques always stop the void here.
            MessageBox.Show("No se puede anular el comprobante porque se encontraron cheques de terceros usados.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End If

        ' The confirmation defaults to No (Button2), so pressing Enter does not void the receipt.
        If MessageBox.Show("Ha seleccionado anular el registro. Está seguro?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then Exit Sub

        ' The credit vouchers linked to the receipt's treasury entry are read before the write
        ' transaction starts, on a separate connection.
        Dim dt As New DataTable
        Using cnt As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Using dad As New SqlClient.SqlDataAdapter("SELECT * 
               FROM ASIENTOS_TESORERIA_VALES_COMPRA 
               WHERE 
               REGISTRO_CUIT = @REGISTRO_CUIT AND 
               NUMERO_LOCAL = @NUMERO_LOCAL AND 
               REGISTRO = @REGISTRO", cnt)
                dad.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                dad.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", P_NUMERO_LOCAL)
                dad.SelectCommand.Parameters.AddWithValue("@REGISTRO", REGISTRO_ASIENTO_TESORERIA)
                dad.Fill(dt)
            End Using
        End Using

        ' The local void stays uncommitted while the central voucher updates run; if the central
        ' server fails, the local transaction is rolled back and the receipt remains unvoided.
        Using cnt As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cnt.Open()
            Dim ts As SqlClient.SqlTransaction = cnt.BeginTransaction
            oRECIBOS.UPDATE_ANULAR(ts, REGISTRO_RECIBO)
            If dt.Rows.Count > 0 Then
                Try
                    Using cnt_central As New SqlClient.SqlConnection(oDBCentral.CADENA_CONEXION_SQLSERVER_CENTRAL)
                        cnt_central.Open()
                        Dim ts_central As SqlClient.SqlTransaction = cnt_central.BeginTransaction
                        For Each row As DataRow In dt.Rows
                            ' Each voucher linked to the treasury entry gets its used amount set
                            ' back to 0 inside one central transaction.
                            oVALES_COMPRA.UPDATE_IMPORTE_USADO(ts_central, CInt(row("REGISTRO_VALE_COMPRA")), 0D)
                        Next
                        ts_central.Commit()
                    End Using
                Catch ex As Exception
                    oMessageBox.MostrarExepcion("No fue posible actualizar los vales de crédito en el servidor central. La operación será cancelada.", "PUNTO DE VENTA A CONSUMIDOR FINAL", ex, "Restablezca el acceso al servidor y reintente.")
                    ts.Rollback()
                    Exit Sub
                End Try
            End If
            ts.Commit()
        End Using


        ' Only the Anulado cell of the current grid row is set instead of reloading the query, and
        ' TOTALIZA then recomputes the totals with the receipt counted as voided.
        dg.CurrentRow.Cells("dgcAnulado").Value = True
        TOTALIZA()

        MessageBox.Show("El registro ha sido anulado igual que los movimientos de Tesorería.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

End Class
