' Shows the department records of the current REGISTRO_CUIT in grid dg and lets the user add, edit
' and delete them. The rows are loaded once into dtDepartamentos, which bsDepartamentos binds to
' the grid. After an add or an edit, the code re-queries only that record by code and imports it
' into the same table instead of reloading everything. Each action first checks the user's
' permission through oSeguridad, and Totaliza refreshes the record count after the load, an add
' and a delete.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Seguridad_SQLServer_GT

Public Class frmArchivos_supermercados_departamentos_items
    
    ''' <summary>
    ''' The one table every handler updates; rows imported into it show in the grid through
    ''' bsDepartamentos.
    ''' </summary>
    Dim dtDepartamentos As New DataTable
    Dim bsDepartamentos As New BindingSource


    Private Sub frmArchivos_departamentos_items_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' In MDI mode the form goes to the top-left corner, and it is maximized only when
        ' configured; otherwise it gets the constant size, placed 110 pixels below the menu
        ' window.
        If ZenlaNix.oConfiguracionLocal.INTERFAZ_MDI Then
            Me.Top = 0
            Me.Left = 0
            If ZenlaNix.oConfiguracionLocal.FORMS_MAXIMIZED Then Me.WindowState = FormWindowState.Maximized
        Else
            Me.Height = mCONSTANTES._HEIGHT_VENTANA
            Me.Width = mCONSTANTES._WIDTH_VENTANA
            Me.Top = frmMenu.Top + 110
            Me.Left = frmMenu.Left
        End If

        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Dim SQL As String = oTABLA_DEPARTAMENTOS_ITEMS.SQL + _
                                " WHERE REGISTRO_CUIT = " + CStr(mDB.REGISTRO_CUIT) + _
                                " ORDER BY CODIGO"
            Using da As New SqlDataAdapter(SQL, cn)
                da.Fill(dtDepartamentos)

                bsDepartamentos.DataSource = dtDepartamentos
                ' Sorting the view by CODIGO puts imported rows in code order rather than at the
                ' end.
                bsDepartamentos.Sort = "CODIGO"
                ' This must be set before binding, so that only the designer-defined columns
                ' appear.
                dg.AutoGenerateColumns = False
                dg.DataSource = bsDepartamentos
            End Using
        End Using
        Totaliza()

    End Sub

    Private Sub NuevoToolStripButton_Click(sender As Object, e As EventArgs) Handles NuevoToolStripButton.Click
        If oSeguridad.AGREGAR(mDB.USUARIO, "GESTION", "ARCHIVOS", "FAMILIAS DE ITEMS") = False Then Exit Sub

        ' The dialog is the form's default instance; CANCELADO is read after ShowDialog returns,
        ' and Dispose makes the next use start with a fresh dialog.
        With frmArchivos_supermercados_departamentos_items_grabar
            .ShowDialog()
            If Not .CANCELADO Then
                Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    cn.Open()
                    Dim SQL As String = oTABLA_DEPARTAMENTOS_ITEMS.SQL + " WHERE REGISTRO_CUIT = " + CStr(mDB.REGISTRO_CUIT) + _
                                        " AND CODIGO = @CODIGO"
                    Using da As New SqlDataAdapter(SQL, cn)
                        da.SelectCommand.Parameters.AddWithValue("@CODIGO", .txtCodigo.Text)
                        Dim dtTemporal As New DataTable
                        da.Fill(dtTemporal)
                        ' Rows(0) requires that the dialog saved a record with this code; an empty
                        ' result throws here.
                        dtDepartamentos.ImportRow(dtTemporal.Rows(0))

                        ' Find returns the row's index in the sorted view, so setting Position
                        ' selects the new row; it returns -1 when the code is absent.
                        bsDepartamentos.Position = bsDepartamentos.Find("CODIGO", .txtCodigo.Text)

                        Totaliza()
                    End Using
                End Using
            End If

            .Dispose()
        End With
    End Sub

    Private Sub ModificarToolStripButton_Click(sender As Object, e As EventArgs) Handles ModificarToolStripButton.Click
        If oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "ARCHIVOS", "FAMILIAS DE ITEMS") = False Then Exit Sub

        If dg.CurrentRow Is Nothing Then
            MessageBox.Show("Seleccione un registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        With frmArchivos_supermercados_departamentos_items_grabar
            ' CShort limits codes to the Int16 range, and larger values throw.
            .CODIGO = CShort(dg.CurrentRow.Cells(dgcCodigo.Name).Value)
            .ShowDialog()

            ' EL REGISTRO FUE MODIFICADO
            If Not .CANCELADO Then
                ' The old copy is removed before the refreshed one is imported, so the table never
                ' holds two rows with the same code.
                dg.Rows.Remove(dg.CurrentRow)

                Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    cn.Open()
                    Dim SQL As String = oTABLA_DEPARTAMENTOS_ITEMS.SQL + " WHERE REGISTRO_CUIT = " + CStr(mDB.REGISTRO_CUIT) + _
                                        " AND CODIGO = " + CStr(.CODIGO)
                    Using da As New SqlDataAdapter(SQL, cn)
                        Dim dtTemporal As New DataTable
                        da.Fill(dtTemporal)
                        dtDepartamentos.ImportRow(dtTemporal.Rows(0))

                        ' The dialog's code text box locates the refreshed row.
                        bsDepartamentos.Position = bsDepartamentos.Find("CODIGO", .txtCodigo.Text)
                    End Using
                End Using
            End If

            .Dispose()
        End With
    End Sub

    Private Sub BorrarToolStripButton_Click(sender As Object, e As EventArgs) Handles BorrarToolStripButton.Click
        If oSeguridad.BORRAR(mDB.USUARIO, "GESTION", "ARCHIVOS", "FAMILIAS DE ITEMS") = False Then Exit Sub

        If IsNothing(dg.CurrentRow) Then
            MessageBox.Show("No seleccionó el registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            ' Counts the sales items that reference this department; any count above zero blocks
            ' the delete before confirmation is asked.
            Using cm As New SqlCommand("SELECT COUNT(*) FROM TABLA_ITEMS_VENTA WHERE REGISTRO_CUIT = " + CStr(mDB.REGISTRO_CUIT) + " AND CODIGO_DEPARTAMENTO = " + dg.CurrentRow.Cells(dgcCodigo.Name).Value.ToString, cn)
                If Convert.ToInt64(cm.ExecuteScalar) > 0 Then
                    MessageBox.Show("No se puede borrar el registro porque hay registros de Items de venta relacionados.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            End Using
        End Using

        ' Button2 makes No the default, so pressing Enter does not delete.
        If MessageBox.Show("Ha seleccionado Borrar el registro. Está seguro?", "ATENCION", _
                           MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
                           MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        ' The database delete runs before the grid row is removed.
        oTABLA_DEPARTAMENTOS_ITEMS.DELETE(CInt(dg.CurrentRow.Cells(dgcCodigo.Name).Value))

        dg.Rows.Remove(dg.CurrentRow)
        Totaliza()

        MessageBox.Show("El registro se ha borrado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub SalirToolStripButton_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton.Click
        ' Shares the close logic with cmdSalir.
        cmdSalir_Click(sender, e)
    End Sub

    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    Private Sub Totaliza()
        ' Counts the grid's rows, not the table's, and so reflects removals made through dg.
        RegistrosToolStripStatusLabel.Text = "REGISTROS: " + CStr(dg.Rows.Count)
    End Sub
End Class
