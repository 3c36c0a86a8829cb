' Shows treasury movements summed per point of sale in an upper grid, closed by a TOTAL row, and
' the detail rows of the selected point of sale in a lower grid. On load, the caller's account
' query defines one numeric column per account in both grids, bound by the name "CODE
' DESCRIPTION". The caller's pivot query is then run once, and its rows are summed for each point
' of sale listed in the caller's dataset. Entering an upper row runs the pivot query again,
' filtered to that point of sale, to fill the lower grid. The three public parameters must be set
' before the form loads.
Imports Fenix_Datos_GT
Imports ZenlaNix

Public Class frmListados_movimientos_tesoreria_diario_por_punto_venta_pantalla
    ''' <summary>
    ''' Each point of sale in TABLA_PUNTOS_VENTA gets one summary row, even when the pivot query
    ''' returns no movements for it.
    ''' </summary>
    Public PARAMETRO_DS_PUNTOS_VENTA As DataSetListados_movimientos_tesoreria_diario
    Public PARAMETRO_SQL_CUENTAS As String
    ''' <summary>
    ''' Its result must have "PUNTO VENTA", "TIPO COMPROBANTE", "TOTAL", FECHA, F_ALTA and one "CODE
    ''' DESCRIPTION" column per account. dg1_RowEnter wraps it as a subquery, so it must also be
    ''' valid inside SELECT * FROM (...).
    ''' </summary>
    Public PARAMETRO_SQL_PIVOT As String
    ''' <summary>
    ''' Filled once in Load. Each row's CODIGO and DESCRIPCION name a grid column and a per-account
    ''' sum.
    ''' </summary>
    Dim dtColumnas As New DataTable
    Private Sub frmListadosMovimientosMovimientoValores_pantalla_pantalla_Load(sender As Object, e As EventArgs) Handles Me.Load

        'carga cuentas
        Using da As New SqlClient.SqlDataAdapter(PARAMETRO_SQL_CUENTAS, Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            da.SelectCommand.CommandTimeout = oConfiguracionLocal.COMMAND_TIMEOUT
            da.Fill(dtColumnas)
            For i As Integer = 0 To dtColumnas.Rows.Count - 1
                ' A DataGridViewColumn can belong to only one grid, so each grid gets its own
                ' column object. For example, code 10 with description CAJA binds to "10 CAJA" and
                ' shows the header "10 - CAJA".
                Dim dgcColumRbro1 As New DataGridViewColumn(New DataGridViewTextBoxCell)
                dgcColumRbro1.Name = "dgc1" + dtColumnas.Rows(i)("CODIGO").ToString()
                dgcColumRbro1.DataPropertyName = dtColumnas.Rows(i)("CODIGO").ToString() + " " + dtColumnas.Rows(i)("DESCRIPCION").ToString()
                dgcColumRbro1.HeaderText = dtColumnas.Rows(i)("CODIGO").ToString() + " - " + dtColumnas.Rows(i)("DESCRIPCION").ToString()
                dgcColumRbro1.DefaultCellStyle.Format = "#,###,##0.00"
                dgcColumRbro1.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                dg1.Columns.Add(dgcColumRbro1)
                Dim dgcColumRbro2 As New DataGridViewColumn(New DataGridViewTextBoxCell)
                dgcColumRbro2.Name = "dgc2" + dtColumnas.Rows(i)("CODIGO").ToString()
                dgcColumRbro2.DataPropertyName = dtColumnas.Rows(i)("CODIGO").ToString() + " " + dtColumnas.Rows(i)("DESCRIPCION").ToString()
                dgcColumRbro2.HeaderText = dtColumnas.Rows(i)("CODIGO").ToString() + " - " + dtColumnas.Rows(i)("DESCRIPCION").ToString()
                dgcColumRbro2.DefaultCellStyle.Format = "#,###,##0.00"
                dgcColumRbro2.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                dg2.Columns.Add(dgcColumRbro2)
            Next
        End Using


        Dim dt As New DataTable
        Using da As New SqlClient.SqlDataAdapter(PARAMETRO_SQL_PIVOT, Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            da.SelectCommand.CommandTimeout = oConfiguracionLocal.COMMAND_TIMEOUT
            da.Fill(dt)
        End Using


        ' Clone copies only the schema, so the pivot table starts empty but keeps every column the
        ' query returns.
        Dim dtPivot As DataTable = dt.Clone
        dtPivot.Columns.Add("DESCRIPCION_PUNTO_VENTA", GetType(String))
        For Each drPuntoVenta As DataSetListados_movimientos_tesoreria_diario.TABLA_PUNTOS_VENTARow In PARAMETRO_DS_PUNTOS_VENTA.TABLA_PUNTOS_VENTA
            Dim drPivot As DataRow = dtPivot.NewRow
            drPivot("PUNTO VENTA") = drPuntoVenta.NUMERO1
            drPivot("DESCRIPCION_PUNTO_VENTA") = oTABLA_PUNTOS_VENTA.SELECT_OBSERVACIONES(drPuntoVenta.NUMERO1)
            ' A point of sale with no matching rows gets an empty array here, so all its sums stay
            ' 0.
            Dim select_dr() As DataRow = dt.Select("[PUNTO VENTA] = " & drPuntoVenta.NUMERO1)
            For i As Integer = 0 To dtColumnas.Rows.Count - 1
                Dim PARAMETRO_SQL_PIVOT_COLUMNA As Decimal = 0
                For j As Integer = 0 To select_dr.Count - 1
                    Dim dr As DataRow = select_dr(j)
                    ' Null cells are skipped rather than counted as zero. For example, values 100,
                    ' null and 25 sum to 125.
                    If dr(dtColumnas.Rows(i)("CODIGO").ToString() + " " + dtColumnas.Rows(i)("DESCRIPCION").ToString()) IsNot DBNull.Value Then
                        PARAMETRO_SQL_PIVOT_COLUMNA = PARAMETRO_SQL_PIVOT_COLUMNA + CDec(dr(dtColumnas.Rows(i)("CODIGO").ToString() + " " + dtColumnas.Rows(i)("DESCRIPCION").ToString()))
                    End If
                Next
                drPivot(dtColumnas.Rows(i)("CODIGO").ToString() + " " + dtColumnas.Rows(i)("DESCRIPCION").ToString()) = PARAMETRO_SQL_PIVOT_COLUMNA
            Next

            Dim total As Decimal = 0
            For i As Integer = 0 To select_dr.Count - 1
                Dim dr As DataRow = select_dr(i)
                If dr("TOTAL") IsNot DBNull.Value Then
                    total = total + CDec(dr("TOTAL"))
                End If
            Next
            drPivot("TOTAL") = total


            dtPivot.Rows.Add(drPivot)
        Next

        ' The total row is only added after the loops below, so its sums cover just the
        ' point-of-sale rows and never count itself.
        Dim drTotal As DataRow = dtPivot.NewRow
        drTotal("TIPO COMPROBANTE") = "TOTAL"
        For i As Integer = 0 To dtColumnas.Rows.Count - 1
            Dim total As Decimal = 0
            For Each dr As DataRow In dtPivot.Rows
                If dr(dtColumnas.Rows(i)("CODIGO").ToString() + " " + dtColumnas.Rows(i)("DESCRIPCION").ToString()) IsNot DBNull.Value Then
                    total = total + CDec(dr(dtColumnas.Rows(i)("CODIGO").ToString() + " " + dtColumnas.Rows(i)("DESCRIPCION").ToString()))
                End If
            Next
            drTotal(dtColumnas.Rows(i)("CODIGO").ToString() + " " + dtColumnas.Rows(i)("DESCRIPCION").ToString()) = total
        Next


        Dim subTotalTotal As Decimal = 0
        For j As Integer = 0 To dtPivot.Rows.Count - 1
            Dim dr As DataRow = dtPivot.Rows(j)
            If dr("TOTAL") IsNot DBNull.Value Then
                subTotalTotal = subTotalTotal + CDec(dr("TOTAL"))
            End If
        Next
        drTotal("TIPO COMPROBANTE") = "TOTAL"
        drTotal("TOTAL") = subTotalTotal
        dtPivot.Rows.Add(drTotal)

        Dim bsPivot As New BindingSource
        bsPivot.DataSource = dtPivot
        ' With AutoGenerateColumns off, only columns already defined on the grid and the account
        ' columns added in Load are shown.
        Me.dg1.AutoGenerateColumns = False
        Me.dg1.DataSource = bsPivot

        ' Sorting is disabled so the TOTAL row, added last, stays at the bottom. The colouring
        ' below and the index check in dg1_RowEnter depend on this.
        For Each dgcRow As DataGridViewColumn In dg1.Columns
            dgcRow.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        Me.dg1.Rows(Me.dg1.Rows.Count - 1).DefaultCellStyle.BackColor = mCONSTANTES.CONST_COLOR_BACKCOLOR_TOTAL
        Me.dg1.Rows(Me.dg1.Rows.Count - 1).DefaultCellStyle.ForeColor = mCONSTANTES.CONST_COLOR_FORECOLOR_TOTAL

    End Sub

    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    Private Sub dg1_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dg1.RowEnter
        Dim dt As New DataTable
        ' The last row is the TOTAL row, which has no point of sale, so it clears the detail grid
        ' instead of querying.
        If dg1.Rows.Count > 1 Then
            If e.RowIndex < dg1.Rows.Count - 1 Then
                Dim sql As String = "SELECT * FROM (" + PARAMETRO_SQL_PIVOT + ") AS PARAMETRO_SQL_PIVOT WHERE [PUNTO VENTA] = @PUNTO_VENTA"
                Using da As New SqlClient.SqlDataAdapter(sql, Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    da.SelectCommand.CommandTimeout = oConfiguracionLocal.COMMAND_TIMEOUT
                    ' The point of sale is passed as a parameter rather than concatenated, and its
                    ' value is read from the dgc1Numero1 cell of the entered row.
                    da.SelectCommand.Parameters.AddWithValue("@PUNTO_VENTA", dg1.Rows(e.RowIndex).Cells("dgc1Numero1").Value)
                    da.Fill(dt)
                    Dim bs1 As New BindingSource
                    bs1.DataSource = dt
                    ' The sort needs FECHA and F_ALTA in the query result, or setting it fails.
                    bs1.Sort = "FECHA, F_ALTA"
                    Me.dg2.AutoGenerateColumns = False
                    Me.dg2.DataSource = bs1
                End Using
            Else
                Me.dg2.AutoGenerateColumns = False
                Me.dg2.DataSource = Nothing
            End If
        Else    'limpia el DataGrid
            Me.dg2.AutoGenerateColumns = False
            Me.dg2.DataSource = Nothing
        End If
        ' dt stays empty whenever the detail grid is cleared, so the label then shows 0.
        Me.RegistrosToolStripStatusLabel.Text = dt.Rows.Count.ToString
    End Sub

End Class
