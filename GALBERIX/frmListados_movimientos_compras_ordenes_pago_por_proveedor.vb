' Summarizes non-voided payment orders for each supplier in dtProveedores over the fecha_desde to
' fecha_hasta range, with a final TOTAL row, and lists the orders of the supplier selected in dg1
' in dg2. The caller sets the four public fields before the form loads. Load runs one aggregate
' query per supplier into dtDATAGRID1, and RowEnter refills dtDataGrid2 with detail rows. Both
' queries filter by REGISTRO_CUIT and the date range, and append CadenaWhere after a trailing AND,
' so CadenaWhere has to be a complete SQL condition.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT.mCONSTANTES
Imports Fenix_Datos_GT

Public Class frmListados_movimientos_compras_ordenes_pago_por_proveedor

#Region "VARIABLES INTERNAS"

    ''' <summary>
    ''' Each supplier row here yields exactly one row in dg1, in the same order.
    ''' </summary>
    Public dtProveedores As DataSetListados_movimientos_compras_ordenes_pago_por_proveedor.PROVEEDORESDataTable
    ''' <summary>
    ''' Extra SQL condition text joined into both the summary and the detail queries.
    ''' </summary>
    Public CadenaWhere As String

    ''' <summary>
    ''' Both bounds are inclusive and are sent as 'yyyyMMdd' string literals.
    ''' </summary>
    Public fecha_desde As Date
    Public fecha_hasta As Date

    ''' <summary>
    ''' Data source of dg1. It holds the supplier rows followed by one TOTAL row, which is always
    ''' last.
    ''' </summary>
    Private dtDATAGRID1 As New DataSetListados_movimientos_compras_ordenes_pago_por_proveedor.DataGrid1DataTable
    ''' <summary>
    ''' Untyped table whose schema comes from the first Fill. Later fills only replace its rows.
    ''' </summary>
    Private dtDataGrid2 As New DataTable

#End Region

#Region "FUNCIONES BASICAS"

#End Region

#Region "FUNCIONES PROPIAS"

#End Region

#Region "PERMISOS"

#End Region

#Region "CONTROLES DEL FORMULARIO"

#End Region

#Region "MANEJO DEL FORMULARIO"

#End Region

