Imports ZenlaNix

''' <summary>
''' Chooses the data folder when oConfiguracionPATHs lists several. Main reads the chosen folder from
''' lv.SelectedItems(0).SubItems(1) after the dialog, so the form hides rather than closes.
''' </summary>
Public Class frmPaths

    ''' <summary>
    ''' Starts True, so closing the window any way other than Aceptar counts as a cancel.
    ''' </summary>
    Public CANCELADO As Boolean = True

    Private Sub frmPaths_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lv.Items.Clear()
        For i As Integer = 0 To oConfiguracionPATHs.PATHS.Count - 1
            Dim item As New ListViewItem((i + 1).ToString())
            item.SubItems.Add(oConfiguracionPATHs.PATHS(i))
            lv.Items.Add(item)
        Next
        ' The folder in use last time is offered first; otherwise the first one.
        Dim seleccionado As Integer = oConfiguracionPATHs.PATHS.IndexOf(oConfiguracionPATHs.PATH_ACTUAL)
        If lv.Items.Count > 0 Then
            lv.Items(Math.Max(seleccionado, 0)).Selected = True
        End If
    End Sub

    Private Sub cmdAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        If lv.SelectedItems.Count = 0 Then
            MessageBox.Show("Seleccione la carpeta de datos.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        CANCELADO = False
        Me.Hide()
    End Sub

    Private Sub lv_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lv.DoubleClick
        cmdAceptar_Click(sender, e)
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

End Class
