''' <summary>
''' Lists the cuadrilleros of the current REGISTRO_CUIT in a grid and lets the user add, edit,
''' delete and search them. dtREGISTROS is filled on Load and shared by every handler, and
''' bsREGISTROS sits between it and the grid, so the NOMBRE sort and the txtBuscar filter apply
''' without querying again. After the edit dialog saves, adding and editing reread only that row by
''' NUMERO and import it into dtREGISTROS. Deleting removes the row locally after the database
''' delete. TOTALIZA runs after loads, adds, deletes, searches and filter changes, so the status
''' label follows the visible rows.
''' </summary>
Public Class frmArchivos_cuadrilleros

    ''' <summary>
    ''' Binding layer between dtREGISTROS and the grid; its Sort and Filter change what the grid
    ''' shows without changing the table itself.
    ''' </summary>
    Private bsREGISTROS As New BindingSource
    ''' <summary>
    ''' The primary key on numero, set in Load, is what Rows.Find relies on in the edit and delete
    ''' handlers.
    ''' </summary>
    Private dtREGISTROS As New DataTable

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        If oSEGURIDAD_USUARIOS_GRUPOS.EXISTE(mDB.USUARIO, "SUPERVISORES") Then
            dgcF_alta.Visible = True
            dgcF_modi.Visible = True
            dgcUsuario.Visible = True
        Else
            dgcF_alta.Visible = False
            dgcF_modi.Visible = False
            dgcUsuario.Visible = False
        End If
    End Sub


    Private Sub frmArchivos_cuadrilleros_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' In MDI mode the form sits at the top-left. Otherwise it gets a fixed size and is placed
        ' 110 pixels below the menu form.
        If oConfiguracionLocal.INTERFAZ_MDI Then
            Me.Top = 0
            Me.Left = 0

            If oConfiguracionLocal.FORMS_MAXIMIZED Then Me.WindowState = FormWindowState.Maximized

        Else
            Me.Height = _HEIGHT_VENTANA
            Me.Width = _WIDTH_VENTANA
            Me.Top = frmMenu.Top + 110
            Me.Left = frmMenu.Left
        End If

        Me.Cursor = Cursors.WaitCursor

        Using SQLCn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            ' Restricted to the current REGISTRO_CUIT and ordered by NOMBRE. The connection is
            ' never opened explicitly, so Fill opens and closes it itself.
            Dim sql = oTABLA_CUADRILLEROS.SQL & " WHERE TABLA_CUADRILLEROS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " ORDER BY TABLA_CUADRILLEROS.NOMBRE"
            Using da As New SqlClient.SqlDataAdapter(sql, SQLCn)
                da.Fill(dtREGISTROS)
                ' Set after Fill, when the numero column exists, so later Rows.Find calls can look
                ' rows up by number.
                dtREGISTROS.PrimaryKey = {dtREGISTROS.Columns("numero")}
            End Using

        End Using

        bsREGISTROS.DataSource = dtREGISTROS
        bsREGISTROS.Sort = "NOMBRE"

        ' With AutoGenerateColumns off, only the designer columns such as dgcNumero are shown, and
        ' the handlers read cells by those names.
        dg.AutoGenerateColumns = False
        dg.DataSource = bsREGISTROS

        TOTALIZA()

        Me.Cursor = Cursors.Default
    End Sub


    Private Sub NuevoToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NuevoToolStripButton.Click

        If Not oSeguridad.AGREGAR(mDB.USUARIO, "GESTION", "ARCHIVOS", "CUADRILLEROS") Then Exit Sub

        ' Uses the VB default instance of the dialog; disposing it at the end makes the next
        ' access create a fresh form.
        Dim _frmArchivos_cuadrilleros_grabar As frmArchivos_cuadrilleros_grabar = frmArchivos_cuadrilleros_grabar
        _frmArchivos_cuadrilleros_grabar.ShowDialog()
        ' CANCELADO means nothing was saved, so the grid is left untouched.
        If _frmArchivos_cuadrilleros_grabar.CANCELADO Then
            _frmArchivos_cuadrilleros_grabar.Dispose()
            _frmArchivos_cuadrilleros_grabar = Nothing
            Exit Sub
        End If

        Using SQLCn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            SQLCn.Open()
            ' Rereads only the saved row, using the number left in the dialog's txtNumero, instead
            ' of reloading the whole list.
            Dim sql = oTABLA_CUADRILLEROS.SQL & " WHERE REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND NUMERO = @NUMERO"
            Using da As New SqlClient.SqlDataAdapter(sql, SQLCn)
                da.SelectCommand.Parameters.AddWithValue("@NUMERO", _frmArchivos_cuadrilleros_grabar.txtNumero.Text)
                Dim dtRow As New DataTable
                da.Fill(dtRow)
                ' ImportRow copies the fetched row into the shared table, and the NOMBRE sort on
                ' bsREGISTROS places it in order.
                dtREGISTROS.ImportRow(dtRow.Rows(0))

                TOTALIZA()
            End Using

        End Using

        ' Find returns an index within the sorted and filtered view, so the new record becomes the
        ' current grid row.
        bsREGISTROS.Position = bsREGISTROS.Find("NUMERO", Integer.Parse(_frmArchivos_cuadrilleros_grabar.txtNumero.Text))

        MessageBox.Show("El registro ha sido grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

        _frmArchivos_cuadrilleros_grabar.Dispose()
        _frmArchivos_cuadrilleros_grabar = Nothing

    End Sub


    Private Sub ModificarToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModificarToolStripButton.Click
        If Not oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "ARCHIVOS", "CUADRILLEROS") Then Exit Sub

        If IsNothing(dg.CurrentRow) Then
            MessageBox.Show("Seleccione un proveedor.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim _frmArchivos_cuadrilleros_grabar As frmArchivos_cuadrilleros_grabar = frmArchivos_cuadrilleros_grabar
        ' The selected number is passed in and txtNumero is locked, so the key used below to
        ' remove and reread the row matches the one edited.
        _frmArchivos_cuadrilleros_grabar.PARAMETRO_NUMERO = CInt(dg.CurrentRow.Cells("dgcNumero").Value)
        _frmArchivos_cuadrilleros_grabar.txtNumero.Text = _frmArchivos_cuadrilleros_grabar.PARAMETRO_NUMERO.ToString
        _frmArchivos_cuadrilleros_grabar.txtNumero.Enabled = False

        _frmArchivos_cuadrilleros_grabar.ShowDialog()
        If _frmArchivos_cuadrilleros_grabar.CANCELADO Then
            _frmArchivos_cuadrilleros_grabar.Dispose()
            _frmArchivos_cuadrilleros_grabar = Nothing
            Exit Sub
        End If

        ' The old copy must go first; importing the reread row while a row with the same numero is
        ' still present would break the primary key constraint.
        dtREGISTROS.Rows.Remove(dtREGISTROS.Rows.Find(Integer.Parse(_frmArchivos_cuadrilleros_grabar.txtNumero.Text)))
        Using SQLCn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            SQLCn.Open()
            Dim sql = oTABLA_CUADRILLEROS.SQL & " WHERE REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND NUMERO = @NUMERO"
            Using da As New SqlClient.SqlDataAdapter(sql, SQLCn)
                da.SelectCommand.Parameters.AddWithValue("@NUMERO", _frmArchivos_cuadrilleros_grabar.txtNumero.Text)
                Dim dtRow As New DataTable
                da.Fill(dtRow)
                dtREGISTROS.ImportRow(dtRow.Rows(0))

            End Using

        End Using

        bsREGISTROS.Position = bsREGISTROS.Find("NUMERO", Integer.Parse(_frmArchivos_cuadrilleros_grabar.txtNumero.Text))

        MessageBox.Show("El registro ha sido grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

        _frmArchivos_cuadrilleros_grabar.Dispose()
        _frmArchivos_cuadrilleros_grabar = Nothing

    End Sub


    Private Sub BorrarToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BorrarToolStripButton.Click
        If Not oSeguridad.BORRAR(mDB.USUARIO, "GESTION", "ARCHIVOS", "CUADRILLEROS") Then Exit Sub

        If IsNothing(dg.CurrentRow) Then
            MessageBox.Show("No seleccionó el registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' Read once and used for both the link check and the database delete.
        Dim unNUMERO As Integer = CInt(dg.CurrentRow.Cells("dgcNumero").Value)


        ' Deletion is refused while any báscula ticket still refers to this number.
        If oTIQUES_BASCULA.EXISTE_CUADRILLERO(unNUMERO) Then
            oMessageBox.MostrarError("No puede eliminar porque existen registros vinculados en tiques de báscula.", "ARCHIVOS > CUADRILLEROS -> ARCHIVOS > CUADRILLEROS", "", Nothing)
            Exit Sub
        End If


        ' Button2 makes No the default answer.
        If MessageBox.Show("Ha seleccionado Borrar el registro. Está seguro?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.No Then
            Exit Sub
        End If

        ' The database row is deleted first, then the local copy, so the grid only loses rows that
        ' were actually deleted.
        oTABLA_CUADRILLEROS.DELETE(unNUMERO)

        dtREGISTROS.Rows.Remove(dtREGISTROS.Rows.Find(dg.CurrentRow.Cells("dgcNumero").Value))
        TOTALIZA()

        MessageBox.Show("El registro se ha borrado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)


    End Sub


    Private Sub BuscarToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuscarToolStripButton.Click
        Dim _frmBuscarCuadrillero1 As frmBuscarCuadrillero1 = frmBuscarCuadrillero1
        _frmBuscarCuadrillero1.ShowDialog()

        If _frmBuscarCuadrillero1.CANCELADO Then
            _frmBuscarCuadrillero1.Dispose()
            _frmBuscarCuadrillero1 = Nothing
            Exit Sub
        End If
        ' Clearing the box fires TextChanged, which sets the filter to TEXTO_BUSCAR LIKE '%%', so
        ' the new search results are not hidden by an old filter.
        txtBuscar.Text = ""
        Me.Cursor = Cursors.WaitCursor

        Using SQLCn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            ' The condition built by the search dialog is appended after AND, and the result
            ' replaces the whole list.
            Dim sql = oTABLA_CUADRILLEROS.SQL & " WHERE TABLA_CUADRILLEROS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND " & _frmBuscarCuadrillero1.SQL_WHERE & " ORDER BY TABLA_CUADRILLEROS.NOMBRE"
            Using da As New SqlClient.SqlDataAdapter(sql, SQLCn)
                ' Clears the rows but keeps the primary key, so Find in edit and delete still
                ' works on the new results.
                dtREGISTROS.Rows.Clear()
                da.Fill(dtREGISTROS)
                TOTALIZA()
            End Using

        End Using  'Conexión

        Me.Cursor = Cursors.Default
        _frmBuscarCuadrillero1.Dispose()
        _frmBuscarCuadrillero1 = Nothing


    End Sub

    Private Sub SalirToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripButton.Click
        ' Both exit controls share one close path.
        cmdSalir_Click(sender, e)
    End Sub

    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click

        Me.Close()

    End Sub

    Private Sub TOTALIZA()
        ' Counts grid rows, which reflect the bsREGISTROS filter, so a filtered list reports fewer
        ' rows than dtREGISTROS holds.
        RegistrosToolStripStatusLabel.Text = "REGISTROS: " & dg.Rows.Count.ToString
    End Sub

    Private Sub txtBuscar_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBuscar.TextChanged
        ' A quote is doubled to stay inside the literal, and [, * and % are bracketed so they
        ' match literally. For example, typing 50% gives TEXTO_BUSCAR LIKE '%50[%]%'.
        Dim filtroCliente As String = "TEXTO_BUSCAR LIKE '%" & txtBuscar.Text.Replace("'", "''").Replace("[", "[[]").Replace("*", "[*]").Replace("%", "[%]") & "%'"
        bsREGISTROS.Filter = filtroCliente
        TOTALIZA()

    End Sub


    Private Sub txtBuscar_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBuscar.KeyPress
        KeyPressed(e, KeyPressedENUM.SinEnter_ConDecimal_ConComas)

    End Sub


End Class
