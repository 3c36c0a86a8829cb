' Shows, for each supplier, how much weighbridge-ticket weight is still available for imputation.
' On load, each supplier row in ds gets its imputable weight and measure unit from the ticket
' query in SQL_TIQUES_BASCULA, filtered by supplier number, and a TOTAL row is appended at the
' end. Entering a supplier row in dg1 loads that supplier's tickets into dg2 from the same query.
' The caller must set SQL_TIQUES_BASCULA and ds before the form loads.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT.mCONSTANTES
Imports Fenix_Datos_GT.mDB
Public Class frmListados_movimientos_compras_tiques_bascula_para_imputacion_pantalla
    ' NECESARIO PARA QUE FUNCIONE
    Public SQL_TIQUES_BASCULA As String
    Public ds As DataSetListados_movimientos_compras_tiques_para_imputar
    Private Sub frmListados_movimientos_compras_materia_prima_proveedores_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim TOTAL_IMPUTADO_PROVEEDOR As Decimal
        Dim Peso_imputable As Decimal
        Dim DR As SqlDataReader
        Dim UnidadMedida As String
        TOTAL_IMPUTADO_PROVEEDOR = 0
        For Each R1 As DataSetListados_movimientos_compras_tiques_para_imputar.PROVEEDORESRow In ds.PROVEEDORES
            ' Sums net minus invoiced weight, so tickets 1000/800 and 500/500 give 200. With no
            ' tickets, ISNULL yields 0 and the unit comes back as NULL, which ToString turns into
            ' empty text.
            Dim SQL_IMP As String = "SELECT ISNULL(SUM(PESO_NETO2 - PESO_FACTURADO), 0) AS PESO_IMPUTABLE, MAX(UNIDAD_MEDIDA_MATERIA_PRIMA) AS UNIDAD_MEDIDA_MATERIA_PRIMA FROM (" & SQL_TIQUES_BASCULA & ") AS TIQUES_BASCULA WHERE TIQUES_BASCULA.NUMERO_PROVEEDOR = @NUMERO_PROVEEDOR"
            Using CN_IMPUTABLE_PROVEEDOR As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                CN_IMPUTABLE_PROVEEDOR.Open()
                Using CM_IMPUTABLE_PROVEEDOR As New SqlCommand(SQL_IMP, CN_IMPUTABLE_PROVEEDOR)
                    CM_IMPUTABLE_PROVEEDOR.Parameters.AddWithValue("@NUMERO_PROVEEDOR", R1.NUMERO)
                    DR = CM_IMPUTABLE_PROVEEDOR.ExecuteReader
                    ' An aggregate with no GROUP BY always returns exactly one row, so the single
                    ' Read is enough.
                    DR.Read()
                    Peso_imputable = CDec(DR.Item("PESO_IMPUTABLE"))
                    UnidadMedida = DR.Item("UNIDAD_MEDIDA_MATERIA_PRIMA").ToString
                    DR.Close()
                End Using
            End Using
            R1.UNIDAD_MEDIDA = UnidadMedida
            R1.PESO_IMPUTABLE = Peso_imputable
            TOTAL_IMPUTADO_PROVEEDOR = TOTAL_IMPUTADO_PROVEEDOR + Peso_imputable
        Next
        ' The TOTAL row has no supplier number, and because it is added last, the code after this
        ' treats the final grid row as the total.
        Dim R As DataSetListados_movimientos_compras_tiques_para_imputar.PROVEEDORESRow = ds.PROVEEDORES.NewPROVEEDORESRow
        R.NOMBRE = "TOTAL"
        R.PESO_IMPUTABLE = TOTAL_IMPUTADO_PROVEEDOR
        ds.PROVEEDORES.AddPROVEEDORESRow(R)
        dg1.AutoGenerateColumns = False
        dg1.DataSource = ds.PROVEEDORES
        ' Sorting is disabled so the TOTAL row stays last, which the styling below and RowEnter
        ' depend on.
        For Each col As DataGridViewColumn In dg1.Columns
            col.SortMode = DataGridViewColumnSortMode.NotSortable
        Next col
        Me.dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.BackColor = CONST_COLOR_BACKCOLOR_TOTAL
        Me.dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.ForeColor = CONST_COLOR_FORECOLOR_TOTAL
        dg1.CurrentCell = dg1.Rows(0).Cells(0)
        RegistrosToolStripStatusLabel.Text = "REGISTROS: " & dg2.Rows.Count
    End Sub
    Private Sub frmListados_movimientos_compras_tiques_bascula_proveedores_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Close()
        End If
    End Sub
    Private Sub dg1_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dg1.RowEnter
        If dg1.Rows.Count > 1 Then
            ' Entering the last row, the TOTAL row, clears dg2 instead of querying it.
            If e.RowIndex < dg1.Rows.Count - 1 Then
                Dim DT As New DataTable
                Dim SQL_TIQUES_BASCULA_FILTRO As String = "SELECT * FROM (" & SQL_TIQUES_BASCULA & ") AS TIQUES_BASCULA WHERE TIQUES_BASCULA.NUMERO_PROVEEDOR = @NUMERO_PROVEEDOR"
                Using DA As New SqlDataAdapter(SQL_TIQUES_BASCULA_FILTRO, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    DA.SelectCommand.Parameters.AddWithValue("@NUMERO_PROVEEDOR", dg1.Rows(e.RowIndex).Cells("dgc1Numero_proveedor").Value.ToString)
                    DA.Fill(DT)
                    Dim BS As New BindingSource With {
                        .DataSource = DT
                    }
                    dg2.AutoGenerateColumns = False
                    dg2.DataSource = BS
                End Using
            Else
                dg2.AutoGenerateColumns = False
                dg2.DataSource = Nothing
            End If
        Else
            dg2.AutoGenerateColumns = False
            dg2.DataSource = Nothing
        End If
        RegistrosToolStripStatusLabel.Text = "REGISTROS : " & dg2.Rows.Count
    End Sub
End Class
