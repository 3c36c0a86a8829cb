''' <summary>
''' Asks how to print the purchases VAT book: with the letterhead (chkMembrete) and from which page
''' number (txtNumero_pagina). The caller reads cancelado and both controls after ShowDialog.
''' </summary>
Public Class frmListadosMovimientosComprasLibroIVA_imprimir

    ''' <summary>
    ''' Stays True unless Imprimir was pressed with valid options.
    ''' </summary>
    Public cancelado As Boolean = True

    Private Sub chkMembrete_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkMembrete.CheckedChanged
        ' The page number only goes on the letterhead.
        txtNumero_pagina.Enabled = chkMembrete.Checked
    End Sub

    Private Sub cmdImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImprimir.Click
        Dim pagina As Integer
        If chkMembrete.Checked AndAlso (Not Integer.TryParse(txtNumero_pagina.Text, pagina) OrElse pagina <= 0) Then
            MessageBox.Show("Número de página incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero_pagina.Focus()
            Exit Sub
        End If
        cancelado = False
        Me.Close()
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        cancelado = True
        Me.Close()
    End Sub
End Class
