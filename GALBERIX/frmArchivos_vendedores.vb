' Lists the salespeople of the current REGISTRO_CUIT in a grid and lets the user add, edit, delete
' and filter them. Rows are read once into dtVendedores, which bsVendedores sorts by NOMBRE and
' binds to dg. After the frmArchivos_vendedores_grabar dialog saves, only that one record is read
' back from the database and patched into the local table, so the whole list is not reloaded. Edit
' and delete find rows through the primary key on numero that the Load handler sets, so that
' handler must run before them. Totaliza refreshes the record count whenever the number of rows
' changes.
Imports System.Data.SqlClient
Public Class frmArchivos_vendedores

    ''' <summary>
    ''' Sits between the table and the grid so that sorting by NOMBRE and Find by NUMERO work on the
    ''' view. The positions it returns are indexes into that sorted view.
    ''' </summary>
    Dim bsVendedores As New BindingSource
    ''' <summary>
    ''' Lives as long as the form; inserts, edits and deletes update it in place rather than
    ''' refilling it.
    ''' </summary>
    Dim dtVendedores As New DataTable

    Public Sub New()
        ' Llamada necesaria para el diseñador.
        InitializeComponent()
        'SEGURIDAD SUPERVISOR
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
    Private Sub frmArchivosClientes_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' In MDI mode the form is pinned to the top-left corner and may be maximized. Otherwise it
        ' gets the fixed size from mCONSTANTES and sits 110 pixels below the menu form's top edge,
        ' aligned with its left edge.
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

        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)

            Using da As New SqlDataAdapter(oTABLA_VENDEDORES.SQL & " WHERE TABLA_VENDEDORES.REGISTRO_CUIT = @REGISTRO_CUIT ORDER BY TABLA_VENDEDORES.NOMBRE", cn)
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)

                ' Fill opens and closes the connection itself. The primary key set right after it
                ' is what the Rows.Find calls in edit and delete depend on.
                da.Fill(dtVendedores)
                'Crear PrimaryKey
                dtVendedores.PrimaryKey = {dtVendedores.Columns("numero")}

            End Using

        End Using

        ' Because the view is sorted by NOMBRE, imported rows appear in alphabetical position
        ' instead of at the end.
        bsVendedores.DataSource = dtVendedores

        bsVendedores.Sort = "NOMBRE"
        ' Only the columns defined on the grid are shown, not one for every table column.
        dg.AutoGenerateColumns = False
        dg.DataSource = bsVendedores

        Totaliza()

        Me.Cursor = Cursors.Default


    End Sub
    Private Sub NuevoToolStripButton_Click(sender As Object, e As EventArgs) Handles NuevoToolStripButton.Click

        'SEGURIDAD******************************************************************************
        If Not oSeguridad.AGREGAR(mDB.USUARIO, "GESTION", "ARCHIVOS", "VENDEDORES") Then Exit Sub

        With frmArchivos_vendedores_grabar
            ' Proposes the value from SELECT_ULTIMO_NUMERO plus one; for example, 12 gives 13.
            .txtNumero.Text = oTABLA_VENDEDORES.SELECT_ULTIMO_NUMERO() + 1
            .ShowDialog()

            ' If the dialog was not cancelled, the record was saved. It is read back by
            ' REGISTRO_CUIT and number, so the grid shows what the database stored. Rows(0)
            ' assumes the read finds that row.
            If Not .cancelado Then
                'EL registro se ha grabado

                Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
                    cn.Open()
                    Using da As New SqlDataAdapter(oTABLA_VENDEDORES.SQL & " WHERE TABLA_VENDEDORES.REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO", cn)
                        da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                        da.SelectCommand.Parameters.AddWithValue("@NUMERO", .txtNumero.Text)
                        Dim t As New DataTable
                        da.Fill(t)
                        dtVendedores.ImportRow(t.Rows(0))
                    End Using
                End Using

                ' Find returns an index in the sorted view, so the grid moves to the new row. The
                ' text is parsed so that it compares as an integer with NUMERO.
                bsVendedores.Position = bsVendedores.Find("NUMERO", Integer.Parse(.txtNumero.Text))
                Totaliza()

            End If

            ' Disposing the default instance means the next use gets a fresh form, so cancelado,
            ' numero and txtNumero.Enabled do not carry over.
            .Dispose()

        End With

    End Sub

    Private Sub ModificarToolStripButton_Click(sender As Object, e As EventArgs) Handles ModificarToolStripButton.Click

        'SEGURIDAD******************************************************************************
        If Not oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "ARCHIVOS", "VENDEDORES") Then Exit Sub

        If IsNothing(dg.CurrentRow) Then
            MessageBox.Show("Seleccione un cliente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        With frmArchivos_vendedores_grabar
            ' numero is set before the dialog opens, and txtNumero is disabled so the key cannot
            ' change. The remove-and-reimport below relies on that unchanged number.
            .numero = dg.CurrentRow.Cells("dgcNumero").Value
            .txtNumero.Text = .numero.ToString
            .txtNumero.Enabled = False
            .ShowDialog()

            If Not .cancelado Then
                'EL registro se ha grabado
                dtVendedores.Rows.Remove(dtVendedores.Rows.Find(Integer.Parse(.txtNumero.Text)))

                ' The old local row has just been removed, and the saved version is fetched and
                ' imported in its place. The row count does not change, so Totaliza is not needed.
                Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
                    cn.Open()
                    Using da As New SqlDataAdapter(oTABLA_VENDEDORES.SQL & " WHERE TABLA_VENDEDORES.REGISTRO_CUIT = @REGISTRO_CUIT AND TABLA_VENDEDORES.NUMERO = @NUMERO", cn)
                        da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                        da.SelectCommand.Parameters.AddWithValue("@NUMERO", .txtNumero.Text)
                        Dim t As New DataTable
                        da.Fill(t)

                        dtVendedores.ImportRow(t.Rows(0))

                    End Using
                End Using
                bsVendedores.Position = bsVendedores.Find("NUMERO", Integer.Parse(.txtNumero.Text))

            End If

            .Dispose()

        End With

    End Sub

    Private Sub BorrarToolStripButton_Click(sender As Object, e As EventArgs) Handles BorrarToolStripButton.Click

        'SEGURIDAD******************************************************************************
        If Not oSeguridad.BORRAR(mDB.USUARIO, "GESTION", "ARCHIVOS", "VENDEDORES") Then Exit Sub



        If IsNothing(dg.CurrentRow) Then
            MessageBox.Show("No seleccionó el registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' Deletion is refused while any sales invoice still references this salesperson.
        If oVENTAS_FACTURAS.SELECT_EXISTE_VENDEDOR(dg.CurrentRow.Cells("dgcNumero").Value) Then
            Call oMessageBox.MostrarError("Se encontraron referencias en registros de ventas.", "Borrar vendedor", "")
            Exit Sub
        End If

        ' Button2 is the default, so pressing Enter answers No.
        Dim result As DialogResult = MessageBox.Show("Ha seleccionado Borrar el registro. Está seguro?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

        If result = DialogResult.No Then
            Exit Sub
        Else
            ' The row is deleted in the database first, then removed locally by key. The current
            ' row is read again, and it is unchanged because nothing in between moves the
            ' selection.
            oTABLA_VENDEDORES.DELETE(dg.CurrentRow.Cells("dgcNumero").Value)
            dtVendedores.Rows.Remove(dtVendedores.Rows.Find(dg.CurrentRow.Cells("dgcNumero").Value))
            Totaliza()
            MessageBox.Show("El registro se ha borrado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If


    End Sub

    Private Sub BuscarToolStripButton_Click(sender As Object, e As EventArgs)
        'SEGURIDAD******************************************************************************
        If Not oSEGURIDAD_PERMISOS.IMPRIMIR(mDB.USUARIO, "GESTION", "ARCHIVOS", "VENDEDORES") Then
            Exit Sub
        End If

        With frmBuscar_clientes1
            .TABLA = "TABLA_VENDEDORES"
            .ShowDialog()
            If Not .cancelado Then

                Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
                    Dim sSQL As String
                    ' The dialog's Where text is appended after the REGISTRO_CUIT condition, so
                    ' any filter is still limited to the current registration.
                    sSQL = oTABLA_VENDEDORES.SQL & " WHERE TABLA_VENDEDORES.REGISTRO_CUIT = @REGISTRO_CUIT AND " & .Where & " ORDER BY TABLA_VENDEDORES.NOMBRE"
                    Using da As New SqlDataAdapter(sSQL, cn)
                        da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                        ' Clearing first makes the table hold only the rows from this search.
                        dtVendedores.Rows.Clear()
                        da.Fill(dtVendedores)
                        Totaliza()
                    End Using
                End Using

            End If
            .Dispose()
        End With
    End Sub

    Private Sub SalirToolStripButton_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton.Click
        ' Both exit controls share the same close path.
        cmdSalir_Click(sender, e)
    End Sub

    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        Me.Close()

    End Sub

    Private Sub Totaliza()
        ' Counts the grid's rows, so the figure reflects the bound, sorted view after each change.
        RegistrosToolStripStatusLabel.Text = "REGISTROS: " & dg.Rows.Count.ToString
    End Sub

End Class
