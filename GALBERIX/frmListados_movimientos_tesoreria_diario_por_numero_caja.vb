' Builds a daily treasury summary with one row per caja and one amount column per account, plus a
' final totals row, and shows the movements of the selected caja below it. On load, the account
' query adds matching columns to both grids. The pivot query is then read and summed per caja into
' dg1. Entering a dg1 row runs the pivot query again, filtered to that caja, and binds the result
' to dg2. The caller must set the three public fields before the form loads.
Imports Fenix_Datos_GT.mDB
Imports System.Data.SqlClient
Imports Fenix_Datos_GT.mCONSTANTES
Imports ZenlaNix.oConfiguracionLocal
Public Class frmListados_movimientos_tesoreria_diario_por_numero_caja

    ''' <summary>
    ''' Load reads the cajas from this dataset and runs both SQL strings, and dg1_RowEnter runs the
    ''' pivot SQL again as a subquery.
    ''' </summary>
    Public PARAMETRO_LISTADOS_MOVIMIENTOS_TESORERIA_DIARIO As DataSetListados_movimientos_tesoreria_diario
    Public PARAMETRO_SQL_CUENTAS As String
    Public PARAMETRO_SQL_PIVOT As String

    ''' <summary>
    ''' Holds one row per account with CODIGO and DESCRIPCION. It is filled once in Load, and its
    ''' row order sets the grid column order and drives every per-account sum.
    ''' </summary>
    Dim dtColumnas As New DataTable

    Private Sub frmListados_movimientos_tesoreria_diario_por_numero_caja_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        'LOS ASIENTOS

        Using dt As New SqlDataAdapter(PARAMETRO_SQL_CUENTAS, Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            dt.SelectCommand.CommandTimeout = COMMAND_TIMEOUT

            dt.Fill(dtColumnas)

            For i As Integer = 0 To dtColumnas.Rows.Count - 1

                ' The "dgc1"/"dgc2" prefix keeps names unique per grid. DataPropertyName must
                ' match the pivot column name exactly, CODIGO and DESCRIPCION joined by one space,
                ' or the column binds to nothing. With a comma group separator, 1234.5 displays as
                ' 1,234.50.
                Dim columnaDataGridViewTextBoxColumn As New DataGridViewColumn(New DataGridViewTextBoxCell)
                columnaDataGridViewTextBoxColumn.Name = "dgc1" & dtColumnas.Rows(i)("CODIGO").ToString
                columnaDataGridViewTextBoxColumn.DataPropertyName = dtColumnas.Rows(i)("CODIGO").ToString & " " & dtColumnas.Rows(i)("DESCRIPCION").ToString
                columnaDataGridViewTextBoxColumn.HeaderText = dtColumnas.Rows(i)("CODIGO").ToString & " - " & dtColumnas.Rows(i)("DESCRIPCION").ToString
                columnaDataGridViewTextBoxColumn.DefaultCellStyle.Format = "#,###,##0.00"
                columnaDataGridViewTextBoxColumn.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                dg1.Columns.Add(columnaDataGridViewTextBoxColumn)

                Dim columnaDataGridViewTextBoxColumn2 As New DataGridViewColumn(New DataGridViewTextBoxCell)
                columnaDataGridViewTextBoxColumn2.Name = "dgc2" & dtColumnas.Rows(i)("CODIGO").ToString
                columnaDataGridViewTextBoxColumn2.DataPropertyName = dtColumnas.Rows(i)("CODIGO").ToString & " " & dtColumnas.Rows(i)("DESCRIPCION").ToString
                columnaDataGridViewTextBoxColumn2.HeaderText = dtColumnas.Rows(i)("CODIGO").ToString & " - " & dtColumnas.Rows(i)("DESCRIPCION").ToString
                columnaDataGridViewTextBoxColumn2.DefaultCellStyle.Format = "#,###,##0.00"
                columnaDataGridViewTextBoxColumn2.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                dg2.Columns.Add(columnaDataGridViewTextBoxColumn2)

            Next

        End Using

        Dim dtPIVOT As New DataTable

        Using DtPIVOT1 As New SqlDataAdapter(PARAMETRO_SQL_PIVOT, Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            DtPIVOT1.Fill(dtPIVOT)
        End Using

        ' Clone copies only the schema, so each summary row has every pivot column, and columns
        ' that are never set, such as FECHA, stay DBNull.
        Dim dtPIVOTFinal As DataTable = dtPIVOT.Clone

        For Each filaCAJAS As DataSetListados_movimientos_tesoreria_diario.TABLA_CAJASRow In Me.PARAMETRO_LISTADOS_MOVIMIENTOS_TESORERIA_DIARIO.TABLA_CAJAS

            Dim filaNUEVA As DataRow = dtPIVOTFinal.NewRow
            filaNUEVA("NUMERO CAJA") = filaCAJAS.NUMERO
            filaNUEVA("DESCRIPCION CAJA") = Fenix_Datos_GT.oTABLA_CAJAS.SELECT_DESCRIPCION(filaCAJAS.NUMERO)
            ' The filter text is built from the caja number. If a caja has no pivot rows, every
            ' sum below stays 0 instead of DBNull.
            Dim filasPIVOT() As DataRow = dtPIVOT.Select("[NUMERO CAJA] = " & filaCAJAS.NUMERO)

            For i As Integer = 0 To dtColumnas.Rows.Count - 1

                ' Null cells are skipped, so two rows holding 100.00 and DBNull in an account
                ' column give 100.00 for that caja.
                Dim columnaSUMA_DEBE As Decimal = 0

                For j As Integer = 0 To filasPIVOT.Count - 1

                    Dim fila As DataRow = filasPIVOT(j)

                    If fila(dtColumnas.Rows(i)("CODIGO").ToString & " " & dtColumnas.Rows(i)("DESCRIPCION").ToString) IsNot DBNull.Value Then

                        columnaSUMA_DEBE += CDec(fila(dtColumnas.Rows(i)("CODIGO").ToString & " " & dtColumnas.Rows(i)("DESCRIPCION").ToString))

                    End If

                Next

                filaNUEVA(dtColumnas.Rows(i)("CODIGO").ToString & " " & dtColumnas.Rows(i)("DESCRIPCION").ToString) = columnaSUMA_DEBE

            Next

            ' TOTAL is summed from the pivot's own TOTAL column, not from the per-account sums
            ' just computed.
            Dim columnaSUMA_TOTAL As Decimal = 0

            For j As Integer = 0 To filasPIVOT.Count - 1
                Dim fila As DataRow = filasPIVOT(j)
                If fila("TOTAL") IsNot DBNull.Value Then
                    columnaSUMA_TOTAL += CDec(fila("TOTAL"))
                End If

            Next

            filaNUEVA("TOTAL") = columnaSUMA_TOTAL

            dtPIVOTFinal.Rows.Add(filaNUEVA)

        Next

        'TOTAL

        Dim filaTOTALES As DataRow = dtPIVOTFinal.NewRow
        ' This row is added only after both loops below, so they sum the caja rows without
        ' counting the totals row itself.
        filaTOTALES("TIPO COMPROBANTE") = "TOTAL"

        ' With two cajas holding 100 and 50 in an account, the totals row gets 150.
        For i As Integer = 0 To dtColumnas.Rows.Count - 1

            Dim columnaSUMA_DEBE As Decimal = 0

            For Each filaFINAL As DataRow In dtPIVOTFinal.Rows

                If filaFINAL(dtColumnas.Rows(i)("CODIGO").ToString & " " & dtColumnas.Rows(i)("DESCRIPCION").ToString) IsNot DBNull.Value Then
                    columnaSUMA_DEBE += CDec(filaFINAL(dtColumnas.Rows(i)("CODIGO").ToString & " " & dtColumnas.Rows(i)("DESCRIPCION").ToString))
                End If

            Next

            filaTOTALES(dtColumnas.Rows(i)("CODIGO").ToString & " " & dtColumnas.Rows(i)("DESCRIPCION").ToString) = columnaSUMA_DEBE

        Next

        Dim columnaSUMA_TOTALES As Decimal = 0

        For i As Integer = 0 To dtPIVOTFinal.Rows.Count - 1
            Dim fila As DataRow = dtPIVOTFinal.Rows(i)
            If fila("TOTAL") IsNot DBNull.Value Then
                columnaSUMA_TOTALES += CDec(fila("TOTAL"))
            End If

        Next

        filaTOTALES("TIPO COMPROBANTE") = "TOTAL"
        filaTOTALES("TOTAL") = columnaSUMA_TOTALES

        dtPIVOTFinal.Rows.Add(filaTOTALES)

        Dim bsPIVOTFinal As New BindingSource
        bsPIVOTFinal.DataSource = dtPIVOTFinal

        dg1.AutoGenerateColumns = False
        dg1.DataSource = bsPIVOTFinal

        ' The totals row must stay last, because the colouring below and dg1_RowEnter both locate
        ' it by index. Sorting would move it.
        For Each col As DataGridViewColumn In dg1.Columns
            col.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        ' This indexes the last grid row, so it assumes dg1 adds no blank new row after the data.
        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.BackColor = CONST_COLOR_BACKCOLOR_TOTAL
        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.ForeColor = CONST_COLOR_FORECOLOR_TOTAL

    End Sub

    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click

        Me.Close()

    End Sub

    Private Sub dg1_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dg1.RowEnter

        ' This table stays empty on the clearing branches, so the status label then shows 0.
        Dim dtPIVOTFINAL As New DataTable

        ' If dg1 has only the totals row, there is no caja to show.
        If dg1.Rows.Count > 1 Then

            ' The last row is the totals row and has no caja number, so entering it clears dg2.
            If e.RowIndex < dg1.Rows.Count - 1 Then

                ' Wrapping the pivot query as a derived table lets the caja filter apply to
                ' whatever columns it returns. The caja number from the entered row is passed as a
                ' parameter.
                Dim SQL As String = "SELECT * FROM (" & Me.PARAMETRO_SQL_PIVOT & ") AS PARAMETRO_SQL_PIVOT WHERE [NUMERO CAJA] = @NUMERO_CAJA"

                Using dtPIVOT2 As New SqlDataAdapter(SQL, Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    dtPIVOT2.SelectCommand.CommandTimeout = COMMAND_TIMEOUT
                    dtPIVOT2.SelectCommand.Parameters.AddWithValue("@NUMERO_CAJA", dg1.Rows(e.RowIndex).Cells("dgc1Numero").Value)
                    dtPIVOT2.Fill(dtPIVOTFINAL)

                    Dim bsPIVOTFINAL As New BindingSource
                    bsPIVOTFINAL.DataSource = dtPIVOTFINAL
                    ' Each sort field must be a column returned by the pivot query, or setting
                    ' Sort throws.
                    bsPIVOTFINAL.Sort = "FECHA, [TIPO MOVIMIENTO], [PUNTO VENTA], [TIPO COMPROBANTE], NUMERO"

                    dg2.AutoGenerateColumns = False
                    dg2.DataSource = bsPIVOTFINAL

                End Using

            Else

                dg2.DataSource = Nothing

            End If
        Else

            dg2.AutoGenerateColumns = False
            dg2.DataSource = Nothing

        End If

        Me.RegistrosToolStripStatusLabel.Text = dtPIVOTFINAL.Rows.Count.ToString

    End Sub

End Class
