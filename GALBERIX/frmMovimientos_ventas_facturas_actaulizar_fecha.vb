''' <summary>
''' Pide la nueva fecha de los comprobantes seleccionados. El que llama lee txtFecha.Text (dd/MM/yyyy) cuando CANCELADO queda en False.
''' </summary>
Public Class frmMovimientos_ventas_facturas_actaulizar_fecha

    Public CANCELADO As Boolean = True

    Private Sub frmMovimientos_ventas_facturas_actaulizar_fecha_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CANCELADO = True
        ' A date the caller put in txtFecha before showing the form is kept; only text that does
        ' not read as a date is replaced with today's, in the same dd/MM/yyyy form Aceptar
        ' demands.
        If Not IsDate(txtFecha.Text) Then txtFecha.Text = Format(Date.Today, "dd/MM/yyyy")
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        Dim fecha As Date
        ' Exact parsing refuses a day or month without its leading zero, or a two-digit year, even
        ' where IsDate in Load would accept them.
        If Not Date.TryParseExact(txtFecha.Text, "dd/MM/yyyy", Nothing, Globalization.DateTimeStyles.None, fecha) Then
            MessageBox.Show("Fecha inválida.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha.Focus()
            Exit Sub
        End If
        CANCELADO = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

    Private Sub frmMovimientos_ventas_facturas_actaulizar_fecha_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F12 Then cmdAceptar_Click(sender, e)
    End Sub

End Class
