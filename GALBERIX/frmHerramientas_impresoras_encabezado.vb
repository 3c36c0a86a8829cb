''' <summary>
''' Asks for one header/trailer line of a fiscal printer: its number and its text. The caller reads
''' txtNumero, txtTexto and CANCELADO after ShowDialog (it may disable txtTexto to ask only the
''' number, to read a line back).
''' </summary>
Public Class frmHerramientas_impresoras_encabezado

    ''' <summary>
    ''' Stays True unless Aceptar was pressed with a line number.
    ''' </summary>
    Public CANCELADO As Boolean = True

    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        If Not IsNumeric(txtNumero.Text) Then
            MessageBox.Show("Número de línea incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero.Focus()
            Exit Sub
        End If
        CANCELADO = False
        Me.Close()
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Close()
    End Sub

    Private Sub txtNumero_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero.KeyPress
        If Not Char.IsDigit(e.KeyChar) AndAlso Not Char.IsControl(e.KeyChar) Then e.Handled = True
    End Sub
End Class
