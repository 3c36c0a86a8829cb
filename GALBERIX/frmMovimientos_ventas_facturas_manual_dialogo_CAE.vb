' A dialog captures an invoice's CAE number and expiry date. The caller reads the outcome from the
' public cancelado flag. Both buttons hide the form instead of closing it, so the entered values
' can still be read afterwards.
Imports Fenix_Datos_GT

Public Class frmMovimientos_ventas_facturas_manual_dialogo_CAE
    ''' <summary>
    ''' Starts True, so the dialog counts as cancelled unless Grabar validates successfully.
    ''' </summary>
    Public cancelado As Boolean = True
    Private Sub frmMovimientos_ventas_facturas_manual_dialogo_CAE_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        ' F12 runs the same validation and save path as the Grabar button.
        If e.KeyCode = Keys.F12 Then
            cmdGrabar_Click(sender, e)
        End If
    End Sub
    Private Sub cmdGrabar_Click(sender As Object, e As EventArgs) Handles cmdGrabar.Click
        Dim vFecha As Date
        ' "  /  /" is the masked box with no digits typed, so a blank expiry date is accepted
        ' without parsing.
        If Not txtFecha_vencimiento_cae.Text = "  /  /" Then
            If Not Date.TryParse(txtFecha_vencimiento_cae.Text, vFecha) Then
                Dim vMensaje As String = "Fecha incorrecta."
                MessageBox.Show(
                    vMensaje,
                    "ATENCION",
                    MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtFecha_vencimiento_cae.Focus()
                Exit Sub
            End If
        End If
        cancelado = False
        Me.Hide()
    End Sub
    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        cancelado = True
        Me.Hide()
    End Sub
    Private Sub txtNumero_cae_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNumero_cae.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.KeyPressENUM_EnteroSinSigno)
    End Sub
    Private Sub txtFecha_vencimiento_cae_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFecha_vencimiento_cae.KeyPress
        ' Only digits are let through, and the mask supplies the slashes.
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.KeyPressENUM_EnteroSinSigno)
    End Sub
End Class
