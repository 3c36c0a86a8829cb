' Handles the credit-voucher section and the currency options of the receipt form. Vouchers for
' the client are read from the database into a typed table. Any already present in
' dsMovimientos_recibos.RECIBOS_VALES_COMPRA are dropped, the user picks from the rest in a
' dialog, and the picked rows are imported into that receipt table. Every handler that changes
' amounts or currency settings ends in TOTALIZA so the totals stay current. Currency changes are
' refused once any receipt total is non-zero, and each one finishes by calling an
' exchange-difference handler so the menus, label and field visibility match the chosen currency.
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Partial Public Class frmMovimientos_recibos_grabar
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Vouchers can only be added for a registered client, so the handler stops before any query
    ''' unless the client number parses and exists in oTABLA_CLIENTES.
    ''' </summary>
    Private Sub AgregarValesCreditoToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AgregarValesCreditoToolStripButton1.Click
        If opClienteEventual.Checked Then
            MessageBox.Show("No es un cliente registrado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim NUMERO_CLIENTE As Integer

        If Not Integer.TryParse(txtNumero_cliente.Text, NUMERO_CLIENTE) Then
            oMessageBox.MostrarError("Número de cliente inválido.", "MOVIMIENTOS > RECIBOS > Agregar factura.", , Nothing)
            Exit Sub
        End If

        If Not oTABLA_CLIENTES.EXISTE(NUMERO_CLIENTE) Then
            oMessageBox.MostrarError("Número de cliente inexistente.", "MOVIMIENTOS > RECIBOS > Agregar factura", , Nothing)
            Exit Sub
        End If

        ' The candidate table is filled by two queries on one connection. The first returns the
        ' client's vouchers that are not annulled, have REGISTRO_ORIGINAL equal to REGISTRO, still
        ' have an open balance and are not yet linked to this receipt. IMPORTE and IMPORTE_SALDO
        ' both start as that open balance, and CHECKED starts at 0.
        Dim dtVALES_COMPRA As New DataSetMovimientos_ventas_recibos.RECIBOS_VALES_COMPRADataTable
        Using SQL_CONNECTION = New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
            SQL_CONNECTION.Open()

            Dim SQL_COMMAND As String
            SQL_COMMAND = "SELECT VALES_COMPRA.REGISTRO, VALES_COMPRA.FECHA, VALES_COMPRA.SERIE, VALES_COMPRA.NUMERO" _
                        & ", VALES_COMPRA.IMPORTE - VALES_COMPRA.IMPORTE_PAGADO AS IMPORTE" _
                        & ", VALES_COMPRA.IMPORTE - VALES_COMPRA.IMPORTE_PAGADO AS IMPORTE_SALDO" _
                        & ", VALES_COMPRA.OBSERVACIONES, TABLA_CLIENTES.NOMBRE, 0 AS CHECKED" _
                        & " FROM VALES_COMPRA" _
                        & " LEFT JOIN TABLA_CLIENTES ON TABLA_CLIENTES.REGISTRO_CUIT = VALES_COMPRA.REGISTRO_CUIT" _
                        & " AND TABLA_CLIENTES.NUMERO = VALES_COMPRA.NUMERO_CLIENTE" _
                        & " WHERE" _
                        & " VALES_COMPRA.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT _
                        & " AND VALES_COMPRA.ANULADO = 0" _
                        & " AND VALES_COMPRA.REGISTRO_ORIGINAL = VALES_COMPRA.REGISTRO" _
                        & " AND VALES_COMPRA.NUMERO_CLIENTE = " & NUMERO_CLIENTE _
                        & " AND VALES_COMPRA.IMPORTE - VALES_COMPRA.IMPORTE_PAGADO <> 0" _
                        & " AND NOT EXISTS (SELECT * FROM RECIBOS_VALES_COMPRA" _
                        & " WHERE REGISTRO_CUIT = VALES_COMPRA.REGISTRO_CUIT" _
                        & " AND REGISTRO = " & PARAMETRO_REGISTRO _
                        & " AND REGISTRO_VALES_COMPRA = VALES_COMPRA.REGISTRO)"
            Using SQL_DATAADAPTER = New SqlClient.SqlDataAdapter(SQL_COMMAND, SQL_CONNECTION)
                SQL_DATAADAPTER.Fill(dtVALES_COMPRA)
            End Using

            ' Correlated subquery giving the amount this receipt already applied to the outer
            ' VALES_COMPRA row; it is embedded in the second query's select list.
            Dim SQL_RECIBOS_VALES_COMPRA_IMPORTE As String = "SELECT IMPORTE FROM RECIBOS_VALES_COMPRA" _
                                        & " WHERE REGISTRO_CUIT = VALES_COMPRA.REGISTRO_CUIT" _
                                        & " AND REGISTRO = " & PARAMETRO_REGISTRO _
                                        & " AND REGISTRO_VALES_COMPRA = VALES_COMPRA.REGISTRO"

            ' The second query returns the vouchers already linked to this receipt and adds back
            ' this receipt's own applied amount, so the offered balance ignores it. Example:
            ' IMPORTE 1000, IMPORTE_PAGADO 600 of which 200 came from this receipt gives 1000 -
            ' 600 + 200 = 400.
            SQL_COMMAND = "SELECT VALES_COMPRA.REGISTRO, VALES_COMPRA.FECHA, VALES_COMPRA.SERIE, VALES_COMPRA.NUMERO, VALES_COMPRA.OBSERVACIONES" _
                                & ", VALES_COMPRA.IMPORTE - VALES_COMPRA.IMPORTE_PAGADO + (" & SQL_RECIBOS_VALES_COMPRA_IMPORTE & ") AS IMPORTE" _
                                & ", VALES_COMPRA.IMPORTE - VALES_COMPRA.IMPORTE_PAGADO + (" & SQL_RECIBOS_VALES_COMPRA_IMPORTE & ") AS IMPORTE_SALDO" _
                                & ", 0 AS CHECKED" _
                        & " FROM VALES_COMPRA WHERE VALES_COMPRA.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT _
                        & " AND VALES_COMPRA.NUMERO_CLIENTE = " & NUMERO_CLIENTE _
                        & " AND EXISTS (SELECT * FROM RECIBOS_VALES_COMPRA" _
                        & " WHERE REGISTRO_CUIT = VALES_COMPRA.REGISTRO_CUIT" _
                        & " AND REGISTRO = " & PARAMETRO_REGISTRO _
                        & " AND REGISTRO_VALES_COMPRA = VALES_COMPRA.REGISTRO)"
            ' This Fill adds its rows to the same table, so both sets are offered together.
            Using SQL_DATAADAPTER = New SqlClient.SqlDataAdapter(SQL_COMMAND, SQL_CONNECTION)
                SQL_DATAADAPTER.Fill(dtVALES_COMPRA)
            End Using
        End Using


        '/// BORRA LOS REGISTROS AGREGADOS
        For Each row In dsMovimientos_recibos.RECIBOS_VALES_COMPRA
            ' Rows already in the receipt's in-memory table, including ones added in this session
            ' and not yet saved, are matched by REGISTRO and removed so the same voucher cannot be
            ' offered twice.
            Dim dr = dtVALES_COMPRA.FindByREGISTRO(row.REGISTRO)
            If Not dr Is Nothing Then
                dtVALES_COMPRA.RemoveRECIBOS_VALES_COMPRARow(dr)
            End If
        Next

        ' With no candidates left the dialog is not opened.
        If dtVALES_COMPRA.Rows.Count = 0 Then
            MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' The dialog gets the receipt, the client, the receipt's current rows and the candidate
        ' table. If it is not cancelled, only rows whose CHECKED is set are copied into the
        ' receipt table, and then totals are recomputed. Disposing the default form instance means
        ' the next use gets a fresh one.
        With frmMovimientos_recibos_vales_compra
            .PARAMETRO_REGISTRO_RECIBO = PARAMETRO_REGISTRO
            .PARAMETRO_NUMERO_CLIENTE = NUMERO_CLIENTE
            .PARAMETRO_DATATABLE_REMOVES = dsMovimientos_recibos.RECIBOS_VALES_COMPRA
            .PARAMETRO_dtVALES_COMPRA = dtVALES_COMPRA
            .ShowDialog()
            If Not .CANCELADO Then
                For Each row In .PARAMETRO_dtVALES_COMPRA
                    If row.CHECKED Then dsMovimientos_recibos.RECIBOS_VALES_COMPRA.ImportRow(row)
                Next
                TOTALIZA()
            End If
            .Dispose()
        End With
    End Sub

    ''' <summary>
    ''' Changes the amount applied to the voucher selected in dgVALES_COMPRA.
    ''' </summary>
    Private Sub ModificarValesCreditoToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModificarValesCreditoToolStripButton2.Click
        If dgVALES_COMPRA.CurrentRow Is Nothing Then
            MessageBox.Show("No ha seleccionado el comprobante que desea modificar.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' The grid's registro column holds the voucher's REGISTRO, the key used for every lookup
        ' below.
        Dim NUMERO_VALES_COMPRA As Integer = CInt(dgVALES_COMPRA.CurrentRow.Cells(dgcRegistro.Name).Value)
        Dim RECIBOS_VALES_COMPRA_ROW = dsMovimientos_recibos.RECIBOS_VALES_COMPRA.FindByREGISTRO(NUMERO_VALES_COMPRA)
        With frmMovimientos_recibos_modificar_importe_vale_credito
            ' The maximum allowed is computed with the same formula as the second query in the add
            ' handler: amount minus amount paid plus what this receipt already applied. Example:
            ' 1000 - 600 + 200 = 400.
            .PARAMETRO_SALDO = oVALES_COMPRA.SELECT_IMPORTE(NUMERO_VALES_COMPRA) - oVALES_COMPRA.SELECT_IMPORTE_PAGADO(NUMERO_VALES_COMPRA) + oRECIBOS_VALES_COMPRA.SELECT_IMPORTE(PARAMETRO_REGISTRO, NUMERO_VALES_COMPRA)
            .ShowDialog()
            If Not .CANCELADO Then
                ' The row is looked up again by REGISTRO and its IMPORTE is overwritten with the
                ' typed value.
                dsMovimientos_recibos.RECIBOS_VALES_COMPRA.FindByREGISTRO(NUMERO_VALES_COMPRA).IMPORTE = Decimal.Parse(.txtImporte.Text)
                TOTALIZA()
            End If
            .Dispose()
        End With
    End Sub

    ''' <summary>
    ''' Removes the selected voucher from the receipt.
    ''' </summary>
    Private Sub QuitarValesCreditoToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuitarValesCreditoToolStripButton3.Click
        If dgVALES_COMPRA.CurrentRow Is Nothing Then
            MessageBox.Show("No ha seleccionado el comprobante que desea quitar.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' Removing a row from the bound grid deletes the underlying data row.
        dgVALES_COMPRA.Rows.Remove(dgVALES_COMPRA.CurrentRow)

        ' AcceptChanges turns that deletion into a real removal, so the row no longer stays in the
        ' table in the deleted state.
        dsMovimientos_recibos.RECIBOS_VALES_COMPRA.AcceptChanges()

        ' When a registered client has no vouchers left, the client number is enabled again so the
        ' client can be changed.
        If opCliente_registrado.Checked And dgVALES_COMPRA.Rows.Count = 0 Then
            txtNumero_cliente.Enabled = True
        End If

        TOTALIZA()
    End Sub

    ''' <summary>
    ''' Only dgFACTURAS is wired here; it gets a border while it has focus as a visual cue.
    ''' </summary>
    Private Sub dg_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgFACTURAS.GotFocus
        dgFACTURAS.BorderStyle = BorderStyle.FixedSingle
    End Sub

    Private Sub dg_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgFACTURAS.LostFocus
        dgFACTURAS.BorderStyle = BorderStyle.None
    End Sub

    ''' <summary>
    ''' Turns exchange-difference calculation off by checking only this menu item, updating the
    ''' label and hiding the advance exchange-difference amount field. Totals are recomputed without
    ''' it.
    ''' </summary>
    Private Sub NoCalcularDiferenciaDeCambioToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NoCalcularDiferenciaDeCambioToolStripMenuItem.Click
        CalcularDiferenciaDeCambioToolStripMenuItem.Checked = False
        NoCalcularDiferenciaDeCambioToolStripMenuItem.Checked = True
        CalcularDiferenciaCambioToolStripLabel2.Text = "No calcular diferencia de cambio"
        LabelDiferenciaCambioToolStripLabel1.Visible = False
        txtImporte_adelanto_diferencia_cambio.Visible = False
        TOTALIZA()
    End Sub

    ''' <summary>
    ''' Mirror of the handler above: turns the calculation on and shows the field.
    ''' </summary>
    Private Sub CalcularDiferenciaDeCambioToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalcularDiferenciaDeCambioToolStripMenuItem.Click
        CalcularDiferenciaDeCambioToolStripMenuItem.Checked = True
        NoCalcularDiferenciaDeCambioToolStripMenuItem.Checked = False
        CalcularDiferenciaCambioToolStripLabel2.Text = "Calcular diferencia de cambio"
        LabelDiferenciaCambioToolStripLabel1.Visible = True
        txtImporte_adelanto_diferencia_cambio.Visible = True
        TOTALIZA()
    End Sub

    ''' <summary>
    ''' Switches the receipt to local currency.
    ''' </summary>
    Private Sub TipoMonedaLocalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MonedaLocalToolStripMenuItem.Click

        ' The switch is refused if any of the six totals is non-zero, so amounts already entered
        ' never change currency.
        If CDec(txtTotal_facturas.Text) <> 0 Or CDec(txtTotal_tiques.Text) <> 0 Or CDec(txtTotal_vales_compra.Text) <> 0 Or CDec(txtTotal_otros.Text) <> 0 Or CDec(txtImporte_adelanto.Text) <> 0 Or CDec(txtImporte_pagos_a_cuenta_imputados.Text) <> 0 Then
            oMessageBox.MostrarError("No puede realizar el cambio del signo monetario cuando ya existen conceptos en el recibo.", "MOVIMIENTOS > RECIBOS", , Me)
            Exit Sub
        End If

        ' Local currency always uses a rate of 1.0000.
        txtTipo_moneda.Text = CStr(CByte(MONEDA_LOCAL))
        txtSigno_moneda.Text = oTIPOS_MONEDA.SELECT_SIGNO(CByte(MONEDA_LOCAL))
        txtCotizacion_moneda.Text = Format(1, "0.0000")

        ' Exchange differences never apply to local currency.
        NoCalcularDiferenciaDeCambioToolStripMenuItem_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Lets the user choose any currency and, for a non-local one, enter its rate.
    ''' </summary>
    Private Sub TipoMonedaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TipoMonedaExtranjeraToolStripMenuItem.Click

        If CDec(txtTotal_facturas.Text) <> 0 Or CDec(txtTotal_tiques.Text) <> 0 Or CDec(txtTotal_vales_compra.Text) <> 0 Or CDec(txtTotal_otros.Text) <> 0 Or CDec(txtImporte_adelanto.Text) <> 0 Or CDec(txtImporte_pagos_a_cuenta_imputados.Text) <> 0 Then
            oMessageBox.MostrarError("No puede realizar el cambio del signo monetario cuando ya existen conceptos en el recibo.", "MOVIMIENTOS > RECIBOS", , Me)
            Exit Sub
        End If

        ' A zero result makes the If below false, so nothing changes when no currency is chosen.
        Dim TIPO_MONEDA_SELECCIONADO As TiposMonedaENUM = oBuscar_tipos_moneda.Buscar(True)
        Dim COTIZACION As Decimal

        If TIPO_MONEDA_SELECCIONADO Then

            ' Stays at 1 when the local currency is picked, because the prompt is skipped for it.
            COTIZACION = 1

            Dim cot As String

            If TIPO_MONEDA_SELECCIONADO <> MONEDA_LOCAL Then
                ' The prompt is prefilled with the stored rate for the chosen currency, so
                ' accepting it keeps that value.
                cot = CStr(oTIPOS_MONEDA.SELECT_COTIZACION(CByte(TIPO_MONEDA_SELECCIONADO)))
                cot = InputBox("Ingrese la cotización por " _
                       & vbNewLine & oTIPOS_MONEDA.SELECT_DESCRIPCION(CByte(TIPO_MONEDA_SELECCIONADO)), , cot, -1, -1)

                'SI CANCELA EL INGRESO DE LA COTIZACION, SALE DE LA FUNCION SIN CONCEPTUAR EL CAMBIO DE LA MONEDA
                If cot = "" Then
                    ' InputBox returns an empty string on cancel, so the current currency is left
                    ' unchanged.
                    Exit Sub
                End If

                ' A rate that does not parse also leaves the currency unchanged.
                If Not Decimal.TryParse(cot, COTIZACION) Then
                    oMessageBox.MostrarError("Importe inválido.", "MOVIMIENTOS > VENTAS > FACTURACION > Moneda", , Me)
                    Exit Sub
                End If
            End If

            ' The code, sign and rate are written only after every check has passed.
            txtTipo_moneda.Text = CStr(CByte(TIPO_MONEDA_SELECCIONADO))
            txtSigno_moneda.Text = oTIPOS_MONEDA.SELECT_SIGNO(CByte(TIPO_MONEDA_SELECCIONADO))
            txtCotizacion_moneda.Text = Format(COTIZACION, "0.0000")

            ' The exchange-difference setting follows the chosen currency: off for local, on for
            ' any other.
            If MONEDA_LOCAL = TIPO_MONEDA_SELECCIONADO Then
                NoCalcularDiferenciaDeCambioToolStripMenuItem_Click(sender, e)
            Else
                CalcularDiferenciaDeCambioToolStripMenuItem_Click(sender, e)
            End If

        End If

    End Sub

End Class
