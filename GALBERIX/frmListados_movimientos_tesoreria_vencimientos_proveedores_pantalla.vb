' Builds an on-screen summary of supplier current-account amounts for a date range and lets the
' user open each supplier's outstanding invoices. Before the form loads, the caller must set ds
' with PROVEEDORES filled, along with fecha_desde and fecha_hasta. Load writes total, paid and
' balance rows plus a final TOTALES row into ds.PROVEEDORES_TOTALES and binds them to dg1.
' Entering a supplier row queries that supplier's invoices into dg2. TOTALIZA fills the footer
' boxes and the record count from PROVEEDORES_TOTALES.
Imports Fenix_Datos_GT.mCONSTANTES
Imports Fenix_Datos_GT.oFunciones
Public Class frmListados_movimientos_tesoreria_vencimientos_proveedores_pantalla
    Public ds As DataSetListados_movimientos_tesoreria_vencimientos_proveedores
    Public fecha_desde As Date
    Public fecha_hasta As Date
    Private Sub frmListadosMovimientosFacturas_no_agrupado_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Dim xr2 As DataSetListados_movimientos_tesoreria_vencimientos_proveedores.PROVEEDORES_TOTALESRow
        Dim xacumulador_importe_total As Decimal = 0
        Dim xacumulador_importe_pagado As Decimal = 0
        Dim xacumulador_importe_saldo As Decimal = 0
        For Each xr1 In ds.PROVEEDORES
            xr2 = ds.PROVEEDORES_TOTALES.NewPROVEEDORES_TOTALESRow
            xr2.NUMERO = xr1.NUMERO.ToString             '-----PROVEEDOR
            xr2.NOMBRE = xr1.NOMBRE
            xr2.TIPO_DOCUMENTO = xr1.TIPO_DOCUMENTO
            xr2.NUMERO_DOCUMENTO = xr1.NUMERO_DOCUMENTO
            ' Each supplier needs two separate calculations through oTABLA_PROVEEDORES, both
            ' bounded by the same dates that dg1_RowEnter later uses for its invoice query.
            xr2.IMPORTE_TOTAL = Fenix_Datos_GT.oTABLA_PROVEEDORES.CALCULA_IMPORTE_TOTAL_CUENTA_CORRIENTE(xr1.NUMERO, fecha_desde, fecha_hasta)
            xr2.IMPORTE_PAGADO = Fenix_Datos_GT.oTABLA_PROVEEDORES.CALCULA_IMPORTE_PAGADO_CUENTA_CORRIENTE(xr1.NUMERO, fecha_desde, fecha_hasta)
            ' Balance is total minus paid, so 1,500.00 total and 400.00 paid gives 1,100.00; the
            ' accumulators sum these same three values for the TOTALES row.
            xr2.IMPORTE_SALDO = xr2.IMPORTE_TOTAL - xr2.IMPORTE_PAGADO
            ds.PROVEEDORES_TOTALES.AddPROVEEDORES_TOTALESRow(xr2)
            xacumulador_importe_total = xacumulador_importe_total + xr2.IMPORTE_TOTAL
            xacumulador_importe_pagado = xacumulador_importe_pagado + xr2.IMPORTE_PAGADO
            xacumulador_importe_saldo = xacumulador_importe_saldo + xr2.IMPORTE_SALDO
        Next
        ' Adding this row after the loop makes it the last row, which both the styling below and
        ' dg1_RowEnter rely on; its number and document fields are left unset.
        xr2 = ds.PROVEEDORES_TOTALES.NewPROVEEDORES_TOTALESRow
        xr2.NOMBRE = "TOTALES"
        xr2.IMPORTE_TOTAL = xacumulador_importe_total
        xr2.IMPORTE_PAGADO = xacumulador_importe_pagado
        xr2.IMPORTE_SALDO = xacumulador_importe_saldo

        ds.PROVEEDORES_TOTALES.AddPROVEEDORES_TOTALESRow(xr2)

        ' Turning off column sorting keeps the suppliers in the order they were listed, by name,
        ' with the TOTALES row last.
        For Each oColumn As DataGridViewColumn In dg1.Columns
            oColumn.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        Dim oBindingSource1 As New BindingSource
        oBindingSource1.DataSource = ds.PROVEEDORES_TOTALES
        dg1.AutoGenerateColumns = False
        dg1.DataSource = oBindingSource1

        ' The last grid row is the TOTALES row because it was added last and sorting is disabled.
        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.BackColor = CONST_COLOR_BACKCOLOR_TOTAL
        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.ForeColor = CONST_COLOR_FORECOLOR_TOTAL
        ' When there are no suppliers, row 0 is the TOTALES row itself.
        dg1.CurrentCell = dg1.Rows(0).Cells(0)

        ' TOTALIZA sums the table rows again rather than reusing the accumulators above, so its
        ' figures match the TOTALES row.
        TOTALIZA()
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub cmdSalir_Click(sender As System.Object, e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    Private Sub dg1_RowEnter(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.RowEnter
        ' The last grid row, the TOTALES row, is skipped, so entering it loads no invoices.
        If e.RowIndex < dg1.RowCount - 1 Then
            ' NUMERO was stored as text when the row was built, and it is converted back to
            ' Integer here.
            Dim xnumero_proveedor As Integer = dg1.Rows(e.RowIndex).Cells("dgc1Numero").Value

            ' The query keeps invoices that are not voided, belong to the current REGISTRO_CUIT
            ' and this supplier, have CONDICION_VENTA 2 and a nonzero unpaid amount, and fall due
            ' within the range, both ends inclusive.
            Dim xsql = Fenix_Datos_GT.oCOMPRAS_FACTURAS.SQL & " WHERE COMPRAS_FACTURAS.ANULADO = 0" & _
            " AND COMPRAS_FACTURAS.REGISTRO_CUIT = @REGISTRO_CUIT" & _
              " AND COMPRAS_FACTURAS.NUMERO_PROVEEDOR = @NUMERO_PROVEEDOR" & _
              " AND COMPRAS_FACTURAS.CONDICION_VENTA = " & 2 & _
              " AND COMPRAS_FACTURAS.IMPORTE_TOTAL - COMPRAS_FACTURAS.IMPORTE_PAGADO <> 0" & _
              " AND COMPRAS_FACTURAS.FECHA_VENCE >= @FECHA_DESDE AND COMPRAS_FACTURAS.FECHA_VENCE <= @FECHA_HASTA"
            Dim dt11 As New DataTable
            Using new_data_adapters As New SqlClient.SqlDataAdapter(xsql, Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                new_data_adapters.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
                new_data_adapters.SelectCommand.Parameters.AddWithValue("@NUMERO_PROVEEDOR", xnumero_proveedor)
                ' Both dates are sent as yyyyMMdd strings, so any time of day is dropped before
                ' SQL Server converts them.
                new_data_adapters.SelectCommand.Parameters.AddWithValue("@FECHA_DESDE", Format(fecha_desde, "yyyyMMdd"))
                new_data_adapters.SelectCommand.Parameters.AddWithValue("@FECHA_HASTA", Format(fecha_hasta, "yyyyMMdd"))
                new_data_adapters.Fill(dt11)
                Dim ob21 As New BindingSource
                ob21.DataSource = dt11

                ' Sorting the binding source orders the invoices by due date, then NUMERO1 and
                ' NUMERO2, without querying the database again.
                ob21.Sort = "FECHA_VENCE, NUMERO1, NUMERO2"
                dg2.AutoGenerateColumns = False
                dg2.DataSource = ob21
                ' This recomputes the supplier sums only, so the footer stays the same whichever
                ' supplier is entered.
                TOTALIZA()
            End Using
        End If
    End Sub
    Private Sub TOTALIZA()
        Dim xacumulador_total As Decimal = 0
        Dim xacumulador_pagado As Decimal = 0
        Dim xacumulador_saldo As Decimal = 0
        For Each xr1 In ds.PROVEEDORES_TOTALES
            ' The totals row is recognised only by its NOMBRE, so any row named TOTALES is left
            ' out of the sums.
            If xr1.NOMBRE = "TOTALES" Then Continue For
            xacumulador_total = xacumulador_total + xr1.IMPORTE_TOTAL
            xacumulador_pagado = xacumulador_pagado + xr1.IMPORTE_PAGADO
            xacumulador_saldo = xacumulador_saldo + xr1.IMPORTE_SALDO
        Next
        txtImporte_total.Text = Format(xacumulador_total, "###,###,##0.00")
        txtImporte_pagado.Text = Format(xacumulador_pagado, "###,###,##0.00")
        txtImporte_saldo.Text = Format(xacumulador_saldo, "###,###,##0.00")
        ' The count includes the TOTALES row, so three suppliers show four records.
        RegistrosToolStripStatusLabel.Text = "REGISTROS: " + ds.PROVEEDORES_TOTALES.Rows.Count.ToString
    End Sub

End Class
