' Lists the TABLA_BASCULAS rows for the current REGISTRO_CUIT in a grid and lets the user add,
' modify or delete them, each action gated by an oSeguridad permission check. Load fills
' dtRegistro once, and bsRegistro binds it to the grid. After an add or modify in the
' frmArchivos_basculas_grabar dialog, only the saved row is read back from the database and merged
' into dtRegistro rather than reloading the list. A delete removes the database row and then the
' local row. Every change ends with TOTALIZA refreshing the row count.
Imports ZenlaNix
Imports Fenix_Datos_GT
Imports Fenix_Seguridad_SQLServer_GT

Public Class frmArchivos_basculas

    ''' <summary>
    ''' Shared by every handler: rows are added or removed here in place, so the grid follows
    ''' without a full refetch.
    ''' </summary>
    Dim bsRegistro As New BindingSource
    Dim dtRegistro As New DataTable

    Private Sub frmArchivosClientes_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' In MDI mode the form sits at the parent's origin; otherwise it gets a fixed size and is
        ' placed 110 pixels below the menu form.
        If oConfiguracionLocal.INTERFAZ_MDI Then
            Me.Top = 0
            Me.Left = 0
            If oConfiguracionLocal.FORMS_MAXIMIZED Then
                Me.WindowState = FormWindowState.Maximized
            End If
        Else
            Me.Height = mCONSTANTES._HEIGHT_VENTANA
            Me.Width = mCONSTANTES._WIDTH_VENTANA
            Me.Top = frmMenu.Top + 110
            Me.Left = frmMenu.Left
        End If

        Me.Cursor = Cursors.WaitCursor

        Using conexionSQL As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim sSQL As String
            sSQL = "SELECT * FROM TABLA_BASCULAS WHERE TABLA_BASCULAS.REGISTRO_CUIT = @REGISTRO_CUIT ORDER BY TABLA_BASCULAS.DESCRIPCION"
            Using DataAdapter As New SqlClient.SqlDataAdapter(sSQL, conexionSQL)
                DataAdapter.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                DataAdapter.Fill(dtRegistro)
                ' The primary key on numero is what lets Rows.Find work in the modify and delete
                ' handlers; without it Rows.Find throws MissingPrimaryKeyException.
                dtRegistro.PrimaryKey = New DataColumn() {dtRegistro.Columns("numero")}
            End Using
        End Using

        bsRegistro.DataSource = dtRegistro
        ' ImportRow appends rows at the end of the table, so this sort is what places newly
        ' imported rows in DESCRIPCION order in the grid.
        bsRegistro.Sort = "DESCRIPCION"
        ' Only the designer-defined columns, such as dgcNumero, are shown.
        dg.AutoGenerateColumns = False
        dg.DataSource = bsRegistro
        TOTALIZA()

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub NuevoToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles NuevoToolStripButton.Click
        If oSeguridad.AGREGAR(mDB.USUARIO, "GESTION", "ARCHIVOS", "BASCULAS") Then
            ' Uses the default instance of the dialog; disposing it at the end makes the next
            ' click get a fresh instance.
            With frmArchivos_basculas_grabar
                .ShowDialog()
                If Not .CANCELADO Then
                    Using conexionSQL As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                        conexionSQL.Open()
                        Using DataAdapter As New SqlClient.SqlDataAdapter("SELECT * FROM TABLA_BASCULAS WHERE TABLA_BASCULAS.REGISTRO_CUIT = @REGISTRO_CUIT AND TABLA_BASCULAS.NUMERO = @NUMERO", conexionSQL)
                            DataAdapter.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                            DataAdapter.SelectCommand.Parameters.AddWithValue("@NUMERO", .txtNumero.Text)
                            Dim dt As New DataTable
                            DataAdapter.Fill(dt)
                            ' ImportRow copies the freshly saved row into the local table, taking
                            ' the first row returned by the key query.
                            dtRegistro.ImportRow(dt.Rows(0))
                        End Using
                    End Using
                    ' Find returns the row's index in the sorted view, so this moves the grid
                    ' selection onto the new record.
                    bsRegistro.Position = bsRegistro.Find("NUMERO", Integer.Parse(.txtNumero.Text))
                    TOTALIZA()
                    MessageBox.Show("El registro ha sido grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
                .Dispose()
            End With
        End If
    End Sub

    Private Sub ModificarToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles ModificarToolStripButton.Click
        If oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "ARCHIVOS", "BASCULAS") Then
            If IsNothing(dg.CurrentRow) Then
                MessageBox.Show("Seleccione un registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            With frmArchivos_basculas_grabar
                ' The key is locked in the dialog so the Find on the next lines still matches the
                ' row being edited.
                .PARAMETRO_NUMERO = CShort(dg.CurrentRow.Cells("dgcNumero").Value)
                .txtNumero.Enabled = False
                .ShowDialog()
                If Not .CANCELADO Then
                    ' The stale local row must be removed first; importing the fresh copy with the
                    ' same key would otherwise break the primary key constraint.
                    dtRegistro.Rows.Remove(dtRegistro.Rows.Find(Integer.Parse(.txtNumero.Text)))
                    Using conexionSQL As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                        conexionSQL.Open()
                        Using DataAdapter As New SqlClient.SqlDataAdapter("SELECT * FROM TABLA_BASCULAS WHERE TABLA_BASCULAS.REGISTRO_CUIT = @REGISTRO_CUIT AND TABLA_BASCULAS.NUMERO = @NUMERO", conexionSQL)
                            DataAdapter.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                            DataAdapter.SelectCommand.Parameters.AddWithValue("@NUMERO", .txtNumero.Text)
                            Dim dt As New DataTable
                            DataAdapter.Fill(dt)
                            dtRegistro.ImportRow(dt.Rows(0))
                            TOTALIZA()
                        End Using
                    End Using
                    bsRegistro.Position = bsRegistro.Find("NUMERO", Integer.Parse(.txtNumero.Text))
                    MessageBox.Show("El registro ha sido grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
                .Dispose()
            End With
        End If
    End Sub

    Private Sub BorrarToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles BorrarToolStripButton.Click
        If oSeguridad.BORRAR(mDB.USUARIO, "GESTION", "ARCHIVOS", "BASCULAS") Then
            If IsNothing(dg.CurrentRow) Then
                MessageBox.Show("No seleccionó el registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            Dim NUMERO As Short = CShort(dg.CurrentRow.Cells("dgcNumero").Value)
            ' No is the default button; any answer other than No proceeds with the delete.
            If MessageBox.Show("Ha seleccionado Borrar el registro. Está seguro?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> vbNo Then
                ' The database row is deleted first, then the local row is found by the same grid
                ' cell value, while CurrentRow still points at it.
                oTABLA_BASCULAS.DELETE(CShort(dg.CurrentRow.Cells("dgcNumero").Value))
                dtRegistro.Rows.Remove(dtRegistro.Rows.Find(dg.CurrentRow.Cells("dgcNumero").Value))
                TOTALIZA()
                MessageBox.Show("El registro se ha borrado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
    End Sub

    Private Sub SalirToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles SalirToolStripButton.Click
        ' Shares the exit logic with the cmdSalir button.
        cmdSalir_Click(sender, e)
    End Sub

    Private Sub cmdSalir_Click(sender As System.Object, e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    Private Sub TOTALIZA()
        ' Counts grid rows rather than table rows; for example, after adding to a grid showing 4
        ' rows, the label reads "REGISTROS: 5".
        RegistrosToolStripStatusLabel.Text = "REGISTROS: " & dg.Rows.Count.ToString
    End Sub

End Class
