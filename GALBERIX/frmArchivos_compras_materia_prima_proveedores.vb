' Lists the suppliers linked to one raw-material item code and lets the user add, edit or delete
' those links. The caller sets PARAMETRO_CODIGO_MATERIA_PRIMA before the form loads. Load fills
' one local table with every supplier row for that code, and the grid shows it through a binding
' source sorted by supplier name. Adding and editing go through the modal
' frmArchivos_compras_materia_prima_proveedores_grabar form. After a save, only the affected row
' is read back from the database and merged into the local table, so the whole list is not
' reloaded.
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmArchivos_compras_materia_prima_proveedores

    Public CANCELADO As Boolean = True
    Public PARAMETRO_CODIGO_MATERIA_PRIMA As String

    ''' <summary>
    ''' Holds the loaded rows for the whole life of the form. Add, edit and delete all change this
    ''' table in place.
    ''' </summary>
    Dim dtRERGISTROS As New DataTable
    Dim bsREGISTROS As New BindingSource

    Private Sub frmArchivos_compras_materia_prima_proveedores_Load(sender As Object, e As EventArgs) Handles Me.Load
        txtDescripcion_materia_prima.Text = PARAMETRO_CODIGO_MATERIA_PRIMA & " - " & oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION(PARAMETRO_CODIGO_MATERIA_PRIMA, Nothing)

        ' A Nothing code is sent as an empty string, so the query then returns no rows and the
        ' grid starts empty.
        Using cnn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cnn.Open()

            Dim strSql As String = oTABLA_ITEMS_VENTA_PROVEEDORES.SQL & " WHERE TABLA_ITEMS_VENTA_PROVEEDORES.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND TABLA_ITEMS_VENTA_PROVEEDORES.CODIGO = @CODIGO"

            Using da As New SqlClient.SqlDataAdapter(strSql, cnn)
                da.SelectCommand.Parameters.AddWithValue("@CODIGO", If(PARAMETRO_CODIGO_MATERIA_PRIMA, ""))
                da.Fill(dtRERGISTROS)

                bsREGISTROS.DataSource = dtRERGISTROS
                ' Sorting by supplier name means a grid index is not the insertion order, so later
                ' code finds rows by NUMERO_PROVEEDOR instead of by position.
                bsREGISTROS.Sort = "NOMBRE_PROVEEDOR"

                dg.AutoGenerateColumns = False
                dg.DataSource = bsREGISTROS
            End Using
        End Using

        TOTALIZA()
    End Sub

    Private Sub NuevoToolStripButton_Click(sender As Object, e As EventArgs) Handles NuevoToolStripButton.Click
        ' Uses the dialog's default instance, and the Dispose at the end of this block throws it
        ' away. The next access then builds a fresh instance, so no field values carry over
        ' between uses.
        With frmArchivos_compras_materia_prima_proveedores_grabar
            .PARAMETRO_CODIGO_MATERIA_PRIMA = PARAMETRO_CODIGO_MATERIA_PRIMA
            .ShowDialog()

            If Not .CANCELADO Then
                Using cnn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    cnn.Open()

                    Dim strSql As String = oTABLA_ITEMS_VENTA_PROVEEDORES.SQL & " WHERE TABLA_ITEMS_VENTA_PROVEEDORES.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND TABLA_ITEMS_VENTA_PROVEEDORES.CODIGO = @CODIGO AND NUMERO_PROVEEDOR = @NUMERO_PROVEEDOR"

                    Using da As New SqlClient.SqlDataAdapter(strSql, cnn)
                        da.SelectCommand.Parameters.AddWithValue("@CODIGO", If(PARAMETRO_CODIGO_MATERIA_PRIMA, ""))
                        da.SelectCommand.Parameters.AddWithValue("@NUMERO_PROVEEDOR", .txtNumero_proveedor.Text)

                        Dim dtAUX As New DataTable

                        da.Fill(dtAUX)

                        ' Only the newly saved row is fetched and imported, and the rows already
                        ' loaded stay as they are.
                        dtRERGISTROS.ImportRow(dtAUX.Rows(0))

                        ' Find looks up the value in the sorted view and returns its index, so the
                        ' current row moves to the new supplier wherever the sort places it.
                        bsREGISTROS.Position = bsREGISTROS.Find("NUMERO_PROVEEDOR", Integer.Parse(.txtNumero_proveedor.Text))

                        TOTALIZA()
                    End Using
                End Using

                MessageBox.Show("El registro ha sido grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

            .Dispose()
        End With
    End Sub

    Private Sub ModificarToolStripButton_Click(sender As Object, e As EventArgs) Handles ModificarToolStripButton.Click
        If dg.CurrentRow Is Nothing Then
            oMessageBox.MostrarError("Seleccione un registro.", "ARCHIVOS > MATERIA PRIMA", "", Nothing)
            Exit Sub
        End If

        ' The supplier number is read before the dialog opens, because the current row is removed
        ' afterwards and the number is still needed for the re-query and Find.
        Dim nNumero_proveedor As Integer = CInt(dg.CurrentRow.Cells("dgcNumero_proveedor").Value)

        With frmArchivos_compras_materia_prima_proveedores_grabar
            .PARAMETRO_CODIGO_MATERIA_PRIMA = PARAMETRO_CODIGO_MATERIA_PRIMA
            .PARAMETRO_NUMERO_PROVEEDOR = nNumero_proveedor
            .ShowDialog()

            If Not .CANCELADO Then
                ' Removing the bound grid row also removes the matching row from dtRERGISTROS. The
                ' refreshed copy imported below then replaces it, so the supplier does not appear
                ' twice.
                dg.Rows.Remove(dg.CurrentRow)

                Using cnn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    cnn.Open()

                    Dim strSql As String = oTABLA_ITEMS_VENTA_PROVEEDORES.SQL & " WHERE TABLA_ITEMS_VENTA_PROVEEDORES.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND TABLA_ITEMS_VENTA_PROVEEDORES.CODIGO = @CODIGO AND NUMERO_PROVEEDOR = " & nNumero_proveedor

                    Using da As New SqlClient.SqlDataAdapter(strSql, cnn)
                        da.SelectCommand.Parameters.AddWithValue("@CODIGO", If(PARAMETRO_CODIGO_MATERIA_PRIMA, ""))

                        Dim dtAUX As New DataTable

                        da.Fill(dtAUX)

                        dtRERGISTROS.ImportRow(dtAUX.Rows(0))

                        bsREGISTROS.Position = bsREGISTROS.Find("NUMERO_PROVEEDOR", nNumero_proveedor)
                    End Using

                    MessageBox.Show("El registro ha sido grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End Using
            End If

            .Dispose()
        End With
    End Sub

    Private Sub BorrarToolStripButton_Click(sender As Object, e As EventArgs) Handles BorrarToolStripButton.Click
        If IsNothing(dg.CurrentRow) Then
            oMessageBox.MostrarError("Seleccione un registro.", "ARCHIVOS > MATERIA PRIMA", "", Nothing)
            Exit Sub
        End If

        Dim nNumero_proveedor As Integer = CInt(dg.CurrentRow.Cells("dgcNumero_proveedor").Value)

        ' Button2 makes "No" the default, so pressing Enter cancels the delete.
        If MessageBox.Show("Ha seleccionado Borrar el registro. Está seguro?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.No Then Exit Sub

        Using cnn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cnn.Open()

            ' The DELETE runs inside this transaction and is committed straight away. If DELETE
            ' throws, no commit happens and the grid is left unchanged.
            Dim tr As SqlClient.SqlTransaction = cnn.BeginTransaction

            oTABLA_ITEMS_VENTA_PROVEEDORES.DELETE(tr, PARAMETRO_CODIGO_MATERIA_PRIMA, nNumero_proveedor)

            tr.Commit()
        End Using

        dg.Rows.Remove(dg.CurrentRow)

        ' Removing the bound row marks the DataRow as deleted, and AcceptChanges then drops it
        ' from the table for good.
        dtRERGISTROS.AcceptChanges()

        TOTALIZA()

        MessageBox.Show("El registro se ha borrado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub SalirToolStripButton_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton.Click
        cmdSalir_Click(sender, e)
    End Sub

    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    Private Sub TOTALIZA()
        ' Counts the rows the grid currently shows, so it must run after each add or delete to
        ' keep the label correct.
        RegistrosToolStripStatusLabel.Text = "REGISTROS: " & dg.Rows.Count
    End Sub

End Class
