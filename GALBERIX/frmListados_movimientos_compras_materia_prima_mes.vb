' Builds a month-by-month summary of weighing tickets for one raw material, and shows the tickets
' of the selected month in a second grid. The caller must set SQL_TIQUES_BASCULA,
' PARAMETRO_CODIGO_MATERIA_PRIMA and ds, with MESES rows already holding month keys, before the
' form loads. Load runs one aggregate query per month over SQL_TIQUES_BASCULA used as a derived
' table, then appends a TOTAL row. RowEnter reruns that derived table filtered by the chosen
' month.
Imports Fenix_Datos_GT
Imports System.Data.SqlClient

Public Class frmListados_movimientos_compras_materia_prima_mes

    Public PARAMETRO_CODIGO_MATERIA_PRIMA As String
    ''' <summary>
    ''' Concatenated into the query text as a subquery, so it must be a complete SELECT exposing
    ''' FECHA, PESO_NETO2 and IMPORTE_TOTAL.
    ''' </summary>
    Public SQL_TIQUES_BASCULA As String
    Public ds As DataSetListados_movimientos_compras_tiques_materia_prima

    Private Sub frmListados_movimientos_compras_materia_prima_mes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Importe_total As Decimal = 0
        Dim Peso_neto2 As Decimal = 0

        For Each r As DataSetListados_movimientos_compras_tiques_materia_prima.MESESRow In ds.MESES.Rows
            Dim importe_total2 As Decimal
            Dim peso_neto3 As Decimal

            ' Months are compared as text: month 3 gives RIGHT('00' + '3', 2) = '03', then '/' and
            ' the unpadded year, so MES must use that exact format. ISNULL turns a month with no
            ' tickets into 0, so Read always finds one non-null row.
            Dim SQL As String = "SELECT ISNULL(SUM(PESO_NETO2), 0) AS PESO_NETO2, ISNULL(SUM(IMPORTE_TOTAL), 0) AS IMPORTE_TOTAL " + _
                "FROM (" + SQL_TIQUES_BASCULA + ") AS TIQUES_BASCULA " + _
                "WHERE " & _
                "RIGHT('00' + LTRIM(STR(MONTH(TIQUES_BASCULA.FECHA))), 2) + '/' + LTRIM(STR(YEAR(TIQUES_BASCULA.FECHA))) = @MES"

            ' Opens a new connection for every month row, so the cost is one round trip per month.
            Using cn2 As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                cn2.Open()

                Using cm2 As New SqlClient.SqlCommand(SQL, cn2)
                    cm2.Parameters.AddWithValue("@MES", r.MES)
                    Dim sdr2 As SqlClient.SqlDataReader = cm2.ExecuteReader
                    sdr2.Read()

                    importe_total2 = sdr2.Item("IMPORTE_TOTAL")
                    peso_neto3 = sdr2.Item("PESO_NETO2")

                    sdr2.Close()
                End Using
            End Using

            ' The unit is fetched again on each row with the same arguments.
            r.UNIDAD_MEDIDA = oTABLA_ITEMS_VENTA.SELECT_UNIDAD_MEDIDA(PARAMETRO_CODIGO_MATERIA_PRIMA, Nothing)
            r.PESO_NETO2 = peso_neto3
            r.IMPORTE_TOTAL = importe_total2

            Peso_neto2 += peso_neto3
            Importe_total += importe_total2
        Next

        'TOTALES
        Dim nr As DataSetListados_movimientos_compras_tiques_materia_prima.MESESRow = ds.MESES.NewMESESRow
        nr.MES = "TOTAL"
        nr.PESO_NETO2 = Peso_neto2
        nr.IMPORTE_TOTAL = Importe_total
        ds.MESES.AddMESESRow(nr)

        'GRILLA
        dg1.AutoGenerateColumns = False
        dg1.DataSource = ds.MESES

        ' With sorting disabled, TOTAL stays the last grid row, which the styling below and the
        ' last-row check in RowEnter depend on.
        For Each c As DataGridViewColumn In dg1.Columns
            c.SortMode = DataGridViewColumnSortMode.NotSortable
        Next


        'TOTALES
        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.BackColor = mCONSTANTES.CONST_COLOR_BACKCOLOR_TOTAL
        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.ForeColor = mCONSTANTES.CONST_COLOR_FORECOLOR_TOTAL

        'FOCO PRIMER CELDA
        dg1.CurrentCell = dg1.Rows.Item(0).Cells(0)

    End Sub

    Private Sub frmListados_movimientos_compras_tiques_bascula_mes_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
        End Select
    End Sub

    Private Sub dg1_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.RowEnter
        ' With fewer than two rows, or on the TOTAL row, dg2 is cleared. Any other row loads its
        ' month's tickets using the dgc1Mes cell as @MES.
        If dg1.Rows.Count > 1 Then
            'SI NO ES ULTIMA FILA
            If e.RowIndex < dg1.Rows.Count - 1 Then
                Dim dt As New DataTable
                Dim SQL As String = "SELECT * FROM (" + SQL_TIQUES_BASCULA + ") AS TIQUES_BASCULA " + _
                                    "WHERE RIGHT('00' + LTRIM(STR(MONTH(TIQUES_BASCULA.FECHA))), 2) + '/' + LTRIM(STR(YEAR(TIQUES_BASCULA.FECHA))) = @MES"

                Using da As New SqlDataAdapter(SQL, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    da.SelectCommand.Parameters.AddWithValue("@MES", dg1.Rows(e.RowIndex).Cells("dgc1Mes").Value.ToString)
                    da.Fill(dt)

                    Dim bs As New BindingSource
                    bs.DataSource = dt

                    dg2.AutoGenerateColumns = False
                    dg2.DataSource = bs
                End Using
            'SI ES LA ULTIMA FILA DESCARGO EL DS al dg2
            Else
                dg2.AutoGenerateColumns = False
                dg2.DataSource = Nothing
                Exit Sub
            End If
        Else
            dg2.AutoGenerateColumns = False
            dg2.DataSource = Nothing
            Exit Sub
        End If
    End Sub

End Class
