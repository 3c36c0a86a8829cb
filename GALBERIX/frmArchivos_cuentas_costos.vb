' Windows Forms screen that shows cost accounts as a tree and lets the user add, edit and delete
' them. The tree is loaded recursively from TABLA_CUENTAS_COSTOS, one query per node. Each
' TreeNode is keyed by the account's registro, so later code can find it again with Nodes.Find.
' Add, edit and delete each first check a permission for the current user. They then call the data
' object and either patch the tree in place or reload a single branch. Integer.MinValue stands for
' "no parent account" throughout.
Imports System.Data.SqlClient

Public Class frmArchivos_cuentas_costos

    Private Sub frmArchivos_cuentas_costos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        WindowState = FormWindowState.Maximized
        ' Integer.MinValue starts the load from the top-level accounts, those whose superior is
        ' NULL. The full expand runs only after the whole recursion has finished.
        PoblarArbol(Integer.MinValue)
        tv.ExpandAll()
    End Sub

    ''' <summary>
    ''' For a given parent, clears that node's children (or the whole tree for MinValue), reads the
    ''' children ordered by CODIGO and adds them. It then recurses into each child. Each level opens
    ''' its own connection while the caller's reader is still open, so one connection is open per
    ''' level of depth.
    ''' </summary>
    Private Sub PoblarArbol(registro_cuenta_superior As Integer)

        Using cn As New SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Dim SQL As String

            If registro_cuenta_superior <> Integer.MinValue Then
                SQL = "SELECT * FROM TABLA_CUENTAS_COSTOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT" &
                       " AND REGISTRO_CODIGO_SUPERIOR = @REGISTRO_CODIGO_SUPERIOR ORDER BY CODIGO"
            Else
                SQL = "SELECT * FROM TABLA_CUENTAS_COSTOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT" &
                      " AND REGISTRO_CODIGO_SUPERIOR IS NULL ORDER BY CODIGO"
            End If

            If registro_cuenta_superior <> Integer.MinValue Then
                ' The parent node must already be in the tree. Find returns an empty array
                ' otherwise, and indexing (0) then throws.
                tv.Nodes.Find(registro_cuenta_superior.ToString(), True)(0).Nodes.Clear()
            Else
                tv.Nodes.Clear()
            End If

            Using cmd As New SqlCommand(SQL, cn)
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
                If registro_cuenta_superior <> Integer.MinValue Then
                    cmd.Parameters.AddWithValue("@REGISTRO_CODIGO_SUPERIOR", registro_cuenta_superior)
                End If
                Dim dr As SqlDataReader = cmd.ExecuteReader
                Do While dr.Read
                    If registro_cuenta_superior = Integer.MinValue Then
                        ' The node key is the registro as text, which every Find call in this form
                        ' relies on. The visible text is "codigo - descripcion".
                        tv.Nodes.Add(dr.Item("registro").ToString, dr.Item("codigo").ToString & " - " & dr.Item("descripcion").ToString)
                    Else
                        tv.Nodes.Find(registro_cuenta_superior.ToString(), True)(0).Nodes.Add(dr.Item("registro").ToString, dr.Item("codigo").ToString & " - " & dr.Item("descripcion").ToString)
                    End If
                    ' Depth-first: a child's whole subtree is filled before the next sibling is
                    ' read.
                    PoblarArbol(CInt(dr.Item("registro")))
                Loop
            End Using
        End Using
    End Sub


    Private Sub NuevoToolStripButton_Click(sender As Object, e As EventArgs) Handles NuevoToolStripButton.Click

        If Not Fenix_Seguridad_SQLServer_GT.oSeguridad.AGREGAR(Fenix_Datos_GT.mDB.USUARIO, "GESTION", "ARCHIVOS", "CUENTAS DE COSTO") Then
            Exit Sub
        End If

        Dim txtCodigo_superior As String
        ' The selected node becomes the default parent. With nothing selected, the code is empty
        ' and the new account starts out as top-level.
        If tv.SelectedNode IsNot Nothing Then
            txtCodigo_superior = Fenix_Datos_GT.oTABLA_CUENTAS_COSTOS.SELECT_CODIGO(Integer.Parse(tv.SelectedNode.Name))
        Else
            txtCodigo_superior = ""
        End If

        Dim f As New frmArchivos_cuentas_costos_grabar
        f.REGISTRO = 0
        f.txtCodigo_superior.Text = txtCodigo_superior
        f.ShowDialog()
        If Not f.CANCELADO Then
            ' The dialog lets the user change the parent code, so the parent is resolved from the
            ' text box and not from the selection. The branch below treats Integer.MinValue as "no
            ' parent".
            Dim REGISTRO_CUENTA_SUPERIOR As Integer = Fenix_Datos_GT.oTABLA_CUENTAS_COSTOS.get_REGISTRO(f.txtCodigo_superior.Text)
            Dim REGISTRO As Integer = Fenix_Datos_GT.oTABLA_CUENTAS_COSTOS.INSERT(f.txtCodigo.Text, f.txtDescripcion.Text, REGISTRO_CUENTA_SUPERIOR, f.chkImputable.Checked)

            If REGISTRO_CUENTA_SUPERIOR <> Integer.MinValue Then
                Dim tn As TreeNode = tv.Nodes.Find(REGISTRO_CUENTA_SUPERIOR.ToString, True)(0)
                ' The new node is added locally under its parent instead of reloading. Only that
                ' parent's branch is expanded.
                tn.Nodes.Add(REGISTRO.ToString, f.txtCodigo.Text & " - " & f.txtDescripcion.Text)
                tn.ExpandAll()
            Else
                tv.Nodes.Add(REGISTRO.ToString, f.txtCodigo.Text & " - " & f.txtDescripcion.Text)
            End If

            MessageBox.Show("El registro ha sido grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        f.Dispose()
        f = Nothing
    End Sub


    Private Sub ModificarToolStripButton_Click(sender As Object, e As EventArgs) Handles ModificarToolStripButton.Click

        If Not Fenix_Seguridad_SQLServer_GT.oSeguridad.MODIFICAR(Fenix_Datos_GT.mDB.USUARIO, "GESTION", "ARCHIVOS", "CUENTAS DE COSTO") Then
            Exit Sub
        End If

        'Determinar el registro a Modificar
        If tv.SelectedNode Is Nothing Then
            MessageBox.Show("Seleccione un registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' The node's Name holds the account's registro.
        Dim txtRegistro As Integer = Integer.Parse(tv.SelectedNode.Name)

        'Recupero el valor del registro superior que no hay que cambiar nunca!
        Dim txtRegistro_superior As Integer = Fenix_Datos_GT.oTABLA_CUENTAS_COSTOS.SELECT_REGISTRO_CODIGO_SUPERIOR(txtRegistro)

        Dim f As New frmArchivos_cuentas_costos_grabar
        f.REGISTRO = txtRegistro
        f.ShowDialog()
        If Not f.CANCELADO Then

            Dim REGISTRO_CUENTA_SUPERIOR As Integer
            ' An empty parent code is sent to UPDATE as Integer.MinValue, meaning top-level.
            If f.txtCodigo_superior.Text <> "" Then
                REGISTRO_CUENTA_SUPERIOR = Fenix_Datos_GT.oTABLA_CUENTAS_COSTOS.get_REGISTRO(f.txtCodigo_superior.Text)
            Else
                REGISTRO_CUENTA_SUPERIOR = Integer.MinValue
            End If

            Fenix_Datos_GT.oTABLA_CUENTAS_COSTOS.UPDATE(txtRegistro, f.txtCodigo.Text, f.txtDescripcion.Text, REGISTRO_CUENTA_SUPERIOR, f.chkImputable.Checked)
            ' Removing the node and reloading its previous parent's branch refreshes its text. If
            ' it moved, it disappears from the old branch. When the old parent is MinValue, this
            ' reload rebuilds the entire tree.
            tv.Nodes.Remove(tv.SelectedNode)
            PoblarArbol(txtRegistro_superior)
            If txtRegistro_superior <> Integer.MinValue Then
                tv.Nodes.Find(txtRegistro_superior.ToString(), True)(0).ExpandAll()
            Else
                tv.ExpandAll()
            End If

            'Si cambio el superior del objeto que estaba modificando, ahora el timo ha q renegrillarlo en el Arbol.
            'Aunq no cambie el txtRegistro_superior tengo que regrillar en el .., para asegurarme con el SELECT como está quede.
            'Y resulta q no lo puedo buscar directamento en el ARBOL, porque no sé si esta habitado o no.. pq tvManejo_Cuentas_cambio_a_Child.
            'Y esto puede dar error porque podria ser que esta no abierto...
            txtRegistro_superior = Fenix_Datos_GT.oTABLA_CUENTAS_COSTOS.SELECT_REGISTRO_CODIGO_SUPERIOR(txtRegistro)
            ' This second reload uses the parent read back after the update, so the node shows up
            ' under its current parent. That parent's node must be present for this reload and for
            ' the reselection below.
            PoblarArbol(txtRegistro_superior)
            tv.SelectedNode = tv.Nodes.Find(txtRegistro.ToString(), True)(0)

            MessageBox.Show("El registro ha sido grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        f.Dispose()
        f = Nothing
    End Sub

    Private Sub SalirToolStripButton_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Escape goes through the same handler as the exit button.
    ''' </summary>
    Private Sub frmCG_Archivos_cuentas_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            SalirToolStripButton_Click(sender, e)
        End If
    End Sub


    Private Sub BorrarToolStripButton_Click(sender As Object, e As EventArgs) Handles BorrarToolStripButton.Click
        If Not Fenix_Seguridad_SQLServer_GT.oSeguridad.BORRAR(Fenix_Datos_GT.mDB.USUARIO, "GESTION", "ARCHIVOS", "CUENTAS DE COSTO") Then
            Exit Sub
        End If

        If tv.SelectedNode Is Nothing Then
            MessageBox.Show("Seleccione un registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim REGISTRO As Integer = Integer.Parse(tv.SelectedNode.Name)

        ' Deletion is refused while the account still has children, so only leaf accounts are
        ' removed here.
        If Fenix_Datos_GT.oTABLA_CUENTAS_COSTOS.SELECT_COUNT_HIJOS(REGISTRO) > 0 Then
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("No puede eliminar una cuenta de grupo no vacía.", "ARCHIVOS > CUENTAS > CUENTAS DE COSTO > Borrar", "", Nothing)
            Exit Sub
        End If

        ' The default button is No. Any answer other than No proceeds with the delete.
        If MessageBox.Show("Ha seleccionado Borrar el registro. Está seguro?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> DialogResult.No Then
            Fenix_Datos_GT.oTABLA_CUENTAS_COSTOS.DELETE(REGISTRO)

            ' Only the local node is removed. Because it had no children, no branch needs
            ' reloading.
            tv.Nodes.Remove(tv.SelectedNode)

            MessageBox.Show("El registro se ha borrado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

End Class
