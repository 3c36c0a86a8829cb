' Loads rows from a caller-supplied query, binds them to the grid, and totals net weight and
' amount over rows not marked ANULADO. The totals are shown formatted, and Escape closes the form.
' SQL_TIQUES_BASCULA must be set before the form loads.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT


Public Class frmListados_movimientos_compras_tiques_bascula_cuadrillero_no_agrupado
    Public SQL_TIQUES_BASCULA As String
    Public ds As DataSetListados_movimientos_compras_tiques_cuadrillero

    Private Sub frmListados_movimientos_compras_tiques_cuadrillero_no_agrupado_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim dt_tiques_bascula As New DataTable
        ' The caller's query is wrapped as a derived table, so it must be a single SELECT exposing
        ' ANULADO, IMPORTE_TOTAL and PESO_NETO2.
        Dim sqlSelect As String = "SELECT * FROM (" & SQL_TIQUES_BASCULA & ") AS TIQUES_BASCULA"
        Using da As New SqlDataAdapter(sqlSelect, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            da.Fill(dt_tiques_bascula)

            Dim bs As New BindingSource
            bs.DataSource = dt_tiques_bascula

            ' Only columns already defined on the grid are shown.
            dg.AutoGenerateColumns = False
            dg.DataSource = bs
        End Using

        'Sumo los pesos y los importes
        Dim importe_total_bascula, peso_neto_bascula As Decimal
        importe_total_bascula = 0
        peso_neto_bascula = 0

        For Each dr As DataRow In dt_tiques_bascula.Rows
            If Not CBool(dr("ANULADO")) Then
                ' A null amount adds nothing to the total.
                If dr("IMPORTE_TOTAL") IsNot DBNull.Value Then
                    importe_total_bascula = importe_total_bascula + CDec(dr("IMPORTE_TOTAL"))
                End If
                peso_neto_bascula = peso_neto_bascula + CDec(dr("PESO_NETO2"))
            End If
        Next

        ' For example, 1234567.5 shows as 1,234,567.50, and zero shows as 0.00.
        txtCantidad.Text = Format(peso_neto_bascula, "###,###,##0.00")
        txtImporte_total.Text = Format(importe_total_bascula, "###,###,##0.00")
    End Sub

    Private Sub frmListados_movimientos_compras_tiques_cuadrillero_no_agrupado_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub
End Class
