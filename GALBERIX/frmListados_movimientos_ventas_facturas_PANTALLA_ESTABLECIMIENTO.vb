' Shows invoice amounts summed per establishment in dg1, with a TOTAL row, and lists the selected
' establishment's records in dg2. On load, each checked item in lv runs a grouped query over the
' caller's subquery, and the result rows are appended to a typed dataset table. Choosing a dg1 row
' reloads dg2 from the same subquery, filtered by that row's number. Callers must set lv and
' PARAMETRO_SQL_SUBCONSULTA before the form loads.
Imports System.Data.sqlclient
Public Class frmListados_movimientos_ventas_facturas_pantalla_establecimiento

    ''' <summary>
    ''' Only its checked items are read; SubItems(1) of each supplies the establishment number used
    ''' as the query filter.
    ''' </summary>
    Public lv As ListView
    ''' <summary>
    ''' Inlined as a derived table in both queries, so it must expose the establishment, ANULADO and
    ''' IMPORTE_ columns, plus FECHA, NUMERO1, TIPO_COMPROBANTE and NUMERO2 for the detail ordering.
    ''' </summary>
    Public PARAMETRO_SQL_SUBCONSULTA As String

    Dim ds As New DataSetListados_movimientos_ventas_facturas_registros_facturas


    Private Sub frmListados_movimientos_ventas_facturas_pantalla_establecimiento_pantalla_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim sSQL As String

        For Each i As ListViewItem In lv.CheckedItems


            ' Voided records (ANULADO not 0) add 0 to every sum; with the WHERE plus GROUP BY, an
            ' establishment without matching records returns no row at all.
            sSQL = "SELECT NUMERO_ESTABLECIMIENTO AS NUMERO, " &
                          "DESCRIPCION_ESTABLECIMIENTO AS DESCRIPCION, " &
                          "ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_GRAVADO ELSE 0 END), 0) AS SUM_GRAVADO, " &
                          "ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_EXENTO ELSE 0 END), 0) AS SUM_EXENTO, " &
                          "ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_IVA ELSE 0 END), 0) AS SUM_IVA, " &
                          "ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_NO_GRAVADO ELSE 0 END), 0) AS SUM_NO_GRAVADO, " &
                          "ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_PERCEPCION_IVA ELSE 0 END), 0) AS SUM_PERCEPCION_IVA, " &
                          "ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_PERCEPCION_IIBB ELSE 0 END), 0) AS SUM_PERCEPCION_IIBB, " &
                          "ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_PERCEPCION_MUNICIPAL ELSE 0 END), 0) AS SUM_PERCEPCION_MUNICIPAL, " &
                          "ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_IMPUESTOS_INTERNOS ELSE 0 END), 0) AS SUM_IMPUESTO_INTERNO, " &
                          "ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_IMPUESTO_ICLYGN ELSE 0 END), 0) AS SUM_IMPUESTO_ICLYGN, " &
                          "ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_IMPUESTO_TH ELSE 0 END), 0) AS SUM_IMPUESTO_TH, " &
                          "ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_PERCEPCION_IVA_NO_CATEGORIZADO ELSE 0 END), 0) AS SUM_PERCEPCION_IVA_NO_CATEGORIZADO, " &
                          "ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_TASA_FORESTAL ELSE 0 END), 0) AS SUM_TASA_FORESTAL, " &
                          "ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_TOTAL ELSE 0 END), 0) AS SUM_TOTAL " &
                  "FROM (" & PARAMETRO_SQL_SUBCONSULTA & ") AS SQL " &
                  "WHERE NUMERO_ESTABLECIMIENTO = @NUMERO_ESTABLECIMIENTO " &
                  "GROUP BY NUMERO_ESTABLECIMIENTO , DESCRIPCION_ESTABLECIMIENTO"

            Using da = New sqlclient.SqlDataAdapter(sSQL, Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                da.SelectCommand.Parameters.AddWithValue("@NUMERO_ESTABLECIMIENTO", i.SubItems(1).Text)
                ' Each pass appends to the same table, giving one row per checked establishment
                ' that has records.
                da.Fill(ds.TABLA_ESTABLECIMIENTOS)
            End Using


        Next


        ' Built detached, so the summing loop below never reads it as one of the table's rows.
        Dim drTotal As DataSetListados_movimientos_ventas_facturas_registros_facturas.TABLA_ESTABLECIMIENTOSRow = ds.TABLA_ESTABLECIMIENTOS.NewTABLA_ESTABLECIMIENTOSRow

        drTotal.DESCRIPCION = "TOTAL"

        'Inicializa totales
        For i As Integer = 2 To ds.TABLA_ESTABLECIMIENTOS.Columns.Count - 1
            ' Sums start at column 2, after number and description; every later column must hold
            ' numbers for the CDec calls below.
            drTotal(i) = 0
        Next

        'Totaliza
        For Each dr As DataSetListados_movimientos_ventas_facturas_registros_facturas.TABLA_ESTABLECIMIENTOSRow In ds.TABLA_ESTABLECIMIENTOS
            For i As Integer = 2 To ds.TABLA_ESTABLECIMIENTOS.Columns.Count - 1
                ' Adds column by column, e.g. SUM_IVA rows of 10.5 and 4.5 give 15 in the TOTAL
                ' row.
                drTotal(i) = CDec(drTotal(i)) + CDec(dr(i))
            Next
        Next


        ' Added after summing so it ends up as the last row, which the coloring and RowEnter
        ' checks depend on.
        ds.TABLA_ESTABLECIMIENTOS.AddTABLA_ESTABLECIMIENTOSRow(drTotal)

        dg1.AutoGenerateColumns = False
        dg1.DataSource = ds.TABLA_ESTABLECIMIENTOS

        For Each x As DataGridViewColumn In dg1.Columns
            x.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        ' Styles the last grid row, expected to be the TOTAL row added above.
        Me.dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.BackColor = Fenix_Datos_GT.mCONSTANTES.CONST_COLOR_BACKCOLOR_TOTAL
        Me.dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.ForeColor = Fenix_Datos_GT.mCONSTANTES.CONST_COLOR_FORECOLOR_TOTAL

        ' The TOTAL row guarantees a row 0 exists; selecting it raises RowEnter, which fills dg2
        ' for the first row.
        dg1.CurrentCell = dg1.Rows(0).Cells(0)


    End Sub


    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click

        Me.Close()

    End Sub

    Private Sub dg1_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dg1.RowEnter

        ' More than one row means at least one establishment besides TOTAL.
        If dg1.Rows.Count > 1 Then

            ' The last row is TOTAL, which has no establishment of its own, so dg2 is cleared
            ' instead.
            If e.RowIndex < dg1.Rows.Count - 1 Then

                Using cn = New SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    cn.Open()

                    Dim sSQL = "SELECT * " &
                               "FROM (" & Me.PARAMETRO_SQL_SUBCONSULTA & ") AS PARAMETRO_SUBCONSULTASQL " &
                               "WHERE NUMERO_ESTABLECIMIENTO = @NUMERO_ESTABLECIMIENTO " &
                               "ORDER BY FECHA, NUMERO1, TIPO_COMPROBANTE, NUMERO2"

                    Using da As New SqlDataAdapter(sSQL, cn)
                        ' Takes the number from the entered dg1 row's dgc1Numero cell to filter
                        ' the detail query.
                        da.SelectCommand.Parameters.AddWithValue("@NUMERO_ESTABLECIMIENTO", dg1.Rows(e.RowIndex).Cells("dgc1Numero").Value.ToString)
                        Dim dt As New DataTable
                        da.Fill(dt)
                        Me.dg2.AutoGenerateColumns = False
                        Me.dg2.DataSource = dt
                        Totaliza()
                    End Using


                End Using
            Else
                dg2.AutoGenerateColumns = False
                dg2.DataSource = Nothing
                Totaliza()
            End If
        Else
            dg2.AutoGenerateColumns = False
            dg2.DataSource = Nothing
            Totaliza()
        End If

    End Sub

    Private Sub Totaliza()

        ' Shows how many rows dg2 holds after each reload or clear.
        Me.RegistrosToolStripStatusLabel2.Text = "REGISTROS: " & dg2.Rows.Count.ToString

    End Sub

End Class
