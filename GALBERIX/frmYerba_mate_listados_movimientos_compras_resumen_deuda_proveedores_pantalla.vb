' Builds a three-level drill-down of amounts owed, all taken from the ticket query the caller
' supplies. On load, each PROVEEDORES row in the passed dataset is filled with sums from that
' query, and a SALDO total row is appended. Entering a row in dg1 loads per-NUMERO_CUADRILLERO
' sums for that supplier into dg2. Entering a row in dg2 loads that pair's individual tickets into
' dg3. SQL_TIQUES_BASCULA and ds must be set before the form loads, because Load reads both. The
' last row of dg1 and dg2 is a total, and the RowEnter handlers treat it as having no detail.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT

Public Class frmYerba_mate_listados_movimientos_compras_resumen_deuda_proveedores_pantalla

    ''' <summary>
    ''' Wrapped as a subquery in every query on this form, so it must expose NUMERO_PROVEEDOR,
    ''' NUMERO_CUADRILLERO, NOMBRE_CUADRILLERO2, PESO_NETO2, the two IMPORTE columns,
    ''' UNIDAD_MEDIDA_MATERIA_PRIMA, FECHA, NUMERO_BASCULA and NUMERO_TIQUE.
    ''' </summary>
    Public SQL_TIQUES_BASCULA As String
    ''' <summary>
    ''' The caller's dataset is changed in place: its PROVEEDORES rows get their amount columns
    ''' filled, and one SALDO row is added.
    ''' </summary>
    Public ds As DataSetYerba_mate_listados_movimientos_compras_resumen_deuda_cuadrilleros

    Private Sub frmYerba_mate_listados_movimientos_compras_resumen_deuda_cuadrilleros_pantalla_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'AGREGAR SALDO
        Dim wtotal_cuadrillero As Decimal = 0
        Dim wtotal_pagado_cuadrillero As Decimal = 0
        Dim wadelanto_tipo_proveeedor As Decimal = 0
        ' Each supplier costs two database round trips: the advance lookup and the aggregate query
        ' below.
        For Each f As DataSetYerba_mate_listados_movimientos_compras_resumen_deuda_cuadrilleros.PROVEEDORESRow In ds.PROVEEDORES
            Dim wimporte_adelanto_tipo_proveedor As Decimal = Fenix_Datos_GT.oTABLA_PROVEEDORES.SELECT_SALDO_ADELANTO_TIPO_PROVEEDORES(f.NUMERO)
            Dim wtotal_cuadrillero2 As Decimal
            Dim wtotal_pagado_cuadrillero2 As Decimal
            Dim wpeso_neto2 As Decimal
            Dim wunidad_medida As String


            ' Without GROUP BY this aggregate returns exactly one row, even with no matching
            ' tickets, so the single Read below needs no check. In that case the SUMs come back as
            ' NULL.
            Dim sql2 As String = "SELECT MAX(UNIDAD_MEDIDA_MATERIA_PRIMA) AS UNIDAD_MEDIDA, SUM(PESO_NETO2) AS PESO_NETO2, SUM(IMPORTE_TOTAL_CUADRILLERO) AS IMPORTE_TOTAL_CUADRILLERO, SUM(IMPORTE_PAGADO_CUADRILLERO) AS IMPORTE_PAGADO_CUADRILLERO FROM (" & SQL_TIQUES_BASCULA & ") AS TIQUES_BASCULA WHERE TIQUES_BASCULA.NUMERO_PROVEEDOR = @NUMERO_PROVEEDOR"
            Using cn2 As SqlClient.SqlConnection = New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                cn2.Open()
                Using cm2 As SqlClient.SqlCommand = New SqlClient.SqlCommand(sql2, cn2)
                    cm2.Parameters.AddWithValue("@NUMERO_PROVEEDOR", f.NUMERO)
                    Dim dr2 As SqlDataReader = cm2.ExecuteReader
                    dr2.Read()
                    ' Paid is read only when the total is non-null; a supplier with no tickets
                    ' gets 0 for both.
                    If dr2.Item("IMPORTE_TOTAL_CUADRILLERO") IsNot System.DBNull.Value Then wtotal_cuadrillero2 = dr2.Item("IMPORTE_TOTAL_CUADRILLERO") : wtotal_pagado_cuadrillero2 = dr2.Item("IMPORTE_PAGADO_CUADRILLERO") Else wtotal_cuadrillero2 = 0 : wtotal_pagado_cuadrillero2 = 0
                    If dr2.Item("PESO_NETO2") IsNot DBNull.Value Then wpeso_neto2 = dr2.Item("PESO_NETO2") Else wpeso_neto2 = 0
                    wunidad_medida = dr2.Item("UNIDAD_MEDIDA").ToString
                    dr2.Close()
                End Using
            End Using

            f.UNIDAD_MEDIDA = wunidad_medida
            f.PESO_NETO2 = wpeso_neto2
            f.IMPORTE_TOTAL_CUADRILLERO = wtotal_cuadrillero2
            f.IMPORTE_PAGADO_CUADRILLERO = wtotal_pagado_cuadrillero2
            ' For example, a total of 1000 with 600 paid gives a balance of 400. An advance of 150
            ' then makes the final balance 250.
            f.IMPORTE_SALDO_CUADRILLERO = wtotal_cuadrillero2 - wtotal_pagado_cuadrillero2
            f.IMPORTE_ADELANTO_TIPO_PROVEEDOR = wimporte_adelanto_tipo_proveedor
            f.IMPORTE_SALDO_FINAL_CUADRILLERO = wtotal_cuadrillero2 - wtotal_pagado_cuadrillero2 - wimporte_adelanto_tipo_proveedor


            ' Running sums across suppliers, used only by the SALDO row built after the loop.
            wtotal_cuadrillero = wtotal_cuadrillero + wtotal_cuadrillero2
            wtotal_pagado_cuadrillero = wtotal_pagado_cuadrillero + wtotal_pagado_cuadrillero2
            wadelanto_tipo_proveeedor = wadelanto_tipo_proveeedor + wimporte_adelanto_tipo_proveedor

        Next

        ' The total row is added after the loop, so the loop never visits it. It becomes the last
        ' row of the table.
        Dim ROW As DataSetYerba_mate_listados_movimientos_compras_resumen_deuda_cuadrilleros.PROVEEDORESRow = Me.ds.PROVEEDORES.NewPROVEEDORESRow
        ' NUMERO 0 is what dg1_RowEnter would pass as the supplier number. That handler skips the
        ' last row, so this row never reaches a query.
        ROW.NUMERO = 0
        ROW.NOMBRE = "SALDO"
        ROW.IMPORTE_TOTAL_CUADRILLERO = wtotal_cuadrillero
        ROW.IMPORTE_PAGADO_CUADRILLERO = wtotal_pagado_cuadrillero
        ROW.IMPORTE_SALDO_CUADRILLERO = wtotal_cuadrillero - wtotal_pagado_cuadrillero
        ROW.IMPORTE_ADELANTO_TIPO_PROVEEDOR = wadelanto_tipo_proveeedor
        ROW.IMPORTE_SALDO_FINAL_CUADRILLERO = wtotal_cuadrillero - wtotal_pagado_cuadrillero - wadelanto_tipo_proveeedor
        Me.ds.PROVEEDORES.AddPROVEEDORESRow(ROW)


        ' Only the designer-defined columns are shown.
        dg1.AutoGenerateColumns = False
        dg1.DataSource = Me.ds.PROVEEDORES
        ' Sorting is disabled so the SALDO row stays last, which the styling below and both
        ' RowEnter handlers rely on.
        For Each dgc As DataGridViewColumn In dg1.Columns
            dgc.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        ' Colours the last row, which is the total row appended above.
        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.BackColor = mCONSTANTES.CONST_COLOR_BACKCOLOR_TOTAL
        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.ForeColor = mCONSTANTES.CONST_COLOR_FORECOLOR_TOTAL
        ' Moves the cursor to the first row so the detail grids show that supplier's data.
        dg1.CurrentCell = dg1.Rows(0).Cells(0)
    End Sub

    Private Sub frmListados_movimientos_compras_tiques_bascula_proveedores_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Escape closes the form.
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub


    Private Sub dg1_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.RowEnter
        ' A count of one means only the SALDO row exists, so there is no supplier to expand.
        If dg1.Rows.Count > 1 Then
            ' The last row is the SALDO total, so entering it clears dg2 instead of querying.
            If e.RowIndex < (dg1.Rows.Count - 1) Then
                Dim dt2 As New DataTable
                Dim sql As String
                ' Sums one supplier's tickets by NUMERO_CUADRILLERO. The per-group balance is
                ' computed in SQL, so each dg2 row already holds its own
                ' IMPORTE_SALDO_CUADRILLERO.
                sql = "SELECT NUMERO_PROVEEDOR, NUMERO_CUADRILLERO, NOMBRE_CUADRILLERO2, MAX(UNIDAD_MEDIDA_MATERIA_PRIMA) AS UNIDAD_MEDIDA, SUM(PESO_NETO2) AS PESO_NETO2, SUM(IMPORTE_TOTAL_CUADRILLERO) AS IMPORTE_TOTAL_CUADRILLERO, SUM(IMPORTE_PAGADO_CUADRILLERO) AS IMPORTE_PAGADO_CUADRILLERO, SUM(IMPORTE_TOTAL_CUADRILLERO - IMPORTE_PAGADO_CUADRILLERO) AS IMPORTE_SALDO_CUADRILLERO FROM (" & SQL_TIQUES_BASCULA & ") AS TIQUES_BASCULA WHERE TIQUES_BASCULA.NUMERO_PROVEEDOR = @NUMERO_PROVEEDOR GROUP BY NUMERO_PROVEEDOR, NUMERO_CUADRILLERO, NOMBRE_CUADRILLERO2 ORDER BY NOMBRE_CUADRILLERO2"
                Using da As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter(sql, Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    ' The supplier number is read from the entered dg1 row's dgc1Numero_proveedor
                    ' cell.
                    da.SelectCommand.Parameters.AddWithValue("@NUMERO_PROVEEDOR", dg1.Rows(e.RowIndex).Cells("dgc1Numero_proveedor").Value)
                    da.Fill(dt2)
                    Dim bs2 As New BindingSource
                    bs2.DataSource = dt2
                    dg2.AutoGenerateColumns = False
                    dg2.DataSource = bs2

                    Dim wtotal_cuadrillero As Decimal = 0
                    Dim wtotal_pagado_cuadrillero As Decimal = 0
                    ' Totals over the rows just loaded, before the SALDO row is added, so the
                    ' total does not count itself.
                    For Each r As DataRow In dt2.Rows
                        wtotal_cuadrillero = wtotal_cuadrillero + CType(r.Item("IMPORTE_TOTAL_CUADRILLERO"), Decimal)
                        wtotal_pagado_cuadrillero = wtotal_pagado_cuadrillero + CType(r.Item("IMPORTE_PAGADO_CUADRILLERO"), Decimal)
                    Next
                    ' NUMERO_CUADRILLERO stays empty in this row. It is added after binding and
                    ' there is no sort, so it shows last.
                    Dim ROW As DataRow = dt2.NewRow
                    ROW.Item("NOMBRE_CUADRILLERO2") = "SALDO"
                    ROW.Item("IMPORTE_TOTAL_CUADRILLERO") = wtotal_cuadrillero
                    ROW.Item("IMPORTE_PAGADO_CUADRILLERO") = wtotal_pagado_cuadrillero
                    ROW.Item("IMPORTE_SALDO_CUADRILLERO") = wtotal_cuadrillero - wtotal_pagado_cuadrillero
                    dt2.Rows.Add(ROW)


                    ' Unsortable columns keep the SALDO row at the bottom.
                    For Each dgc As DataGridViewColumn In dg2.Columns
                        dgc.SortMode = DataGridViewColumnSortMode.NotSortable
                    Next

                    dg2.Rows(dg2.Rows.Count - 1).DefaultCellStyle.BackColor = mCONSTANTES.CONST_COLOR_BACKCOLOR_TOTAL
                    dg2.Rows(dg2.Rows.Count - 1).DefaultCellStyle.ForeColor = mCONSTANTES.CONST_COLOR_FORECOLOR_TOTAL
                    ' Moving to row 0 lets dg2_RowEnter fill dg3 for the first group.
                    dg2.CurrentCell = dg2.Rows(0).Cells(1)

                End Using
            Else
                dg2.AutoGenerateColumns = False
                ' Clearing dg2 also empties dg3, because its RowEnter no longer has that data to
                ' show.
                dg2.DataSource = Nothing
                Return
            End If
        Else
            dg2.AutoGenerateColumns = False
            dg2.DataSource = Nothing
        End If
    End Sub

    Private Sub dg2_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg2.RowEnter
        ' Same guard as in dg1: one row means only the SALDO total is present.
        If dg2.Rows.Count > 1 Then
            ' Entering the SALDO row clears dg3, because that row has no NUMERO_CUADRILLERO.
            If e.RowIndex < (dg2.Rows.Count - 1) Then
                Dim dt3 As New DataTable
                Dim sql As String
                ' Returns the individual tickets, each with its own balance column computed in
                ' SQL.
                sql = "SELECT *, IMPORTE_TOTAL_CUADRILLERO - IMPORTE_PAGADO_CUADRILLERO AS IMPORTE_SALDO_CUADRILLERO FROM (" & SQL_TIQUES_BASCULA & ") AS TIQUES_BASCULA WHERE TIQUES_BASCULA.NUMERO_CUADRILLERO = @NUMERO_CUADRILLERO AND TIQUES_BASCULA.NUMERO_PROVEEDOR = @NUMERO_PROVEEDOR"
                Using da As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter(sql, Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    ' Both keys filter the query because dg2 groups by supplier and
                    ' NUMERO_CUADRILLERO together. Filtering by NUMERO_CUADRILLERO alone would mix
                    ' in other suppliers' tickets.
                    da.SelectCommand.Parameters.AddWithValue("@NUMERO_CUADRILLERO", dg2.Rows(e.RowIndex).Cells("dgc2Numero_cuadrillero").Value)
                    da.SelectCommand.Parameters.AddWithValue("@NUMERO_PROVEEDOR", dg2.Rows(e.RowIndex).Cells("dgc2Numero_proveedor").Value)
                    da.Fill(dt3)
                    Dim bs3 As New BindingSource
                    bs3.DataSource = dt3
                    ' Orders the rows on the client by date, then NUMERO_BASCULA, then
                    ' NUMERO_TIQUE.
                    bs3.Sort = "FECHA, NUMERO_BASCULA, NUMERO_TIQUE"
                    dg3.AutoGenerateColumns = False
                    dg3.DataSource = bs3
                End Using
            Else
                dg3.AutoGenerateColumns = False
                dg3.DataSource = Nothing
            End If
        Else
            dg3.AutoGenerateColumns = False
            dg3.DataSource = Nothing
        End If
        ' Runs on every path, including when dg3 is cleared, so the status count always matches
        ' the grid.
        Me.TOTALIZA()
    End Sub

    Private Sub TOTALIZA()
        ' dg3 gets no appended total row, unlike dg1 and dg2, so its row count is shown as is.
        RegistrosToolStripStatusLabel.Text = "REGISTROS: " & dg3.Rows.Count
    End Sub


End Class
