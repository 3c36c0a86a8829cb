' Shows, for one sales document, the other documents linked to it. A caller invokes the factura,
' remito or recibo method, which runs parameterised queries over one SQL Server connection, fills
' tables of the form-wide dsDatos dataset and then adds tree nodes. Each child node's key is the
' name of the dataset table it stands for. Clicking a node hides all six grids, binds the matching
' table through a fresh sorted BindingSource and shows the one grid for it. Root nodes Primitivos
' and Derivados appear only when at least one of their tables returned rows, and a child appears
' only for a table with rows.
Imports Fenix_Datos_GT

''' <summary>
''' Each Vinculaciones method adds to tv and dsDatos without clearing them, so calling more than one
''' on the same instance, or one twice, adds further root nodes beside the first ones.
''' </summary>
Public Class frmGlobalConsultaComprobantesVinculadosVENTAS

    ''' <summary>
    ''' Typed dataset shared by the three loading methods and the click handler; created with the
    ''' form and filled in place, so every grid binding reads the rows held here.
    ''' </summary>
    Dim dsDatos As DataSetGlobalConsultaComprobantesVinculadosVENTAS = New DataSetGlobalConsultaComprobantesVinculadosVENTAS

    ''' <summary>
    ''' Hides the same six grids the click handler hides, so nothing is shown until a child node is
    ''' clicked.
    ''' </summary>
    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        dgVENTAS_FACTURAS.Visible = False
        dgRECIBOS.Visible = False
        dgVENTAS_REMITOS_VENTAS_FACTURAS_REMITOS.Visible = False
        dgVENTAS_REMITOS_VENTAS_REMITOS_FACTURAS.Visible = False
        dgVENTAS_FACTURAS_VENTAS_FACTURAS_REMITOS.Visible = False
        dgVENTAS_FACTURAS_VENTAS_REMITOS_FACTURAS.Visible = False
    End Sub
    ''' <summary>
    ''' The node keys set in the Vinculaciones methods are the case labels here; a click on
    ''' Primitivos, Derivados or any unmatched name falls through and leaves every grid hidden.
    ''' </summary>
    Private Sub tv_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tv.NodeMouseClick
        ' Hiding all six first keeps at most one grid visible after any click, which matters
        ' because several cases below share the same grid.
        dgRECIBOS.Visible = False
        dgVENTAS_FACTURAS.Visible = False
        dgVENTAS_REMITOS_VENTAS_FACTURAS_REMITOS.Visible = False
        dgVENTAS_REMITOS_VENTAS_REMITOS_FACTURAS.Visible = False
        dgVENTAS_FACTURAS_VENTAS_FACTURAS_REMITOS.Visible = False
        dgVENTAS_FACTURAS_VENTAS_REMITOS_FACTURAS.Visible = False
        Select Case e.Node.Name

            Case "VENTAS_REMITOS_VENTAS_FACTURAS_REMITOS"
                ' A new BindingSource per click rebinds the grid to the whole table; the sort goes
                ' by date, then type text, then NUMERO1 and NUMERO2, and last by line, so the
                ' lines of one remito list together in RENGLON_REMITO order.
                Dim bs As New BindingSource
                bs.DataSource = dsDatos.VENTAS_REMITOS_VENTAS_FACTURAS_REMITOS
                bs.Sort = "FECHA, DESCRIPCION_TIPO_COMPROBANTE, NUMERO1, NUMERO2, RENGLON_REMITO"
                ' With AutoGenerateColumns off only the columns already defined on the grid
                ' appear, so a column added to a query is not seen until the grid has a column for
                ' it.
                dgVENTAS_REMITOS_VENTAS_FACTURAS_REMITOS.AutoGenerateColumns = False
                dgVENTAS_REMITOS_VENTAS_FACTURAS_REMITOS.DataSource = bs
                dgVENTAS_REMITOS_VENTAS_FACTURAS_REMITOS.Visible = True


            ' Same sort pattern, but the last key is RENGLON_FACTURA because this table's rows
            ' carry factura lines rather than remito lines.
            Case "VENTAS_REMITOS_VENTAS_REMITOS_FACTURAS"
                Dim bs As New BindingSource
                bs.DataSource = dsDatos.VENTAS_REMITOS_VENTAS_REMITOS_FACTURAS
                bs.Sort = "FECHA, DESCRIPCION_TIPO_COMPROBANTE, NUMERO1, NUMERO2, RENGLON_FACTURA"
                dgVENTAS_REMITOS_VENTAS_REMITOS_FACTURAS.AutoGenerateColumns = False
                dgVENTAS_REMITOS_VENTAS_REMITOS_FACTURAS.DataSource = bs
                dgVENTAS_REMITOS_VENTAS_REMITOS_FACTURAS.Visible = True

            Case "VENTAS_FACTURAS_VENTAS_REMITOS_FACTURAS"
                Dim bs As New BindingSource
                bs.DataSource = dsDatos.VENTAS_FACTURAS_VENTAS_REMITOS_FACTURAS
                bs.Sort = "FECHA, DESCRIPCION_TIPO_COMPROBANTE, NUMERO1, NUMERO2, RENGLON_FACTURA"
                dgVENTAS_FACTURAS_VENTAS_REMITOS_FACTURAS.AutoGenerateColumns = False
                dgVENTAS_FACTURAS_VENTAS_REMITOS_FACTURAS.DataSource = bs
                dgVENTAS_FACTURAS_VENTAS_REMITOS_FACTURAS.Visible = True

            Case "VENTAS_FACTURAS_VENTAS_FACTURAS_REMITOS"
                Dim bs As New BindingSource
                bs.DataSource = dsDatos.VENTAS_FACTURAS_VENTAS_FACTURAS_REMITOS
                bs.Sort = "FECHA, DESCRIPCION_TIPO_COMPROBANTE, NUMERO1, NUMERO2, RENGLON_REMITO"
                dgVENTAS_FACTURAS_VENTAS_FACTURAS_REMITOS.AutoGenerateColumns = False
                dgVENTAS_FACTURAS_VENTAS_FACTURAS_REMITOS.DataSource = bs
                dgVENTAS_FACTURAS_VENTAS_FACTURAS_REMITOS.Visible = True

            ' dgVENTAS_FACTURAS also serves the VENTAS_NOTAS_CREDITOS case, so its columns have to
            ' suit both tables.
            Case "VENTAS_FACTURAS_RECIBOS_FACTURAS"
                Dim bs As New BindingSource
                bs.DataSource = dsDatos.VENTAS_FACTURAS_RECIBOS_FACTURAS
                bs.Sort = "FECHA, DESCRIPCION_TIPO_COMPROBANTE, NUMERO1, NUMERO2"
                dgVENTAS_FACTURAS.AutoGenerateColumns = False
                dgVENTAS_FACTURAS.DataSource = bs
                dgVENTAS_FACTURAS.Visible = True


            ' All three recibo tables go to dgRECIBOS; their sort stops at NUMERO2 because the
            ' recibo queries select no line column.
            Case "RECIBOS_RECIBOS_FACTURAS"
                Dim bs As New BindingSource
                bs.DataSource = dsDatos.RECIBOS_RECIBOS_FACTURAS
                bs.Sort = "FECHA, DESCRIPCION_TIPO_COMPROBANTE, NUMERO1, NUMERO2"
                dgRECIBOS.AutoGenerateColumns = False
                dgRECIBOS.DataSource = bs
                dgRECIBOS.Visible = True

            ' Recibos reached through the REGISTRO column of the imputation table, filed under
            ' Primitivos by VinculacionesRECIBOS.
            Case "RECIBOS_RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_PRIMITIVOS"
                Dim bs As New BindingSource
                bs.DataSource = dsDatos.RECIBOS_RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_PRIMITIVOS
                bs.Sort = "FECHA, DESCRIPCION_TIPO_COMPROBANTE, NUMERO1, NUMERO2"
                dgRECIBOS.AutoGenerateColumns = False
                dgRECIBOS.DataSource = bs
                dgRECIBOS.Visible = True

            ' Recibos reached through the REGISTRO_RECIBO column of the imputation table, filed
            ' under Derivados.
            Case "RECIBOS_RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_DERIVADOS"
                Dim bs As New BindingSource
                bs.DataSource = dsDatos.RECIBOS_RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_DERIVADOS
                bs.Sort = "FECHA, DESCRIPCION_TIPO_COMPROBANTE, NUMERO1, NUMERO2"
                dgRECIBOS.AutoGenerateColumns = False
                dgRECIBOS.DataSource = bs
                dgRECIBOS.Visible = True

            Case "VENTAS_NOTAS_CREDITOS"
                Dim bs As New BindingSource
                bs.DataSource = dsDatos.VENTAS_NOTAS_CREDITOS
                bs.Sort = "FECHA, DESCRIPCION_TIPO_COMPROBANTE, NUMERO1, NUMERO2"
                dgVENTAS_FACTURAS.AutoGenerateColumns = False
                dgVENTAS_FACTURAS.DataSource = bs
                dgVENTAS_FACTURAS.Visible = True

        End Select

    End Sub

    ''' <summary>
    ''' Loads everything linked to one factura, identified by the current REGISTRO_CUIT plus
    ''' numero_local_factura and registro_factura, then adds the tree nodes. The Byte type limits
    ''' the local number to 0–255, and AddWithValue types each parameter from its .NET value.
    ''' </summary>
    Public Sub VinculacionesVENTAS_FACTURAS(ByVal numero_local_factura As Byte,
                                            ByVal registro_factura As Integer)
        Dim sqlCONSULTA As String
        ' One connection, opened here and closed at End Using, serves all four adapters; Fill
        ' leaves an already open connection open, so it is not reopened for each query.
        Using cnSQL As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER())
            cnSQL.Open()

            ' Starts from the VENTAS_FACTURAS_REMITOS rows of this factura and reaches the remito
            ' header through NUMERO_LOCAL_REMITO and REGISTRO_REMITO, and the remito line through
            ' RENGLON_REMITO. Every join is LEFT, so a link row whose remito or item is missing
            ' still comes back with those columns null; one row returns per link row. These rows
            ' feed the Primitivos branch.
            sqlCONSULTA = "SELECT VENTAS_REMITOS.REGISTRO, VENTAS_REMITOS.ANULADO, " &
              "VENTAS_REMITOS.FECHA, TIPOS_REMITO_VENTA.DESCRIPCION AS DESCRIPCION_TIPO_COMPROBANTE, VENTAS_REMITOS.NUMERO1, " &
              "VENTAS_REMITOS.NUMERO2, VENTAS_FACTURAS_REMITOS.RENGLON_REMITO, " &
              "VENTAS_REMITOS_ITEMS.CODIGO, VENTAS_REMITOS_ITEMS.DESCRIPCION, VENTAS_FACTURAS_REMITOS.CANTIDAD, VENTAS_REMITOS.DESCRIPCION AS DESCRIPCION_REMITO, TIPOS_UNIDAD_MEDIDA.DESCRIPCION AS UNIDAD_MEDIDA " &
              "FROM VENTAS_FACTURAS_REMITOS LEFT JOIN VENTAS_REMITOS ON VENTAS_REMITOS.REGISTRO_CUIT = VENTAS_FACTURAS_REMITOS.REGISTRO_CUIT AND VENTAS_REMITOS.NUMERO_LOCAL = VENTAS_FACTURAS_REMITOS.NUMERO_LOCAL_REMITO AND VENTAS_REMITOS.REGISTRO = VENTAS_FACTURAS_REMITOS.REGISTRO_REMITO " &
              "LEFT JOIN VENTAS_REMITOS_ITEMS ON VENTAS_REMITOS_ITEMS.REGISTRO_CUIT = VENTAS_FACTURAS_REMITOS.REGISTRO_CUIT AND VENTAS_REMITOS_ITEMS.NUMERO_LOCAL = VENTAS_FACTURAS_REMITOS.NUMERO_LOCAL_REMITO AND VENTAS_REMITOS_ITEMS.REGISTRO = VENTAS_FACTURAS_REMITOS.REGISTRO_REMITO AND VENTAS_REMITOS_ITEMS.RENGLON = VENTAS_FACTURAS_REMITOS.RENGLON_REMITO " &
              "LEFT JOIN TIPOS_REMITO_VENTA ON TIPOS_REMITO_VENTA.TIPO = VENTAS_REMITOS.TIPO_REMITO " &
              "LEFT JOIN TIPOS_UNIDAD_MEDIDA ON TIPOS_UNIDAD_MEDIDA.TIPO = VENTAS_REMITOS_ITEMS.TIPO_UNIDAD_MEDIDA " &
              "WHERE VENTAS_FACTURAS_REMITOS.REGISTRO_CUIT = @REGISTRO_CUIT AND VENTAS_FACTURAS_REMITOS.NUMERO_LOCAL = @NUMERO_LOCAL AND " &
              "VENTAS_FACTURAS_REMITOS.REGISTRO = @REGISTRO"


            Using adp As New System.Data.SqlClient.SqlDataAdapter(sqlCONSULTA, cnSQL)
                ' REGISTRO_CUIT is not an argument of this method; its value at call time scopes
                ' every query here.
                adp.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                adp.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", numero_local_factura)
                adp.SelectCommand.Parameters.AddWithValue("@REGISTRO", registro_factura)
                adp.Fill(dsDatos.VENTAS_REMITOS_VENTAS_FACTURAS_REMITOS)
            End Using


            ' Reads the opposite link table: VENTAS_REMITOS_FACTURAS rows whose factura side
            ' matches this factura. The remito header joins on the row's own NUMERO_LOCAL and
            ' REGISTRO, while the factura item and header join on the factura side, the item by
            ' RENGLON_FACTURA. These rows feed the Derivados branch.
            sqlCONSULTA = "SELECT VENTAS_REMITOS.REGISTRO, VENTAS_REMITOS.ANULADO, " &
               "VENTAS_REMITOS.FECHA, TIPOS_REMITO_VENTA.DESCRIPCION AS DESCRIPCION_TIPO_COMPROBANTE, VENTAS_REMITOS.NUMERO1, " &
               "VENTAS_REMITOS.NUMERO2, VENTAS_REMITOS_FACTURAS.RENGLON_FACTURA, " &
               "VENTAS_FACTURAS_ITEMS.CODIGO, VENTAS_FACTURAS_ITEMS.DESCRIPCION, VENTAS_REMITOS_FACTURAS.CANTIDAD, VENTAS_FACTURAS.DESCRIPCION AS DESCRIPCION_FACTURA, TIPOS_UNIDAD_MEDIDA.DESCRIPCION AS UNIDAD_MEDIDA " &
               "FROM VENTAS_REMITOS_FACTURAS LEFT JOIN VENTAS_REMITOS ON VENTAS_REMITOS.REGISTRO_CUIT = VENTAS_REMITOS_FACTURAS.REGISTRO_CUIT AND VENTAS_REMITOS.NUMERO_LOCAL = VENTAS_REMITOS_FACTURAS.NUMERO_LOCAL AND VENTAS_REMITOS.REGISTRO = VENTAS_REMITOS_FACTURAS.REGISTRO " &
               "LEFT JOIN VENTAS_FACTURAS_ITEMS ON VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT = VENTAS_REMITOS_FACTURAS.REGISTRO_CUIT AND VENTAS_FACTURAS_ITEMS.NUMERO_LOCAL = VENTAS_REMITOS_FACTURAS.NUMERO_LOCAL_FACTURA AND VENTAS_FACTURAS_ITEMS.REGISTRO = VENTAS_REMITOS_FACTURAS.REGISTRO_FACTURA AND VENTAS_FACTURAS_ITEMS.RENGLON = VENTAS_REMITOS_FACTURAS.RENGLON_FACTURA " &
               "LEFT JOIN VENTAS_FACTURAS ON VENTAS_FACTURAS.REGISTRO_CUIT = VENTAS_REMITOS_FACTURAS.REGISTRO_CUIT AND VENTAS_FACTURAS.NUMERO_LOCAL = VENTAS_REMITOS_FACTURAS.NUMERO_LOCAL_FACTURA AND VENTAS_FACTURAS.REGISTRO = VENTAS_REMITOS_FACTURAS.REGISTRO_FACTURA " &
               "LEFT JOIN TIPOS_REMITO_VENTA ON TIPOS_REMITO_VENTA.TIPO = VENTAS_REMITOS.TIPO_REMITO " &
               "LEFT JOIN TIPOS_UNIDAD_MEDIDA ON TIPOS_UNIDAD_MEDIDA.TIPO = VENTAS_FACTURAS_ITEMS.TIPO_UNIDAD_MEDIDA " &
               "WHERE VENTAS_REMITOS_FACTURAS.REGISTRO_CUIT = @REGISTRO_CUIT AND VENTAS_REMITOS_FACTURAS.NUMERO_LOCAL_FACTURA = @NUMERO_LOCAL AND " &
               "VENTAS_REMITOS_FACTURAS.REGISTRO_FACTURA = @REGISTRO"

            Using adp As New System.Data.SqlClient.SqlDataAdapter(sqlCONSULTA, cnSQL)
                adp.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                adp.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", numero_local_factura)
                adp.SelectCommand.Parameters.AddWithValue("@REGISTRO", registro_factura)
                adp.Fill(dsDatos.VENTAS_REMITOS_VENTAS_REMITOS_FACTURAS)
            End Using


            ' This query filters on REGISTRO_CUIT, NUMERO_LOCAL_FACTURA and REGISTRO_FACTURA, so
            ' @NUMERO_LOCAL is bound below. Every row gets the same literal type text, so sorting by
            ' DESCRIPCION_TIPO_COMPROBANTE has no effect here.
            sqlCONSULTA = "SELECT RECIBOS.REGISTRO, RECIBOS.ANULADO, " &
                          "RECIBOS.FECHA, 'REC X' AS DESCRIPCION_TIPO_COMPROBANTE, RECIBOS.NUMERO1, " &
                          "RECIBOS.NUMERO2, RECIBOS.DESCRIPCION, RECIBOS_FACTURAS.IMPORTE " &
                          "FROM RECIBOS_FACTURAS LEFT JOIN RECIBOS ON RECIBOS.REGISTRO_CUIT = RECIBOS_FACTURAS.REGISTRO_CUIT AND RECIBOS.REGISTRO = RECIBOS_FACTURAS.REGISTRO " &
                          "WHERE RECIBOS_FACTURAS.REGISTRO_CUIT = @REGISTRO_CUIT AND RECIBOS_FACTURAS.NUMERO_LOCAL_FACTURA = @NUMERO_LOCAL AND " &
                          "RECIBOS_FACTURAS.REGISTRO_FACTURA = @REGISTRO"

            ' RECIBOS is joined by REGISTRO_CUIT and REGISTRO alone; the factura's local number
            ' only narrows which RECIBOS_FACTURAS rows are read.
            Using adp As New System.Data.SqlClient.SqlDataAdapter(sqlCONSULTA, cnSQL)
                adp.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                adp.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", numero_local_factura)
                adp.SelectCommand.Parameters.AddWithValue("@REGISTRO", registro_factura)
                adp.Fill(dsDatos.RECIBOS_RECIBOS_FACTURAS)
            End Using

            ' Selects from the SQL text that oVENTAS_FACTURAS.get_SQL returns for
            ' COTIZACION_ORIGEN, wrapped as a derived table named VENTAS_NOTAS_CREDITOS and
            ' filtered by its NUMERO_LOCAL_FACTURA and REGISTRO_FACTURA. Unlike the other queries
            ' it uses INNER JOIN, so a row whose TIPO_COMPROBANTE has no TIPOS_COMPROBANTE match
            ' is left out.
            sqlCONSULTA = "SELECT VENTAS_NOTAS_CREDITOS.REGISTRO, VENTAS_NOTAS_CREDITOS.ANULADO, " &
                                      "VENTAS_NOTAS_CREDITOS.FECHA, TIPOS_COMPROBANTE.DESCRIPCION AS DESCRIPCION_TIPO_COMPROBANTE, VENTAS_NOTAS_CREDITOS.NUMERO1, " &
                                      "VENTAS_NOTAS_CREDITOS.NUMERO2, VENTAS_NOTAS_CREDITOS.DESCRIPCION, VENTAS_NOTAS_CREDITOS.IMPORTE_TOTAL " &
                                      "FROM (" & oVENTAS_FACTURAS.get_SQL(mTiposGeneral.TiposConversionMonetariaENUM.COTIZACION_ORIGEN) & ") AS VENTAS_NOTAS_CREDITOS INNER JOIN TIPOS_COMPROBANTE ON TIPOS_COMPROBANTE.TIPO = VENTAS_NOTAS_CREDITOS.TIPO_COMPROBANTE " &
                                      "WHERE VENTAS_NOTAS_CREDITOS.REGISTRO_CUIT = @REGISTRO_CUIT AND " &
                                      "VENTAS_NOTAS_CREDITOS.NUMERO_LOCAL_FACTURA = @NUMERO_LOCAL AND VENTAS_NOTAS_CREDITOS.REGISTRO_FACTURA = @REGISTRO"

            Using adp As New System.Data.SqlClient.SqlDataAdapter(sqlCONSULTA, cnSQL)
                adp.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                adp.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", numero_local_factura)
                adp.SelectCommand.Parameters.AddWithValue("@REGISTRO", registro_factura)
                adp.Fill(dsDatos.VENTAS_NOTAS_CREDITOS)
            End Using

        End Using

        ' The tree is built after the connection has closed, from row counts alone; every child
        ' key must equal a Case label in tv_NodeMouseClick for its click to show a grid.
        Dim nodo_primitivo As TreeNode
        Dim nodo_derivado As TreeNode

        ' Primitivos is added only when linked remito lines were found; with no rows this root
        ' never appears.
        If dsDatos.VENTAS_REMITOS_VENTAS_FACTURAS_REMITOS.Rows.Count > 0 Then

            nodo_primitivo = tv.Nodes.Add("Primitivos", "Primitivos", "nav_up_green.ico")
            nodo_primitivo.Nodes.Add("VENTAS_REMITOS_VENTAS_FACTURAS_REMITOS", "Items de remito", "navigate_right.ico", "navigate_right.ico")
        End If


        ' Derivados appears when any of the three derived tables has rows, and each child is added
        ' only for its own non-empty table. Example: 0 remito rows, 0 recibos and 2 credit notes
        ' give a Derivados root whose only child is Notas de crédito.
        If dsDatos.VENTAS_REMITOS_VENTAS_REMITOS_FACTURAS.Rows.Count > 0 Or
            dsDatos.RECIBOS_RECIBOS_FACTURAS.Rows.Count > 0 Or
            dsDatos.VENTAS_NOTAS_CREDITOS.Rows.Count Then
            nodo_derivado = tv.Nodes.Add("Derivados", "Derivados", "nav_down_green.ico")

            If dsDatos.VENTAS_REMITOS_VENTAS_REMITOS_FACTURAS.Rows.Count > 0 Then
                nodo_derivado.Nodes.Add("VENTAS_REMITOS_VENTAS_REMITOS_FACTURAS", "Items de remito", "navigate_right.ico", "navigate_right.ico")
            End If

            If dsDatos.RECIBOS_RECIBOS_FACTURAS.Rows.Count > 0 Then
                nodo_derivado.Nodes.Add("RECIBOS_RECIBOS_FACTURAS", "Recibos", "navigate_right.ico", "navigate_right.ico")
            End If

            If dsDatos.VENTAS_NOTAS_CREDITOS.Rows.Count > 0 Then
                nodo_derivado.Nodes.Add("VENTAS_NOTAS_CREDITOS", "Notas de crédito", "navigate_right.ico", "navigate_right.ico")
            End If
        End If

        ' Expanding every node shows all linked kinds at once, without the user opening each root.
        tv.ExpandAll()
    End Sub

    ''' <summary>
    ''' Mirror of the factura method for one remito: the same two link tables are read from the
    ''' remito end, so VENTAS_REMITOS_FACTURAS feeds Primitivos here and VENTAS_FACTURAS_REMITOS
    ''' feeds Derivados, the reverse of their roles for a factura.
    ''' </summary>
    Public Sub VinculacionesVENTAS_REMITOS(ByVal numero_local_remito As Byte,
                                           ByVal registro_remito As Integer)
        Dim sqlCONSULTA As String

        Using cnSQL As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER())
            cnSQL.Open()

            ' Filters VENTAS_REMITOS_FACTURAS on its remito side (NUMERO_LOCAL, REGISTRO) and
            ' joins the factura header, the factura line by RENGLON_FACTURA, the type and the
            ' unit; LEFT joins keep link rows whose factura parts are missing.
            sqlCONSULTA = "SELECT VENTAS_FACTURAS.REGISTRO, VENTAS_FACTURAS.ANULADO, VENTAS_FACTURAS.FECHA, " &
              "TIPOS_COMPROBANTE.DESCRIPCION AS DESCRIPCION_TIPO_COMPROBANTE, VENTAS_FACTURAS.NUMERO1, " &
              "VENTAS_FACTURAS.NUMERO2, VENTAS_REMITOS_FACTURAS.RENGLON_FACTURA, VENTAS_FACTURAS_ITEMS.CODIGO, " &
              "VENTAS_FACTURAS_ITEMS.DESCRIPCION, VENTAS_REMITOS_FACTURAS.CANTIDAD, VENTAS_FACTURAS.DESCRIPCION AS DESCRIPCION_FACTURA, TIPOS_UNIDAD_MEDIDA.DESCRIPCION AS UNIDAD_MEDIDA " &
              "FROM VENTAS_REMITOS_FACTURAS LEFT JOIN VENTAS_FACTURAS ON VENTAS_FACTURAS.REGISTRO_CUIT = VENTAS_REMITOS_FACTURAS.REGISTRO_CUIT AND VENTAS_FACTURAS.NUMERO_LOCAL = VENTAS_REMITOS_FACTURAS.NUMERO_LOCAL_FACTURA AND VENTAS_FACTURAS.REGISTRO = VENTAS_REMITOS_FACTURAS.REGISTRO_FACTURA " &
              "LEFT JOIN VENTAS_FACTURAS_ITEMS ON VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT = VENTAS_REMITOS_FACTURAS.REGISTRO_CUIT AND VENTAS_FACTURAS_ITEMS.NUMERO_LOCAL = VENTAS_REMITOS_FACTURAS.NUMERO_LOCAL_FACTURA AND VENTAS_FACTURAS_ITEMS.REGISTRO = VENTAS_REMITOS_FACTURAS.REGISTRO_FACTURA AND VENTAS_FACTURAS_ITEMS.RENGLON = VENTAS_REMITOS_FACTURAS.RENGLON_FACTURA " &
              "LEFT JOIN TIPOS_COMPROBANTE ON TIPOS_COMPROBANTE.TIPO = VENTAS_FACTURAS.TIPO_COMPROBANTE " &
              "LEFT JOIN TIPOS_UNIDAD_MEDIDA ON TIPOS_UNIDAD_MEDIDA.TIPO = VENTAS_FACTURAS_ITEMS.TIPO_UNIDAD_MEDIDA " &
              "WHERE VENTAS_REMITOS_FACTURAS.REGISTRO_CUIT = @REGISTRO_CUIT AND VENTAS_REMITOS_FACTURAS.NUMERO_LOCAL = @NUMERO_LOCAL AND " &
              "VENTAS_REMITOS_FACTURAS.REGISTRO = @REGISTRO"

            Using adp As New System.Data.SqlClient.SqlDataAdapter(sqlCONSULTA, cnSQL)
                adp.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                adp.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", numero_local_remito)
                adp.SelectCommand.Parameters.AddWithValue("@REGISTRO", registro_remito)
                adp.Fill(dsDatos.VENTAS_FACTURAS_VENTAS_REMITOS_FACTURAS)
            End Using


            ' Filters VENTAS_FACTURAS_REMITOS on its remito side (NUMERO_LOCAL_REMITO,
            ' REGISTRO_REMITO); the factura header comes from the row's own NUMERO_LOCAL and
            ' REGISTRO, while the line text and unit come from the remito item.
            sqlCONSULTA = "SELECT VENTAS_FACTURAS.REGISTRO, VENTAS_FACTURAS.ANULADO, VENTAS_FACTURAS.FECHA, " &
              "TIPOS_COMPROBANTE.DESCRIPCION AS DESCRIPCION_TIPO_COMPROBANTE, VENTAS_FACTURAS.NUMERO1, " &
              "VENTAS_FACTURAS.NUMERO2, VENTAS_FACTURAS_REMITOS.RENGLON_REMITO, VENTAS_REMITOS_ITEMS.CODIGO, " &
              "VENTAS_REMITOS_ITEMS.DESCRIPCION, VENTAS_FACTURAS_REMITOS.CANTIDAD, TIPOS_UNIDAD_MEDIDA.DESCRIPCION AS UNIDAD_MEDIDA, VENTAS_FACTURAS.DESCRIPCION AS DESCRIPCION_FACTURA " &
              "FROM VENTAS_FACTURAS_REMITOS LEFT JOIN VENTAS_FACTURAS ON VENTAS_FACTURAS.REGISTRO_CUIT = VENTAS_FACTURAS_REMITOS.REGISTRO_CUIT AND VENTAS_FACTURAS.NUMERO_LOCAL = VENTAS_FACTURAS_REMITOS.NUMERO_LOCAL AND VENTAS_FACTURAS.REGISTRO = VENTAS_FACTURAS_REMITOS.REGISTRO " &
              "LEFT JOIN VENTAS_REMITOS_ITEMS ON VENTAS_REMITOS_ITEMS.REGISTRO_CUIT = VENTAS_FACTURAS_REMITOS.REGISTRO_CUIT AND VENTAS_REMITOS_ITEMS.NUMERO_LOCAL = VENTAS_FACTURAS_REMITOS.NUMERO_LOCAL_REMITO AND VENTAS_REMITOS_ITEMS.REGISTRO = VENTAS_FACTURAS_REMITOS.REGISTRO_REMITO AND VENTAS_REMITOS_ITEMS.RENGLON = VENTAS_FACTURAS_REMITOS.RENGLON_REMITO " &
              "LEFT JOIN TIPOS_COMPROBANTE ON TIPOS_COMPROBANTE.TIPO = VENTAS_FACTURAS.TIPO_COMPROBANTE " &
              "LEFT JOIN TIPOS_UNIDAD_MEDIDA ON TIPOS_UNIDAD_MEDIDA.TIPO = VENTAS_REMITOS_ITEMS.TIPO_UNIDAD_MEDIDA " &
              "WHERE VENTAS_FACTURAS_REMITOS.REGISTRO_CUIT = @REGISTRO_CUIT AND VENTAS_FACTURAS_REMITOS.NUMERO_LOCAL_REMITO = @NUMERO_LOCAL AND " &
              "VENTAS_FACTURAS_REMITOS.REGISTRO_REMITO = @REGISTRO"

            Using adp As New System.Data.SqlClient.SqlDataAdapter(sqlCONSULTA, cnSQL)
                adp.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                adp.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", numero_local_remito)
                adp.SelectCommand.Parameters.AddWithValue("@REGISTRO", registro_remito)
                adp.Fill(dsDatos.VENTAS_FACTURAS_VENTAS_FACTURAS_REMITOS)
            End Using

        End Using


        Dim nodo_primitivo As TreeNode
        Dim nodo_derivado As TreeNode

        ' Each root here holds a single child, so the root is added only when that child's table
        ' has rows.
        If dsDatos.VENTAS_FACTURAS_VENTAS_REMITOS_FACTURAS.Rows.Count > 0 Then
            nodo_primitivo = tv.Nodes.Add("Primitivos", "Primitivos", "nav_up_green.ico")
            nodo_primitivo.Nodes.Add("VENTAS_FACTURAS_VENTAS_REMITOS_FACTURAS", "Items de facturas", "navigate_right.ico", "navigate_right.ico")
        End If

        If dsDatos.VENTAS_FACTURAS_VENTAS_FACTURAS_REMITOS.Rows.Count > 0 Then
            nodo_derivado = tv.Nodes.Add("Derivados", "Derivados", "nav_down_green.ico")
            nodo_derivado.Nodes.Add("VENTAS_FACTURAS_VENTAS_FACTURAS_REMITOS", "Items de facturas", "navigate_right.ico", "navigate_right.ico")
        End If


        tv.ExpandAll()

    End Sub

    ''' <summary>
    ''' Loads the links of one recibo, keyed only by REGISTRO_CUIT and regisro_recibo; no local
    ''' number takes part in any recibo query.
    ''' </summary>
    Public Sub VinculacionesRECIBOS(ByVal regisro_recibo As Integer)

        Dim sqlCONSULTA As String

        Using cnSQL As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER())
            cnSQL.Open()
            ' Facturas this recibo is applied to: the RECIBOS_FACTURAS rows of the recibo, joined
            ' to the factura through NUMERO_LOCAL_FACTURA and REGISTRO_FACTURA, with the IMPORTE
            ' of each application.
            sqlCONSULTA = "SELECT VENTAS_FACTURAS.REGISTRO, VENTAS_FACTURAS.ANULADO, " &
                          "VENTAS_FACTURAS.FECHA, TIPOS_COMPROBANTE.DESCRIPCION AS DESCRIPCION_TIPO_COMPROBANTE, VENTAS_FACTURAS.NUMERO1, " &
                          "VENTAS_FACTURAS.NUMERO2, RECIBOS_FACTURAS.IMPORTE, VENTAS_FACTURAS.DESCRIPCION " &
                          "FROM RECIBOS_FACTURAS LEFT JOIN VENTAS_FACTURAS ON VENTAS_FACTURAS.REGISTRO_CUIT = RECIBOS_FACTURAS.REGISTRO_CUIT AND VENTAS_FACTURAS.NUMERO_LOCAL = RECIBOS_FACTURAS.NUMERO_LOCAL_FACTURA AND VENTAS_FACTURAS.REGISTRO = RECIBOS_FACTURAS.REGISTRO_FACTURA " &
                          "LEFT JOIN TIPOS_COMPROBANTE ON TIPOS_COMPROBANTE.TIPO = VENTAS_FACTURAS.TIPO_COMPROBANTE " &
                          "WHERE RECIBOS_FACTURAS.REGISTRO_CUIT = @REGISTRO_CUIT AND " &
                          "RECIBOS_FACTURAS.REGISTRO = @REGISTRO"

            Using adp As New System.Data.SqlClient.SqlDataAdapter(sqlCONSULTA, cnSQL)
                adp.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                adp.SelectCommand.Parameters.AddWithValue("@REGISTRO", regisro_recibo)
                adp.Fill(dsDatos.VENTAS_FACTURAS_RECIBOS_FACTURAS)
            End Using

            ' RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA holds two recibo columns. Here the row's
            ' REGISTRO is this recibo and the recibo shown comes through REGISTRO_RECIBO; the next
            ' query swaps the two columns. The type text is the fixed literal 'RECIBO X'.
            sqlCONSULTA = "SELECT RECIBOS.REGISTRO, RECIBOS.ANULADO, " &
                          "RECIBOS.FECHA, 'RECIBO X' AS DESCRIPCION_TIPO_COMPROBANTE, RECIBOS.NUMERO1, " &
                          "RECIBOS.NUMERO2, RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.IMPORTE, RECIBOS.DESCRIPCION " &
                          "FROM RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA LEFT JOIN RECIBOS ON RECIBOS.REGISTRO_CUIT = RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.REGISTRO_CUIT AND RECIBOS.REGISTRO = RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.REGISTRO_RECIBO " &
                          "WHERE RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.REGISTRO_CUIT = @REGISTRO_CUIT AND " &
                          "RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.REGISTRO = @REGISTRO"

            Using adp As New System.Data.SqlClient.SqlDataAdapter(sqlCONSULTA, cnSQL)
                adp.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                adp.SelectCommand.Parameters.AddWithValue("@REGISTRO", regisro_recibo)
                adp.Fill(dsDatos.RECIBOS_RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_PRIMITIVOS)
            End Using


            ' Example: an imputation row with REGISTRO 10 and REGISTRO_RECIBO 25 lists recibo 25
            ' under Primitivos when recibo 10 is loaded, and recibo 10 under Derivados when recibo
            ' 25 is loaded.
            sqlCONSULTA = "SELECT RECIBOS.REGISTRO, RECIBOS.ANULADO, " &
                          "RECIBOS.FECHA, 'RECIBO X' AS DESCRIPCION_TIPO_COMPROBANTE, RECIBOS.NUMERO1, " &
                          "RECIBOS.NUMERO2, RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.IMPORTE, RECIBOS.DESCRIPCION " &
                          "FROM RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA LEFT JOIN RECIBOS ON RECIBOS.REGISTRO_CUIT = RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.REGISTRO_CUIT AND RECIBOS.REGISTRO = RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.REGISTRO " &
                          "WHERE RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.REGISTRO_CUIT = @REGISTRO_CUIT AND " &
                          "RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.REGISTRO_RECIBO = @REGISTRO"

            Using adp As New System.Data.SqlClient.SqlDataAdapter(sqlCONSULTA, cnSQL)
                adp.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                adp.SelectCommand.Parameters.AddWithValue("@REGISTRO", regisro_recibo)
                adp.Fill(dsDatos.RECIBOS_RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_DERIVADOS)
            End Using

        End Using

        Dim nodo_primitivo As TreeNode
        Dim nodo_derivado As TreeNode

        ' Primitivos appears when either the facturas table or the primitive recibos table has
        ' rows, and each child is added only for its own non-empty table.
        If dsDatos.VENTAS_FACTURAS_RECIBOS_FACTURAS.Rows.Count > 0 Or
            dsDatos.RECIBOS_RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_PRIMITIVOS.Rows.Count > 0 Then
            nodo_primitivo = tv.Nodes.Add("Primitivos", "Primitivos", "nav_up_green.ico")

            If dsDatos.VENTAS_FACTURAS_RECIBOS_FACTURAS.Rows.Count > 0 Then
                nodo_primitivo.Nodes.Add("VENTAS_FACTURAS_RECIBOS_FACTURAS", "Facturas", "navigate_right.ico", "navigate_right.ico")
            End If

            If dsDatos.RECIBOS_RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_PRIMITIVOS.Rows.Count > 0 Then
                nodo_primitivo.Nodes.Add("RECIBOS_RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_PRIMITIVOS", "Recibos", "navigate_right.ico", "navigate_right.ico")
            End If

        End If

        ' Derivados depends only on the derived recibos table, the one table in this branch.
        If dsDatos.RECIBOS_RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_DERIVADOS.Rows.Count > 0 Then

            nodo_derivado = tv.Nodes.Add("Derivados", "Derivados", "nav_down_green.ico")

            If dsDatos.RECIBOS_RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_DERIVADOS.Rows.Count > 0 Then
                nodo_derivado.Nodes.Add("RECIBOS_RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_DERIVADOS", "Recibos", "navigate_right.ico", "navigate_right.ico")
            End If
        End If


        tv.ExpandAll()

    End Sub

    ''' <summary>
    ''' Escape closes the form; every other key passes through unchanged.
    ''' </summary>
    Private Sub frmGlobalConsultaComprobantesVinculadosVENTAS_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.Escape Then
            Me.Close()
            Exit Sub
        End If

    End Sub


End Class
