' Shows a two-level report over a caller-supplied SQL subquery. On load, its rows are grouped by
' code, description and unit, with quantities summed, into the upper grid. Entering a row there
' reruns the subquery, filtered by that row's code, into the lower grid. PARAMETRO_SUBCONSULTA
' must be set before the form loads, because both queries wrap it as derived table T and so need
' CODIGO, CANTIDAD, FECHA, NUMERO1, LETRA and NUMERO2 columns.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Public Class frmListados_movimientos_ventas_remitos_por_item_sin_agrupar
    Public PARAMETRO_SUBCONSULTA As String

    Private dtDATAGRID1 As DataTable = New DataTable
    Private dtDATAGRID2 As DataTable = New DataTable

    Public Sub New()

        InitializeComponent()

        Dim td As New System.Windows.Forms.DataGridViewCellStyle
        td.Alignment = DataGridViewContentAlignment.MiddleRight
        ' Gives the detail quantity column the shared quantity format, right-aligned.
        td.Format = mVariablesGlobales.FORMATO_CANTIDAD()
        dgc2Cantidad.DefaultCellStyle = td

    End Sub
    Private Sub frmListadosMovimientosVentasFacturasItems_pantalla_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Using cnn As SqlConnection = New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cnn.Open()

            Dim sql As String = "SELECT CODIGO, DESCRIPCION, UNIDAD_MEDIDA, SUM(CANTIDAD) AS SUM_CANTIDAD FROM (" + PARAMETRO_SUBCONSULTA + ") AS T GROUP BY CODIGO, DESCRIPCION, UNIDAD_MEDIDA ORDER BY CODIGO"

            Using da As SqlDataAdapter = New SqlDataAdapter(sql, cnn)
                da.Fill(dtDATAGRID1)
                dg1.AutoGenerateColumns = False
                dg1.DataSource = dtDATAGRID1
            End Using
        End Using
    End Sub
    Private Sub dg1_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dg1.RowEnter
        If dg1.Rows.Count > 0 Then
            If e.RowIndex < dg1.Rows.Count Then
                ' The adapter opens and closes this unopened connection itself during Fill.
                Using cnn As SqlConnection = New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    Dim sql As String = "SELECT * FROM (" + PARAMETRO_SUBCONSULTA + ") AS T WHERE CODIGO = @CODIGO ORDER BY FECHA, NUMERO1, LETRA, NUMERO2"

                    Using da As SqlDataAdapter = New SqlDataAdapter(sql, cnn)
                        da.SelectCommand.Parameters.AddWithValue("@CODIGO", (dg1.Rows(e.RowIndex).Cells("dgc1Codigo").Value).ToString)
                        ' Fill appends rows, so without this clear each selected code's detail
                        ' would pile onto the previous one.
                        dtDATAGRID2.Rows.Clear()
                        da.Fill(dtDATAGRID2)
                        dg2.AutoGenerateColumns = False
                        dg2.DataSource = dtDATAGRID2
                        ' Counts only the detail rows for the current code.
                        RegistrosToolStripStatusLabel2.Text = dtDATAGRID2.Rows.Count & " REGISTROS"
                    End Using
                End Using
            End If
        End If
    End Sub

    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

End Class
