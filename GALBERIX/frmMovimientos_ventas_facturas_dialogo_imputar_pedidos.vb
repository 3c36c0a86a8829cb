' A modal dialog for building and editing the list of order lines imputed to a sale, kept in the
' IMPUTACIONES_PEDIDOS table of RETORNO_IMPUTACIONES_PEDIDOS and shown in the grid through a
' sorted BindingSource. The caller sets PARAMETRO_DATATABLE_VENTAS_FACTURAS_PEDIDOS and
' PARAMETRO_NUMERO_CLIENTE before the form loads. Load copies each incoming line and fills in its
' order and item details from SQL Server. The toolbar adds still-pending lines through a secondary
' dialog, edits a quantity through another dialog, or deletes grid rows, and the record count is
' refreshed after loading, adding or deleting. Accept and Cancel only set CANCELADO and hide the
' form, so the result table stays readable after ShowDialog returns.
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla
Public Class frmMovimientos_ventas_facturas_dialogo_imputar_pedidos
#Region "Variables Globales"
    ''' <summary>
    ''' Starts True, so closing the dialog any way other than cmdAceptar or F12 reports it as
    ''' cancelled.
    ''' </summary>
    Public CANCELADO As Boolean = True
    ''' <summary>
    ''' Used only by the add query, to limit pending orders to this client.
    ''' </summary>
    Public PARAMETRO_NUMERO_CLIENTE As Long
    ''' <summary>
    ''' Must be assigned before the form loads, because Load iterates it with no Nothing check.
    ''' </summary>
    Public PARAMETRO_DATATABLE_VENTAS_FACTURAS_PEDIDOS As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_PEDIDOSDataTable
    ''' <summary>
    ''' Result table, bound to the grid; FindByNUMERO_LOCAL_PEDIDOREGISTRO_PEDIDORENGLON_PEDIDO
    ''' shows its key is local number, record and line.
    ''' </summary>
    Public RETORNO_IMPUTACIONES_PEDIDOS As New DataSetMovimientos_ventas_facturas_imputar_pedidos
    Dim bsDATAGRID_IMPUTACIONES_PEDIDOS As New BindingSource
