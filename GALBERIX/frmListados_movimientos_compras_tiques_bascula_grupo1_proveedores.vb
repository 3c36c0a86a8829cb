' Shows purchase weighbridge tickets grouped by GRUPO1. For each group row already in the shared
' dataset, it sums IMPORTE_TOTAL from the caller's ticket query, then appends a TOTAL row and
' binds the groups to the upper grid. Entering a group row reruns the same query, filtered by that
' group's name, and shows the matching tickets in the lower grid. The caller must set
' SQL_TIQUES_BASCULA and ds before the form loads, because Load reads both at once.
Imports Fenix_Datos_GT

Public Class frmListados_movimientos_compras_tiques_bascula_grupo1_proveedores

    ''' <summary>
    ''' Caller-supplied SELECT that is wrapped as a derived table. It must return NOMBRE_GRUPO1 and
    ''' IMPORTE_TOTAL, plus the FECHA, NUMERO_BASCULA and NUMERO_TIQUE columns that the detail grid
    ''' sorts on.
    ''' </summary>
    Public SQL_TIQUES_BASCULA As String
    ''' <summary>
    ''' Its GRUPO1 table holds one row per group name. Load fills each row's IMPORTE_TOTAL and adds
    ''' a TOTAL row to it.
    ''' </summary>
    Public ds As DataSetListados_movimientos_compras_tiques_bascula

    Private Sub frmListados_movimientos_compras_tiques_bascula_grupo1_proveedores_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load

        ' Running grand total across all group rows, later stored in the TOTAL row.
        Dim Decimal_suma_importe_GRUPO1 As Decimal
        Decimal_suma_importe_GRUPO1 = 0

        '---------------------------------------------------------------------------------------------------
        'DATOS PARA GRUPO1 - GRUPO1
        '---------------------------------------------------------------------------------------------------

        For Each grup1 As DataSetListados_movimientos_compras_tiques_bascula.GRUPO1Row In ds.GRUPO1

            '---------------------------------------------------------------------------------------------------
            'CARGO EL IMPORTE TOTAL
            '---------------------------------------------------------------------------------------------------
            Dim Decimal_suma_importe_total As Decimal
            ' Only the group name is passed as a parameter; the base query text is concatenated in
            ' as it stands.
            Dim sSQL As String = "SELECT SUM(IMPORTE_TOTAL) FROM (" & SQL_TIQUES_BASCULA & ") AS TIQUES_BASCULA " & _
                                  "WHERE TIQUES_BASCULA.NOMBRE_GRUPO1 = @NOMBRE_GRUPO1"
            ' A separate connection and query run for each group row, so N groups cost N round
            ' trips.
            Using cnn2 As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
                cnn2.Open()
                Using cmd2 As New SqlClient.SqlCommand(sSQL, cnn2)
                    cmd2.Parameters.AddWithValue("@NOMBRE_GRUPO1", grup1.NOMBRE_GRUPO1)
                    Dim rdr2 As SqlClient.SqlDataReader = cmd2.ExecuteReader
                    If rdr2.Read Then
                        ' SUM returns NULL when no ticket matches the group, and that case is
                        ' stored as 0.
                        If rdr2.Item(0) IsNot DBNull.Value Then
                            Decimal_suma_importe_total = CDec(rdr2.Item(0))
                        Else
                            Decimal_suma_importe_total = 0
                        End If
                    Else
                        Decimal_suma_importe_total = 0
                    End If
                    rdr2.Close()
                End Using
            End Using
            ' Writes the sum back into the dataset row being enumerated; only field values change
            ' here, not the row collection.
            grup1.IMPORTE_TOTAL = Decimal_suma_importe_total

            '---------------------------------------------------------------------------------------------------
            'SUMO PARA EL TOTAL
            '---------------------------------------------------------------------------------------------------
            Decimal_suma_importe_GRUPO1 = Decimal_suma_importe_GRUPO1 + Decimal_suma_importe_total

        Next

        '---------------------------------------------------------------------------------------------------
        'PONGO EL TOTAL
        '---------------------------------------------------------------------------------------------------
        Dim grup1_total As DataSetListados_movimientos_compras_tiques_bascula.GRUPO1Row
        ' The TOTAL row is built after the loop so its own amount is never summed. For example,
        ' groups of 120.50 and 79.50 give a TOTAL of 200.00.
        grup1_total = ds.GRUPO1.NewGRUPO1Row
        grup1_total.NOMBRE_GRUPO1 = "TOTAL"
        grup1_total.IMPORTE_TOTAL = Decimal_suma_importe_GRUPO1
        ds.GRUPO1.AddGRUPO1Row(grup1_total)

        '---------------------------------------------------------------------------------------------------
        'ASIGNO
        '---------------------------------------------------------------------------------------------------
        dg1.AutoGenerateColumns = False
        dg1.DataSource = ds.GRUPO1

        '---------------------------------------------------------------------------------------------------
        'NO SE PUEDEN ORDENAR
        '---------------------------------------------------------------------------------------------------
        For Each column As DataGridViewColumn In dg1.Columns
            ' Sorting would move the TOTAL row away from the last position, which both the
            ' colouring below and dg1_RowEnter rely on.
            column.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        '---------------------------------------------------------------------------------------------------
        'PONGO EL COLOR PARA LOS TOTALES
        '---------------------------------------------------------------------------------------------------
        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.BackColor = mCONSTANTES.CONST_COLOR_BACKCOLOR_TOTAL
        ' Together with the line above, this styles the last grid row as the TOTAL row. That row
        ' is last because it was added last and sorting is disabled.
        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.ForeColor = mCONSTANTES.CONST_COLOR_FORECOLOR_TOTAL

        '------------------------------------------------------------------------------------------------------------------------------------
        dg1.CurrentCell = dg1.Rows(0).Cells(0)

        '------------------------------------------------------------------------------------------------------------------------------------
        RegistrosToolStripStatusLabel.Text = "REGISTROS: " & dg2.Rows.Count

    End Sub

    ''' <summary>
    ''' Pressing Escape closes the form.
    ''' </summary>
    Private Sub frmListados_movimientos_compras_tiques_bascula_grupo1_proveedores_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Loads the detail tickets for the group row just entered into dg2, or clears dg2 when the
    ''' TOTAL row is entered. It also refreshes the record count shown in the status bar.
    ''' </summary>
    Private Sub dg1_RowEnter(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dg1.RowEnter

        ' A grid with one row holds only the TOTAL row, so there is no group to show.
        If dg1.Rows.Count > 1 Then

            ' The last index is the TOTAL row. For example, with 3 groups there are 4 rows, and
            ' entering index 3 clears dg2.
            If e.RowIndex < dg1.Rows.Count - 1 Then

                Dim dt As New DataTable

                Dim sSQL As String = "SELECT * FROM (" & SQL_TIQUES_BASCULA & ") AS TIQUES_BASCULA WHERE TIQUES_BASCULA.NOMBRE_GRUPO1 = @NOMBRE_GRUPO1"
                Using da As New SqlClient.SqlDataAdapter(sSQL, mDB.CADENA_CONEXION_SQLSERVER)
                    ' The group name comes from the dgc1Grupo1 cell of the entered row, not from
                    ' the dataset row.
                    da.SelectCommand.Parameters.AddWithValue("@NOMBRE_GRUPO1", dg1.Rows.Item(e.RowIndex).Cells(dgc1Grupo1.Index).Value.ToString)
                    da.Fill(dt)
                    Dim bs As BindingSource = New BindingSource
                    bs.DataSource = dt
                    ' Sorting is done client-side by the BindingSource, so the base query needs no
                    ' ORDER BY.
                    bs.Sort = "FECHA, NUMERO_BASCULA, NUMERO_TIQUE"
                    dg2.AutoGenerateColumns = False
                    dg2.DataSource = bs
                End Using

            Else

                dg2.AutoGenerateColumns = False
                ' Unbinding leaves dg2 empty, so the status count below reads 0.
                dg2.DataSource = Nothing

            End If

        Else

            dg2.AutoGenerateColumns = False
            dg2.DataSource = Nothing

        End If
        RegistrosToolStripStatusLabel.Text = "REGISTROS: " & dg2.Rows.Count

    End Sub

End Class
