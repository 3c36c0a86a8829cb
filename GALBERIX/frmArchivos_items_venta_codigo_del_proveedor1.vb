''' <summary>
''' Lists the supplier-specific codes stored for one sale item code, filtered by the current
''' REGISTRO_CUIT, and lets the user add or delete them. PARAMETRO_CODIGO must be set before the
''' form loads, because Load filters by it. Adding picks a supplier through oBuscar_proveedor and
''' hands it to frmArchivos_items_venta_codigo_del_proveedor2. If that dialog is not cancelled, the
''' saved row is reloaded and imported into dtProveedores. Deleting runs in a committed transaction
''' and then removes the row from the grid and the table. The grid reads dtProveedores through
''' bsProveedores, so both edits show on screen without a full reload.
''' </summary>
Public Class frmArchivos_items_venta_codigo_del_proveedor1
    Public CANCELADO As Boolean = True
    Public PARAMETRO_CODIGO As String
    Private dtProveedores As New DataTable
    Private bsProveedores As New BindingSource

    Private Sub frmArchivos_items_venta_codigo_del_proveedor1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The adapter gets a connection string rather than a connection, so Fill opens and closes
        ' the connection on its own.
        Using daProveedores As New SqlClient.SqlDataAdapter(Fenix_Datos_GT.oTABLA_ITEMS_VENTA_CODIGO_PROVEEDOR.SQL _
                                                             & " WHERE TABLA_ITEMS_VENTA_CODIGO_PROVEEDOR.REGISTRO_CUIT = @REGISTRO_CUIT AND TABLA_ITEMS_VENTA_CODIGO_PROVEEDOR.CODIGO = @CODIGO", Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            daProveedores.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
            daProveedores.SelectCommand.Parameters.AddWithValue("@CODIGO", PARAMETRO_CODIGO)
            daProveedores.Fill(dtProveedores)
        End Using
        bsProveedores.DataSource = dtProveedores
        ' Columns come only from the designer, and each is matched to a table column by its
        ' DataPropertyName.
        dg.AutoGenerateColumns = False
        bsProveedores.Sort = "NOMBRE_PROVEEDOR"
        dg.DataSource = bsProveedores
    End Sub

    Private Sub NuevoToolStripButton_Click(sender As Object, e As EventArgs) Handles NuevoToolStripButton.Click
        Dim rParamNumero_Proveedor As Integer = oBuscar_proveedor.Buscar
        ' Integer Nothing is 0, so this goes on only when the search returned a supplier number
        ' other than 0.
        If rParamNumero_Proveedor <> Nothing Then
            ' Stops a second code being set for the same item and supplier before the entry dialog
            ' opens.
            If Fenix_Datos_GT.oTABLA_ITEMS_VENTA_CODIGO_PROVEEDOR.EXISTE(PARAMETRO_CODIGO, rParamNumero_Proveedor) Then
                Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("El código para este proveedor ya está establecido.", "ARCHIVOS > ITEMS DE VENTA > Código por proveedor", "", Nothing)
                Exit Sub
            End If
            Dim ofrm As frmArchivos_items_venta_codigo_del_proveedor2 = My.Forms.frmArchivos_items_venta_codigo_del_proveedor2
            ofrm.PARAMETRO_CODIGO = PARAMETRO_CODIGO
            ofrm.PARAMETRO_NUMERO_PROVEEDOR = rParamNumero_Proveedor
            ofrm.ShowDialog()
            ' Only a confirmed dialog adds a row; a cancelled one leaves the grid untouched.
            If ofrm.CANCELADO = False Then
                Dim dtProveedor As New DataTable
                Using daProveedor As New SqlClient.SqlDataAdapter(Fenix_Datos_GT.oTABLA_ITEMS_VENTA_CODIGO_PROVEEDOR.SQL _
                            & " WHERE TABLA_ITEMS_VENTA_CODIGO_PROVEEDOR.REGISTRO_CUIT = @REGISTRO_CUIT AND TABLA_ITEMS_VENTA_CODIGO_PROVEEDOR.CODIGO = @CODIGO AND CODIGO_ITEM_PROVEEDOR = @CODIGO_ITEM_PROVEEDOR", Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    daProveedor.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
                    daProveedor.SelectCommand.Parameters.AddWithValue("@CODIGO", PARAMETRO_CODIGO)
                    ' The supplier's item code comes from the dialog's text box, so the dialog is
                    ' read here before it is disposed.
                    daProveedor.SelectCommand.Parameters.AddWithValue("@CODIGO_ITEM_PROVEEDOR", ofrm.txtCodigo_item_proveedor.Text)
                    daProveedor.Fill(dtProveedor)
                    ' The first row of this supplier needs the reload to find the saved code; the imported
                    ' row takes its place in the grid by the name sort.
                    dtProveedores.ImportRow(dtProveedor.Select("[" & dgcNumero_proveedor.DataPropertyName & "] = " & rParamNumero_Proveedor)(0))
                End Using
            End If
            ' Disposing the My.Forms default instance makes the next access create a fresh form,
            ' so values from this call do not carry over.
            ofrm.Dispose()
            ofrm = Nothing
        End If
    End Sub

    Private Sub BorrarToolStripButton_Click(sender As Object, e As EventArgs) Handles BorrarToolStripButton.Click
        If dg.CurrentRow Is Nothing Then
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("Seleccione una fila válida.", "ARCHIVOS > ITEMS DE VENTA > Código por proveedor", "", Nothing)
            Exit Sub
        End If
        ' The supplier number is read from the selected row before that row is removed below.
        Dim rParamNumero_proveedor As Integer = dg.CurrentRow.Cells(dgcNumero_proveedor.Name).Value
        If Fenix_Datos_GT.oTABLA_ITEMS_VENTA_CODIGO_PROVEEDOR.EXISTE(PARAMETRO_CODIGO, rParamNumero_proveedor) = False Then
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("El código para este proveedor ya está establecido.", "ARCHIVOS > ITEMS DE VENTA > Código por proveedor", "", Nothing)
            Exit Sub
        End If
        Using oSQLConnection As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            oSQLConnection.Open()
            ' If DELETE throws, Commit is skipped and disposing the connection rolls the open
            ' transaction back, so the grid keeps the row.
            Dim oSQLTransaction As SqlClient.SqlTransaction = oSQLConnection.BeginTransaction
            Fenix_Datos_GT.oTABLA_ITEMS_VENTA_CODIGO_PROVEEDOR.DELETE(oSQLTransaction, PARAMETRO_CODIGO, rParamNumero_proveedor)
            oSQLTransaction.Commit()
        End Using
        ' Removing the bound grid row deletes the matching row of dtProveedores through
        ' bsProveedores.
        dg.Rows.Remove(dg.CurrentRow)
        ' Accepts the deletion locally so the table keeps no row marked Deleted for a database
        ' that already lost it.
        dtProveedores.AcceptChanges()
        Fenix_Mensajes_Pantalla.oMessageBox.MostrarInformacion("El registro ha sido borrado.", "ARCHIVOS > ITEMS DE VENTA > Códigos por proveedor.")
    End Sub

    Private Sub frmArchivos_items_venta_codigo_del_proveedor1_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Escape Then
            ' Escape takes the same path as the exit button, so both close the form the same way.
            SalirToolStripButton_Click(sender, e)
        End If
    End Sub

    Private Sub SalirToolStripButton_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton.Click
        Me.Close()
    End Sub


End Class
