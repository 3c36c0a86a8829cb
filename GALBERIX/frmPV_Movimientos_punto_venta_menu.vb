' Menu form whose caller reads ELECCION and CANCELADO after the form hides itself: Cancel sets
' Cancelar, and clicking a list row stores that row's position.
Imports Fenix_Mensajes_Pantalla

Public Class frmPV_Movimientos_punto_venta_menu
    Public CANCELADO As Boolean
    Public ELECCION As PV_TiposOpcionMenuENUM

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        ELECCION = PV_TiposOpcionMenuENUM.Cancelar
        CANCELADO = True
        Me.Hide()
    End Sub

    Private Sub lv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lv.Click
        If lv.SelectedItems.Count = 0 Then
            oMessageBox.MostrarError("Seleccione una opción.", "Menu punto de venta tiques", "", Nothing)
            Exit Sub
        End If
        ' The row index is converted straight to the enum, so list order must match the enum
        ' values.
        ELECCION = lv.SelectedItems.Item(0).Index
        CANCELADO = False
        Me.Hide()
    End Sub
End Class
