' Lists the producer operators of the current REGISTRO_CUIT in a grid, with add, modify, delete
' and search. The form keeps one DataTable as a local cache and binds the grid to it through a
' BindingSource. Load fills the table once. Add and modify each open a dialog, then read back only
' the saved row and put it into the same table, so the grid updates without a full reload. Search
' replaces the table's contents, and the text box only filters rows already loaded. The primary
' key on "numero", set at load, is what lets modify and delete locate rows with Rows.Find.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports ZenlaNix
Imports Fenix_Seguridad_SQLServer_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmArchivos_operadores_productor
    ''' <summary>
    ''' Sits between the table and the grid, so Sort, Filter and Find work on a view without
    ''' changing the stored rows.
    ''' </summary>
    Private bsREGISTROS As New BindingSource()
    ''' <summary>
    ''' Shared cache that every handler updates in place; it holds the only local copy of the rows
    ''' shown.
    ''' </summary>
    Private dtREGISTROS As New DataTable
    ''' <summary>
    ''' Audit columns (creation date, modification date, user) are shown only to members of the
    ''' SUPERVISORES group.
    ''' </summary>
    Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

        If oSEGURIDAD_USUARIOS_GRUPOS.EXISTE(mDB.USUARIO, "SUPERVISORES") = True Then
            dgcF_alta.Visible = True
            dgcF_modi.Visible = True
            dgcUsuario.Visible = True
        Else
            dgcF_alta.Visible = False
            dgcF_modi.Visible = False
            dgcUsuario.Visible = False
        End If

    End Sub

    Private Sub frmArchivos_operadores_productor_Load(sender As Object, e As EventArgs) Handles Me.Load
        If oConfiguracionLocal.INTERFAZ_MDI Then
            Me.Top = 0
            Me.Left = 0

            If oConfiguracionLocal.FORMS_MAXIMIZED Then
                Me.WindowState = FormWindowState.Maximized
            End If
        Else
            ' Outside MDI mode the window uses fixed constant sizes and opens 110 pixels below the
            ' menu form.
            Me.Height = mCONSTANTES._HEIGHT_VENTANA
            Me.Width = mCONSTANTES._WIDTH_VENTANA
            Me.Top = frmMenu.Top + 110
            Me.Left = frmMenu.Left
        End If

        Me.Cursor = Cursors.WaitCursor

        Using sqlConn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            ' The CUIT is concatenated into the SQL, so every query here restricts rows to the
            ' current REGISTRO_CUIT.
            Dim sConsultaSQL As String = oTABLA_OPERADORES_PRODUCTOR.SQL + " WHERE TABLA_OPERADORES_PRODUCTOR.REGISTRO_CUIT = " + CStr(mDB.REGISTRO_CUIT) + " ORDER BY TABLA_OPERADORES_PRODUCTOR.NOMBRE"
            Using dap As New SqlClient.SqlDataAdapter(sConsultaSQL, sqlConn)


                dap.Fill(dtREGISTROS)

                ' The key is set after Fill and is kept when Search later clears and refills the
                ' table. Rows.Find in modify and delete needs this key and throws without it.
                dtREGISTROS.PrimaryKey = New DataColumn() {dtREGISTROS.Columns("numero")}

            End Using

        End Using

        bsREGISTROS.DataSource = dtREGISTROS
        ' ImportRow appends rows at the end of the table, so sorting on the BindingSource keeps
        ' imported rows in name order in the grid.
        bsREGISTROS.Sort = "NOMBRE"

        dg.AutoGenerateColumns = False
        dg.DataSource = bsREGISTROS

        TOTALIZA()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub NuevoToolStripButton_Click(sender As Object, e As EventArgs) Handles NuevoToolStripButton.Click
        ' Permission is checked per user against the GESTION / ARCHIVOS / OPERADORES PRODUCTOR
        ' entry, and the handler quietly exits when it is denied.
        Dim bAGREGAR As Boolean = oSeguridad.AGREGAR(mDB.USUARIO, "GESTION", "ARCHIVOS", "OPERADORES PRODUCTOR")
        If bAGREGAR = False Then Exit Sub

        With frmArchivos_operadores_productor_grabar

            .ShowDialog()

            If .CANCELADO <> True Then

                Using sqlConn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    sqlConn.Open()
                    ' Re-reads just the saved record, using the number left in the dialog's
                    ' txtNumero, instead of reloading the whole list.
                    Dim sConsultaSQL As String = oTABLA_OPERADORES_PRODUCTOR.SQL + " WHERE REGISTRO_CUIT = " + CStr(mDB.REGISTRO_CUIT) + " AND " + "NUMERO = @NUMERO"
                    Using dap As New SqlClient.SqlDataAdapter(sConsultaSQL, sqlConn)
                        dap.SelectCommand.Parameters.AddWithValue("@NUMERO", .txtNumero.Text)

                        Dim dt As New DataTable
                        dap.Fill(dt)

                        dtREGISTROS.ImportRow(dt.Rows(0))

                        TOTALIZA()

                    End Using
                End Using
                ' Find returns the row's index in the sorted and filtered view, which moves the
                ' grid selection to the saved record.
                bsREGISTROS.Position = bsREGISTROS.Find("NUMERO", Integer.Parse(.txtNumero.Text))
                MessageBox.Show("El registro ha sido grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If

            ' Disposing the default-instance dialog means the next access builds a fresh form, so
            ' values such as the disabled txtNumero do not carry over.
            .Dispose()

        End With
    End Sub

    Private Sub ModificarToolStripButton_Click(sender As Object, e As EventArgs) Handles ModificarToolStripButton.Click
        Dim bMODIFICAR As Boolean = oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "ARCHIVOS", "OPERADORES PRODUCTOR")
        If bMODIFICAR = False Then Exit Sub

        If IsNothing(dg.CurrentRow) Then
            MessageBox.Show("Seleccione un proveedor.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        With frmArchivos_operadores_productor_grabar
            .PARAMETRO_NUMERO = dg.CurrentRow.Cells("dgcNumero").Value
            .txtNumero.Text = .PARAMETRO_NUMERO.ToString
            ' The number is locked because it identifies the row to remove and re-read after
            ' saving.
            .txtNumero.Enabled = False
            .ShowDialog()

            If .CANCELADO <> True Then

                ' The old row is removed before the refreshed one is imported, because importing a
                ' second row with the same "numero" would violate the primary key. No TOTALIZA is
                ' needed because the count does not change.
                dtREGISTROS.Rows.Remove(dtREGISTROS.Rows.Find(Integer.Parse(.txtNumero.Text)))

                Using sqlConn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    sqlConn.Open()
                    Dim sConsultaSQL As String = oTABLA_OPERADORES_PRODUCTOR.SQL + " WHERE REGISTRO_CUIT = " + CStr(mDB.REGISTRO_CUIT) + " AND " + "NUMERO = @NUMERO"
                    Using dap As New SqlClient.SqlDataAdapter(sConsultaSQL, sqlConn)
                        dap.SelectCommand.Parameters.AddWithValue("@NUMERO", .txtNumero.Text)

                        Dim dt As New DataTable
                        dap.Fill(dt)

                        dtREGISTROS.ImportRow(dt.Rows(0))

                    End Using
                End Using
                bsREGISTROS.Position = bsREGISTROS.Find("NUMERO", Integer.Parse(.txtNumero.Text))
                MessageBox.Show("El registro ha sido grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If
            .Dispose()
        End With
    End Sub

    Private Sub BorrarToolStripButton_Click(sender As Object, e As EventArgs) Handles BorrarToolStripButton.Click
        Dim bBORRAR As Boolean = oSeguridad.BORRAR(mDB.USUARIO, "GESTION", "ARCHIVOS", "OPERADORES PRODUCTOR")
        If bBORRAR = False Then Exit Sub

        If IsNothing(dg.CurrentRow) Then
            MessageBox.Show("No seleccionó el registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim numero As Integer = dg.CurrentRow.Cells("dgcNumero").Value

        ' Deletion is refused while scale tickets still reference this operator.
        If oTIQUES_BASCULA.EXISTE_OPERADOR_PRODUCTOR(numero) Then
            oMessageBox.MostrarError("No puede eliminar porque existen registros vinculados en tiques de báscula.", "ARCHIVOS > oTABLA_OPERADORES_PRODUCTOR -> ARCHIVOS > oTABLA_OPERADORES_PRODUCTOR", "", Nothing)

            Exit Sub
        End If

        If MessageBox.Show("Ha seleccionado Borrar el registro. Está seguro?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.No Then
            Exit Sub
        End If

        ' The database row is deleted first, and the cached row is removed only afterwards.
        oTABLA_OPERADORES_PRODUCTOR.DELETE(numero)

        dtREGISTROS.Rows.Remove(dtREGISTROS.Rows.Find(dg.CurrentRow.Cells("dgcNumero").Value))

        TOTALIZA()

        MessageBox.Show("El registro se ha borrado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub BuscarToolStripButton_Click(sender As Object, e As EventArgs) Handles BuscarToolStripButton.Click
        With frmBuscarCuadrillero1

            .ShowDialog()

            If .CANCELADO <> True Then
                ' Clearing the text fires TextChanged, which resets the filter to match
                ' everything, so all search results show.
                txtBuscar.Text = ""
                Me.Cursor = Cursors.WaitCursor

                Using sqlConn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    ' The search dialog supplies the WHERE fragment, which is ANDed after the CUIT
                    ' condition.
                    Dim sConsultaSQL As String = oTABLA_OPERADORES_PRODUCTOR.SQL + " WHERE TABLA_OPERADORES_PRODUCTOR.REGISTRO_CUIT = " + CStr(mDB.REGISTRO_CUIT) + " AND " + .SQL_WHERE + " ORDER BY TABLA_OPERADORES_PRODUCTOR.NOMBRE"
                    Using dap As New SqlClient.SqlDataAdapter(sConsultaSQL, sqlConn)

                        dtREGISTROS.Rows.Clear()
                        dap.Fill(dtREGISTROS)

                        TOTALIZA()

                    End Using
                End Using

                Me.Cursor = Cursors.Default
            End If

            .Dispose()

        End With
    End Sub

    Private Sub SalirToolStripButton_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton.Click
        cmdSalir_Click(sender, e)
    End Sub

    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    Private Sub TOTALIZA()
        ' Counts grid rows rather than table rows, so the total follows the active filter.
        RegistrosToolStripStatusLabel.Text = "REGISTROS: " + dg.Rows.Count.ToString
    End Sub

    Private Sub txtBuscar_TextChanged(sender As Object, e As EventArgs) Handles txtBuscar.TextChanged
        ' Single quotes are doubled, and [, * and % are wrapped in brackets so they match
        ' literally. "[" is replaced first so the brackets added later are not escaped again.
        ' Example: a%b becomes TEXTO_BUSCAR LIKE '%a[%]b%'.
        Dim sFiltro As String = "TEXTO_BUSCAR LIKE '%" + txtBuscar.Text.Replace("'", "''").Replace("[", "[[]").Replace("*", "[*]").Replace("%", "[%]") + "%'"
        bsREGISTROS.Filter = sFiltro
        TOTALIZA()
    End Sub

    Private Sub txtBuscar_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtBuscar.KeyPress
        ' Key filtering goes through the shared KeyPressed helper. Pasted text skips KeyPress, so
        ' the escaping in TextChanged still matters.
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.PERMITE_SOLO_LETRAS_NUMEROS)
    End Sub
End Class
