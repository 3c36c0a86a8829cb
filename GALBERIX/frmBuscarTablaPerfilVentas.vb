' A picker dialog that lists the sales profiles stored for the current mDB.REGISTRO_CUIT and
' returns the chosen registro through its public fields. The caller sets REGISTRO_PERFIL_VENTA
' before showing it, so the load step can preselect that row. Click, Enter or F12 confirms the
' choice and clears CANCELADO, while Escape or the cancel button sets it. Every path only hides
' the form, so the caller reads the fields and then disposes it.
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmBuscarTablaPerfilVentas

    ''' <summary>
    ''' Starts True, so the dialog reads as cancelled until lv_Click confirms a row.
    ''' </summary>
    Public CANCELADO As Boolean = True
    Public REGISTRO_PERFIL_VENTA As Integer

    Private Sub frmBuscarTablaPerfilVentas_Load(sender As Object, e As EventArgs) Handles Me.Load
        PoblarLista()
    End Sub

    Public Sub PoblarLista()
        lv.Items.Clear()

        Dim SQL As String

        SQL = "SELECT * " _
        & "FROM TABLA_PERFILES_VENTAS " _
        & "WHERE REGISTRO_CUIT = @REGISTRO_CUIT"

        Using da As New SqlClient.SqlDataAdapter(SQL, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            Dim dt As New DataTable
            da.Fill(dt)
            For r As Integer = 0 To dt.Rows.Count - 1
                Dim r_lvi As ListViewItem = lv.Items.Add("")
                r_lvi.SubItems.Add(dt.Rows.Item(r)("registro").ToString)
                r_lvi.SubItems.Add(dt.Rows.Item(r)("descripcion").ToString)
                ' Preselects the row matching the incoming value, e.g. REGISTRO_PERFIL_VENTA 3
                ' selects the row whose registro is 3.
                If REGISTRO_PERFIL_VENTA = CInt(dt.Rows.Item(r)("registro")) Then
                    r_lvi.Selected = True
                    r_lvi.Focused = True
                    r_lvi.EnsureVisible()
                End If
            Next
        End Using
        ' When no row matched, the first row is selected instead, so Enter can confirm straight
        ' away.
        If lv.Items.Count > 0 And lv.SelectedItems.Count = 0 Then lv.Items(0).Selected = True
    End Sub

    Private Sub frmBuscarTablaPerfilVentas_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F12 Then lv_Click(sender, e) : Exit Sub
        If e.KeyCode = Keys.Escape Then CANCELADO = True : Me.Hide()
    End Sub

    Private Sub lv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lv.Click
        If lv.SelectedItems.Count = 0 Then oMessageBox.MostrarError("Seleccione una opción.", "Tipo de registro de venta.", "", Nothing) : Exit Sub
        ' Sub-item 1 holds registro, because sub-item 0 is the empty main text added with each
        ' row.
        REGISTRO_PERFIL_VENTA = Integer.Parse(lv.SelectedItems(0).SubItems(1).Text)
        CANCELADO = False
        Me.Hide()
    End Sub

    Private Sub lv_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lv.KeyDown
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F12) AndAlso lv.SelectedItems.Count > 0 Then lv_Click(sender, e)
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

End Class
