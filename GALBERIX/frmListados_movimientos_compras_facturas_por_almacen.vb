' Builds a per-warehouse summary of purchase invoices by wrapping the caller's SQL query as a
' derived table, running one aggregate query for each warehouse checked in the caller's ListView,
' and appending a grand-total row. The load handler fills dtALMACENES, binds it to dg1 and colours
' the total row. Entering a warehouse row in dg1 reruns the same wrapped query, unaggregated, to
' list that warehouse's invoices in dg2. The caller must set PARAMETRO_CONSULTA_SQL and lv before
' the form loads, because Load reads both.
Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT.mCONSTANTES
Imports System.Data.SqlClient
Public Class frmListados_movimientos_compras_facturas_por_almacen
#Region "PARAMETROS PUBLICOS "
    ''' <summary>
    ''' The query is embedded as a derived table, so it must expose NUMERO_ALMACEN, the IMPORTE_
    ''' columns and the ordering columns used below.
    ''' </summary>
    Public PARAMETRO_CONSULTA_SQL As String  'Variable que almacena el parámetro con la query hecha desde el form que llamó
    ''' <summary>
    ''' Each checked item must carry the warehouse number in subitem 1 and its description in
    ''' subitem 2.
    ''' </summary>
    Public lv As System.Windows.Forms.ListView

    ''' <summary>
    ''' Columns from index 2 onward are summed as decimals by the total loop, so the first two
    ''' columns must stay NUMERO and DESCRIPCION.
    ''' </summary>
    Dim dtALMACENES As New DataSetListados_movimientos_compras_facturas_por_almacen.ALMACENESDataTable
    Dim dtFacturas As New DataTable
#End Region
#Region "FUNCIONES AL LLAMAR AL FORMULARIO "
    Private Sub frmListadosMovimientosMovimientoValores_pantalla_pantalla_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        dg1.AutoGenerateColumns = False
        dg1.DataSource = dtALMACENES        'Asigno un dataTable VACIADO porque en el carga de la pantalla NO tengo que hacer una consulta 

        For Each item As ListViewItem In lv.CheckedItems 'Controlo si es un elemento CHEKED en, el LISTVIEW de PREGUNTAS 

            Dim dr_totales As DataRow
            Dim dtTotales As New DataTable

            Using Cn As New SqlConnection(CADENA_CONEXION_SQLSERVER)

                ' ISNULL around each SUM makes a warehouse with no matching invoices yield zeros
                ' instead of DBNull, so the CDec calls below do not fail; ISNULL on NUMERO_ALMACEN
                ' lets invoices with no warehouse match number 0.
                Dim sq = "SELECT 
                                 COUNT(*) AS CANTIDAD_REGISTROS,
                                 ISNULL(SUM(IMPORTE_GRAVADO), 0) AS SUM_GRAVADO, 
                                 ISNULL(SUM(IMPORTE_IVA), 0) As SUM_IVA,
                                 ISNULL(SUM(IMPORTE_EXENTO), 0) AS SUM_EXENTO, 
                                 ISNULL(SUM(IMPORTE_NO_GRAVADO), 0) As SUM_NO_GRAVADO,
                                 ISNULL(SUM(IMPORTE_PERCEPCION_IVA), 0) AS SUM_PERCEPCION_IVA, 
                                 ISNULL(SUM(IMPORTE_PERCEPCION_IIBB), 0) As SUM_PERCEPCION_IIBB,
                                 ISNULL(SUM(IMPORTE_PERCEPCION_MUNICIPAL), 0) AS SUM_PERCEPCION_MUNICIPAL, 
                                 ISNULL(SUM(IMPORTE_PERCEPCION_NACIONAL), 0) As SUM_PERCEPCION_NACIONAL,
                                 ISNULL(SUM(IMPORTE_IMPUESTOS_INTERNOS), 0) AS SUM_IMPUESTO_INTERNO, 
                                 ISNULL(SUM(IMPORTE_PAGO_A_CUENTA_IVA), 0) As SUM_PAGO_A_CUENTA_IVA,
                                 ISNULL(SUM(IMPORTE_OTROS_TRIBUTOS), 0) AS SUM_OTROS_TRIBUTOS, 
                                 ISNULL(SUM(IMPORTE_TOTAL), 0) As SUM_TOTAL
                                 FROM (" & PARAMETRO_CONSULTA_SQL & ") AS T  
                                 WHERE 
                                 ISNULL(NUMERO_ALMACEN, 0) = @NUMERO_ALMACEN"
                Using da As New SqlDataAdapter(sq, Cn)
                    da.SelectCommand.Parameters.AddWithValue("@NUMERO_ALMACEN", item.SubItems(1).Text)
                    da.Fill(dtTotales)
                    ' An aggregate without GROUP BY returns exactly one row even when nothing
                    ' matches, so Rows(0) exists.
                    dr_totales = dtTotales.Rows(0)
                End Using
            End Using

            Dim rALMACEN As DataSetListados_movimientos_compras_facturas_por_almacen.ALMACENESRow
            rALMACEN = dtALMACENES.NewALMACENESRow
            ' Short.Parse throws if the subitem text is not a whole number in Short range.
            rALMACEN.NUMERO = Short.Parse(item.SubItems(1).Text)
            rALMACEN.DESCRIPCION = item.SubItems(2).Text
            rALMACEN.SUM_GRAVADO = CDec(dr_totales("SUM_GRAVADO"))
            rALMACEN.SUM_IVA = CDec(dr_totales("SUM_IVA"))
            rALMACEN.SUM_EXENTO = CDec(dr_totales("SUM_EXENTO"))
            rALMACEN.SUM_NO_GRAVADO = CDec(dr_totales("SUM_NO_GRAVADO"))
            rALMACEN.SUM_PERCEPCION_IVA = CDec(dr_totales("SUM_PERCEPCION_IVA"))
            rALMACEN.SUM_PERCEPCION_IIBB = CDec(dr_totales("SUM_PERCEPCION_IIBB"))
            rALMACEN.SUM_PERCEPCION_MUNICIPAL = CDec(dr_totales("SUM_PERCEPCION_MUNICIPAL"))
            rALMACEN.SUM_PERCEPCION_NACIONAL = CDec(dr_totales("SUM_PERCEPCION_NACIONAL"))
            rALMACEN.SUM_IMPUESTO_INTERNO = CDec(dr_totales("SUM_IMPUESTO_INTERNO"))
            rALMACEN.SUM_PAGO_A_CUENTA_IVA = CDec(dr_totales("SUM_PAGO_A_CUENTA_IVA"))
            rALMACEN.SUM_OTROS_TRIBUTOS = CDec(dr_totales("SUM_OTROS_TRIBUTOS"))
            rALMACEN.SUM_TOTAL = CDec(dr_totales("SUM_TOTAL"))
            dtALMACENES.AddALMACENESRow(rALMACEN)
        Next

        ' The total row is built separately and added only after summing, so the loop below never
        ' adds it to itself.
        Dim rALMACEN_VACIO As DataSetListados_movimientos_compras_facturas_por_almacen.ALMACENESRow
        rALMACEN_VACIO = dtALMACENES.NewALMACENESRow
        rALMACEN_VACIO("NUMERO") = DBNull.Value
        rALMACEN_VACIO.DESCRIPCION = "TOTAL"

        ' Zero-initialises every numeric column so the additions start from 0; for example,
        ' warehouses with SUM_TOTAL 100 and 250 give a total of 350.
        For x = 2 To dtALMACENES.Columns.Count - 1
            rALMACEN_VACIO.Item(x) = 0
        Next

        For Each row As DataSetListados_movimientos_compras_facturas_por_almacen.ALMACENESRow In dtALMACENES
            For y = 2 To dtALMACENES.Columns.Count - 1
                rALMACEN_VACIO.Item(y) = CDec(rALMACEN_VACIO.Item(y)) + CDec(row.Item(y))
            Next
        Next

        ' Added last so it sits at the bottom of dg1 and gets the total colours.
        dtALMACENES.AddALMACENESRow(rALMACEN_VACIO)


        dg1.AutoGenerateColumns = False
        dg1.DataSource = dtALMACENES

        For Each dc As DataGridViewColumn In dg1.Columns
            ' Sorting is disabled so the total row cannot move away from the last position.
            dc.SortMode = DataGridViewColumnSortMode.NotSortable
        Next


        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.BackColor = CONST_COLOR_BACKCOLOR_TOTAL
        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.ForeColor = CONST_COLOR_FORECOLOR_TOTAL

        ' Moving the current cell to row 0 raises RowEnter, which loads the first warehouse's
        ' invoices into dg2.
        dg1.CurrentCell = dg1.Rows(0).Cells(0)
    End Sub

