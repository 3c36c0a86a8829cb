' Unchecks every item in the list view that belongs to the selected tab of tc, and leaves the
' lists on the other tabs as they were.
Partial Public Class frmListados_movimientos_compras_tiques_bascula
    Inherits System.Windows.Forms.Form

    Private Sub DeseleccionarTodoToolStripButton_Click(sender As Object, e As EventArgs) Handles DeseleccionarTodoToolStripButton.Click

        With tc


            ' The tab index picks the list: 0 is lvProveedores, 1 lvMateriaPrima, 2
            ' lvCuadrilleros, 3 lvChacra and 4 lvMeses. Any other index matches no case and clears
            ' nothing, so adding or reordering tabs needs a matching change here.
            Select Case .SelectedIndex

                Case 0
                    For Each it As ListViewItem In lvProveedores.Items
                        it.Checked = False
                    Next

                Case 1
                    For Each it As ListViewItem In lvMateriaPrima.Items
                        it.Checked = False
                    Next

                Case 2
                    For Each it As ListViewItem In lvCuadrilleros.Items
                        it.Checked = False
                    Next

                Case 3
                    For Each it As ListViewItem In lvChacra.Items
                        it.Checked = False
                    Next


                Case 4
                    For Each it As ListViewItem In lvMeses.Items
                        it.Checked = False
                    Next


            End Select

        End With

    End Sub

End Class
