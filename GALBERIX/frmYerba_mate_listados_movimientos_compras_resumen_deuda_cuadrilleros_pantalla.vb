' Shows a cuadrillero debt summary as a three-level drill-down, all built on the caller-supplied
' query in SQL_TIQUES_BASCULA, which is wrapped as a derived table in every query. On load, each
' row already in ds.CUADRILLEROS gets its weight and amounts from one aggregate query. A SALDO
' total row is then appended, and the table is bound to dg1. Entering a dg1 row loads that
' cuadrillero's per-supplier totals, plus their own SALDO row, into dg2. Entering a dg2 row loads
' the matching individual tickets into dg3. Both public fields must be set before the form loads,
' and the last row of dg1 and dg2 is always the total row.
Option Strict Off
Imports System.Data.SqlClient
Imports Fenix_Datos_GT

Public Class frmYerba_mate_listados_movimientos_compras_resumen_deuda_cuadrilleros_pantalla
    ''' <summary>
    ''' SQL text concatenated into every query here as a subquery, so it must expose
    ''' NUMERO_CUADRILLERO, NUMERO_PROVEEDOR, NOMBRE_PROVEEDOR, PESO_NETO2,
    ''' UNIDAD_MEDIDA_MATERIA_PRIMA and the two IMPORTE_*_CUADRILLERO columns.
    ''' </summary>
    Public SQL_TIQUES_BASCULA As String

    ''' <summary>
    ''' Its CUADRILLEROS rows come from the caller; Load overwrites their weight and amount columns
    ''' and appends one SALDO row.
    ''' </summary>
    Public ds As DataSetYerba_mate_listados_movimientos_compras_resumen_deuda_cuadrilleros

    Private Sub frmYerba_mate_listados_movimientos_compras_resumen_deuda_cuadrilleros_pantalla_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Running totals across all cuadrilleros, used only for the SALDO row appended after the
        ' loop.
        Dim Importe_total_sumatoria As Decimal = 0
        Dim Importe_pagado_sumatoria As Decimal = 0

        For Each oDataRow_CUADRILLEROS As DataSetYerba_mate_listados_movimientos_compras_resumen_deuda_cuadrilleros.CUADRILLEROSRow In ds.CUADRILLEROS.Rows
            Dim Importe_total As Decimal
            Dim Importe_pagado As Decimal
            ' Without GROUP BY this aggregate returns exactly one row even when no ticket matches,
            ' with the SUMs then NULL. For example, tickets totalling 100 and 50 with 30 and 0
            ' paid give 150 and 30.
            Dim SQL As String = "SELECT MAX(UNIDAD_MEDIDA_MATERIA_PRIMA) AS UNIDAD_MEDIDA, SUM(PESO_NETO2) AS PESO_NETO2, " & _
                                "SUM(IMPORTE_TOTAL_CUADRILLERO) AS IMPORTE_TOTAL_CUADRILLERO, SUM(IMPORTE_PAGADO_CUADRILLERO) AS IMPORTE_PAGADO_CUADRILLERO " & _
                                "FROM (" & SQL_TIQUES_BASCULA & ") AS TIQUES_BASCULA " & _
                                "WHERE TIQUES_BASCULA.NUMERO_CUADRILLERO = @NUMERO_CUADRILLERO"
            Dim PESO_NETO2 As Decimal
            Dim UNIDAD_MEDIDA As String
            Using cnOrg As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                cnOrg.Open()
                Using cmOrg As New SqlCommand(SQL, cnOrg)
                    cmOrg.Parameters.AddWithValue("@NUMERO_CUADRILLERO", oDataRow_CUADRILLEROS.NUMERO)
                    Dim drOrg As SqlDataReader = cmOrg.ExecuteReader()

                    ' The result of Read is not checked; the ungrouped aggregate above always
                    ' yields one row.
                    drOrg.Read()

                    ' Only the total is tested for NULL, which means no matching tickets, so paid
                    ' is zeroed with it. Option Strict Off lets the object values convert to
                    ' Decimal implicitly.
                    If Not drOrg("IMPORTE_TOTAL_CUADRILLERO") Is DBNull.Value Then
                        Importe_total = drOrg("IMPORTE_TOTAL_CUADRILLERO")
                        Importe_pagado = drOrg("IMPORTE_PAGADO_CUADRILLERO")
                    Else
                        Importe_total = 0
                        Importe_pagado = 0
                    End If
                    If Not drOrg("PESO_NETO2") Is DBNull.Value Then
                        PESO_NETO2 = drOrg("PESO_NETO2")
                    Else
                        PESO_NETO2 = 0
                    End If
                    ' With no tickets, MAX is NULL and ToString on DBNull gives an empty string.
                    UNIDAD_MEDIDA = drOrg("UNIDAD_MEDIDA").ToString

                    drOrg.Close()
                End Using
            End Using
            oDataRow_CUADRILLEROS.UNIDAD_MEDIDA = UNIDAD_MEDIDA
            oDataRow_CUADRILLEROS.PESO_NETO2 = PESO_NETO2
            oDataRow_CUADRILLEROS.IMPORTE_TOTAL_CUADRILLERO = Importe_total
            oDataRow_CUADRILLEROS.IMPORTE_PAGADO_CUADRILLERO = Importe_pagado
            ' Saldo is total minus paid, e.g. 150 - 30 = 120.
            oDataRow_CUADRILLEROS.IMPORTE_SALDO_CUADRILLERO = Importe_total - Importe_pagado

            Importe_total_sumatoria = Importe_total_sumatoria + Importe_total
            Importe_pagado_sumatoria = Importe_pagado_sumatoria + Importe_pagado
        Next

        ' Only the name and the three amounts are set on the total row. Because it is added after
        ' the loop, it becomes the last grid row.
        Dim oDataRow_CUADRILLEROS_nvo As DataSetYerba_mate_listados_movimientos_compras_resumen_deuda_cuadrilleros.CUADRILLEROSRow
        oDataRow_CUADRILLEROS_nvo = ds.CUADRILLEROS.NewCUADRILLEROSRow

        oDataRow_CUADRILLEROS_nvo.NOMBRE = "SALDO"
        oDataRow_CUADRILLEROS_nvo.IMPORTE_TOTAL_CUADRILLERO = Importe_total_sumatoria
        oDataRow_CUADRILLEROS_nvo.IMPORTE_PAGADO_CUADRILLERO = Importe_pagado_sumatoria
        oDataRow_CUADRILLEROS_nvo.IMPORTE_SALDO_CUADRILLERO = Importe_total_sumatoria - Importe_pagado_sumatoria

        ds.CUADRILLEROS.AddCUADRILLEROSRow(oDataRow_CUADRILLEROS_nvo)

        ' Only the designer-defined columns are shown.
        Me.dg1.AutoGenerateColumns = False
        Me.dg1.DataSource = ds.CUADRILLEROS

        ' Sorting is disabled so the total row stays last, which the styling below and both
        ' RowEnter handlers rely on.
        For Each oDataGridViewColumn As DataGridViewColumn In Me.dg1.Columns
            oDataGridViewColumn.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        ' The last grid row is the SALDO row appended above, so it gets the total colours.
        Me.dg1.Rows(Me.dg1.Rows.Count - 1).DefaultCellStyle.BackColor = mCONSTANTES.CONST_COLOR_BACKCOLOR_TOTAL
        Me.dg1.Rows(Me.dg1.Rows.Count - 1).DefaultCellStyle.ForeColor = mCONSTANTES.CONST_COLOR_FORECOLOR_TOTAL
        ' Moving to the first row makes it current, so dg1_RowEnter fills dg2 for it.
        Me.dg1.CurrentCell = Me.dg1.Rows.Item(0).Cells(0)
    End Sub
    ''' <summary>
    ''' Escape closes the form.
    ''' </summary>
    Private Sub frmListados_movimientos_compras_tiques_bascula_proveedores_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub dg1_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.RowEnter
        ' More than one row means at least one cuadrillero besides the total row; otherwise dg2 is
        ' emptied.
        If Me.dg1.Rows.Count > 1 Then
            ' The last index is the SALDO row, which has no cuadrillero number, so entering it
            ' clears dg2 instead of querying.
            If e.RowIndex < Me.dg1.Rows.Count - 1 Then

                Dim dt As DataTable = New DataTable
                ' One row per supplier of the selected cuadrillero, sorted by supplier name, with
                ' the per-supplier saldo already computed in SQL.
                Dim SQL As String = "SELECT NUMERO_CUADRILLERO, NUMERO_PROVEEDOR, NOMBRE_PROVEEDOR, NUMERO_DOCUMENTO_TABLA_PROVEEDORES, " & _
                                    "MAX(UNIDAD_MEDIDA_MATERIA_PRIMA) AS UNIDAD_MEDIDA, SUM(PESO_NETO2) AS PESO_NETO2, " & _
                                    "SUM(IMPORTE_TOTAL_CUADRILLERO) AS IMPORTE_TOTAL_CUADRILLERO, SUM(IMPORTE_PAGADO_CUADRILLERO) AS IMPORTE_PAGADO_CUADRILLERO, " & _
                                    "SUM(IMPORTE_TOTAL_CUADRILLERO - IMPORTE_PAGADO_CUADRILLERO) AS IMPORTE_SALDO_CUADRILLERO " & _
                                    "FROM (" & SQL_TIQUES_BASCULA & ") AS TIQUES_BASCULA " & _
                                    "WHERE TIQUES_BASCULA.NUMERO_CUADRILLERO = @NUMERO_CUADRILLERO " & _
                                    "GROUP BY NUMERO_CUADRILLERO, NUMERO_PROVEEDOR, NOMBRE_PROVEEDOR, NUMERO_DOCUMENTO_TABLA_PROVEEDORES " & _
                                    "ORDER BY NOMBRE_PROVEEDOR"
                Using da As SqlDataAdapter = New SqlDataAdapter(SQL, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    ' The key comes from the dgc1Numero_cuadrillero cell of the row being entered.
                    da.SelectCommand.Parameters.AddWithValue("@NUMERO_CUADRILLERO", Me.dg1.Rows(e.RowIndex).Cells("dgc1Numero_cuadrillero").Value)
                    da.Fill(dt)

                    Dim bs As BindingSource = New BindingSource
                    ' The BindingSource wraps dt itself, so the total row added below also appears
                    ' in dg2.
                    bs.DataSource = dt

                    Dim Importe_total_sumatoria As Decimal = 0
                    Dim Importe_pagado_sumatoria As Decimal = 0
                    ' The sums run before the total row is added, so the total does not count
                    ' itself.
                    For Each oDataRow2 As DataRow In dt.Rows
                        Importe_total_sumatoria = Importe_total_sumatoria + CDec(oDataRow2("IMPORTE_TOTAL_CUADRILLERO"))
                        Importe_pagado_sumatoria = Importe_pagado_sumatoria + CDec(oDataRow2("IMPORTE_PAGADO_CUADRILLERO"))
                    Next

                    Dim oDataRow As DataRow
                    oDataRow = dt.NewRow

                    ' NUMERO_PROVEEDOR and NUMERO_CUADRILLERO stay unset here, which is why
                    ' dg2_RowEnter skips the last row.
                    oDataRow("NOMBRE_PROVEEDOR") = "SALDO"
                    oDataRow("IMPORTE_TOTAL_CUADRILLERO") = Importe_total_sumatoria
                    oDataRow("IMPORTE_PAGADO_CUADRILLERO") = Importe_pagado_sumatoria
                    oDataRow("IMPORTE_SALDO_CUADRILLERO") = Importe_total_sumatoria - Importe_pagado_sumatoria

                    dt.Rows.Add(oDataRow)

                    Me.dg2.AutoGenerateColumns = False
                    Me.dg2.DataSource = bs

                    For Each oDataGridViewColumn As DataGridViewColumn In Me.dg2.Columns
                        oDataGridViewColumn.SortMode = DataGridViewColumnSortMode.NotSortable
                    Next
                    Me.dg2.Rows(Me.dg2.Rows.Count - 1).DefaultCellStyle.BackColor = mCONSTANTES.CONST_COLOR_BACKCOLOR_TOTAL
                    Me.dg2.Rows(Me.dg2.Rows.Count - 1).DefaultCellStyle.ForeColor = mCONSTANTES.CONST_COLOR_FORECOLOR_TOTAL
                    ' Selecting the first supplier row raises dg2_RowEnter, which fills dg3.
                    Me.dg2.CurrentCell = Me.dg2.Rows.Item(0).Cells(1)
                End Using
            Else
                Me.dg2.AutoGenerateColumns = False
                Me.dg2.DataSource = Nothing
                Exit Sub
            End If
        Else
            Me.dg2.AutoGenerateColumns = False
            Me.dg2.DataSource = Nothing
        End If
    End Sub
    Private Sub dg2_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg2.RowEnter
        ' Same guard as for dg1: with no supplier rows, or on the SALDO row, dg3 is cleared.
        If Me.dg2.Rows.Count > 1 Then
            If e.RowIndex < Me.dg2.Rows.Count - 1 Then
                Dim dt As DataTable = New DataTable
                ' Returns every ticket column for one cuadrillero and supplier pair, plus a
                ' per-ticket saldo; dg3 gets no total row.
                Dim SQL As String = "SELECT *, IMPORTE_TOTAL_CUADRILLERO - IMPORTE_PAGADO_CUADRILLERO AS IMPORTE_SALDO_CUADRILLERO " & _
                                    "FROM (" & SQL_TIQUES_BASCULA & ") AS TIQUES_BASCULA " & _
                                    "WHERE TIQUES_BASCULA.NUMERO_CUADRILLERO = @NUMERO_CUADRILLERO AND " & _
                                    "TIQUES_BASCULA.NUMERO_PROVEEDOR = @NUMERO_PROVEEDOR"
                Using da As SqlDataAdapter = New SqlDataAdapter(SQL, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    ' Both keys are read from the dg2 row being entered, which must not be the
                    ' SALDO row.
                    da.SelectCommand.Parameters.AddWithValue("@NUMERO_CUADRILLERO", Me.dg2.Rows(e.RowIndex).Cells("dgc2Numero_cuadrillero").Value)
                    da.SelectCommand.Parameters.AddWithValue("@NUMERO_PROVEEDOR", Me.dg2.Rows(e.RowIndex).Cells("dgc2Numero_proveedor").Value)
                    da.Fill(dt)

                    Dim bs As BindingSource = New BindingSource
                    bs.DataSource = dt

                    Me.dg3.AutoGenerateColumns = False
                    Me.dg3.DataSource = bs
                End Using
            Else
                Me.dg3.AutoGenerateColumns = False
                Me.dg3.DataSource = Nothing
                Exit Sub
            End If
        Else
            Me.dg3.AutoGenerateColumns = False
            Me.dg3.DataSource = Nothing
        End If
    End Sub

End Class
