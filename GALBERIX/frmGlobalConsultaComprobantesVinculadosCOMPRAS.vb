' Shows the documents linked to one purchase invoice or one payment order of the current
' REGISTRO_CUIT. Links appear in a tree of "Primitivos" (source) and "Derivados" (derived) groups,
' with a grid for the selected leaf. A caller runs VinculacionesCOMPRAS_FACTURAS or
' VinculacionesORDENES_PAGO, which fill tables of the shared dsDATOS from SQL Server and add a
' leaf node only for each table that received rows. Clicking a leaf binds the table of the same
' name, sorted, to one of two grids and hides the others. Leaf node names must equal the Select
' Case labels in tv_NodeMouseClick, or the click shows nothing.
Imports Fenix_Datos_GT

Public Class frmGlobalConsultaComprobantesVinculadosCOMPRAS
    '#HELPFORMULARIO
    '¿¿<TITULO>FUNCIÓN COMPROBANTES VINCULADOS COMPRAS</TITULO>
    '¿¿Esta funcion permite consultar por línea de tiempo los comportamientos de un determinado comprobante y los comprobantes aceptados en pagos a cuenta.
    '¿¿<NOTAS>
    '¿¿</NOTAS>

    Dim dsDATOS As New DataSetGlobalConsultaComprobantesVinculadosCOMPRAS

    Public Sub New()
        InitializeComponent()
        ' These grids start hidden and appear only when a clicked tree node selects them.
        dgORDENES_PAGO_ORDENES_PAGO_FACTURAS.Visible = False
        dgORDENES_PAGO.Visible = False

        dgCOMPRAS_FACTURAS_COMPRAS_FACTURAS_REMITOS.Visible = False
        dgCOMPRAS_FACTURAS_COMPRAS_RECEPCION_FACTURAS.Visible = False


    End Sub

    ''' <summary>
    ''' Hides all five grids first, so only the grid matching the clicked node ends up visible;
    ''' group nodes such as "Primitivos" or "Derivados" match no case and leave every grid hidden.
    ''' </summary>
    Private Sub tv_NodeMouseClick(sender As Object, e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tv.NodeMouseClick


        Dim bs As BindingSource

        dgCOMPRAS_FACTURAS.Visible = False
        dgORDENES_PAGO_ORDENES_PAGO_FACTURAS.Visible = False
        dgORDENES_PAGO.Visible = False

        dgCOMPRAS_FACTURAS_COMPRAS_FACTURAS_REMITOS.Visible = False
        dgCOMPRAS_FACTURAS_COMPRAS_RECEPCION_FACTURAS.Visible = False

        Select Case e.Node.Name
            Case "COMPRAS_FACTURAS_ORDENES_PAGO_FACTURAS"

                ' A new BindingSource on each click gives the grid a sorted view of just this
                ' table. AutoGenerateColumns False keeps the grid's designed columns instead of
                ' one column per table field.
                bs = New BindingSource
                bs.DataSource = dsDATOS.COMPRAS_FACTURAS_ORDENES_PAGO_FACTURAS
                ' Rows sharing a FECHA are ordered by type description, then NUMERO1, then
                ' NUMERO2; for example, two orders on the same date with NUMERO1 1 and NUMERO2 5
                ' and 9 appear 5 before 9.
                bs.Sort = "FECHA, DESCRIPCION_TIPO_COMPROBANTE, NUMERO1, NUMERO2"
                dgCOMPRAS_FACTURAS.AutoGenerateColumns = False
                dgCOMPRAS_FACTURAS.DataSource = bs
                dgCOMPRAS_FACTURAS.Visible = True

            Case "ORDENES_PAGO_ORDENES_PAGO_FACTURAS"

                bs = New BindingSource
                bs.DataSource = dsDATOS.ORDENES_PAGO_ORDENES_PAGO_FACTURAS
                bs.Sort = "FECHA, DESCRIPCION_TIPO_COMPROBANTE, NUMERO1, NUMERO2"
                dgORDENES_PAGO.AutoGenerateColumns = False
                dgORDENES_PAGO.DataSource = bs
                dgORDENES_PAGO.Visible = True

            ' Primitive and derived imputations reuse dgORDENES_PAGO, since both queries return
            ' the same columns.
            Case "ORDENES_PAGO_ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_PRIMITIVOS"
                bs = New BindingSource
                bs.DataSource = dsDATOS.ORDENES_PAGO_ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_PRIMITIVOS
                bs.Sort = "FECHA, DESCRIPCION_TIPO_COMPROBANTE, NUMERO1, NUMERO2"
                dgORDENES_PAGO.AutoGenerateColumns = False
                dgORDENES_PAGO.DataSource = bs
                dgORDENES_PAGO.Visible = True


            Case "ORDENES_PAGO_ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_DERIVADOS"

                bs = New BindingSource
                bs.DataSource = dsDATOS.ORDENES_PAGO_ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_DERIVADOS
                bs.Sort = "FECHA, DESCRIPCION_TIPO_COMPROBANTE, NUMERO1, NUMERO2"
                dgORDENES_PAGO.AutoGenerateColumns = False
                dgORDENES_PAGO.DataSource = bs
                dgORDENES_PAGO.Visible = True

            ' Credit notes share dgCOMPRAS_FACTURAS and its sort with the invoices.
            Case "COMPRAS_NOTAS_CREDITOS"
                bs = New BindingSource
                bs.DataSource = dsDATOS.COMPRAS_NOTAS_CREDITOS
                bs.Sort = "FECHA, DESCRIPCION_TIPO_COMPROBANTE, NUMERO1, NUMERO2"
                dgCOMPRAS_FACTURAS.AutoGenerateColumns = False
                dgCOMPRAS_FACTURAS.DataSource = bs
                dgCOMPRAS_FACTURAS.Visible = True

        End Select
    End Sub

    ''' <summary>
    ''' Loads the payment orders that list invoice registro_factura among their paid invoices, then
    ''' builds the "Derivados" group. The LEFT JOIN keeps an ORDENES_PAGO_FACTURAS line even when
    ''' its order header is absent; that row then carries the IMPORTE with null header fields.
    ''' </summary>
    Public Sub VinculacionesCOMPRAS_FACTURAS(registro_factura As Integer)

        Dim nodo_primitivos As TreeNode

        Dim Consulta As String

        ' The connection is opened and disposed by Using; the tree is built afterwards from the
        ' filled tables, with no open connection.
        Using cn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER)
            cn.Open()

            Consulta = "SELECT ORDENES_PAGO.REGISTRO, ORDENES_PAGO.ANULADO, ORDENES_PAGO.FECHA, " & _
                       "'ORDEN DE PAGO' AS DESCRIPCION_TIPO_COMPROBANTE, ORDENES_PAGO.NUMERO1, ORDENES_PAGO.NUMERO2, ORDENES_PAGO.DESCRIPCION, " & _
                       "ORDENES_PAGO_FACTURAS.IMPORTE FROM (ORDENES_PAGO_FACTURAS LEFT JOIN ORDENES_PAGO ON " & _
                       "ORDENES_PAGO.REGISTRO_CUIT = ORDENES_PAGO_FACTURAS.REGISTRO_CUIT AND " & _
                       "ORDENES_PAGO.REGISTRO = ORDENES_PAGO_FACTURAS.REGISTRO) WHERE ORDENES_PAGO_FACTURAS.REGISTRO_CUIT = @REGISTRO_CUIT AND ORDENES_PAGO_FACTURAS.REGISTRO_FACTURA = @REGISTRO_FACTURA"


            Using da As New SqlClient.SqlDataAdapter(Consulta, cn)
                ' REGISTRO_CUIT comes from outside this class and limits every query to one CUIT
                ' register.
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO_FACTURA", registro_factura)
                da.Fill(dsDATOS.ORDENES_PAGO_ORDENES_PAGO_FACTURAS)
            End Using



        End Using


        '——————————————————————- POR SI TIENE DERIVADOS VAMOS A CARGAR DICHO NODO ———————————————————————

        If dsDATOS.ORDENES_PAGO_ORDENES_PAGO_FACTURAS.Rows.Count > 0 Or dsDATOS.COMPRAS_NOTAS_CREDITOS.Rows.Count <> 0 Then


            ' The group is added if orders were found or the credit-note table already has rows.
            ' With notes only, the group appears without a child, because only orders add a leaf
            ' here.
            nodo_primitivos = tv.Nodes.Add("Derivados", "Derivados", "nav_down_green.ico")

            If dsDATOS.ORDENES_PAGO_ORDENES_PAGO_FACTURAS.Rows.Count > 0 Then
                ' The node key is what tv_NodeMouseClick matches to pick the table and grid.
                nodo_primitivos.Nodes.Add("ORDENES_PAGO_ORDENES_PAGO_FACTURAS", "Ordenes de pago", "navigate_right.ico", "navigate_right.ico")
            End If

        End If


        ' Expands every group so the leaves show without extra clicks.
        tv.ExpandAll()



    End Sub

    ''' <summary>
    ''' Runs three queries on one connection: invoices paid by this order, orders this order imputes
    ''' against (primitives) and orders that impute against this order (derived). Then it adds a
    ''' tree group for each side that has rows.
    ''' </summary>
    Public Sub VinculacionesORDENES_PAGO(regisro_recibo As Integer)

        Dim nodo_primitivos As TreeNode

        Dim Consulta As String

        Using cn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER)
            cn.Open()

            ' The type description comes from TIPOS_COMPROBANTE through
            ' COMPRAS_FACTURAS.TIPO_COMPROBANTE. Both joins are LEFT, so a missing invoice or type
            ' gives null fields but keeps the paid IMPORTE.
            Consulta = "SELECT COMPRAS_FACTURAS.REGISTRO, COMPRAS_FACTURAS.FECHA, " & _
            "TIPOS_COMPROBANTE.DESCRIPCION AS DESCRIPCION_TIPO_COMPROBANTE, " & _
            "COMPRAS_FACTURAS.NUMERO1, COMPRAS_FACTURAS.NUMERO2, " & _
            "ORDENES_PAGO_FACTURAS.IMPORTE, " & _
            "COMPRAS_FACTURAS.DESCRIPCION FROM ((ORDENES_PAGO_FACTURAS LEFT JOIN COMPRAS_FACTURAS ON " & _
            "COMPRAS_FACTURAS.REGISTRO_CUIT = ORDENES_PAGO_FACTURAS.REGISTRO_CUIT AND " & _
            "COMPRAS_FACTURAS.REGISTRO = ORDENES_PAGO_FACTURAS.REGISTRO_FACTURA) LEFT JOIN TIPOS_COMPROBANTE ON " & _
            "TIPOS_COMPROBANTE.TIPO = COMPRAS_FACTURAS.TIPO_COMPROBANTE) WHERE ORDENES_PAGO_FACTURAS.REGISTRO_CUIT = " & _
            "@REGISTRO_CUIT AND ORDENES_PAGO_FACTURAS.REGISTRO = @REGISTRO"


            Using da As New SqlClient.SqlDataAdapter(Consulta, cn)
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO", regisro_recibo)
                da.Fill(dsDATOS.COMPRAS_FACTURAS_ORDENES_PAGO_FACTURAS)
            End Using


            ' Primitives: imputation rows whose REGISTRO is this order, showing the order named in
            ' REGISTRO_ORDEN_PAGO. The description is the fixed text 'ORDEN PAGO X'.
            Consulta = "SELECT ORDENES_PAGO.REGISTRO, ORDENES_PAGO.ANULADO, ORDENES_PAGO.FECHA, " & _
                       "'ORDEN PAGO X' AS DESCRIPCION_TIPO_COMPROBANTE, ORDENES_PAGO.NUMERO1, " & _
                       "ORDENES_PAGO.NUMERO2, ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA.IMPORTE, " & _
                       "ORDENES_PAGO.DESCRIPCION FROM (ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA LEFT JOIN ORDENES_PAGO ON " & _
                       "ORDENES_PAGO.REGISTRO_CUIT = ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA.REGISTRO_CUIT AND " & _
                       "ORDENES_PAGO.REGISTRO = ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA.REGISTRO_ORDEN_PAGO) WHERE " & _
                       "ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA.REGISTRO_CUIT = @REGISTRO_CUIT AND " & _
                       "ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA.REGISTRO = @REGISTRO"

            Using da As New SqlClient.SqlDataAdapter(Consulta, cn)
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO", regisro_recibo)
                da.Fill(dsDATOS.ORDENES_PAGO_ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_PRIMITIVOS)
            End Using


            ' Derived: the mirror of the previous query with the two keys swapped. It filters on
            ' REGISTRO_ORDEN_PAGO equal to this order and shows the order in REGISTRO that imputed
            ' against it.
            Consulta = "SELECT ORDENES_PAGO.REGISTRO, ORDENES_PAGO.ANULADO, ORDENES_PAGO.FECHA, " & _
                      "'ORDEN PAGO X' AS DESCRIPCION_TIPO_COMPROBANTE, ORDENES_PAGO.NUMERO1, " & _
                      "ORDENES_PAGO.NUMERO2, ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA.IMPORTE, " & _
                      "ORDENES_PAGO.DESCRIPCION FROM (ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA LEFT JOIN ORDENES_PAGO ON " & _
                      "ORDENES_PAGO.REGISTRO_CUIT = ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA.REGISTRO_CUIT AND " & _
                      "ORDENES_PAGO.REGISTRO = ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA.REGISTRO) WHERE " & _
                      "ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA.REGISTRO_CUIT = @REGISTRO_CUIT AND " & _
                      "ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA.REGISTRO_ORDEN_PAGO = @REGISTRO_ORDEN_PAGO"

            Using da As New SqlClient.SqlDataAdapter(Consulta, cn)
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO_ORDEN_PAGO", regisro_recibo)
                da.Fill(dsDATOS.ORDENES_PAGO_ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_DERIVADOS)
            End Using


        End Using

        '———————————————————————- POR SI TIENE PRIMITIVOS VAMOS A CARGAR DICHO NODO ———————————————————————

        If dsDATOS.COMPRAS_FACTURAS_ORDENES_PAGO_FACTURAS.Rows.Count > 0 Or dsDATOS.ORDENES_PAGO_ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_PRIMITIVOS.Rows.Count > 0 Then

            ' The group is created only when at least one of its two leaves will be added, so it
            ' is never empty.
            nodo_primitivos = tv.Nodes.Add("Primitivos", "Primitivos", "nav_up_green.ico")

            If dsDATOS.COMPRAS_FACTURAS_ORDENES_PAGO_FACTURAS.Rows.Count > 0 Then
                nodo_primitivos.Nodes.Add("COMPRAS_FACTURAS_ORDENES_PAGO_FACTURAS", "Facturas", "navigate_right.ico", "navigate_right.ico")
            End If

            If dsDATOS.ORDENES_PAGO_ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_PRIMITIVOS.Rows.Count > 0 Then
                nodo_primitivos.Nodes.Add("ORDENES_PAGO_ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_PRIMITIVOS", "Recibos", "navigate_right.ico", "navigate_right.ico")
            End If

        End If

        '——————————————————————- POR SI TIENE DERIVADOS VAMOS A CARGAR DICHO NODO ———————————————————————

        If dsDATOS.ORDENES_PAGO_ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_DERIVADOS.Rows.Count > 0 Then


            ' Added only when derived imputations exist, so "Derivados" always has its "Ordenes de
            ' pago" leaf here.
            nodo_primitivos = tv.Nodes.Add("Derivados", "Derivados", "nav_down_green.ico")

            If dsDATOS.ORDENES_PAGO_ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_DERIVADOS.Rows.Count > 0 Then
                nodo_primitivos.Nodes.Add("ORDENES_PAGO_ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_DERIVADOS", "Ordenes de pago", "navigate_right.ico", "navigate_right.ico")
            End If

        End If

        ' Expands both groups so every loaded link is visible at once.
        tv.ExpandAll()

    End Sub
End Class