#Region "MANEJO DBGRID"

    Private Sub frmListadosMovimientosMovimientoValores_pantalla_pantalla_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim dtSUMATORIAS As DataTable
        Dim drSUMATORIAS As DataRow

        For Each dr As DataSetListados_movimientos_compras_ordenes_pago_por_proveedor.PROVEEDORESRow In dtProveedores.Rows

            ' A fresh table for each supplier makes Rows(0) below this supplier's result.
            dtSUMATORIAS = New DataTable

            Using oConn = New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))

                Dim sSQL As String
                ' A supplier with an empty NUMERO stands for orders with no supplier, so it
                ' matches NUMERO_PROVEEDOR IS NULL. The parameter is still added below but goes
                ' unused in that query.
                If dr.NUMERO <> "" Then
                    sSQL = _
                        "SELECT SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_FACTURAS ELSE 0 END) AS SUM_FACTURAS, " & _
                        "SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_PAGO_A_CUENTA ELSE 0 END) AS SUM_PAGO_A_CUENTA, " & _
                        "SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA ELSE 0 END) AS SUM_IMPUTACIONES_PAGOS_A_CUENTA, " & _
                        "SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_OTROS ELSE 0 END) AS SUM_OTROS, " & _
                        "SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_TOTAL ELSE 0 END) AS SUM_TOTAL, " & _
                        "SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_PAGO_A_CUENTA_IMPUTADO ELSE 0 END) AS SUM_PAGO_A_CUENTA_IMPUTADO " & _
                        "FROM ORDENES_PAGO " & _
                        "WHERE REGISTRO_CUIT = " & Fenix_Datos_GT.mDB.REGISTRO_CUIT & " AND " & _
                        "NUMERO_PROVEEDOR = @NUMERO_PROVEEDOR AND " & _
                        "FECHA >= '" & Format(fecha_desde, "yyyyMMdd") & "' AND " & _
                        "FECHA <= '" & Format(fecha_hasta, "yyyyMMdd") & "' AND " & _
                        "ANULADO = 0 AND " & _
                    CadenaWhere
                Else
                    sSQL = _
                        "SELECT SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_FACTURAS ELSE 0 END) AS SUM_FACTURAS, " & _
                        "SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_PAGO_A_CUENTA ELSE 0 END) AS SUM_PAGO_A_CUENTA, " & _
                        "SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA ELSE 0 END) AS SUM_IMPUTACIONES_PAGOS_A_CUENTA, " & _
                        "SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_OTROS ELSE 0 END) AS SUM_OTROS, " & _
                        "SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_TOTAL ELSE 0 END) AS SUM_TOTAL, " & _
                        "SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_PAGO_A_CUENTA_IMPUTADO ELSE 0 END) AS SUM_PAGO_A_CUENTA_IMPUTADO " & _
                        "FROM ORDENES_PAGO " & _
                        "WHERE REGISTRO_CUIT = " & Fenix_Datos_GT.mDB.REGISTRO_CUIT & " AND " & _
                        "NUMERO_PROVEEDOR IS NULL AND " & _
                        "FECHA >= '" & Format(fecha_desde, "yyyyMMdd") & "' AND " & _
                        "FECHA <= '" & Format(fecha_hasta, "yyyyMMdd") & "' AND " & _
                        "ANULADO = 0 AND " & _
                    CadenaWhere

                End If

                Using oDa = New SqlClient.SqlDataAdapter(sSQL, oConn)

                    oDa.SelectCommand.Parameters.AddWithValue("@NUMERO_PROVEEDOR", dr.NUMERO)

                    oDa.Fill(dtSUMATORIAS)

                    ' SUM without GROUP BY returns exactly one row even when no order matches, so
                    ' Rows(0) exists.
                    drSUMATORIAS = dtSUMATORIAS.Rows(0)

                End Using

            End Using

            Dim drDATAGRID1 As DataSetListados_movimientos_compras_ordenes_pago_por_proveedor.DataGrid1Row
            drDATAGRID1 = dtDATAGRID1.NewDataGrid1Row
            drDATAGRID1.NUMERO = dr.NUMERO
            drDATAGRID1.NOMBRE = dr.NOMBRE
            drDATAGRID1.DESCRIPCION_TIPO_DOCUMENTO = dr.DESCRIPCION_TIPO_DOCUMENTO
            drDATAGRID1.NUMERO_DOCUMENTO = dr.NUMERO_DOCUMENTO
            ' The lower-case aliases still resolve because DataRow column lookup falls back to a
            ' case-insensitive match.
            drDATAGRID1.SUM_FACTURAS = drSUMATORIAS("sum_facturas")
            drDATAGRID1.SUM_PAGO_A_CUENTA = drSUMATORIAS("sum_pago_a_cuenta")
            drDATAGRID1.SUM_IMPUTACIONES_PAGOS_A_CUENTA = drSUMATORIAS("sum_imputaciones_pagos_a_cuenta")
            drDATAGRID1.SUM_OTROS = drSUMATORIAS("sum_otros")
            drDATAGRID1.SUM_TOTAL = drSUMATORIAS("sum_total")
            drDATAGRID1.SUM_PAGO_A_CUENTA_IMPUTADO = drSUMATORIAS("sum_pago_a_cuenta_imputado")
            dtDATAGRID1.Rows.Add(drDATAGRID1)

        Next

        ' TOTAL
        Dim drDATAGRID1_Total As DataSetListados_movimientos_compras_ordenes_pago_por_proveedor.DataGrid1Row
        ' The total row is built before being added to the table, so the loop below never sums it
        ' into itself.
        drDATAGRID1_Total = dtDATAGRID1.NewDataGrid1Row
        drDATAGRID1_Total.NOMBRE = "TOTAL"
        ' Index 4 onward covers the amount columns and skips the leading text columns. For
        ' example, SUM_TOTAL values of 100 and 50 give 150.
        For i As Integer = 4 To dtDATAGRID1.Columns.Count - 1
            drDATAGRID1_Total(i) = 0
        Next
        For Each dr As DataSetListados_movimientos_compras_ordenes_pago_por_proveedor.DataGrid1Row In dtDATAGRID1.Rows
            For i As Integer = 4 To dtDATAGRID1.Columns.Count - 1
                drDATAGRID1_Total(i) = CDec(drDATAGRID1_Total(i)) + CDec(dr(i))
            Next
        Next
        dtDATAGRID1.Rows.Add(drDATAGRID1_Total)

        ' Only the designer-defined columns of dg1 are shown.
        dg1.AutoGenerateColumns = False
        dg1.DataSource = dtDATAGRID1

        ' Sorting is disabled so the TOTAL row stays last, where the styling below and RowEnter
        ' expect it.
        For Each dgvColumn As DataGridViewColumn In dg1.Columns
            dgvColumn.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.BackColor = CONST_COLOR_BACKCOLOR_TOTAL
        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.ForeColor = CONST_COLOR_FORECOLOR_TOTAL

        ' Selecting the first cell enters row 0, so RowEnter fills dg2 for the first supplier.
        dg1.CurrentCell = dg1.Rows(0).Cells(0)


    End Sub

