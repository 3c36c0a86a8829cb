''' <summary>
''' Lets the user pick a local from TABLA_LOCALES in a list view and hands the choice back through
''' public fields. The caller sets NUMERO before showing the form, and loading fills the list and
''' preselects that number. Choosing a row by click, Enter or F12 writes NUMERO and sets CANCELADO
''' to False, while Escape or Cancel leaves CANCELADO True. The form hides rather than closes so the
''' caller can still read both fields.
''' </summary>
Public Class frmBuscar_numero_local
    Public CANCELADO As Boolean = True
    Public NUMERO As Byte
    Private Sub frmBuscar_numero_local_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        PoblarLista()
    End Sub
    Public Sub PoblarLista()
        lv.Items.Clear()
        Using vDBSQLServer As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim vSql As String = "SELECT NUMERO, LTRIM(STR(NUMERO)) + ' - ' + DESCRIPCION AS DESCRIPCION FROM TABLA_LOCALES ORDER BY NUMERO"
            Using vDA As New SqlClient.SqlDataAdapter(vSql, vDBSQLServer)
                Dim vDT As New DataTable
                vDA.Fill(vDT)

                Dim vLvi As ListViewItem
                For i As Integer = 0 To vDT.Rows.Count - 1
                    ' Column layout: SubItems(1) holds NUMERO and SubItems(2) holds the label, and
                    ' lv_Click relies on this when it parses SubItems(1).
                    vLvi = lv.Items.Add("", 0)
                    vLvi.SubItems.Add(vDT.Rows.Item(i).Item("NUMERO").ToString())
                    vLvi.SubItems.Add(vDT.Rows.Item(i).Item("DESCRIPCION").ToString())

                    ' Preselects the row that matches the incoming NUMERO, so NUMERO 3 selects,
                    ' focuses and scrolls to the row for local 3.
                    If Me.NUMERO = CShort(vDT.Rows.Item(i).Item("NUMERO")) Then
                        vLvi.Selected = True
                        vLvi.Focused = True
                        vLvi.EnsureVisible()
                    End If
                Next
            End Using
        End Using
        ' If no row matched, as with the default 0, the first row is selected so that Enter works
        ' right away.
        If lv.Items.Count > 0 And lv.SelectedItems.Count = 0 Then
            lv.Items.Item(0).Selected = True
        End If
    End Sub
    Private Sub frmBuscar_numero_local_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.F12 Then
            lv_Click(sender, e)
        ElseIf e.KeyCode = Keys.Escape Then
            CANCELADO = True
            Me.Hide()
        End If
    End Sub
    Private Sub lv_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lv.Click
        If lv.SelectedItems.Count = 0 Then
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("Seleccione una opción.", "Buscar caja.", "", Nothing)
            Exit Sub
        End If
        Me.NUMERO = Byte.Parse(lv.SelectedItems(0).SubItems(1).Text)
        CANCELADO = False
        Me.Hide()
    End Sub
    Private Sub lv_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lv.KeyDown
        ' Checks the selection first so that Enter with nothing selected does nothing instead of
        ' showing lv_Click's error.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F12 Then
            If lv.SelectedItems.Count > 0 Then
                lv_Click(sender, e)
            End If
        End If
    End Sub
    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub
End Class
