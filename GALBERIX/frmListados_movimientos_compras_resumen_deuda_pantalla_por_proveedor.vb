' Shows, for each supplier checked in the caller's ListView, a debt summary over the
' PARAMETRO_FECHA_DESDE/HASTA range, plus a detail list of that supplier's purchase invoices and
' payment orders. The caller must set lv and both dates before the form loads, because Load reads
' them. Load runs one pair of aggregate queries per checked supplier and fills dg1 with one row
' each, followed by a final TOTAL row. Entering a supplier row in dg1 refills the shared
' dtComprobantes table that dg2 shows, and TOTALIZA writes that table's sums to the text boxes.
Imports Fenix_Datos_GT
Imports System.Data.SqlClient

Public Class frmListados_movimientos_compras_resumen_deuda_pantalla_por_proveedor

    Public lv As ListView
    Public PARAMETRO_FECHA_DESDE As Date
    Public PARAMETRO_FECHA_HASTA As Date
    '
    Private dtComprobantes As New DataSetListados_movimientos_compras_resumen_deuda.COMPROBANTESDataTable

    Sub New()
        ' Esta llamada es exigida por el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent()
        Dim oBindingSource As New BindingSource
        ' dg2 is bound to dtComprobantes only once, here. Later code just clears and refills the
        ' same table, so the grid follows its contents without being rebound.
        oBindingSource.DataSource = dtComprobantes
        dg2.AutoGenerateColumns = False
        dg2.DataSource = oBindingSource
    End Sub

    Private Sub frmListados_movimientos_compras_resumen_deuda_pantalla_por_proveedor_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim dt As New DataSetListados_movimientos_compras_resumen_deuda.PROVEEDORESDataTable
        Dim oRow As DataSetListados_movimientos_compras_resumen_deuda.PROVEEDORESRow
        oRow = dt.NewPROVEEDORESRow

        For Each oListViewItem As ListViewItem In lv.CheckedItems
            'Busco todas las facturas de compras
            Dim dtFacturas As New DataTable
            Dim sSQL1 As String
            ' With no GROUP BY, this aggregate returns exactly one row even when no invoice
            ' matches, and ISNULL turns the empty sums into 0, so Rows(0) below always exists.
            ' Rows with a null supplier count as supplier 0.
            sSQL1 = "SELECT ISNULL(SUM(IMPORTE_TOTAL), 0) AS SUM_TOTAL, " & _
                    "ISNULL(SUM(IMPORTE_PAGADO), 0) AS SUM_PAGADO, " & _
                    "ISNULL(SUM(IMPORTE_OTROS_CREDITOS), 0) AS SUM_OTROS_CREDITOS, " & _
                    "ISNULL(SUM(IMPORTE_TOTAL - IMPORTE_PAGADO - IMPORTE_OTROS_CREDITOS), 0) AS SUM_SALDO " & _
                    "FROM (" & oListados_movimientos_compras_resumen_deuda.CONSULTA_FACTURAS(PARAMETRO_FECHA_DESDE, PARAMETRO_FECHA_HASTA) & ") AS COMPRAS_FACTURAS " & _
                    "WHERE ISNULL(NUMERO_PROVEEDOR, 0) = @NUMERO_PROVEEDOR"
            Dim oRowFacturas As DataRow
            Using da1 As New SqlDataAdapter(sSQL1, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                ' SubItems(1) holds the supplier number. Non-numeric text makes Integer.Parse
                ' throw, which stops the whole load.
                da1.SelectCommand.Parameters.AddWithValue("@NUMERO_PROVEEDOR", Integer.Parse(oListViewItem.SubItems(1).Text))
                da1.Fill(dtFacturas)
                oRowFacturas = dtFacturas.Rows(0)
            End Using
            'Busco todas las ordenes de pago
            Dim dtOrdenesPago As New DataTable
            Dim sSQL2 As String
            ' This has the same single-row shape as the invoice query, but over payment orders.
            ' Here the saldo is the part of each payment on account not yet applied.
            sSQL2 = "SELECT ISNULL(SUM(IMPORTE_PAGO_A_CUENTA), 0) AS SUM_TOTAL, " & _
                    "ISNULL(SUM(IMPORTE_PAGO_A_CUENTA_IMPUTADO), 0) AS SUM_PAGO_A_CUENTA_IMPUTADO, " & _
                    "ISNULL(SUM(IMPORTE_PAGO_A_CUENTA - IMPORTE_PAGO_A_CUENTA_IMPUTADO), 0) AS SUM_SALDO " & _
                    "FROM (" & oListados_movimientos_compras_resumen_deuda.CONSULTA_ORDENES_PAGO(PARAMETRO_FECHA_DESDE, PARAMETRO_FECHA_HASTA) & ") AS ORDENES_PAGO " & _
                    "WHERE ISNULL(NUMERO_PROVEEDOR, 0) = @NUMERO_PROVEEDOR"
            Dim oRowOrdenesPago As DataRow
            Using da2 As New SqlDataAdapter(sSQL2, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                da2.SelectCommand.Parameters.AddWithValue("@NUMERO_PROVEEDOR", Integer.Parse(oListViewItem.SubItems(1).Text))
                da2.Fill(dtOrdenesPago)
                oRowOrdenesPago = dtOrdenesPago.Rows(0)
            End Using
            '
            oRow = dt.NewPROVEEDORESRow
            oRow.NUMERO = oListViewItem.SubItems(1).Text
            oRow.NOMBRE = oListViewItem.SubItems(2).Text
            ' Comparing a Date with Nothing tests for its default value, so with no end date the
            ' opening balance is 0. Otherwise it is the invoice debt minus the payment-order
            ' balance up to the day before PARAMETRO_FECHA_DESDE.
            If PARAMETRO_FECHA_HASTA <> Nothing Then
                oRow.SALDO_INICIAL = oTABLA_PROVEEDORES.SELECT_SALDO_DEUDA_COMPRAS_FACTURAS(Integer.Parse(oListViewItem.SubItems(1).Text), Nothing, PARAMETRO_FECHA_DESDE.AddDays(-1)) - oTABLA_PROVEEDORES.SELECT_SALDO_DEUDA_ORDENES_PAGO(Integer.Parse(oListViewItem.SubItems(1).Text), Nothing, PARAMETRO_FECHA_DESDE.AddDays(-1))
            Else
                oRow.SALDO_INICIAL = 0
            End If
            ' Payment orders are netted into the totals. Example: invoices total 1000, with 300
            ' paid and 100 other credits (saldo 600); payments on account total 200, with 150
            ' applied (saldo 50); opening balance 20. Then SUM_TOTAL is 800 and SUM_SALDO is 20 +
            ' 600 - 50 = 570.
            oRow.SUM_TOTAL = CDec(oRowFacturas("SUM_TOTAL")) - CDec(oRowOrdenesPago("SUM_TOTAL"))
            oRow.SUM_PAGADO = CDec(oRowFacturas("SUM_PAGADO"))
            oRow.SUM_OTROS_CREDITOS = CDec(oRowFacturas("SUM_OTROS_CREDITOS"))
            ' Stored negative so it reads as a reduction, the same sign TOTALIZA gives the detail
            ' rows.
            oRow.SUM_PAGO_A_CUENTA_IMPUTADO = -CDec(oRowOrdenesPago("SUM_PAGO_A_CUENTA_IMPUTADO"))
            oRow.SUM_SALDO = (oRow.SALDO_INICIAL + CDec(oRowFacturas("SUM_SALDO"))) - CDec(oRowOrdenesPago("SUM_SALDO"))
            dt.AddPROVEEDORESRow(oRow)
        Next
        '
        oRow = dt.NewPROVEEDORESRow
        oRow.NUMERO = ""
        oRow.NOMBRE = "TOTAL"
        Dim j As Integer
        For j = 4 To dt.Columns.Count - 1
            oRow.Item(j) = 0
        Next
        Dim oRowTotales As DataSetListados_movimientos_compras_resumen_deuda.PROVEEDORESRow
        Dim i As Integer
        For Each oRowTotales In dt
            ' Summing starts at column 5, so the zero written at column 4 stays as it is in the
            ' total row.
            For i = 5 To dt.Columns.Count - 1
                oRow.Item(i) = CDec(oRow.Item(i)) + CDec(oRowTotales.Item(i))
            Next
        Next
        dt.AddPROVEEDORESRow(oRow)
        '
        Dim oBindingSource As New BindingSource
        oBindingSource.DataSource = dt
        dg1.AutoGenerateColumns = False
        ' Only the designer's columns are shown, and sorting is turned off below so the TOTAL row
        ' stays last, where the colouring expects it.
        dg1.DataSource = oBindingSource
        '
        Dim oDataGridViewColumn As DataGridViewColumn
        For Each oDataGridViewColumn In dg1.Columns
            oDataGridViewColumn.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.BackColor = mCONSTANTES.CONST_COLOR_BACKCOLOR_TOTAL
        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.ForeColor = mCONSTANTES.CONST_COLOR_FORECOLOR_TOTAL
        '
        dg1.CurrentCell = dg1.Rows(0).Cells(0)
    End Sub
    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs whenever a dg1 row becomes current, including when Load sets the current cell. It
    ''' rebuilds the detail list for that supplier from scratch.
    ''' </summary>
    Private Sub dg1_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dg1.RowEnter
        dtComprobantes.Rows.Clear()
        If dg1.Rows.Count > 1 Then
            ' The last row is TOTAL, and a grid holding only that row has no supplier. In both
            ' cases the detail is simply cleared and the totals are zeroed.
            If e.RowIndex < dg1.Rows.Count - 1 Then
                Dim iPROVEEDOR As Integer = dg1.Rows(e.RowIndex).Cells("dgc1Numero").Value
                '
                'Busco todas las facturas de compras
                Dim dtFact As New DataTable
                Dim sSQL As String
                ' iPROVEEDOR is an Integer, so concatenating it adds only digits to the SQL text.
                sSQL = "SELECT * " & vbCrLf & _
                                           "FROM (" & oListados_movimientos_compras_resumen_deuda.CONSULTA_FACTURAS(PARAMETRO_FECHA_DESDE, PARAMETRO_FECHA_HASTA) & ") AS COMPRAS_FACTURAS " & vbCrLf & _
                                           "WHERE " & vbCrLf & _
                                           "ISNULL(NUMERO_PROVEEDOR, 0) = " & iPROVEEDOR
                Dim da1 As New SqlDataAdapter(sSQL, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                da1.Fill(dtComprobantes)

                ' Invoice rows carry no applied payment on account. Setting the value to 0 means
                ' TOTALIZA's applied total comes only from payment orders.
                For Each oRow As DataSetListados_movimientos_compras_resumen_deuda.COMPROBANTESRow In dtComprobantes
                    oRow.IMPORTE_PAGO_A_CUENTA_IMPUTADO = 0
                Next
                '
                Dim sSQL2 As String
                sSQL2 = "SELECT " & _
                      "ORDENES_PAGO.* " & _
                      "FROM (" & oListados_movimientos_compras_resumen_deuda.CONSULTA_ORDENES_PAGO(PARAMETRO_FECHA_DESDE, PARAMETRO_FECHA_HASTA) & ") AS ORDENES_PAGO " & _
                      "WHERE " & _
                      "ISNULL(ORDENES_PAGO.NUMERO_PROVEEDOR, 0) = " & iPROVEEDOR & " " & _
                      "ORDER BY " & _
                      "ORDENES_PAGO.FECHA, " & _
                      "ORDENES_PAGO.REGISTRO"
                Dim da As New SqlDataAdapter(sSQL2, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                Dim dtOP As New DataTable
                da.Fill(dtOP)
                '
                For Each oRowOP As DataRow In dtOP.Rows
                    Dim oRow As DataSetListados_movimientos_compras_resumen_deuda.COMPROBANTESRow
                    oRow = dtComprobantes.NewCOMPROBANTESRow
                    ' Each payment order becomes a detail row after the invoices, in FECHA then
                    ' REGISTRO order, marked with type OP and letter X.
                    oRow.FECHA_CONTABLE = oRowOP.Item("FECHA")
                    oRow.DESCRIPCION_CORTA_TIPO_COMPROBANTE = "OP"
                    oRow.LETRA = "X"
                    oRow.NUMERO1 = oRowOP.Item("NUMERO1")
                    oRow.NUMERO2 = oRowOP.Item("NUMERO2")
                    oRow.DESCRIPCION = oRowOP.Item("DESCRIPCION").ToString
                    If Not IsDBNull(oRowOP.Item("NUMERO_PROVEEDOR")) Then oRow.NUMERO_PROVEEDOR = oRowOP.Item("NUMERO_PROVEEDOR")
                    oRow.NOMBRE = oRowOP.Item("NOMBRE").ToString
                    oRow.DESCRIPCION_TIPO_DOCUMENTO = oTIPOS_DOCUMENTO.SELECT_DESCRIPCION(oRowOP.Item("TIPO_DOCUMENTO"))
                    oRow.NUMERO_DOCUMENTO = oRowOP.Item("NUMERO_DOCUMENTO").ToString
                    '
                    oRow.IMPORTE_TOTAL = -oRowOP.Item("IMPORTE_PAGO_A_CUENTA")
                    oRow.IMPORTE_PAGADO = 0
                    oRow.IMPORTE_OTROS_CREDITOS = 0
                    oRow.IMPORTE_PAGO_A_CUENTA_IMPUTADO = oRowOP.Item("IMPORTE_PAGO_A_CUENTA_IMPUTADO")
                    oRow.IMPORTE_SALDO = -oRowOP.Item("IMPORTE_PAGO_A_CUENTA") + oRowOP.Item("IMPORTE_PAGO_A_CUENTA_IMPUTADO")
                    '
                    dtComprobantes.AddCOMPROBANTESRow(oRow)
                    '
                Next
                '
                TOTALIZA()
            Else
                dtComprobantes.Rows.Clear()
                TOTALIZA()
            End If
        Else
            dtComprobantes.Rows.Clear()
            TOTALIZA()
        End If
    End Sub
    '
    Private Sub TOTALIZA()
        ' Sums every row currently in dtComprobantes. The applied amount is subtracted, so 150
        ' applied in a payment order shows as -150, matching SUM_PAGO_A_CUENTA_IMPUTADO in dg1.
        Dim PARAMETRO_u_curImporte_total As New Decimal
        Dim PARAMETRO_u_curImporte_pagado As New Decimal
        Dim PARAMETRO_u_curimporte_otros_creditos As New Decimal
        Dim PARAMETRO_u_curImporte_pago_a_cuenta_imputado As New Decimal
        Dim PARAMETRO_u_curImporte_saldo As New Decimal
        For Each oRow As DataSetListados_movimientos_compras_resumen_deuda.COMPROBANTESRow In dtComprobantes.Rows
            PARAMETRO_u_curImporte_total += oRow.IMPORTE_TOTAL
            PARAMETRO_u_curImporte_pagado += oRow.IMPORTE_PAGADO
            PARAMETRO_u_curimporte_otros_creditos += oRow.IMPORTE_OTROS_CREDITOS
            PARAMETRO_u_curImporte_pago_a_cuenta_imputado -= oRow.IMPORTE_PAGO_A_CUENTA_IMPUTADO
            PARAMETRO_u_curImporte_saldo += oRow.IMPORTE_SALDO
        Next
        ' The pattern gives thousands separators, two decimals and at least one integer digit. For
        ' example, 1234.5 shows as 1,234.50, using the current culture's separators.
        txtImporte_total.Text = Format(PARAMETRO_u_curImporte_total, "###,###,##0.00")
        txtImporte_pagado.Text = Format(PARAMETRO_u_curImporte_pagado, "###,###,##0.00")
        txtImporte_otros_creditos.Text = Format(PARAMETRO_u_curimporte_otros_creditos, "###,###,##0.00")
        txtImporte_pago_a_cuenta_imputado.Text = Format(PARAMETRO_u_curImporte_pago_a_cuenta_imputado, "###,###,##0.00")
        txtImporte_saldo.Text = Format(PARAMETRO_u_curImporte_saldo, "###,###,##0.00")
        RegistrosToolStripStatusLabel.Text = "Registros: " & dtComprobantes.Rows.Count.ToString
    End Sub
End Class
