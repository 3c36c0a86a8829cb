' Loads invoice line items, joined with their invoice header and lookup tables, into one DataTable
' and shows them in a grid for price auditing, including list-price and purchase-price differences
' computed in the query. Every loader builds its SQL by appending a WHERE clause (and sometimes a
' join or ORDER BY) to the text from SQL_VIEW, fills the shared dtRegistros, then calls Totaliza
' to refresh the row count. Each menu handler first runs txtTopToolStripTextBox1_LostFocus so that
' nTop, which sets the TOP limit inside SQL_VIEW, matches the box before the query text is built.
' The constructor loads today's rows and formats the grid columns once; later loads refill the
' same table, so the grid keeps its bound columns.
Imports Fenix_Datos_GT
Imports ZenlaNix

Public Class frmHerramientas_auditoria_ventas_facturas

    ''' <summary>
    ''' Single table that every query refills; the grid is bound to it through bs, so replacing its
    ''' rows updates the grid without rebinding.
    ''' </summary>
    Dim dtRegistros As New DataTable
    Dim bs As New BindingSource

    ''' <summary>
    ''' Row cap inserted as TOP n by SQL_VIEW; it starts at 10000, the same value the top box is
    ''' reset to when its text is not a positive integer.
    ''' </summary>
    Dim nTop As Integer = 10000

    Public Sub New()

        InitializeComponent()

        ' Today's rows for the current REGISTRO_CUIT on HOJA 1. When PUBLIC_FLAG_COMPROBANTES_1001
        ' is True the OR clause renders as "OR 1 = 1)", so type 1001 rows are kept. When it is
        ' False it renders as "OR 0 = 1)", leaving only TIPO_COMPROBANTE <> 1001. The date is sent
        ' as a yyyyMMdd literal.
        Dim sSQL As String = SQL_VIEW() +
                             " WHERE VENTAS_FACTURAS.REGISTRO_CUIT = " & REGISTRO_CUIT &
                             " AND (VENTAS_FACTURAS.TIPO_COMPROBANTE <> " & 1001 &
                             " OR " & IIf(PUBLIC_FLAG_COMPROBANTES_1001, 1, 0).ToString & " = 1)" +
                             " AND VENTAS_FACTURAS.FECHA = '" & Format(Date.Today, "yyyyMMdd") & "'" +
                             " AND VENTAS_FACTURAS.HOJA = 1" +
                             " ORDER BY VENTAS_FACTURAS.FECHA, " +
                                       "VENTAS_FACTURAS.NUMERO1, " +
                                       "VENTAS_FACTURAS.TIPO_COMPROBANTE, " +
                                       "VENTAS_FACTURAS.NUMERO2"
        Using da As New SqlClient.SqlDataAdapter(sSQL, CADENA_CONEXION_SQLSERVER)
            ' Fill adds rows to whatever the table already holds, so clearing first makes the grid
            ' show only this result.
            dtRegistros.Rows.Clear()
            da.Fill(dtRegistros)
        End Using

        bs.DataSource = dtRegistros

        ' Binding happens after the fill, so the grid generates its columns from the table's
        ' schema before the loop below formats them.
        dg.DataSource = bs

        For Each c As DataGridViewColumn In dg.Columns
            c.AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            ' Only Decimal, Double and Single columns are right-aligned and given at least two and
            ' at most four decimals. For example, 1234.5 shows as 1,234.50 and 3.14159 as 3.1416.
            If c.ValueType Is GetType(Decimal) Or
               c.ValueType Is GetType(Double) Or
               c.ValueType Is GetType(Single) Then
                c.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                c.DefaultCellStyle.Format = "#,###,###,##0.00##"
            End If
        Next

        Totaliza()

    End Sub

    Private Sub frmHerramientas_auditoria_ventas_facturas_Load(sender As Object, e As EventArgs) Handles Me.Load


        ' In an MDI shell the window sits at the parent's top-left corner and is maximized only
        ' when FORMS_MAXIMIZED is set. Otherwise it takes the configured window size and opens 110
        ' pixels below the menu form's top edge, aligned to its left edge.
        If oConfiguracionLocal.INTERFAZ_MDI Then
            Me.Top = 0
            Me.Left = 0
            If oConfiguracionLocal.FORMS_MAXIMIZED Then
                Me.WindowState = FormWindowState.Maximized
            End If
        Else
            Me.Height = _HEIGHT_VENTANA
            Me.Width = _WIDTH_VENTANA
            Me.Top = frmMenu.Top + 110
            Me.Left = frmMenu.Left
        End If

    End Sub

    Private Sub FiltroHoyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FiltroHoyToolStripMenuItem.Click

        txtTopToolStripTextBox1_LostFocus(sender, e)

        ' Same query as the constructor, so this reloads today's rows with the current TOP limit.
        Dim SQL As String = SQL_VIEW() +
                            " WHERE VENTAS_FACTURAS.REGISTRO_CUIT = " & REGISTRO_CUIT &
                            " AND (VENTAS_FACTURAS.TIPO_COMPROBANTE <> " & 1001 &
                            " OR " & IIf(PUBLIC_FLAG_COMPROBANTES_1001, 1, 0).ToString & " = 1)" +
                            " AND VENTAS_FACTURAS.FECHA = '" & Format(Date.Today, "yyyyMMdd") & "'" +
                            " AND VENTAS_FACTURAS.HOJA = 1" +
                             " ORDER BY VENTAS_FACTURAS.FECHA, " +
                            "VENTAS_FACTURAS.NUMERO1, " +
                            "VENTAS_FACTURAS.TIPO_COMPROBANTE, " +
                            "VENTAS_FACTURAS.NUMERO2"

        Using da As New SqlClient.SqlDataAdapter(SQL, CADENA_CONEXION_SQLSERVER)
            dtRegistros.Rows.Clear()
            da.Fill(dtRegistros)
        End Using
        Totaliza()


    End Sub

    Private Sub BuscarFacturasParametrizadoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BuscarFacturasParametrizadoToolStripMenuItem.Click

        txtTopToolStripTextBox1_LostFocus(sender, e)

        With frmBuscar_ventas_factura1

            ' The search form supplies SQL_WHERE, which is appended after " AND " following the
            ' fixed company, type 1001 and HOJA filters, so it has to be a complete condition on
            ' its own. No ORDER BY is added here, so row order is left to the server.
            .ShowDialog()

            If Not .CANCELADO Then
                dtRegistros.Rows.Clear()
                Dim SQL As String = SQL_VIEW() +
                                    " WHERE VENTAS_FACTURAS.REGISTRO_CUIT = " & REGISTRO_CUIT &
                                    " AND (VENTAS_FACTURAS.TIPO_COMPROBANTE <> " & 1001 &
                                    " OR " & IIf(PUBLIC_FLAG_COMPROBANTES_1001, 1, 0).ToString & " = 1)" +
                                    " AND VENTAS_FACTURAS.HOJA = 1" +
                                    " AND " & .SQL_WHERE
                Using da As New SqlClient.SqlDataAdapter(SQL, CADENA_CONEXION_SQLSERVER)
                    dtRegistros.Rows.Clear()
                    da.Fill(dtRegistros)
                End Using
            End If
            ' Disposed whether or not the search was cancelled.
            .Dispose()

        End With

        Totaliza()

    End Sub

    Private Sub ItemsParametrizadoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ItemsParametrizadoToolStripMenuItem.Click

        txtTopToolStripTextBox1_LostFocus(sender, e)

        With frmBuscar_items_venta_sin_precio1

            .PARAMETRO_ITEMS_VENTA = True
            .PARAMETRO_ITEMS_MATERIA_PRIMA = True

            .ShowDialog()

            If Not .CANCELADO Then
                dtRegistros.Clear()
                ' The extra INNER JOIN can follow SQL_VIEW directly because that text ends with
                ' its FROM and join list and has no WHERE. Lines whose CODIGO has no
                ' TABLA_ITEMS_VENTA entry for the same company are dropped. This query filters
                ' only by TABLA_ITEMS_VENTA.REGISTRO_CUIT and the form's SQL_WHERE, with no HOJA,
                ' type 1001 or ORDER BY clause.
                Dim SQL As String = SQL_VIEW() +
                                    " INNER JOIN TABLA_ITEMS_VENTA ON VENTAS_FACTURAS_ITEMS.CODIGO = TABLA_ITEMS_VENTA.CODIGO AND VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT = TABLA_ITEMS_VENTA.REGISTRO_CUIT" +
                                    " WHERE TABLA_ITEMS_VENTA.REGISTRO_CUIT = " & REGISTRO_CUIT &
                                    " AND " & .SQL_WHERE
                Using da As New SqlClient.SqlDataAdapter(SQL, CADENA_CONEXION_SQLSERVER)
                    da.Fill(dtRegistros)
                End Using
                .Dispose()

            End If

        End With

        Totaliza()



    End Sub

    Private Sub FiltroEstaSemanaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FiltroEstaSemanaToolStripMenuItem.Click

        txtTopToolStripTextBox1_LostFocus(sender, e)

        dtRegistros.Rows.Clear()
        ' The week runs Sunday to Saturday. DayOfWeek is 0 for Sunday, so today's day minus it
        ' gives Sunday and adding 6 gives Saturday. DateSerial rolls out-of-range days into
        ' neighbouring months: on a Wednesday that is day 2 of a month, the start day is 2 - 3 =
        ' -1, which becomes the second-to-last day of the previous month. CAST to DATE drops any
        ' time part, so both bounds cover whole days.
        Dim SQL As String = SQL_VIEW() +
                            " WHERE VENTAS_FACTURAS.REGISTRO_CUIT = " & REGISTRO_CUIT &
                            " AND (VENTAS_FACTURAS.TIPO_COMPROBANTE <> " & 1001 &
                            " OR " & IIf(PUBLIC_FLAG_COMPROBANTES_1001, 1, 0).ToString & " = 1)" +
                            " AND CAST(VENTAS_FACTURAS.FECHA AS DATE) >= '" & Format(DateSerial(Date.Today.Year, Date.Today.Month, Date.Today.Day - Date.Today.DayOfWeek), "yyyyMMdd") & "'" +
                            " AND CAST(VENTAS_FACTURAS.FECHA AS DATE) <= '" & Format(DateSerial(Date.Today.Year, Date.Today.Month, Date.Today.Day - Date.Today.DayOfWeek + 6), "yyyyMMdd") & "'" +
                            " AND VENTAS_FACTURAS.HOJA = 1" +
                            " ORDER BY VENTAS_FACTURAS.FECHA, VENTAS_FACTURAS.NUMERO1, VENTAS_FACTURAS.TIPO_COMPROBANTE, VENTAS_FACTURAS.NUMERO2"

        Using da As New SqlClient.SqlDataAdapter(SQL, CADENA_CONEXION_SQLSERVER)
            dtRegistros.Rows.Clear()
            da.Fill(dtRegistros)
        End Using

        Totaliza()

    End Sub

    Private Sub FiltroEsteMesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FiltroEsteMesToolStripMenuItem.Click

        txtTopToolStripTextBox1_LostFocus(sender, e)

        dtRegistros.Rows.Clear()
        ' The range runs from day 1 of this month to day 0 of next month, and DateSerial turns day
        ' 0 into the last day of the month before. The upper bound is therefore this month's last
        ' day, e.g. 29 in a leap-year February. In December, Month + 1 = 13 rolls into January of
        ' the next year, whose day 0 is 31 December.
        Dim SQL As String = SQL_VIEW() +
                            " WHERE VENTAS_FACTURAS.REGISTRO_CUIT = " & REGISTRO_CUIT &
                            " AND (VENTAS_FACTURAS.TIPO_COMPROBANTE <> " & 1001 &
                            " OR " & IIf(PUBLIC_FLAG_COMPROBANTES_1001, 1, 0).ToString & " = 1)" +
                            " AND CAST(VENTAS_FACTURAS.FECHA AS DATE) >= '" & Format(DateSerial(Date.Today.Year, Date.Today.Month, 1), "yyyyMMdd") & "'" +
                            " AND CAST(VENTAS_FACTURAS.FECHA AS DATE) <= '" & Format(DateSerial(Date.Today.Year, Date.Today.Month + 1, 0), "yyyyMMdd") & "'" +
                            " AND VENTAS_FACTURAS.HOJA = 1" +
                            " ORDER BY VENTAS_FACTURAS.FECHA, VENTAS_FACTURAS.NUMERO1, VENTAS_FACTURAS.TIPO_COMPROBANTE, VENTAS_FACTURAS.NUMERO2"

        Using da As New SqlClient.SqlDataAdapter(SQL, CADENA_CONEXION_SQLSERVER)
            dtRegistros.Rows.Clear()
            da.Fill(dtRegistros)
        End Using


        Totaliza()


    End Sub

    Private Sub FiltroEsteAñoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FiltroEsteAñoToolStripMenuItem.Click

        txtTopToolStripTextBox1_LostFocus(sender, e)

        dtRegistros.Rows.Clear()
        ' Covers the whole calendar year of today, from 1 January to 31 December, with both ends
        ' inclusive.
        Dim SQL As String = SQL_VIEW() +
                            " WHERE VENTAS_FACTURAS.REGISTRO_CUIT = " & REGISTRO_CUIT &
                            " AND (VENTAS_FACTURAS.TIPO_COMPROBANTE <> " & 1001 &
                            " OR " & IIf(PUBLIC_FLAG_COMPROBANTES_1001, 1, 0).ToString & " = 1)" +
                            " AND CAST(VENTAS_FACTURAS.FECHA AS DATE) >= '" & Format(DateSerial(Date.Today.Year, 1, 1), "yyyyMMdd") & "'" +
                            " AND CAST(VENTAS_FACTURAS.FECHA AS DATE) <= '" & Format(DateSerial(Date.Today.Year, 12, 31), "yyyyMMdd") & "'" +
                            " AND VENTAS_FACTURAS.HOJA = 1" +
                            " ORDER BY VENTAS_FACTURAS.FECHA, VENTAS_FACTURAS.NUMERO1, VENTAS_FACTURAS.TIPO_COMPROBANTE, VENTAS_FACTURAS.NUMERO2"

        Using da As New SqlClient.SqlDataAdapter(SQL, CADENA_CONEXION_SQLSERVER)
            dtRegistros.Rows.Clear()
            da.Fill(dtRegistros)
        End Using


        Totaliza()


    End Sub

    Private Sub BuscarElMesPasadoToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles BuscarElMesPasadoToolStripMenuItem1.Click

        txtTopToolStripTextBox1_LostFocus(sender, e)

        dtRegistros.Rows.Clear()
        ' For the previous month, Month - 1 with day 1 gives its first day, and day 0 of the
        ' current month gives its last day. In January, Month - 1 is 0, which DateSerial resolves
        ' to December of the previous year.
        Dim SQL As String = SQL_VIEW() +
                            " WHERE VENTAS_FACTURAS.REGISTRO_CUIT = " & REGISTRO_CUIT &
                            " AND (VENTAS_FACTURAS.TIPO_COMPROBANTE <> " & 1001 &
                            " OR " & IIf(PUBLIC_FLAG_COMPROBANTES_1001, 1, 0).ToString & " = 1)" +
                            " AND CAST(VENTAS_FACTURAS.FECHA AS DATE) >= '" & Format(DateSerial(Date.Today.Year, Date.Today.Month - 1, 1), "yyyyMMdd") & "'" +
                            " AND CAST(VENTAS_FACTURAS.FECHA AS DATE) <= '" & Format(DateSerial(Date.Today.Year, Date.Today.Month, 0), "yyyyMMdd") & "'" +
                            " AND VENTAS_FACTURAS.HOJA = 1" +
                            " ORDER BY VENTAS_FACTURAS.FECHA, VENTAS_FACTURAS.NUMERO1, VENTAS_FACTURAS.TIPO_COMPROBANTE, VENTAS_FACTURAS.NUMERO2"

        Using da As New SqlClient.SqlDataAdapter(SQL, CADENA_CONEXION_SQLSERVER)
            dtRegistros.Rows.Clear()
            da.Fill(dtRegistros)
        End Using
        Totaliza()

    End Sub

    Private Sub txtTopToolStripTextBox1_LostFocus(sender As Object, e As EventArgs) Handles txtTopToolStripTextBox1.LostFocus
        Dim n As Integer
        ' Only an integer above zero is copied into nTop. For empty, non-numeric, zero or negative
        ' text, the box is rewritten to 10000.
        If Not Integer.TryParse(Me.txtTopToolStripTextBox1.Text, n) OrElse n <= 0 Then
            Me.txtTopToolStripTextBox1.Text = "10000"
        Else
            nTop = n
        End If

    End Sub


    ''' <summary>
    ''' Returns only the SELECT list and the FROM/join clauses, with no WHERE or ORDER BY, so
    ''' callers append their own conditions; nTop is read on each call. Each row is one
    ''' VENTAS_FACTURAS_ITEMS line inner-joined to its header on REGISTRO_CUIT, NUMERO_LOCAL and
    ''' REGISTRO. The lookup tables use LEFT JOIN, so a missing description leaves a null instead of
    ''' dropping the line.
    ''' </summary>
    Public Function SQL_VIEW() As String

        ' ERROR PRECIO NETO is list price minus net billed price, and ERROR TOTAL NETO multiplies
        ' it by quantity: list 100, net 90 and quantity 3 give 10 and 30. PORCENTAJE UTILIDAD
        ' VENTA is markup over purchase price, e.g. (90 - 60) / 60 * 100 = 50. The CASE returns
        ' NULL when the purchase price is 0, so the division never runs on zero.
        Return "SELECT   TOP " + Me.nTop.ToString + "   
                      VENTAS_FACTURAS.NUMERO_LOCAL, 
                      VENTAS_FACTURAS.REGISTRO, 
                      VENTAS_FACTURAS.FECHA, 
                      VENTAS_FACTURAS.NUMERO1 AS [PUNTO DE VENTA], 
                      TIPOS_COMPROBANTE.DESCRIPCION AS DESCRIPCION_TIPO_COMPROBANTE, 
                      VENTAS_FACTURAS.NUMERO2 AS NUMERO, 
                      VENTAS_FACTURAS.NUMERO2_HASTA AS NUMERO_HASTA, 
                      TIPOS_DOCUMENTO.DESCRIPCION AS [TIPO DOCUMENTO], 
                      VENTAS_FACTURAS.NUMERO_DOCUMENTO AS [NUMERO DOCUMENTO], 
                      TIPOS_CONDICION_IVA_CLIENTES.DESCRIPCION_CORTA AS [CONDICION IVA], 
                      VENTAS_FACTURAS.NUMERO_CLIENTE AS [NUMERO CLIENTE], 
                      VENTAS_FACTURAS.NOMBRE, VENTAS_FACTURAS_ITEMS.CODIGO, 
                      VENTAS_FACTURAS_ITEMS.DESCRIPCION, 
                      VENTAS_FACTURAS_ITEMS.UNIDAD_MEDIDA, 
                      VENTAS_FACTURAS_ITEMS.CANTIDAD, 
                      VENTAS_FACTURAS_ITEMS.PRECIO AS [PRECIO FACTURADO], 
                      VENTAS_FACTURAS_ITEMS.PRECIO_NETO AS [PRECIO FACTURADO NETO], 
                      VENTAS_FACTURAS_ITEMS.PRECIO_TABLA_ITEMS AS [PRECIO DE LISTA NETO], 
                      VENTAS_FACTURAS_ITEMS.PRECIO_TABLA_ITEMS - VENTAS_FACTURAS_ITEMS.PRECIO_NETO AS [ERROR PRECIO NETO], 
                      (VENTAS_FACTURAS_ITEMS.PRECIO_TABLA_ITEMS - VENTAS_FACTURAS_ITEMS.PRECIO_NETO) * VENTAS_FACTURAS_ITEMS.CANTIDAD AS [ERROR TOTAL NETO], 
                      VENTAS_FACTURAS_ITEMS.FECHA_PRECIO_COMPRA AS [FECHA DE PRECIO COMPRA], 
                      VENTAS_FACTURAS_ITEMS.PRECIO_COMPRA AS [PRECIO UNITRIO DE COMPRA], 
                      CASE WHEN VENTAS_FACTURAS_ITEMS.PRECIO_COMPRA <> 0 THEN (VENTAS_FACTURAS_ITEMS.PRECIO_NETO - VENTAS_FACTURAS_ITEMS.PRECIO_COMPRA) / VENTAS_FACTURAS_ITEMS.PRECIO_COMPRA * 100 ELSE NULL END AS [PORCENTAJE UTILIDAD VENTA], 
                      VENTAS_FACTURAS_ITEMS.PORCENTAJE_BONIFICACION, 
                      VENTAS_FACTURAS_ITEMS.PORCENTAJE_IVA, 
                      VENTAS_FACTURAS_ITEMS.PORCENTAJE_IMPUESTO_INTERNO, 
                      VENTAS_FACTURAS_ITEMS.IMPUESTO_INTERNO_FIJO, 
                      VENTAS_FACTURAS_ITEMS.IMPUESTO_ICLYGN, 
                      VENTAS_FACTURAS_ITEMS.IMPUESTO_TH, 
                      VENTAS_FACTURAS_ITEMS.IMPORTE_BONIFICACION, 
                      VENTAS_FACTURAS_ITEMS.IMPORTE_DESCUENTO, 
                      VENTAS_FACTURAS_ITEMS.IMPORTE_GRAVADO, 
                      VENTAS_FACTURAS_ITEMS.IMPORTE_EXENTO, 
                      VENTAS_FACTURAS_ITEMS.IMPORTE_NO_GRAVADO, 
                      VENTAS_FACTURAS_ITEMS.IMPORTE_IVA, 
                      VENTAS_FACTURAS_ITEMS.IMPORTE_IMPUESTOS_INTERNOS, 
                      VENTAS_FACTURAS_ITEMS.IMPORTE_IMPUESTO_ICLYGN, 
                      VENTAS_FACTURAS_ITEMS.IMPORTE_IMPUESTO_TH, 
                      VENTAS_FACTURAS_ITEMS.IMPORTE_TOTAL, 
                      VENTAS_FACTURAS_ITEMS.IMPORTE_PERCEPCION_IVA_NO_CATEGORIZADO, 
                      VENTAS_FACTURAS_ITEMS.CANTIDAD_REMITIDO, 
                      VENTAS_FACTURAS_ITEMS.CANTIDAD_ANULADO, 
                      VENTAS_FACTURAS_ITEMS.CODIGO_ACTIVIDAD AS [CODIGO ACTIVIDAD], 
                      TABLA_ACTIVIDADES.DESCRIPCION AS [DESCRIPCION ACTIVIDAD], 
                      VENTAS_FACTURAS_ITEMS.BULTO, 
                      VENTAS_FACTURAS.NUMERO_VENDEDOR, 
                      TABLA_VENDEDORES.NOMBRE AS [NOMBRE VENDEDOR], 
                      VENTAS_FACTURAS.ANULADO, 
                      VENTAS_FACTURAS.FECHA_ANULADO, 
                      VENTAS_FACTURAS.F_ALTA, 
                      VENTAS_FACTURAS.F_MODI, 
                      VENTAS_FACTURAS.USUARIO
            FROM      VENTAS_FACTURAS_ITEMS 
                      INNER JOIN VENTAS_FACTURAS ON VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT = VENTAS_FACTURAS.REGISTRO_CUIT AND VENTAS_FACTURAS_ITEMS.NUMERO_LOCAL = VENTAS_FACTURAS.NUMERO_LOCAL AND VENTAS_FACTURAS_ITEMS.REGISTRO = VENTAS_FACTURAS.REGISTRO 
                      LEFT JOIN TIPOS_COMPROBANTE ON VENTAS_FACTURAS.TIPO_COMPROBANTE = TIPOS_COMPROBANTE.TIPO 
                      LEFT JOIN TIPOS_CONDICION_IVA_CLIENTES ON VENTAS_FACTURAS.CONDICION_IVA = TIPOS_CONDICION_IVA_CLIENTES.TIPO 
                      LEFT JOIN TIPOS_DOCUMENTO ON VENTAS_FACTURAS.TIPO_DOCUMENTO = TIPOS_DOCUMENTO.TIPO 
                      LEFT JOIN TABLA_ACTIVIDADES ON VENTAS_FACTURAS_ITEMS.CODIGO_ACTIVIDAD = TABLA_ACTIVIDADES.CODIGO AND VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT = TABLA_ACTIVIDADES.REGISTRO_CUIT 
                      LEFT JOIN TABLA_VENDEDORES ON VENTAS_FACTURAS.NUMERO_VENDEDOR = TABLA_VENDEDORES.NUMERO AND VENTAS_FACTURAS.REGISTRO_CUIT = TABLA_VENDEDORES.REGISTRO_CUIT"

    End Function

    Private Sub Totaliza()
        ' Called after every load, so the count box matches the rows the grid shows from the
        ' latest fill.
        txtRegistros.Text = Me.dg.Rows.Count.ToString
    End Sub

    Private Sub SalirToolStripButton_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton.Click
        Me.Close()
    End Sub
End Class