#End Region
    Sub New()
        InitializeComponent()
        bsDATAGRID_IMPUTACIONES_PEDIDOS.DataSource = RETORNO_IMPUTACIONES_PEDIDOS.IMPUTACIONES_PEDIDOS
        ' Rows appear by order date and numbers, whatever order they were added in, so lines added
        ' later slot into place.
        bsDATAGRID_IMPUTACIONES_PEDIDOS.Sort = "FECHA, NUMERO1, NUMERO2, RENGLON_PEDIDO"
        ' Grid columns come from the designer; auto-generation would add a column for every table
        ' field.
        dg.AutoGenerateColumns = False
        dg.DataSource = bsDATAGRID_IMPUTACIONES_PEDIDOS
    End Sub
    Private Sub frmMovimientos_ventas_facturas_dialogo_imputar_pedidos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Each incoming line opens its own connection and runs one query, so N lines cost N round
        ' trips.
        For Each oVENTA_FACTURA_PEDIDO As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_PEDIDOSRow In PARAMETRO_DATATABLE_VENTAS_FACTURAS_PEDIDOS
            Dim oVentas_pedidos_items_facturas_padre As DataSetMovimientos_ventas_facturas_imputar_pedidos.IMPUTACIONES_PEDIDOSRow = RETORNO_IMPUTACIONES_PEDIDOS.IMPUTACIONES_PEDIDOS.NewIMPUTACIONES_PEDIDOSRow()
            oVentas_pedidos_items_facturas_padre.NUMERO_LOCAL_PEDIDO = oVENTA_FACTURA_PEDIDO.NUMERO_LOCAL_PEDIDO
            oVentas_pedidos_items_facturas_padre.REGISTRO_PEDIDO = oVENTA_FACTURA_PEDIDO.REGISTRO_PEDIDO
            oVentas_pedidos_items_facturas_padre.RENGLON_PEDIDO = oVENTA_FACTURA_PEDIDO.RENGLON_PEDIDO
            oVentas_pedidos_items_facturas_padre.CANTIDAD = oVENTA_FACTURA_PEDIDO.CANTIDAD
            Using oCONEXION As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                oCONEXION.Open()
                ' SELECT * is what supplies the TIPO_UNIDAD_MEDIDA and UNIDAD_MEDIDA values read
                ' below, since they are not listed explicitly.
                Dim ssql As String = "
            SELECT *, 
            VENTAS_PEDIDOS.FECHA,  
            VENTAS_PEDIDOS.NUMERO1,  
            VENTAS_PEDIDOS.NUMERO2,  
            VENTAS_PEDIDOS_ITEMS.CODIGO,  
            VENTAS_PEDIDOS_ITEMS.DESCRIPCION,  
            VENTAS_PEDIDOS_ITEMS.TIPO_ITEM_STOCK  
            FROM VENTAS_PEDIDOS_ITEMS  
            INNER JOIN VENTAS_PEDIDOS ON 
            VENTAS_PEDIDOS.REGISTRO_CUIT = VENTAS_PEDIDOS_ITEMS.REGISTRO_CUIT AND 
            VENTAS_PEDIDOS.REGISTRO = VENTAS_PEDIDOS_ITEMS.REGISTRO  
            WHERE 
            VENTAS_PEDIDOS_ITEMS.REGISTRO_CUIT = @REGISTRO_CUIT AND 
            VENTAS_PEDIDOS_ITEMS.NUMERO_LOCAL = @NUMERO_LOCAL AND 
            VENTAS_PEDIDOS_ITEMS.REGISTRO = @REGISTRO AND 
            VENTAS_PEDIDOS_ITEMS.RENGLON = @RENGLON_PEDIDO"
                Using oCMD As New SqlClient.SqlCommand(ssql, oCONEXION)
                    oCMD.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    oCMD.Parameters.AddWithValue("@NUMERO_LOCAL", oVENTA_FACTURA_PEDIDO.NUMERO_LOCAL_PEDIDO)
                    oCMD.Parameters.AddWithValue("@REGISTRO", oVENTA_FACTURA_PEDIDO.REGISTRO_PEDIDO)
                    oCMD.Parameters.AddWithValue("@RENGLON_PEDIDO", oVENTA_FACTURA_PEDIDO.RENGLON_PEDIDO)
                    Dim oDR As SqlClient.SqlDataReader = oCMD.ExecuteReader
                    ' The Read result is not tested, so every incoming line must still exist in
                    ' VENTAS_PEDIDOS_ITEMS; with no row, the Item reads below raise an exception.
                    oDR.Read()
                    ' CDate, CInt and CShort throw on DBNull, so these columns must be filled in
                    ' the database.
                    oVentas_pedidos_items_facturas_padre.FECHA = CDate(oDR.Item("FECHA"))
                    oVentas_pedidos_items_facturas_padre.NUMERO1 = CInt(oDR.Item("NUMERO1"))
                    oVentas_pedidos_items_facturas_padre.NUMERO2 = CInt(oDR.Item("NUMERO2"))
                    oVentas_pedidos_items_facturas_padre.CODIGO = oDR.Item("codigo").ToString
                    oVentas_pedidos_items_facturas_padre.DESCRIPCION = oDR.Item("descripcion").ToString
                    oVentas_pedidos_items_facturas_padre.TIPO_UNIDAD_MEDIDA = CShort(oDR.Item("tipo_unidad_medida"))
                    oVentas_pedidos_items_facturas_padre.UNIDAD_MEDIDA = oDR.Item("unidad_medida").ToString
                    oVentas_pedidos_items_facturas_padre.TIPO_ITEM_STOCK = oDR.Item("TIPO_ITEM_STOCK").ToString
                    oDR.Close()
                End Using
            End Using
            oVentas_pedidos_items_facturas_padre.CANTIDAD = oVENTA_FACTURA_PEDIDO.CANTIDAD
            ' The row joins the table only once all fields are set, so a missing required value
            ' fails before anything reaches the grid.
            RETORNO_IMPUTACIONES_PEDIDOS.IMPUTACIONES_PEDIDOS.AddIMPUTACIONES_PEDIDOSRow(oVentas_pedidos_items_facturas_padre)
        Next
        Totaliza()
    End Sub
    Private Sub frmMovimientos_ventas_facturas_dialogo_imputar_pedidos_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        ' F12 is a keyboard shortcut for Accept, with the same effect.
        If e.KeyCode = Keys.F12 Then
            cmdAceptar_Click(sender, e)
        End If
    End Sub
    ''' <summary>
    ''' Offers the client's pending product lines that are not already in the grid, and appends
    ''' those the user confirms in the add dialog.
    ''' </summary>
    Private Sub AgregarTodosToolStripButton_Click(sender As Object, e As EventArgs) Handles AgregarTodosToolStripButton.Click
        Dim oDATOS_PENDIENTES As New DataTable
        Using oCONEXION As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            oCONEXION.Open()
            ' Pending quantity is CANTIDAD minus CANTIDAD_IMPUTADO minus CANTIDAD_ANULADO; for
            ' example 10 ordered, 3 imputed and 2 voided leaves 5. Lines at zero or below, voided
            ' orders, and items whose TIPO_ITEM is not PRODUCTO are excluded.
            Dim ssql As String = "
         SELECT VENTAS_PEDIDOS.REGISTRO,  
         VENTAS_PEDIDOS.FECHA,  
         VENTAS_PEDIDOS.NUMERO1,  
         VENTAS_PEDIDOS.NUMERO2,  
         VENTAS_PEDIDOS_ITEMS.RENGLON,  
         VENTAS_PEDIDOS_ITEMS.CODIGO,  
         VENTAS_PEDIDOS_ITEMS.DESCRIPCION,  
         VENTAS_PEDIDOS_ITEMS.UNIDAD_MEDIDA,  
         VENTAS_PEDIDOS_ITEMS.TIPO_ITEM_STOCK,  
         VENTAS_PEDIDOS_ITEMS.CANTIDAD - VENTAS_PEDIDOS_ITEMS.CANTIDAD_IMPUTADO - VENTAS_PEDIDOS_ITEMS.CANTIDAD_ANULADO AS CANTIDAD_FALTA_FACTURAR  
         FROM ((VENTAS_PEDIDOS_ITEMS  
         INNER JOIN VENTAS_PEDIDOS ON VENTAS_PEDIDOS.REGISTRO_CUIT = VENTAS_PEDIDOS_ITEMS.REGISTRO_CUIT AND VENTAS_PEDIDOS.REGISTRO = VENTAS_PEDIDOS_ITEMS.REGISTRO)  
         INNER JOIN TABLA_ITEMS_VENTA ON TABLA_ITEMS_VENTA.REGISTRO_CUIT = VENTAS_PEDIDOS_ITEMS.REGISTRO_CUIT AND TABLA_ITEMS_VENTA.CODIGO = VENTAS_PEDIDOS_ITEMS.CODIGO)  
         WHERE 
         VENTAS_PEDIDOS.REGISTRO_CUIT = @REGISTRO_CUIT AND  
         VENTAS_PEDIDOS.NUMERO_CLIENTE = @NUMERO_CLIENTE AND  
         VENTAS_PEDIDOS.ANULADO = 0 AND  
         TABLA_ITEMS_VENTA.TIPO_ITEM = @TIPO_ITEM AND  
         VENTAS_PEDIDOS_ITEMS.CANTIDAD - VENTAS_PEDIDOS_ITEMS.CANTIDAD_ANULADO - VENTAS_PEDIDOS_ITEMS.CANTIDAD_IMPUTADO > 0  
         ORDER BY VENTAS_PEDIDOS.FECHA,  
         VENTAS_PEDIDOS.NUMERO1,  
         VENTAS_PEDIDOS.NUMERO2
         "
            Using oRS As New SqlClient.SqlDataAdapter(ssql, oCONEXION)
                oRS.SelectCommand.Parameters.AddWithValue("REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                oRS.SelectCommand.Parameters.AddWithValue("NUMERO_CLIENTE", PARAMETRO_NUMERO_CLIENTE)
                oRS.SelectCommand.Parameters.AddWithValue("@TIPO_ITEM", mTiposGeneral.TiposItemsVentaENUM.PRODUCTO)
                oRS.Fill(oDATOS_PENDIENTES)
            End Using
        End Using
        For Each oRenglon As DataSetMovimientos_ventas_facturas_imputar_pedidos.IMPUTACIONES_PEDIDOSRow In RETORNO_IMPUTACIONES_PEDIDOS.IMPUTACIONES_PEDIDOS
            Dim oResultado() As DataRow = oDATOS_PENDIENTES.Select("REGISTRO = " & oRenglon.REGISTRO_PEDIDO & " AND RENGLON = " & CInt(oRenglon.RENGLON_PEDIDO))
            If oResultado.Length > 0 Then
                oDATOS_PENDIENTES.Rows.Remove(oResultado(0))
            End If
        Next
        ' Checked after the filter, so the message also appears when every pending line is already
        ' in the grid.
        If oDATOS_PENDIENTES.Rows.Count = 0 Then
            oMessageBox.MostrarInformacion("No se encontraron pedidos sin facturas.", "MOVIMIENTOS > FACTURACION > IMPUTACION DE PEDIDOS > Agregar")
        Else
            ' Uses the form's default instance; the Dispose below makes the next access create a
            ' fresh form with an empty list.
            With frmMovimientos_ventas_facturas_dialogo_imputar_pedidos_agregar
                For Each oFila As DataRow In oDATOS_PENDIENTES.Rows
                    Dim oListItem As ListViewItem = .lv.Items.Add("")
                    oListItem.SubItems.Add(oFila.Item("registro").ToString)
                    ' Order numbers are zero-padded, e.g. NUMERO1 12 shows as "00012" and NUMERO2
                    ' 345 as "00000345".
                    oListItem.SubItems.Add(Format(oFila.Item("fecha"), "dd/MM/yyyy"))
                    oListItem.SubItems.Add(Format(oFila.Item("numero1"), "00000"))
                    oListItem.SubItems.Add(Format(oFila.Item("numero2"), "00000000"))
                    oListItem.SubItems.Add(oFila.Item("renglon").ToString)
                    oListItem.SubItems.Add(oFila.Item("codigo").ToString)
                    oListItem.SubItems.Add(oFila.Item("descripcion").ToString)
                    oListItem.SubItems.Add(oFila.Item("unidad_medida").ToString)
                    oListItem.SubItems.Add(oFila.Item("TIPO_ITEM_STOCK").ToString)
                    oListItem.SubItems.Add(Format(oFila.Item("cantidad_falta_facturar"), FORMATO_CANTIDAD))
                Next

                .ShowDialog()
                ' Only lines confirmed in the add dialog are copied; on cancel the table is left
                ' unchanged.
                If Not .cancelado Then
                    For Each oRenglon As DataSetMovimientos_ventas_facturas_dialogo_imputar_pedidos_agregar.IMPUTACIONES_PEDIDOSRow In .RETORNO_DATATABLE_IMPUTACIONES_PEDIDOS
                        Dim oVentas_pedidos_items_facturas_padre As DataSetMovimientos_ventas_facturas_imputar_pedidos.IMPUTACIONES_PEDIDOSRow = RETORNO_IMPUTACIONES_PEDIDOS.IMPUTACIONES_PEDIDOS.NewIMPUTACIONES_PEDIDOSRow()
                        oVentas_pedidos_items_facturas_padre.NUMERO_LOCAL_PEDIDO = oRenglon.NUMERO_LOCAL_PEDIDO
                        oVentas_pedidos_items_facturas_padre.REGISTRO_PEDIDO = oRenglon.REGISTRO_PEDIDO
                        oVentas_pedidos_items_facturas_padre.RENGLON_PEDIDO = oRenglon.RENGLON_PEDIDO
                        ' Order and item details come from the shared lookup helpers, keyed by the
                        ' returned NUMERO_LOCAL and record, plus the line for item fields, rather
                        ' than from the pending query.
                        oVentas_pedidos_items_facturas_padre.FECHA = oVENTAS_PEDIDOS.SELECT_FECHA(oRenglon.NUMERO_LOCAL, oRenglon.REGISTRO_PEDIDO)
                        oVentas_pedidos_items_facturas_padre.NUMERO1 = oVENTAS_PEDIDOS.SELECT_NUMERO1(oRenglon.NUMERO_LOCAL, oRenglon.REGISTRO_PEDIDO)
                        oVentas_pedidos_items_facturas_padre.NUMERO2 = oVENTAS_PEDIDOS.SELECT_NUMERO2(oRenglon.NUMERO_LOCAL, oRenglon.REGISTRO_PEDIDO)
                        oVentas_pedidos_items_facturas_padre.CODIGO = oVENTAS_PEDIDOS_ITEMS.SELECT_ITEMS_CODIGO(oRenglon.NUMERO_LOCAL, oRenglon.REGISTRO_PEDIDO, oRenglon.RENGLON_PEDIDO)
                        oVentas_pedidos_items_facturas_padre.DESCRIPCION = oVENTAS_PEDIDOS_ITEMS.SELECT_ITEMS_DESCRIPCION(oRenglon.NUMERO_LOCAL, oRenglon.REGISTRO_PEDIDO, oRenglon.RENGLON_PEDIDO)
                        oVentas_pedidos_items_facturas_padre.TIPO_UNIDAD_MEDIDA = oVENTAS_PEDIDOS_ITEMS.SELECT_ITEMS_TIPO_UNIDAD_MEDIDA(oRenglon.NUMERO_LOCAL, oRenglon.REGISTRO_PEDIDO, oRenglon.RENGLON_PEDIDO)
                        ' The unit of measure comes from the item catalog, looked up by the order
                        ' line's code.
                        oVentas_pedidos_items_facturas_padre.UNIDAD_MEDIDA = oTABLA_ITEMS_VENTA.SELECT_UNIDAD_MEDIDA(oVENTAS_PEDIDOS_ITEMS.SELECT_ITEMS_CODIGO(oRenglon.NUMERO_LOCAL, oRenglon.REGISTRO_PEDIDO, oRenglon.RENGLON_PEDIDO), Nothing)
                        oVentas_pedidos_items_facturas_padre.TIPO_ITEM_STOCK = oRenglon.TIPO_ITEM_STOCK
                        oVentas_pedidos_items_facturas_padre.CANTIDAD = oRenglon.CANTIDAD
                        ' Because the table is keyed by local number, record and line, adding a
                        ' line already present raises a constraint error; the filter above keeps
                        ' those lines out of the offer.
                        RETORNO_IMPUTACIONES_PEDIDOS.IMPUTACIONES_PEDIDOS.AddIMPUTACIONES_PEDIDOSRow(oVentas_pedidos_items_facturas_padre)
                    Next
                    Totaliza()
                End If
                ' Disposed even when cancelled, which resets the default instance and its list.
                .Dispose()
            End With
        End If
    End Sub
    Private Sub Totaliza()
        ' Shows how many imputation rows the table currently holds.
        RegistrosToolStripStatusLabel2.Text = RETORNO_IMPUTACIONES_PEDIDOS.IMPUTACIONES_PEDIDOS.Count.ToString
    End Sub
    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        ' Hide ends the ShowDialog loop without disposing, so the caller can still read CANCELADO
        ' and the result dataset.
        Me.Hide()
    End Sub
    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        CANCELADO = False
        Me.Hide()
    End Sub
    ''' <summary>
    ''' Locates the table row from the key cells of the current grid row, so the key columns must be
    ''' present in the grid.
    ''' </summary>
    Private Sub ModificarToolStripButton1_Click(sender As Object, e As EventArgs) Handles ModificarToolStripButton1.Click
        If dg.CurrentRow Is Nothing Then
            MessageBox.Show("Seleccione un renglón.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            ' CByte requires the local number to be between 0 and 255.
            Dim NUMERO_LOCAL_PEDIDO As Byte = CByte(dg.CurrentRow.Cells(dgcNumero_local_pedido.Name).Value)
            Dim REGISTRO_PEDIDO As Integer = CInt(dg.CurrentRow.Cells(dgcRegistro.Name).Value)
            Dim RENGLON_PEDIDO As Int16 = CShort(dg.CurrentRow.Cells(dgcRenglon.Name).Value)
            Dim oVENTAS_FACTURAS_PAGOS As DataSetMovimientos_ventas_facturas_imputar_pedidos.IMPUTACIONES_PEDIDOSRow = RETORNO_IMPUTACIONES_PEDIDOS.IMPUTACIONES_PEDIDOS.FindByNUMERO_LOCAL_PEDIDOREGISTRO_PEDIDORENGLON_PEDIDO(NUMERO_LOCAL_PEDIDO, REGISTRO_PEDIDO, RENGLON_PEDIDO)
            With frmMovimientos_ventas_facturas_dialogo_imputar_pedidos_modificar
                ' The modify dialog receives only the record and line, not the local number.
                .parametro_registro_pedido = oVENTAS_FACTURAS_PAGOS.REGISTRO_PEDIDO
                .parametro_renglon_pedido = oVENTAS_FACTURAS_PAGOS.RENGLON_PEDIDO
                .ShowDialog()
                If Not .cancelado Then
                    'ACTUALIZO EL VALOR EN EL VECTOR
                    oVENTAS_FACTURAS_PAGOS.CANTIDAD = Decimal.Parse(.txtCantidad.Text)
                End If
                .Dispose()
            End With
        End If
    End Sub
    Private Sub BorrarToolStripButton_Click(sender As Object, e As EventArgs) Handles BorrarToolStripButton.Click
        ' Selected rows take priority; the current row is deleted only when nothing is selected.
        If dg.SelectedRows.Count > 0 Then
            For Each oFila As DataGridViewRow In dg.SelectedRows
                ' Removing a bound grid row deletes the underlying DataRow through the
                ' BindingSource.
                dg.Rows.Remove(oFila)
            Next
        Else
            If dg.CurrentRow Is Nothing Then
                MessageBox.Show("Seleccione un renglón.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            Else
                dg.Rows.Remove(dg.CurrentRow)
            End If
        End If
        ' Commits the deletions, so rows in the Deleted state leave the table and the count in
        ' Totaliza matches the grid. It also marks every remaining row as Unchanged, including
        ' edited quantities.
        RETORNO_IMPUTACIONES_PEDIDOS.AcceptChanges()
        Totaliza()
    End Sub
End Class
