' Lists the rows of a query set by the caller in a grid sorted by FECHA, NUMERO_BASCULA and
' NUMERO_TIQUE, and shows the sum of IMPORTE_TOTAL over rows not flagged ANULADO.
' SQL_TIQUES_BASCULA must be set before the form loads.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT

Public Class frmListados_movimientos_compras_tiques_bascula_no_agrupado
    Public SQL_TIQUES_BASCULA As String
    Public ds As DataSetListados_movimientos_compras_tiques_bascula

    Private Sub frmListados_movimientos_compras_tiques_bascula_no_agrupado_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim dt As New DataTable, BS As BindingSource

        ' The caller's query is wrapped as a derived table, so it must return the columns used
        ' here and in the total.
        Dim SQL As String = "SELECT * FROM (" & Me.SQL_TIQUES_BASCULA & ") AS TIQUES_BASCULA ORDER BY FECHA, NUMERO_BASCULA, NUMERO_TIQUE"

        Using DA As New SqlDataAdapter(SQL, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            DA.Fill(dt)

            BS = New BindingSource
            BS.DataSource = dt
            BS.Sort = "FECHA, NUMERO_BASCULA, NUMERO_TIQUE"

            ' Grid columns come from the designer's definitions, not from dt.
            dg.AutoGenerateColumns = False
            dg.DataSource = BS
        End Using

        Dim row As DataRow
        Dim IMPORTE_TOTAL As Decimal = 0

        For Each row In dt.Rows

            ' Rows with a null amount are skipped, but a null ANULADO would make CBool throw.
            If Not CBool(row("ANULADO")) AndAlso row("IMPORTE_TOTAL") IsNot DBNull.Value Then
                IMPORTE_TOTAL = IMPORTE_TOTAL + CDec(row("IMPORTE_TOTAL"))
            End If
        Next

        ' For example, 1234567.5 displays as 1,234,567.50, with the current culture's separators.
        txtImporte_total.Text = Format(IMPORTE_TOTAL, "###,###,##0.00")
    End Sub

    Private Sub frmListados_movimientos_compras_tiques_bascula_mes_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub
End Class
