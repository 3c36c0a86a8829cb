' Lists the establishments from TABLA_ESTABLECIMIENTOS in a ListView and lets the user pick one.
' NUMERO is read during Load to preselect the matching row, so a caller sets it before the form
' first loads. The form hides rather than closes, and the caller then reads CANCELADO and NUMERO.
#Region "Imports"

Imports System.Data.SqlClient

#End Region

Public Class frmBuscar_establecimiento

    ''' <summary>
    ''' Starts True, so any exit that does not go through lv_Click reports a cancel.
    ''' </summary>
    Public CANCELADO As Boolean = True
    ''' <summary>
    ''' Unless a row has this number, Load finds no match and selects the first row.
    ''' </summary>
    Public NUMERO As Int16 = Int16.MinValue

#Region "Load"
    Private Sub frmBuscar_establecimiento_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Dim sSQL As String = "SELECT * FROM TABLA_ESTABLECIMIENTOS ORDER BY NUMERO"
        Dim oDT As DataTable
        Dim oItem As ListViewItem

        Using oDA As New SqlDataAdapter(sSQL, Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            oDT = New DataTable
            oDA.Fill(oDT)

            For item As Integer = 0 To oDT.Rows.Count - 1
                ' The first column stays blank; NUMERO goes in SubItems(1), which both the lookup
                ' and lv_Click read back.
                oItem = lv.Items.Add("")
                oItem.SubItems.Add(oDT.Rows(item)("NUMERO").ToString)
                oItem.SubItems.Add(oDT.Rows(item)("DESCRIPCION").ToString)
            Next
        End Using

        For Each x As ListViewItem In lv.Items
            If Integer.Parse(x.SubItems(1).Text) = Me.NUMERO Then
                x.EnsureVisible()
                x.Selected = True
                x.Focused = True
            End If
        Next

        ' Falls back to the first row when no NUMERO matched.
        If lv.SelectedItems.Count = 0 AndAlso lv.Items.Count > 0 Then
            lv.Items(0).Selected = True
            lv.Items(0).EnsureVisible()
        End If

    End Sub
#End Region

#Region "KeyDown"
    Private Sub frmBuscar_establecimiento_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F12 Then
            ' Form-level F12 calls lv_Click even with nothing selected, so the user sees the error
            ' message.
            Call lv_Click(sender, e)
        ElseIf e.KeyCode = Keys.Escape Then
            CANCELADO = True
            Me.Hide()
        End If
    End Sub
#End Region

#Region "Click"
    Private Sub lv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lv.Click
        If lv.SelectedItems.Count = 0 Then
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("Seleccione una opción.", "Establecimiento.", "", Nothing)
            Exit Sub
        End If

        ' The chosen number is parsed back from the text shown in the list.
        Me.NUMERO = Short.Parse(lv.SelectedItems(0).SubItems(1).Text)

        CANCELADO = False
        Me.Hide()
    End Sub
#End Region

#Region "KeyDown"
    Private Sub lv_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles lv.KeyDown
        ' Here, unlike the form-level F12, nothing happens when no row is selected, so no error is
        ' shown.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F12 Then
            If lv.SelectedItems.Count > 0 Then Call lv_Click(sender, e)
        End If
    End Sub
#End Region

#Region "Click"
    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        CANCELADO = True

        Me.Hide()
    End Sub

#End Region

End Class
