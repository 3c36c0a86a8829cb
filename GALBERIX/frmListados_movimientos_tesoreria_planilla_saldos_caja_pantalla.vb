' Runs a caller-supplied pivot query and shows its rows in one grid, and the account balances of a
' caller-supplied dataset in a second grid. The caller must set the public fields before the form
' loads, because Load reads them.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT.mDB


Public Class frmListados_movimientos_tesoreria_planilla_saldos_caja_pantalla

    Public PARAMETRO_MOVIMIENTOS_TESORERIA_PLANILLA_CAJA As DataSetMovimientos_tesoreria_planilla_caja
    Public PARAMETRO_NUMERO_CAJA As Int16
    Public PARAMETRO_SQL_PIVOT As String

    Private Sub frmListados_movimientos_tesoreria_diario_por_numero_caja_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Dim DT = New DataTable()

        ' The pivot text is wrapped as a derived table, so the query's result is selected as a
        ' whole.
        Dim SQL = "SELECT * FROM ("
        SQL = SQL & PARAMETRO_SQL_PIVOT
        SQL = SQL & ") AS PARAMETRO_SQL_PIVOT"

        Using da = New SqlDataAdapter(SQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            da.Fill(DT)

            Dim bo = New BindingSource
            bo.DataSource = DT
            ' This sort only works if the pivot result has FECHA and F_ALTA columns.
            bo.Sort = "FECHA, F_ALTA"
            dg1.DataSource = bo

        End Using

        Dim c As Int32

        ' Columns from index 10 on get the amount format; with 14 columns, indexes 10 to 13 are
        ' formatted, and with 10 or fewer the loop does nothing.
        For c = 10 To DT.Columns.Count - 1
            dg1.Columns(c).DefaultCellStyle.Format = "#,###,##0.00"
            dg1.Columns(c).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            dg1.Columns(c).AutoSizeMode = DataGridViewAutoSizeColumnMode.ColumnHeader
        Next

        dg2.AutoGenerateColumns = False
        dg2.DataSource = PARAMETRO_MOVIMIENTOS_TESORERIA_PLANILLA_CAJA.SALDOS_CUENTAS

        RegistrosToolStripStatusLabel.Text = DT.Rows.Count.ToString

    End Sub

    Private Sub cmdSalir_Click(sender As System.Object, e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub


End Class
