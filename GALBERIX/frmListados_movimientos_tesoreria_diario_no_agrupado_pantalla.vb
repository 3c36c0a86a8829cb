' Shows daily treasury movements in a grid with one amount column per account and a final total
' row. The caller must set PARAMETRO_SQL_CUENTAS and PARAMETRO_SQL_PIVOT before the form loads. On
' load, the account query builds the grid columns and the pivot query fills dtRegistros. Totaliza
' then appends the TOTAL row, and the grid is bound and styled.
Imports System.Data.SqlClient
Imports ZenlaNix
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mDB
Public Class frmListados_movimientos_tesoreria_diario_no_agrupado_pantalla
    ''' <summary>
    ''' Must return CODIGO and DESCRIPCION per account; each row becomes one grid column.
    ''' </summary>
    Public PARAMETRO_SQL_CUENTAS As String
    Public PARAMETRO_SQL_PIVOT As String
    Private dtColumnas As New DataTable
    Private dtRegistros As New DataTable
    Private Sub frmListadosMovimientosMovimientoValores_pantalla_pantalla_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        dtColumnas.Clear()
        Dim dgcc As DataGridViewColumn
        Using da As New SqlDataAdapter(PARAMETRO_SQL_CUENTAS, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            da.Fill(dtColumnas)

            For i = 0 To dtColumnas.Rows.Count - 1
                dgcc = New DataGridViewColumn(New DataGridViewTextBoxCell)

                dgcc.Name = "dgc" & dtColumnas.Rows(i)("CODIGO").ToString
                ' Binds to a pivot column named "CODIGO DESCRIPCION", e.g. "570 CAJA", so the
                ' pivot query must produce exactly these names.
                dgcc.DataPropertyName = dtColumnas.Rows(i)("CODIGO").ToString & " " & dtColumnas.Rows(i)("DESCRIPCION").ToString
                dgcc.HeaderText = dtColumnas.Rows(i)("CODIGO").ToString & " - " & dtColumnas.Rows(i)("DESCRIPCION").ToString
                dgcc.DefaultCellStyle.Format = "#,###,##0.00"
                dgcc.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                dg.Columns.Add(dgcc)
            Next
        End Using

        Dim sSQL = PARAMETRO_SQL_PIVOT & " ORDER BY FECHA, F_ALTA"

        Using daR As New SqlDataAdapter(sSQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            daR.SelectCommand.CommandTimeout = oConfiguracionLocal.COMMAND_TIMEOUT
            dtRegistros.Rows.Clear()
            daR.Fill(dtRegistros)
            ' Totals are added before binding so the TOTAL row appears as the grid's last row.
            Totaliza()
        End Using
        dg.AutoGenerateColumns = False
        dg.DataSource = dtRegistros
        For Each dgc As DataGridViewColumn In dg.Columns
            ' Disabling sorting keeps the TOTAL row at the bottom.
            dgc.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        dg.Rows(dg.Rows.Count - 1).DefaultCellStyle.BackColor = CONST_COLOR_BACKCOLOR_TOTAL
        dg.Rows(dg.Rows.Count - 1).DefaultCellStyle.ForeColor = CONST_COLOR_FORECOLOR_TOTAL
    End Sub
    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub
    Private Sub Totaliza()
        '
        Dim dr As DataRow = dtRegistros.NewRow
        ' The row is added before summing, but its amount cells are still DBNull and so are
        ' skipped by the loops below.
        dr("TIPO MOVIMIENTO") = "TOTAL"
        dtRegistros.Rows.Add(dr)
        '
        Dim totalFila As Decimal
        For i = 0 To dtColumnas.Rows.Count - 1
            totalFila = 0
            For Each f As DataRow In dtRegistros.Rows
                ' DBNull cells count as zero, e.g. 10.50, DBNull and 4 total 14.50.
                If Not f(dtColumnas.Rows(i)("CODIGO").ToString & " " & dtColumnas.Rows(i)("DESCRIPCION").ToString) Is DBNull.Value Then
                    totalFila += CDec(f(dtColumnas.Rows(i)("CODIGO").ToString & " " & dtColumnas.Rows(i)("DESCRIPCION").ToString))
                End If
            Next
            dr(dtColumnas.Rows(i)("CODIGO").ToString & " " & dtColumnas.Rows(i)("DESCRIPCION").ToString) = totalFila
        Next
        '
        totalFila = 0
        For Each f As DataRow In dtRegistros.Rows
            If Not f("TOTAL") Is DBNull.Value Then
                totalFila += CDec(f("TOTAL"))
            End If
        Next
        dr("TOTAL") = totalFila
        '
        RegistrosToolStripStatusLabel.Text = (dtRegistros.Rows.Count - 1).ToString
        '
    End Sub


End Class
