' Maintains a tree of cost centers for the current REGISTRO_CUIT, in a tree view whose node keys
' are the rows' registro values and whose text is "codigo - descripcion". PoblarArbol builds the
' whole tree or one branch from the database. The New, Modify and Delete buttons each check
' permissions through oSeguridad first, then write through oTABLA_CENTROS_COSTO and patch only the
' affected part of the tree. Integer.MinValue stands for "no parent", matching rows whose
' REGISTRO_CODIGO_SUPERIOR is null. The edit dialog serves both insert (REGISTRO 0) and update,
' and its CANCELADO flag decides whether anything is saved.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Seguridad_SQLServer_GT

Public Class frmArchivos_costos_centros_costo

    Private Sub frmArchivos_cuentas_centros_costo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WindowState = FormWindowState.Maximized
        ' Integer.MinValue asks for the root level, so the whole tree is cleared and rebuilt
        ' before being expanded.
        PoblarArbol(Integer.MinValue)
        tv.ExpandAll()
    End Sub

    ''' <summary>
    ''' Works depth first: each row read triggers a nested call with that row's registro, so a
    ''' branch is complete before its next sibling is added. Every call opens its own connection
    ''' because the caller's reader is still open on its own connection.
    ''' </summary>
    Private Sub PoblarArbol(codigo_superior As Integer)
        If codigo_superior <> Integer.MinValue Then
            ' Find with searchAllChildren set to True searches the entire tree and takes the first
            ' match, so the parent node must already exist. Clearing its children first keeps a
            ' reload from adding duplicates.
            tv.Nodes.Find(codigo_superior.ToString, True)(0).Nodes.Clear()
        Else
            tv.Nodes.Clear()
        End If

        Using t As New SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            t.Open()
            Dim q As String
            If codigo_superior <> Integer.MinValue Then
                q = "SELECT * FROM TABLA_CENTROS_COSTO WHERE REGISTRO_CUIT = @registro_cuit AND REGISTRO_CODIGO_SUPERIOR = @codigo_superior ORDER BY CODIGO"
            Else
                ' Root rows are those with a null parent, since a null cannot be matched with "="
                ' against a parameter.
                q = "SELECT * FROM TABLA_CENTROS_COSTO WHERE REGISTRO_CUIT = @registro_cuit AND REGISTRO_CODIGO_SUPERIOR IS NULL ORDER BY CODIGO"
            End If
            Using m As New SqlCommand(q, t)
                m.Parameters.AddWithValue("@registro_cuit", REGISTRO_CUIT)
                If codigo_superior <> Integer.MinValue Then
                    m.Parameters.AddWithValue("@codigo_superior", codigo_superior)
                End If
                Dim r As SqlDataReader = m.ExecuteReader

                While r.Read
                    If codigo_superior = Integer.MinValue Then
                        tv.Nodes.Add(r.Item("registro").ToString, r.Item("codigo").ToString & " - " & r.Item("descripcion").ToString)
                    Else
                        tv.Nodes.Find(codigo_superior.ToString, True)(0).Nodes.Add(r.Item("registro").ToString, r.Item("codigo").ToString & " - " & r.Item("descripcion").ToString)
                    End If
                    ' Loads this row's own children under the node just added, which the Find in
                    ' the recursive call locates by the registro key.
                    PoblarArbol(CInt(r.Item("registro")))
                End While
            End Using
        End Using
    End Sub

    Private Sub NuevoToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NuevoToolStripButton.Click
        If Not oSeguridad.AGREGAR(mDB.USUARIO, "GESTION", "ARCHIVOS", "CENTROS DE COSTO") Then Return
        Dim codigo_superior As String
        Dim t As TiposCentroCostoENUM
        If tv.SelectedNode IsNot Nothing Then
            ' The selected node becomes the suggested parent: its key is turned into a code for
            ' the dialog, and the type is looked up so the new child starts with the parent's
            ' type.
            codigo_superior = oTABLA_CENTROS_COSTO.SELECT_CODIGO(Integer.Parse(tv.SelectedNode.Name))
            t = oTABLA_CENTROS_COSTO.SELECT_TIPO(oTABLA_CENTROS_COSTO.SELECT_REGISTRO(codigo_superior))
        Else
            codigo_superior = ""
            t = Nothing
        End If

        With frmArchivos_costos_centros_costo_grabar
            .REGISTRO = 0
            .txtCodigo_superior.Text = codigo_superior
            ' Comparing an enum with Nothing compares it with zero, so only a nonzero type is
            ' preselected in the dialog.
            If t <> Nothing Then
                .txtTipo.SelectedValue = t
            End If
            .ShowDialog()
            If Not .CANCELADO Then
                ' The parent is taken from the code typed in the dialog, which the user may have
                ' changed. The result is tested against Integer.MinValue below to decide whether
                ' the new node goes at the root.
                Dim registro_codigo_superior As Integer = oTABLA_CENTROS_COSTO.SELECT_REGISTRO(.txtCodigo_superior.Text)
                Dim registro As Integer
                Using t2 As New SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    t2.Open()
                    Dim tr As SqlTransaction
                    tr = t2.BeginTransaction
                    ' The insert runs inside a transaction on a fresh connection. If INSERT
                    ' throws, the connection is disposed without Commit and the transaction is not
                    ' committed.
                    registro = oTABLA_CENTROS_COSTO.INSERT(tr, .txtCodigo.Text, .txtDescripcion.Text, registro_codigo_superior, .chkImputable.Checked, .txtTipo.SelectedValue)
                    tr.Commit()
                End Using

                If registro_codigo_superior <> Integer.MinValue Then
                    ' The new node is added by hand under its parent rather than reloading the
                    ' branch. ExpandAll makes sure it is visible.
                    Dim n As TreeNode = tv.Nodes.Find(registro_codigo_superior.ToString, True)(0)
                    n.Nodes.Add(registro.ToString, .txtCodigo.Text & " - " & .txtDescripcion.Text)
                    n.ExpandAll()
                Else
                    tv.Nodes.Add(registro.ToString, .txtCodigo.Text & " - " & .txtDescripcion.Text)
                End If
                Fenix_Mensajes_Pantalla.oMessageBox.MostrarInformacion("El registro ha sido grabado.", "ARCHIVOS > COSTOS > CENTROS DE COSTO")
            End If
            ' Disposing the default instance means the next use of
            ' frmArchivos_costos_centros_costo_grabar gets a new form with empty fields.
            .Dispose()
        End With
    End Sub

    Private Sub ModificarToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ModificarToolStripButton.Click
        If Not oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "ARCHIVOS", "CENTROS DE COSTO") Then Return
        If tv.SelectedNode Is Nothing Then
            MessageBox.Show("Seleccione un registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Dim registro As Integer = Integer.Parse(tv.SelectedNode.Name)
        Dim registro_codigo_superior As Integer = oTABLA_CENTROS_COSTO.SELECT_REGISTRO_CODIGO_SUPERIOR(registro)
        With frmArchivos_costos_centros_costo_grabar
            .REGISTRO = registro
            .ShowDialog()
            If Not .CANCELADO Then
                ' An empty parent code means the record moves to, or stays at, the root level.
                If .txtCodigo_superior.Text <> "" Then
                    registro_codigo_superior = oTABLA_CENTROS_COSTO.SELECT_REGISTRO(.txtCodigo_superior.Text)
                Else
                    registro_codigo_superior = Integer.MinValue
                End If
                Using t As New SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    t.Open()
                    Dim tr As SqlTransaction
                    tr = t.BeginTransaction
                    oTABLA_CENTROS_COSTO.UPDATE(tr, registro, .txtCodigo.Text, .txtDescripcion.Text, registro_codigo_superior, .chkImputable.Checked, .txtTipo.SelectedValue)
                    tr.Commit()
                End Using
                ' The node and its subtree are removed from wherever they were shown. The parent's
                ' branch is then reloaded, so a record whose parent changed reappears under the
                ' new parent with its children. For a root-level record the whole tree is rebuilt.
                tv.Nodes.Remove(tv.SelectedNode)
                PoblarArbol(registro_codigo_superior)

                If registro_codigo_superior <> Integer.MinValue Then
                    tv.Nodes.Find(registro_codigo_superior.ToString, True)(0).ExpandAll()
                Else
                    tv.ExpandAll()
                End If
                ' The reloaded node is reselected by its registro key, so the selection follows
                ' the record after a move.
                Dim n As TreeNode = tv.Nodes.Find(registro.ToString, True)(0)
                tv.SelectedNode = n

                Fenix_Mensajes_Pantalla.oMessageBox.MostrarInformacion("El registro ha sido grabado.", "ARCHIVOS > COSTOS > CENTROS DE COSTO")
            End If
            .Dispose()
        End With
    End Sub

    Private Sub SalirToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SalirToolStripButton.Click
        Me.Close()
    End Sub

    Private Sub frmArchivos_cuentas_centros_costo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                SalirToolStripButton_Click(sender, e)
        End Select
    End Sub

    Private Sub BorrarToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BorrarToolStripButton.Click
        If Not oSeguridad.BORRAR(mDB.USUARIO, "GESTION", "ARCHIVOS", "CENTROS DE COSTO") Then Return
        If tv.SelectedNode Is Nothing Then
            MessageBox.Show("Seleccione un registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Dim registro As Integer = Integer.Parse(tv.SelectedNode.Name)
        ' Only leaves may be deleted. A center that still has children is refused before any
        ' confirmation is asked.
        If oTABLA_CENTROS_COSTO.SELECT_COUNT_HIJOS(registro) > 0 Then
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("No puede eliminar una centro de costo de grupo no vacío.", "ARCHIVOS > CUENTAS > CENTROS DE COSTO > Borrar", "", Nothing)
            Exit Sub
        End If

        ' No is the default button, and any answer other than No goes ahead with the delete.
        If MessageBox.Show("Ha seleccionado Borrar el registro. Está seguro?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> System.Windows.Forms.DialogResult.No Then
            oTABLA_CENTROS_COSTO.DELETE(registro)
            tv.Nodes.Remove(tv.SelectedNode)
            MessageBox.Show("El registro se ha borrado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
End Class