#End Region

#Region "EVENTOS"

    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Loads the payment orders of the entered supplier row into dg2.
    ''' </summary>
    Private Sub dg1_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.RowEnter


            ' More than one row means at least one supplier row besides the TOTAL row.
            If dg1.Rows.Count > 1 Then
                ' The last row is TOTAL and has no detail, so entering it clears and unbinds dg2.
                If e.RowIndex < dg1.Rows.Count - 1 Then
                    Using oConn = New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))

                    oConn.Open()
                    Dim sSQL As String
                    ' An empty supplier number selects orders with a null supplier, mirroring the
                    ' summary query in Load.
                    If dg1.Rows(e.RowIndex).Cells("dgc1Numero_proveedor").Value.ToString <> "" Then
                        ' oORDENES_PAGO.SQL supplies the base SELECT, and the same filters as the
                        ' summary are appended, ordered by FECHA then REGISTRO.
                        sSQL = oORDENES_PAGO.SQL & _
                                " WHERE REGISTRO_CUIT = " & Fenix_Datos_GT.mDB.REGISTRO_CUIT & _
                                " AND FECHA >= '" & Format(fecha_desde, "yyyyMMdd") & _
                                "' AND FECHA <= '" & Format(fecha_hasta, "yyyyMMdd") & _
                                "' AND ORDENES_PAGO.NUMERO_PROVEEDOR = @NUMERO_PROVEEDOR AND " & _
                                CadenaWhere & _
                                " ORDER BY FECHA, REGISTRO"
                    Else
                        sSQL = oORDENES_PAGO.SQL & _
                                " WHERE REGISTRO_CUIT = " & Fenix_Datos_GT.mDB.REGISTRO_CUIT & _
                                " AND FECHA >= '" & Format(fecha_desde, "yyyyMMdd") & _
                                "' AND FECHA <= '" & Format(fecha_hasta, "yyyyMMdd") & _
                                "' AND ORDENES_PAGO.NUMERO_PROVEEDOR IS NULL AND " & _
                                CadenaWhere & _
                                " ORDER BY FECHA, REGISTRO"
                    End If

                    Using oDa = New SqlClient.SqlDataAdapter(sSQL, oConn)

                            oDa.SelectCommand.Parameters.AddWithValue("@NUMERO_PROVEEDOR", dg1.Rows(e.RowIndex).Cells("dgc1Numero_proveedor").Value.ToString)

                            ' Clearing first makes Fill replace the previous supplier's rows
                            ' instead of adding to them.
                            dtDataGrid2.Rows.Clear()
                            oDa.Fill(dtDataGrid2)

                            dg2.AutoGenerateColumns = False
                            dg2.DataSource = dtDataGrid2

                        End Using

                    End Using
                Else
                    dtDataGrid2.Rows.Clear()
                    dg2.AutoGenerateColumns = False
                    dg2.DataSource = Nothing
                End If
            Else
                ' Only the TOTAL row exists (no suppliers), so dg2 is bound to the emptied table.
                dtDataGrid2.Rows.Clear()
                dg2.AutoGenerateColumns = False
                dg2.DataSource = dtDataGrid2
            End If


    End Sub

#End Region




End Class
