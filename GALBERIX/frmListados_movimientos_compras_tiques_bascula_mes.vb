' Lists purchase tique totals per month and shows, for the selected month, the tiques behind that
' total. Before the form loads, the caller must set SQL_TIQUES_BASCULA and ds, with ds.MESES
' already holding the month rows. Load wraps the shared query as a subquery, sums IMPORTE_TOTAL
' for each month, and appends a TOTAL row. RowEnter on dg1 reuses the same subquery to fill dg2
' with the rows for the month that was entered.
Imports System.Data.SqlClient

Public Class frmListados_movimientos_compras_tiques_bascula_mes

    ''' <summary>
    ''' Query text used as a subquery by both methods; its results must include FECHA,
    ''' IMPORTE_TOTAL, NUMERO_BASCULA and NUMERO_TIQUE.
    ''' </summary>
    Public SQL_TIQUES_BASCULA As String
    Public ds As DataSetListados_movimientos_compras_tiques_bascula

    Private Sub frmListados_movimientos_compras_tiques_bascula_mes_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim SQL As String

        Dim TOTAL_GENERAL As Decimal
        TOTAL_GENERAL = DECIMAL_CERO

        Dim IMPORTE As Decimal

        'OBTENER LOS IMPORTES TOTALES
        For Each r As DataSetListados_movimientos_compras_tiques_bascula.MESESRow In ds.MESES.Rows

            ' RIGHT('00' + month, 2) pads month 3 to "03", so @MES must look like "03/" followed
            ' by the year without padding.
            SQL = "SELECT SUM(IMPORTE_TOTAL) " _
                & "FROM (" & SQL_TIQUES_BASCULA & ") AS TIQUES_BASCULA " _
                & "WHERE RIGHT('00' + LTRIM(STR(MONTH(TIQUES_BASCULA.FECHA))), 2) + '/' + LTRIM(STR(YEAR(TIQUES_BASCULA.FECHA))) = @MES"

            Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)

                cn.Open()

                Using cm As New SqlCommand(SQL, cn)

                    cm.Parameters.AddWithValue("@MES", r.MES)

                    Dim dr As SqlDataReader
                    dr = cm.ExecuteReader

                    If dr.Read Then

                        ' SUM over no matching rows gives NULL, so a month with no tiques is shown
                        ' as zero.
                        If Not dr.Item(0) Is DBNull.Value Then
                            IMPORTE = dr.Item(0)
                        Else
                            IMPORTE = DECIMAL_CERO
                        End If

                    Else

                        IMPORTE = DECIMAL_CERO

                    End If

                    dr.Close()

                End Using

            End Using

            r.IMPORTE_TOTAL = IMPORTE

            ' The running sum lets the TOTAL row be filled without a further query.
            TOTAL_GENERAL = TOTAL_GENERAL + IMPORTE

        Next

        'AÑADO LA LINEA DEL TOTAL
        Dim rowTOTAL As DataSetListados_movimientos_compras_tiques_bascula.MESESRow
        ' The TOTAL row is added after the loop, so it is not summed itself and ends up as the
        ' last row.
        rowTOTAL = ds.MESES.NewMESESRow

        rowTOTAL.MES = "TOTAL"
        rowTOTAL.IMPORTE_TOTAL = TOTAL_GENERAL
        ds.MESES.AddMESESRow(rowTOTAL)

        'OTROS
        dg1.AutoGenerateColumns = False
        dg1.DataSource = ds.MESES

        'PARA QUE NO SE PUEDAN ORDENAR LAS COLUMNAS AL HACER CLICK SOBRE LA CABECERA
        For Each column As DataGridViewColumn In dg1.Columns
            column.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        ' Styling the last row relies on TOTAL staying at the bottom, which the disabled column
        ' sorting keeps true.
        dg1.Rows.Item(dg1.Rows.Count - 1).DefaultCellStyle.BackColor = CONST_COLOR_BACKCOLOR_TOTAL
        dg1.Rows.Item(dg1.Rows.Count - 1).DefaultCellStyle.ForeColor = CONST_COLOR_FORECOLOR_TOTAL

        dg1.CurrentCell = dg1.Rows.Item(0).Cells(0)

    End Sub

    Private Sub frmListados_movimientos_compras_tiques_bascula_mes_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown

        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If

    End Sub

    Private Sub dg1_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dg1.RowEnter

        ' When only the TOTAL row exists, or the TOTAL row is entered, dg2 is cleared, since
        ' "TOTAL" matches no month key.
        If dg1.Rows.Count > 1 Then

            If e.RowIndex < dg1.Rows.Count - 1 Then

                Dim dt As New DataTable
                Dim SQL As String

                SQL = "SELECT * FROM (" & SQL_TIQUES_BASCULA & ") AS TIQUES_BASCULA " _
                    & "WHERE RIGHT('00' + LTRIM(STR(MONTH(TIQUES_BASCULA.FECHA))), 2) + '/' + LTRIM(STR(YEAR(TIQUES_BASCULA.FECHA))) = @MES"

                Using da As New SqlDataAdapter(SQL, mDB.CADENA_CONEXION_SQLSERVER)

                    ' The month key is read from the dgc1Mes cell, so that column must show MES.
                    da.SelectCommand.Parameters.AddWithValue("@MES", dg1.Rows(e.RowIndex).Cells("dgc1Mes").Value.ToString)

                    da.Fill(dt)

                    'PARA ORDENAR LAS FILAS POR FECHA, BASCULA Y TIQUE
                    Dim bs As New BindingSource
                    bs.DataSource = dt
                    ' Rows are ordered by date, then scale number, then tique number.
                    bs.Sort = "FECHA, NUMERO_BASCULA, NUMERO_TIQUE"


                    dg2.AutoGenerateColumns = False
                    dg2.DataSource = bs

                End Using

            Else

                dg2.AutoGenerateColumns = False
                dg2.DataSource = Nothing

            End If

        Else

            dg2.AutoGenerateColumns = False
            dg2.DataSource = Nothing

        End If

    End Sub

End Class
