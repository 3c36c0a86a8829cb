' Lists and edits the stock-control types linked to one sale item, given by PARAMETRO_CODIGO,
' which must be set before the form loads. Load fills dt with that item's rows for the current
' REGISTRO_CUIT and shows them sorted by TIPO. Add and delete each write to the database in their
' own committed transaction, then update dt directly instead of reloading it.
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmArchivos_tabla_items_venta_tipos_item_stock
    Public PARAMETRO_CODIGO As String
    Public dt As New DataTable
    Private bs As New BindingSource

    Private Sub frmArchivos_tabla_items_venta_tipos_stock_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Using da As New SqlClient.SqlDataAdapter("SELECT * FROM TABLA_ITEMS_VENTA_TIPOS_ITEM_STOCK WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            da.SelectCommand.Parameters.AddWithValue("@CODIGO", Me.PARAMETRO_CODIGO)
            da.Fill(Me.dt)
        End Using
        Me.bs.DataSource = Me.dt
        ' Sorting the view by TIPO keeps rows added later in order and lets Find locate them by
        ' that column.
        Me.bs.Sort = "TIPO"
        Me.dg.DataSource = Me.bs
    End Sub

    Private Sub NuevoToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NuevoToolStripButton1.Click
        With frmArchivos_tabla_items_venta_tipos_item_stock_grabar
            .PARAMETRO_CODIGO = Me.PARAMETRO_CODIGO
            .ShowDialog()
            ' The dialog reports a confirmed entry by leaving CANCELADO False.
            If .CANCELADO = False Then
                Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    cn.Open()
                    Dim tx As SqlClient.SqlTransaction = cn.BeginTransaction
                    ' The insert is committed before the local row is added, so if it throws, the
                    ' grid is left unchanged.
                    oTABLA_ITEMS_VENTA_TIPOS_ITEM_STOCK.INSERT(tx, Me.PARAMETRO_CODIGO, .txtTipo.Text)
                    tx.Commit()
                End Using
                ' Only TIPO is filled in the new local row; its other columns stay empty until the
                ' form is loaded again.
                Dim oRow As DataRow = Me.dt.NewRow()
                oRow("TIPO") = .txtTipo.Text
                Me.dt.Rows.Add(oRow)
                Me.bs.Position = Me.bs.Find("TIPO", .txtTipo.Text)
                oMessageBox.MostrarInformacion("El registro ha sido grabado.", "ARCHIVOS > TABLA ITEMS VENTA > TIPOS PARA CONTROL DE STOCK > Grabar")
            End If
            ' The dialog is disposed whether it was cancelled or confirmed.
            .Dispose()
        End With
    End Sub

    Private Sub BorrarToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BorrarToolStripButton1.Click
        If Me.dg.CurrentRow Is Nothing Then
            oMessageBox.MostrarError("Seleccione un registro.", "ARCHIVOS > TABLA ITEMS VENTA > TIPOS PARA CONTROL DE STOCK > Borrar", "", Nothing)
            Exit Sub
        End If
        ' A type already used by stock movements cannot be deleted.
        If oASIENTOS_STOCK_ITEMS.EXISTE_TIPO_ITEM_STOCK(Me.PARAMETRO_CODIGO, Me.dg.CurrentRow.Cells(Me.dgcTipo.Name).Value.ToString) Then
            oMessageBox.MostrarError("El tipo de item ya registra movimientos de stock.", "ARCHIVOS > TABLA ITEMS VENTA > TIPOS PARA CONTROL DE STOCK > Borrar", "", Nothing)
            Exit Sub
        End If
        ' Button2 makes "No" the default answer.
        If oMessageBox.MostrarErrorReintentoSiNo("Está seguro que desea borrar el registro?", "ARCHIVOS > TABLA ITEMS VENTA > TIPOS PARA CONTROL DE STOCK > Borrar", MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then Exit Sub
        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Dim tx As SqlClient.SqlTransaction = cn.BeginTransaction
            oTABLA_ITEMS_VENTA_TIPOS_ITEM_STOCK.DELETE(tx, Me.PARAMETRO_CODIGO, Me.dg.CurrentRow.Cells(Me.dgcTipo.Name).Value.ToString)
            tx.Commit()
        End Using
        Me.dg.Rows.Remove(Me.dg.CurrentRow)
        ' Removing the bound row marks its DataRow as deleted; AcceptChanges then drops it from
        ' dt.
        Me.dt.AcceptChanges()
    End Sub
End Class
