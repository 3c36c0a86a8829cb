' Lists purchase weighbridge tickets grouped by supplier, counting only rows with producer type 1.
' The caller must set ds and SQL_TIQUES_BASCULA before the form loads. On load, each supplier row
' gets its summed amount by wrapping SQL_TIQUES_BASCULA as a subquery, and a highlighted TOTAL row
' holding the grand sum is appended. Entering a supplier row in the upper grid reruns the same
' subquery to list that supplier's tickets in the lower grid. Entering the TOTAL row clears the
' lower grid.
Imports System.Data.SqlClient

Public Class frmListados_movimientos_compras_tiques_bascula_cuadrillero_por_proveedores
    ''' <summary>
    ''' Embedded as a derived table in every query here, so it must be a complete SELECT that
    ''' exposes TIPO_PRODUCTOR, NUMERO_PROVEEDOR, PESO_NETO2 and IMPORTE_TOTAL.
    ''' </summary>
    Public SQL_TIQUES_BASCULA As String
    Public ds As DataSetListados_movimientos_compras_tiques_cuadrillero

    Private Sub frmListados_movimientos_compras_cuadrillero_por_proveedores_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim IMPORTE_TOTAL_PROVEEDOR As Decimal
        Dim IMPORTE_TOTAL_CONCEPTO As Decimal

        IMPORTE_TOTAL_CONCEPTO = 0
        ' Runs one query on its own connection for each supplier, writes the result back to that
        ' row and adds it to the running grand total.
        For Each x As DataSetListados_movimientos_compras_tiques_cuadrillero.PROVEEDORESRow In ds.PROVEEDORES.Rows
            Dim SQL As String

            SQL = "SELECT SUM(PESO_NETO2) AS PESO_NETO2, SUM(IMPORTE_TOTAL) AS IMPORTE_TOTAL " _
                & "FROM (" & SQL_TIQUES_BASCULA & ") AS TIQUES_BASCULA " _
                & "WHERE TIQUES_BASCULA.TIPO_PRODUCTOR = 1 AND " _
                & "TIQUES_BASCULA.NUMERO_PROVEEDOR = @NUMERO_PROVEEDOR"

            Using cn As New SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                cn.Open()
                Using cm As New SqlCommand(SQL, cn)
                    cm.Parameters.AddWithValue("@NUMERO_PROVEEDOR", x.NUMERO)
                    Dim TABLA As SqlDataReader = cm.ExecuteReader
                    Dim RESULTADO As Decimal

                    ' An aggregate without GROUP BY always returns one row, and SUM is NULL when
                    ' the supplier has no matching tickets, so the amount falls back to 0.
                    TABLA.Read()
                    If TABLA("IMPORTE_TOTAL") IsNot DBNull.Value Then
                        RESULTADO = CDec(TABLA("IMPORTE_TOTAL"))
                    Else
                        RESULTADO = 0
                    End If
                    TABLA.Close()
                    IMPORTE_TOTAL_PROVEEDOR = RESULTADO
                End Using
            End Using

            x.IMPORTE_TOTAL = IMPORTE_TOTAL_PROVEEDOR
            IMPORTE_TOTAL_CONCEPTO = IMPORTE_TOTAL_CONCEPTO + IMPORTE_TOTAL_PROVEEDOR
        Next

        'AGREGA LINEAS DE TOTAL
        Dim NEW_ROW As DataSetListados_movimientos_compras_tiques_cuadrillero.PROVEEDORESRow
        ' NUMERO is left unset on this row, which is why dg1_RowEnter treats the last row as the
        ' total and runs no query for it.
        NEW_ROW = ds.PROVEEDORES.NewPROVEEDORESRow
        NEW_ROW.NOMBRE = "TOTAL"
        NEW_ROW.IMPORTE_TOTAL = IMPORTE_TOTAL_CONCEPTO
        ds.PROVEEDORES.AddPROVEEDORESRow(NEW_ROW)

        dg1.AutoGenerateColumns = False
        dg1.DataSource = ds.PROVEEDORES
        For Each column As DataGridViewColumn In dg1.Columns
            column.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        ' The last grid row is the TOTAL row, because it was appended last and sorting is
        ' disabled.
        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.BackColor = Fenix_Datos_GT.mCONSTANTES.CONST_COLOR_BACKCOLOR_TOTAL
        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.ForeColor = Fenix_Datos_GT.mCONSTANTES.CONST_COLOR_FORECOLOR_TOTAL

        dg1.CurrentCell = dg1.Rows(0).Cells(0)
        RegistrosToolStripStatusLabel.Text = "REGISTROS: " & dg2.Rows.Count
    End Sub

    Private Sub frmListados_movimientos_compras_cuadrillero_por_proveedores_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub dg1_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dg1.RowEnter
        ' A single row means the grid holds only the TOTAL line, as with an empty supplier list,
        ' so the detail grid is cleared.
        If dg1.Rows.Count > 1 Then
            If e.RowIndex < dg1.Rows.Count - 1 Then
                Dim TABLA As New DataTable
                Dim SQL As String

                SQL = "SELECT * FROM (" & SQL_TIQUES_BASCULA & ") AS TIQUES_BASCULA " _
                    & "WHERE TIQUES_BASCULA.TIPO_PRODUCTOR = 1 AND " _
                    & "TIQUES_BASCULA.NUMERO_PROVEEDOR = @NUMERO_PROVEEDOR"

                Using DATA_ADAPTER As New SqlDataAdapter(SQL, Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    ' The supplier number is read from the bound grid cell and passed as text.
                    DATA_ADAPTER.SelectCommand.Parameters.AddWithValue("@NUMERO_PROVEEDOR", dg1.Rows(e.RowIndex).Cells("dgc1Numero_proveedor").Value.ToString)
                    DATA_ADAPTER.Fill(TABLA)
                    Dim BINDING_SOURCE As New BindingSource
                    BINDING_SOURCE.DataSource = TABLA
                    dg2.AutoGenerateColumns = False
                    dg2.DataSource = BINDING_SOURCE
                End Using
            Else
                dg2.AutoGenerateColumns = False
                dg2.DataSource = Nothing
            End If
        Else
            dg2.AutoGenerateColumns = False
            dg2.DataSource = Nothing
        End If
        RegistrosToolStripStatusLabel.Text = "REGISTROS: " & dg2.Rows.Count
    End Sub
End Class
