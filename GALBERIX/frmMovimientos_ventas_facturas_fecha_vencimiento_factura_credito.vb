''' <summary>
''' Pide la fecha de vencimiento de pago de una factura de crédito electrónica. El que llama lee
''' txtFecha.Text (dd/MM/yyyy) cuando CANCELADO queda en False.
''' </summary>
Public Class frmMovimientos_ventas_facturas_fecha_vencimiento_factura_credito

    ''' <summary>
    ''' Starts True, so closing from the window box without pressing a button reads as cancelled.
    ''' </summary>
    Public CANCELADO As Boolean = True

    Private Sub frmMovimientos_ventas_facturas_fecha_vencimiento_factura_credito_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CANCELADO = True
        ' Today is filled in only when the caller left the box empty; a date already placed there
        ' is kept.
        If txtFecha.Text = "" Then txtFecha.Text = Format(Date.Today, "dd/MM/yyyy")
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        Dim fecha As Date
        ' The exact dd/MM/yyyy pattern rejects "5/3/2024", since day and month need two digits.
        If Not Date.TryParseExact(txtFecha.Text, "dd/MM/yyyy", Nothing, Globalization.DateTimeStyles.None, fecha) Then
            MessageBox.Show("Fecha inválida.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha.Focus()
            Exit Sub
        End If
        ' Date.Today has no time part, so today's date passes and only earlier days fail.
        If fecha < Date.Today Then
            MessageBox.Show("La fecha de vencimiento no puede ser anterior a hoy.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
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

    Private Sub frmMovimientos_ventas_facturas_fecha_vencimiento_factura_credito_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F12 Then
            cmdAceptar_Click(sender, e)
        ElseIf e.KeyCode = Keys.Escape Then
            cmdCancelar_Click(sender, e)
        End If
    End Sub

End Class