#End Region

    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        Close()
    End Sub

    Private Sub dg1_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dg1.RowEnter

        ' With no more than one row there is no warehouse row to show detail for.
        If dg1.Rows.Count <= 1 Then
            dtFacturas.Rows.Clear()
            dg2.AutoGenerateColumns = False
            dg2.DataSource = Nothing
            Exit Sub
        End If

        'Sino controlo que no fue ingresado en la ultima fila del grid (el registro nuevo) y que se produzca al llenar el grilla
        If e.RowIndex >= dg1.Rows.Count - 1 Then
            ' The last row has no single warehouse, so the invoice detail is cleared rather than
            ' queried.
            dtFacturas.Rows.Clear()
            dg2.AutoGenerateColumns = False
            dg2.DataSource = Nothing
            Exit Sub
        End If

        Using Cn As New SqlConnection(CADENA_CONEXION_SQLSERVER)
            Cn.Open()
            ' Same derived table as the totals query, filtered to the selected row's warehouse
            ' number read from dgc1Numero, and ordered by accounting date, name, voucher type and
            ' the two number parts.
            Dim sq = "SELECT * 
                                    FROM (" & PARAMETRO_CONSULTA_SQL & ") AS COMPRAS_FACTURAS 
                                    WHERE ISNULL(NUMERO_ALMACEN, 0) = @NUMERO_ALMACEN 
                                    ORDER BY 
                                    FECHA_CONTABLE, 
                                    NOMBRE, 
                                    TIPO_COMPROBANTE, 
                                    NUMERO1, 
                                    NUMERO2"
            Using da As New SqlDataAdapter(sq, Cn)
                da.SelectCommand.Parameters.AddWithValue("@NUMERO_ALMACEN", dg1.Rows(e.RowIndex).Cells("dgc1Numero").Value.ToString)
                ' Cleared first because Fill adds to rows already in the table, which would mix in
                ' the previous warehouse's invoices.
                dtFacturas.Rows.Clear()
                da.Fill(dtFacturas)
                dg2.AutoGenerateColumns = False
                dg2.DataSource = dtFacturas
            End Using
        End Using
    End Sub
End Class
