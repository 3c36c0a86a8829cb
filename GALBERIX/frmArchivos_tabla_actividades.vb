' Lists the activity records of the current REGISTRO_CUIT in a grid and lets the user add, edit or
' delete them. The load handler fills dtItems once, and the grid reads it through bsItems sorted
' by CODIGO. Adding and editing both open frmArchivos_actividades_grabar modally. Unless it
' reports cancelado, they reread only the saved row by REGISTRO_CUIT and code and import it into
' dtItems instead of reloading the whole table. Each action first asks oSeguridad for permission
' and returns silently when refused, and Totaliza refreshes the record count in the status bar.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT.oTABLA_ACTIVIDADES
Imports ZenlaNix
Imports Fenix_Seguridad_SQLServer_GT

Public Class frmArchivos_tabla_actividades

    ''' <summary>
    ''' Loaded once and kept for the life of the form, so rows saved later are imported here rather
    ''' than refetched.
    ''' </summary>
    Private dtItems As New DataTable
    ''' <summary>
    ''' Its CODIGO sort places imported rows in code order, matching the ORDER BY of the initial
    ''' load.
    ''' </summary>
    Private bsItems As New BindingSource

    Private Sub frmArchivos_actividades_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' An MDI child is pinned to the top-left corner. Otherwise the form takes the fixed window
        ' size and sits 110 pixels below the menu window, aligned with its left edge.
        If oConfiguracionLocal.INTERFAZ_MDI Then
            Me.Top = 0
            Me.Left = 0
            If oConfiguracionLocal.FORMS_MAXIMIZED Then Me.WindowState = FormWindowState.Maximized
        Else
            Me.Height = mCONSTANTES._HEIGHT_VENTANA
            Me.Width = mCONSTANTES._WIDTH_VENTANA
            Me.Top = frmMenu.Top + 110
            Me.Left = frmMenu.Left
        End If

        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
            cn.Open()
            Dim strSQL As String = oTABLA_ACTIVIDADES.SQL & " WHERE TABLA_ACTIVIDADES.REGISTRO_CUIT = @REGISTRO_CUIT ORDER BY TABLA_ACTIVIDADES.CODIGO"
            Using da As New SqlClient.SqlDataAdapter(strSQL, cn)
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                da.Fill(dtItems)
                bsItems.DataSource = dtItems
                bsItems.Sort = "CODIGO"
                ' Only the columns defined on the grid are shown; the query's other fields stay in
                ' the table unseen.
                dg.AutoGenerateColumns = False
                dg.DataSource = bsItems
            End Using
        End Using

        Totaliza()

    End Sub


    Private Sub NuevoToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NuevoToolStripButton.Click

        If oSeguridad.AGREGAR(USUARIO, "GESTION", "ARCHIVOS", "ITEMS DE VENTA") = False Then Exit Sub

        ' Disposing the default instance at the end makes the next click get a fresh dialog with
        ' empty fields.
        With frmArchivos_actividades_grabar
            .ShowDialog()
            If .cancelado = False Then
                Using cn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER)
                    cn.Open()
                    Dim strSQL As String = oTABLA_ACTIVIDADES.SQL & " WHERE TABLA_ACTIVIDADES.REGISTRO_CUIT = @REGISTRO_CUIT AND TABLA_ACTIVIDADES.CODIGO = @CODIGO"
                    Using da As New SqlClient.SqlDataAdapter(strSQL, cn)
                        da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                        da.SelectCommand.Parameters.AddWithValue("@CODIGO", .txtCodigo.Text)
                        Dim dt As New DataTable

                        da.Fill(dt)
                        ' Reading Rows(0) requires the dialog to have saved a record under the
                        ' code left in txtCodigo; with no match this throws.
                        dtItems.ImportRow(dt.Rows(0))

                        ' Find searches the sorted view, so the returned index selects the new row
                        ' where it landed.
                        bsItems.Position = bsItems.Find("CODIGO", .txtCodigo.Text)
                        Totaliza()
                    End Using
                End Using
            End If
            .Dispose()
        End With

    End Sub

    Private Sub ModificarToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModificarToolStripButton.Click

        If oSeguridad.MODIFICAR(USUARIO, "GESTION", "ARCHIVOS", "ACTIVIDADES") = False Then Exit Sub

        If dg.CurrentRow Is Nothing Then
            MessageBox.Show("Seleccione un registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        With frmArchivos_actividades_grabar
            ' The selected code tells the dialog which record to load for editing.
            .PARAMETRO_CODIGO = dg.CurrentRow.Cells(dgcCodigo.Name).Value.ToString
            .ShowDialog()
            If .cancelado = False Then
                ' The old row is dropped before the refreshed copy is imported, so the record does
                ' not appear twice; the count is unchanged, so Totaliza is not called.
                dg.Rows.Remove(dg.CurrentRow)
                Using cn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER)
                    cn.Open()
                    Dim strSQL As String = oTABLA_ACTIVIDADES.SQL & " WHERE TABLA_ACTIVIDADES.REGISTRO_CUIT = @REGISTRO_CUIT AND TABLA_ACTIVIDADES.CODIGO = @CODIGO"
                    Using da As New SqlClient.SqlDataAdapter(strSQL, cn)
                        da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                        da.SelectCommand.Parameters.AddWithValue("@CODIGO", .txtCodigo.Text)
                        Dim dt As New DataTable

                        da.Fill(dt)
                        dtItems.ImportRow(dt.Rows(0))

                        bsItems.Position = bsItems.Find("CODIGO", .txtCodigo.Text)
                    End Using
                End Using
            End If
            .Dispose()
        End With

    End Sub

    Private Sub BorrarToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BorrarToolStripButton.Click

        If oSeguridad.BORRAR(USUARIO, "GESTION", "ARCHIVOS", "ITEMS DE VENTA") = False Then Exit Sub

        If IsNothing(dg.CurrentRow) Then
            MessageBox.Show("No seleccionó el registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            Using sqlConn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER)
                sqlConn.Open()
                ' Deletion is refused while any sale item of the same REGISTRO_CUIT still uses
                ' this activity code.
                Using sqlCmd As New SqlClient.SqlCommand("SELECT COUNT(*) FROM TABLA_ITEMS_VENTA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", sqlConn)
                    sqlCmd.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    sqlCmd.Parameters.AddWithValue("@CODIGO", dg.CurrentRow.Cells(dgcCodigo.Name).Value.ToString())
                    ' ExecuteScalar returns the count as an object, so it is converted before
                    ' comparing.
                    Dim cuenta As Long = Convert.ToInt64(sqlCmd.ExecuteScalar())
                    If cuenta > 0 Then
                        MessageBox.Show("No se puede borrar el registro porque hay registros en Items de venta que hacen referencia a la Actividad.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
                End Using
            End Using
            ' No is the default button; any answer other than No goes ahead with the delete.
            If MessageBox.Show("Ha seleccionado Borrar el registro. Está seguro?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> Windows.Forms.DialogResult.No Then
                ' The database delete runs before the grid row is removed, so if it throws the row
                ' stays visible.
                DELETE(dg.CurrentRow.Cells(dgcCodigo.Name).Value.ToString)
                dg.Rows.Remove(dg.CurrentRow)
                Totaliza()
                MessageBox.Show("El registro se ha borrado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
    End Sub

    Private Sub SalirToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripButton.Click
        ' Both exit controls share one close path.
        Call cmdSalir_Click(sender, e)
    End Sub

    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    Private Sub Totaliza()
        ' Counts grid rows as currently displayed, so it follows every add and delete made through
        ' the grid.
        RegistrosToolStripStatusLabel.Text = "REGISTROS: " & dg.Rows.Count
    End Sub


End Class
