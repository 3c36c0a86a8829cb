' Lists the two benefit options of the 567/2019 decree in a ListView, preselects the value passed
' in, and reports the outcome through CANCELADO. Choosing a row by click, Enter or F12 hides the
' form with CANCELADO False, while Escape or the cancel button hides it with CANCELADO True. The
' form hides rather than closes, so the caller can still read lv after ShowDialog returns.
Imports Fenix_Datos_GT
Public Class frmBuscar_tipo_beneficio_dcto_567_2019
    Public CANCELADO As Boolean = True
    Public TIPO_BENEFICIO_DCTO_567_2019 As Fenix_Datos_GT.Module2.TiposBeneficioInscriptosIVADto5672019
    Private Sub frmBuscar_tipo_beneficio_dcto_567_2019_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim item As ListViewItem

        item = lv.Items.Add("") : item.SubItems.Add("1") : item.SubItems.Add("Sin beneficio Dcto. 567/2019")
        item = lv.Items.Add("") : item.SubItems.Add("2") : item.SubItems.Add("Con beneficio Dcto. 567/2019 IVA 0% para Consumidores finales, Monotributistas y RI en caso de PIMES 'micro'")

        item.EnsureVisible()

        lv.Items(0).Selected = True
        lv.Items(0).Focused = True
        ' Each value maps to the row at value minus one, so 2 selects the second row, while 0
        ' leaves the first row selected.
        If Me.TIPO_BENEFICIO_DCTO_567_2019 <> 0 Then
            lv.Items(Me.TIPO_BENEFICIO_DCTO_567_2019 - 1).Selected = True
            lv.Items(Me.TIPO_BENEFICIO_DCTO_567_2019 - 1).EnsureVisible()
        End If
    End Sub

    Private Sub frmBuscar_listas_precios_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F12 Then
            lv_Click(sender, e)
        ElseIf e.KeyCode = Keys.Escape Then
            CANCELADO = True
            Hide()
        End If
    End Sub

    Private Sub lv_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lv.Click
        ' When nothing is selected, the form stays open after showing the error.
        If lv.SelectedItems.Count = 0 Then
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("Seleccione una opción.", "BUSCAR > IMPUESTOS DE VENTA", "", Nothing)
            Exit Sub
        End If

        CANCELADO = False
        Hide()
    End Sub

    Private Sub lv_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lv.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F12 Then
            ' Checking the selection first keeps Enter from raising the error message.
            If lv.SelectedItems.Count > 0 Then
                lv_Click(sender, e)
            End If
        End If
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Hide()
    End Sub


End Class
