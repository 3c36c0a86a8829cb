''' <summary>
''' Lists purchase invoice item lines for the current REGISTRO_CUIT in a grid and lets the user
''' reload them for today, this week, this month, last month, this year, or criteria picked in a
''' search form. Each menu handler first calls the LostFocus handler of the top box to refresh nTop.
''' It then builds its query from SQL_VIEW plus its own WHERE clause and refills the single shared
''' dtRegistros. The grid is bound to that table through bs, so it follows each refill, and Totaliza
''' then shows the new row count. The constructor runs the same query as the today filter, so the
''' form opens with today's rows already loaded.
''' </summary>
Public Class frmHerramientas_auditoria_compras_facturas
    ''' <summary>
    ''' Single table reused by every query; it is refilled in place, so the grid binding set up in
    ''' the constructor never has to change.
    ''' </summary>
    Dim dtRegistros As New DataTable
    Dim bs As New BindingSource
    ''' <summary>
    ''' Row limit placed in the TOP clause of SQL_VIEW; it is 10000 until the user types another
    ''' positive whole number in the top box.
    ''' </summary>
    Dim nTop As Integer = 10000

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' The IIf turns the global flag into a literal, so the text becomes "0 = 1" or "1 = 1":
        ' rows with TIPO_COMPROBANTE 1001 are kept only when the flag is set. The date goes in as
        ' a quoted yyyyMMdd literal, which SQL Server reads the same under any language setting.
        ' CAST AS DATE drops the time part, so every entry of the day matches.
        Dim cSQL As String = SQL_VIEW() & " WHERE COMPRAS_FACTURAS.REGISTRO_CUIT = " & Fenix_Datos_GT.mDB.REGISTRO_CUIT & " AND (COMPRAS_FACTURAS.TIPO_COMPROBANTE <> " & 1001 & " OR " & IIf(Fenix_Datos_GT.mVariablesGlobales.PUBLIC_FLAG_COMPROBANTES_1001, 1, 0).ToString & " = 1) AND CAST(COMPRAS_FACTURAS.FECHA_CONTABLE AS DATE) = '" & Format(Date.Today, "yyyyMMdd") & "' ORDER BY COMPRAS_FACTURAS.FECHA_CONTABLE, COMPRAS_FACTURAS.NUMERO1, COMPRAS_FACTURAS.TIPO_COMPROBANTE, COMPRAS_FACTURAS.NUMERO2"
        Using da As New SqlClient.SqlDataAdapter(cSQL, Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            dtRegistros.Rows.Clear()
            da.Fill(dtRegistros)
        End Using
        ' Binding happens after the first fill, so the grid builds its columns from the table's
        ' schema, and the formatting loop below needs those columns to exist.
        bs.DataSource = dtRegistros
        dg.DataSource = bs

        For Each ocol As Windows.Forms.DataGridViewColumn In dg.Columns
            ocol.AutoSizeMode = Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
            ' Only floating and decimal columns get right alignment and a two-to-four decimal
            ' number format; integer and text columns keep the defaults.
            If ocol.ValueType Is GetType(Decimal) Or ocol.ValueType Is GetType(Double) Or ocol.ValueType Is GetType(Single) Then
                ocol.DefaultCellStyle.Alignment = Windows.Forms.DataGridViewContentAlignment.MiddleRight
                ocol.DefaultCellStyle.Format = "#,###,###,##0.00##"
            End If
        Next ocol
        Totaliza()

    End Sub

    Private Sub frmHerramientas_auditoria_ventas_facturas_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        If ZenlaNix.oConfiguracionLocal.INTERFAZ_MDI Then
            Me.Top = 0
            Me.Left = 0
            If ZenlaNix.oConfiguracionLocal.FORMS_MAXIMIZED Then
                Me.WindowState = FormWindowState.Maximized
            End If
        Else
            Me.Height = Fenix_Datos_GT.mCONSTANTES._HEIGHT_VENTANA
            Me.Width = Fenix_Datos_GT.mCONSTANTES._WIDTH_VENTANA
            ' Outside MDI mode the window gets the fixed size and sits just below the main menu
            ' form, at the same left edge.
            Me.Top = frmMenu.Top + 110
            Me.Left = frmMenu.Left
        End If

    End Sub

    Private Sub FiltroHoyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FiltroHoyToolStripMenuItem.Click
        ' SQL_VIEW reads nTop, so the box is checked first; a value typed but never left would
        ' otherwise be ignored.
        txtTopToolStripTextBox1_LostFocus(sender, e)

        Dim cSQL As String = SQL_VIEW() & " WHERE COMPRAS_FACTURAS.REGISTRO_CUIT = " & Fenix_Datos_GT.mDB.REGISTRO_CUIT & " AND (COMPRAS_FACTURAS.TIPO_COMPROBANTE <> " & 1001 & " OR " & IIf(Fenix_Datos_GT.mVariablesGlobales.PUBLIC_FLAG_COMPROBANTES_1001, 1, 0).ToString & " = 1) AND CAST(COMPRAS_FACTURAS.FECHA_CONTABLE AS DATE) = '" & Format(Date.Today, "yyyyMMdd") & "' ORDER BY COMPRAS_FACTURAS.FECHA_CONTABLE, COMPRAS_FACTURAS.NUMERO1, COMPRAS_FACTURAS.TIPO_COMPROBANTE, COMPRAS_FACTURAS.NUMERO2"
        Using da As New SqlClient.SqlDataAdapter(cSQL, Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            dtRegistros.Rows.Clear()
            da.Fill(dtRegistros)
        End Using
        Totaliza()

    End Sub

    Private Sub BuscarFacturasParametrizadoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BuscarFacturasParametrizadoToolStripMenuItem.Click
        txtTopToolStripTextBox1_LostFocus(sender, e)

        ' Uses the form's default instance, shows it modally, and reads CANCELADO and SQL_WHERE
        ' from it after it closes.
        Dim oBusqueda As frmBuscar_ventas_factura1 = frmBuscar_ventas_factura1
        oBusqueda.ShowDialog()

        If oBusqueda.CANCELADO = False Then
            dtRegistros.Rows.Clear()
            ' SQL_WHERE is appended directly after the closing parenthesis, so the text it returns
            ' has to carry its own connecting keyword and any ordering; no ORDER BY is added here.
            Dim cSQL As String = SQL_VIEW() & " WHERE COMPRAS_FACTURAS.REGISTRO_CUIT = " & Fenix_Datos_GT.mDB.REGISTRO_CUIT & " AND (COMPRAS_FACTURAS.TIPO_COMPROBANTE <> " & 1001 & " OR " & IIf(Fenix_Datos_GT.mVariablesGlobales.PUBLIC_FLAG_COMPROBANTES_1001, 1, 0).ToString & " = 1) " & oBusqueda.SQL_WHERE
            Using da As New SqlClient.SqlDataAdapter(cSQL, Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                dtRegistros.Rows.Clear()
                da.Fill(dtRegistros)
            End Using
        End If
        oBusqueda.Dispose()
        oBusqueda = Nothing
        Totaliza()

    End Sub

    Private Sub ItemsParametrizadoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ItemsParametrizadoToolStripMenuItem.Click
        txtTopToolStripTextBox1_LostFocus(sender, e)

        ' The search form is told to offer both sale items and raw-material items.
        Dim oBusqueda As frmBuscar_items_venta_sin_precio1 = frmBuscar_items_venta_sin_precio1
        oBusqueda.PARAMETRO_ITEMS_VENTA = True
        oBusqueda.PARAMETRO_ITEMS_MATERIA_PRIMA = True
        oBusqueda.ShowDialog()

        If oBusqueda.CANCELADO = False Then
            dtRegistros.Clear()
            ' The extra INNER JOIN follows the last LEFT JOIN of SQL_VIEW, which keeps only lines
            ' whose code is found in TABLA_ITEMS_VENTA. Unlike the other queries, this one has no
            ' type 1001 condition and no ORDER BY, and " AND " is supplied before the search
            ' form's condition.
            Dim cSQL As String = SQL_VIEW() & " INNER JOIN TABLA_ITEMS_VENTA ON COMPRAS_FACTURAS_ITEMS.CODIGO = TABLA_ITEMS_VENTA.CODIGO AND COMPRAS_FACTURAS_ITEMS.REGISTRO_CUIT = TABLA_ITEMS_VENTA.REGISTRO_CUIT" & " WHERE TABLA_ITEMS_VENTA.REGISTRO_CUIT = " & Fenix_Datos_GT.mDB.REGISTRO_CUIT & " AND " & oBusqueda.SQL_WHERE
            Using da As New SqlClient.SqlDataAdapter(cSQL, Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                da.Fill(dtRegistros)
            End Using
            oBusqueda.Dispose()
        End If
        oBusqueda = Nothing
        Totaliza()

    End Sub

    Private Sub FiltroEstaSemanaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FiltroEstaSemanaToolStripMenuItem.Click
        txtTopToolStripTextBox1_LostFocus(sender, e)

        dtRegistros.Rows.Clear()
        ' The week runs Sunday to Saturday, because DayOfWeek counts Sunday as 0. Example: on a
        ' Wednesday the 3rd, 3 - 3 gives day 0, which DateSerial moves back to the last day of the
        ' previous month, and the end is day 6, the Saturday.
        Dim cSQL As String = SQL_VIEW() & " WHERE COMPRAS_FACTURAS.REGISTRO_CUIT = " & Fenix_Datos_GT.mDB.REGISTRO_CUIT & " AND (COMPRAS_FACTURAS.TIPO_COMPROBANTE <> " & 1001 & " OR " & IIf(Fenix_Datos_GT.mVariablesGlobales.PUBLIC_FLAG_COMPROBANTES_1001, 1, 0).ToString & " = 1) AND CAST(COMPRAS_FACTURAS.FECHA_CONTABLE AS DATE) >= '" & Format(DateSerial(Date.Today.Year, Date.Today.Month, Date.Today.Day - Date.Today.DayOfWeek), "yyyyMMdd") & "' AND CAST(COMPRAS_FACTURAS.FECHA_CONTABLE AS DATE) <= '" & Format(DateSerial(Date.Today.Year, Date.Today.Month, Date.Today.Day - Date.Today.DayOfWeek + 6), "yyyyMMdd") & "' ORDER BY COMPRAS_FACTURAS.FECHA_CONTABLE, COMPRAS_FACTURAS.NUMERO1, COMPRAS_FACTURAS.TIPO_COMPROBANTE, COMPRAS_FACTURAS.NUMERO2"
        Using da As New SqlClient.SqlDataAdapter(cSQL, Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            dtRegistros.Rows.Clear()
            da.Fill(dtRegistros)
        End Using
        Totaliza()

    End Sub

    Private Sub FiltroEsteMesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FiltroEsteMesToolStripMenuItem.Click
        txtTopToolStripTextBox1_LostFocus(sender, e)

        dtRegistros.Rows.Clear()
        ' Day 0 of the next month is the last day of this month. In December, month 13 rolls over
        ' to January of the next year, so day 0 still gives the 31st.
        Dim cSQL As String = SQL_VIEW() & " WHERE COMPRAS_FACTURAS.REGISTRO_CUIT = " & Fenix_Datos_GT.mDB.REGISTRO_CUIT & " AND (COMPRAS_FACTURAS.TIPO_COMPROBANTE <> " & 1001 & " OR " & IIf(Fenix_Datos_GT.mVariablesGlobales.PUBLIC_FLAG_COMPROBANTES_1001, 1, 0).ToString & " = 1) AND CAST(COMPRAS_FACTURAS.FECHA_CONTABLE AS DATE) >= '" & Format(DateSerial(Date.Today.Year, Date.Today.Month, 1), "yyyyMMdd") & "' AND CAST(COMPRAS_FACTURAS.FECHA_CONTABLE AS DATE) <= '" & Format(DateSerial(Date.Today.Year, Date.Today.Month + 1, 0), "yyyyMMdd") & "' ORDER BY COMPRAS_FACTURAS.FECHA_CONTABLE, COMPRAS_FACTURAS.NUMERO1, COMPRAS_FACTURAS.TIPO_COMPROBANTE, COMPRAS_FACTURAS.NUMERO2"
        Using da As New SqlClient.SqlDataAdapter(cSQL, Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            dtRegistros.Rows.Clear()
            da.Fill(dtRegistros)
        End Using
        Totaliza()

    End Sub

    Private Sub FiltroEsteAñoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FiltroEsteAñoToolStripMenuItem.Click
        txtTopToolStripTextBox1_LostFocus(sender, e)

        dtRegistros.Rows.Clear()
        Dim cSQL As String = SQL_VIEW() & " WHERE COMPRAS_FACTURAS.REGISTRO_CUIT = " & Fenix_Datos_GT.mDB.REGISTRO_CUIT & " AND (COMPRAS_FACTURAS.TIPO_COMPROBANTE <> " & 1001 & " OR " & IIf(Fenix_Datos_GT.mVariablesGlobales.PUBLIC_FLAG_COMPROBANTES_1001, 1, 0).ToString & " = 1) AND CAST(COMPRAS_FACTURAS.FECHA_CONTABLE AS DATE) >= '" & Format(DateSerial(Date.Today.Year, 1, 1), "yyyyMMdd") & "' AND CAST(COMPRAS_FACTURAS.FECHA_CONTABLE AS DATE) <= '" & Format(DateSerial(Date.Today.Year, 12, 31), "yyyyMMdd") & "' ORDER BY COMPRAS_FACTURAS.FECHA_CONTABLE, COMPRAS_FACTURAS.NUMERO1, COMPRAS_FACTURAS.TIPO_COMPROBANTE, COMPRAS_FACTURAS.NUMERO2"
        Using da As New SqlClient.SqlDataAdapter(cSQL, Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            dtRegistros.Rows.Clear()
            da.Fill(dtRegistros)
        End Using
        Totaliza()

    End Sub

    Private Sub BuscarElMesPasadoToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles BuscarElMesPasadoToolStripMenuItem1.Click
        txtTopToolStripTextBox1_LostFocus(sender, e)

        dtRegistros.Rows.Clear()
        ' In January, month 0 rolls back to December of the previous year. DateSerial(year, this
        ' month, 0) gives the last day of the previous month, so the range covers that whole
        ' month.
        Dim cSQL As String = SQL_VIEW() & " WHERE COMPRAS_FACTURAS.REGISTRO_CUIT = " & Fenix_Datos_GT.mDB.REGISTRO_CUIT & " AND (COMPRAS_FACTURAS.TIPO_COMPROBANTE <> " & 1001 & " OR " & IIf(Fenix_Datos_GT.mVariablesGlobales.PUBLIC_FLAG_COMPROBANTES_1001, 1, 0).ToString & " = 1) AND CAST(COMPRAS_FACTURAS.FECHA_CONTABLE AS DATE) >= '" & Format(DateSerial(Date.Today.Year, Date.Today.Month - 1, 1), "yyyyMMdd") & "' AND CAST(COMPRAS_FACTURAS.FECHA_CONTABLE AS DATE) <= '" & Format(DateSerial(Date.Today.Year, Date.Today.Month, 0), "yyyyMMdd") & "' ORDER BY COMPRAS_FACTURAS.FECHA_CONTABLE, COMPRAS_FACTURAS.NUMERO1, COMPRAS_FACTURAS.TIPO_COMPROBANTE, COMPRAS_FACTURAS.NUMERO2"
        Using da As New SqlClient.SqlDataAdapter(cSQL, Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            dtRegistros.Rows.Clear()
            da.Fill(dtRegistros)
        End Using
        Totaliza()

    End Sub

    ''' <summary>
    ''' A blank, non-numeric, zero or negative entry only resets the text to 10000, and nTop keeps
    ''' its last accepted value. A valid number becomes the new limit.
    ''' </summary>
    Private Sub txtTopToolStripTextBox1_LostFocus(sender As Object, e As EventArgs) Handles txtTopToolStripTextBox1.LostFocus
        Dim nValor As Integer
        If Not Integer.TryParse(txtTopToolStripTextBox1.Text, nValor) OrElse nValor <= 0 Then
            txtTopToolStripTextBox1.Text = "10000"
        Else
            nTop = nValor
        End If

    End Sub

    ''' <summary>
    ''' Builds the shared SELECT with no WHERE, so callers add joins and conditions after it. It
    ''' returns one row per item line, joined to its invoice header by REGISTRO_CUIT and REGISTRO.
    ''' The LEFT JOINs keep lines whose lookups find no match, with null descriptions. For lines
    ''' with TIPO_CONCEPTO = 1, the fiscal credit type is fixed at 1 with a fixed description; other
    ''' lines take it from the expense concept matched by code.
    ''' </summary>
    Public Function SQL_VIEW() As String
        Return "SELECT   TOP " & nTop.ToString & "   
                      COMPRAS_FACTURAS.REGISTRO, 
                      COMPRAS_FACTURAS.FECHA, 
                      COMPRAS_FACTURAS.FECHA_CONTABLE,
                      COMPRAS_FACTURAS.NUMERO1 AS [PUNTO DE VENTA], 
                      TIPOS_COMPROBANTE.DESCRIPCION AS DESCRIPCION_TIPO_COMPROBANTE, 
                      COMPRAS_FACTURAS.NUMERO2 AS NUMERO, 
                      TIPOS_DOCUMENTO.DESCRIPCION AS [TIPO DOCUMENTO], 
                      COMPRAS_FACTURAS.NUMERO_DOCUMENTO AS [NUMERO DOCUMENTO], 
                      TIPOS_CONDICION_IVA_EMPRESA.DESCRIPCION_CORTA AS [CONDICION IVA], 
                      COMPRAS_FACTURAS.NUMERO_PROVEEDOR AS [NUMERO PROVEEDOR], 
                      COMPRAS_FACTURAS.NOMBRE, COMPRAS_FACTURAS_ITEMS.CODIGO, 
                      COMPRAS_FACTURAS_ITEMS.DESCRIPCION, 
                      COMPRAS_FACTURAS_ITEMS.UNIDAD_MEDIDA, 
                      COMPRAS_FACTURAS_ITEMS.CANTIDAD, 
                      COMPRAS_FACTURAS_ITEMS.PRECIO, 
                      COMPRAS_FACTURAS_ITEMS.PORCENTAJE_IVA, 
                      COMPRAS_FACTURAS_ITEMS.IMPORTE_GRAVADO, 
                      COMPRAS_FACTURAS_ITEMS.IMPORTE_EXENTO, 
                      COMPRAS_FACTURAS_ITEMS.IMPORTE_NO_GRAVADO, 
                      COMPRAS_FACTURAS_ITEMS.IMPORTE_IVA, 
                      COMPRAS_FACTURAS_ITEMS.IMPORTE_TOTAL, 
                      COMPRAS_FACTURAS.ANULADO, 
                      COMPRAS_FACTURAS.FECHA_ANULADO, 
                      CASE WHEN COMPRAS_FACTURAS_ITEMS.TIPO_CONCEPTO = 1 THEN 1 ELSE TABLA_CONCEPTOS_GASTOS.TIPO_CREDITO_FISCAL_IVA END AS TIPO_CREDITO_FISCAL_IVA, 
                      CASE WHEN COMPRAS_FACTURAS_ITEMS.TIPO_CONCEPTO = 1 THEN 'COMPRA DE BIENES EN EL MERCADO LOCAL (ECXEPTO BIENES DE USO)' ELSE TIPOS_CREDITO_FISCAL_IVA.DESCRIPCION END AS DESCRIPCION_TIPO_CREDITO_FISCAL, 
                      COMPRAS_FACTURAS.F_ALTA, 
                      COMPRAS_FACTURAS.F_MODI, 
                      COMPRAS_FACTURAS.USUARIO
            FROM      COMPRAS_FACTURAS_ITEMS 
                      INNER JOIN COMPRAS_FACTURAS ON COMPRAS_FACTURAS_ITEMS.REGISTRO_CUIT = COMPRAS_FACTURAS.REGISTRO_CUIT AND COMPRAS_FACTURAS_ITEMS.REGISTRO = COMPRAS_FACTURAS.REGISTRO 
                      LEFT JOIN TABLA_CONCEPTOS_GASTOS ON TABLA_CONCEPTOS_GASTOS.REGISTRO_CUIT = COMPRAS_FACTURAS_ITEMS.REGISTRO_CUIT AND TABLA_CONCEPTOS_GASTOS.CODIGO = COMPRAS_FACTURAS_ITEMS.CODIGO 
                      LEFT JOIN TIPOS_CREDITO_FISCAL_IVA ON TIPOS_CREDITO_FISCAL_IVA.TIPO = TABLA_CONCEPTOS_GASTOS.TIPO_CREDITO_FISCAL_IVA  
                      LEFT JOIN TIPOS_COMPROBANTE ON COMPRAS_FACTURAS.TIPO_COMPROBANTE = TIPOS_COMPROBANTE.TIPO 
                      LEFT JOIN TIPOS_CONDICION_IVA_EMPRESA ON COMPRAS_FACTURAS.CONDICION_IVA = TIPOS_CONDICION_IVA_EMPRESA.TIPO 
                      LEFT JOIN TIPOS_DOCUMENTO ON COMPRAS_FACTURAS.TIPO_DOCUMENTO = TIPOS_DOCUMENTO.TIPO"
    End Function

    ''' <summary>
    ''' Shows the grid's row count, which is the number of item lines, not invoices, because
    ''' SQL_VIEW returns one row per line.
    ''' </summary>
    Private Sub Totaliza()
        txtRegistros.Text = dg.Rows.Count.ToString
    End Sub

    ''' <summary>
    ''' Closes the form; the data adapters were already released by their Using blocks after each
    ''' fill.
    ''' </summary>
    Private Sub SalirToolStripButton_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton.Click
        Me.Close()

    End Sub
End Class
