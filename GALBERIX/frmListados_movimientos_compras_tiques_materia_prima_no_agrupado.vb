' Shows in a grid the rows of a caller-supplied weighbridge ticket query and totals their net
' weight and amount into two text boxes. The caller must set SQL_TIQUES_BASCULA before the form
' loads.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT.mDB
Imports GALBERIX.mListados

Public Class frmListados_movimientos_compras_tiques_materia_prima_no_agrupado

    'PARAMETROS DE ENTRADA
    Public PARAMETRO_CODIGO_MATERIA_PRIMA As String

    Public SQL_TIQUES_BASCULA As String

    Public ds As DataSetListados_movimientos_compras_tiques_materia_prima

    Private Sub frmListados_movimientos_compras_tiques_materia_prima_no_agrupado_Load(sender As Object, e As EventArgs) Handles Me.Load

        Dim dt As New DataTable

        ' Wrapping the caller's query as a derived table means it must be a single SELECT whose
        ' columns all have names.
        Dim SQL As String = "SELECT * FROM (" & SQL_TIQUES_BASCULA & ") AS TIQUES_BASCULA"
        Using SDA As New SqlClient.SqlDataAdapter(SQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Call SDA.Fill(dt)

            Dim Bs As New BindingSource
            Bs.DataSource = dt

            ' With auto-generation off, only the grid's predefined columns are shown.
            dg.AutoGenerateColumns = False
            dg.DataSource = Bs

        End Using

        Dim IMPORTE_TOTAL As Decimal = 0
        Dim CANTIDAD_TOTAL As Decimal = 0

        ' Every row needs non-null PESO_NETO2 and IMPORTE_TOTAL for CDec to convert them.
        For Each DR As DataRow In dt.Rows

            'Sumamos tambien la cantidad
            CANTIDAD_TOTAL += CDec(DR.Item("PESO_NETO2"))

            IMPORTE_TOTAL += CDec(DR.Item("IMPORTE_TOTAL"))
        Next

        ' For example, 1234567.5 displays as "1,234,567.50", and an empty result displays "0.00".
        txtCantidad.Text = Format(CANTIDAD_TOTAL, "###,###,##0.00")
        txtImporte_total.Text = Format(IMPORTE_TOTAL, "###,###,##0.00")
    End Sub

    Private Sub frmListados_movimientos_compras_tiques_materia_prima_no_agrupado_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Call Me.Close()
        End If
    End Sub
End Class
