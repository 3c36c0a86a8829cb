''' <summary>
''' Lets the user pick a row in dg and hands the choice back through public fields. Accepting copies
''' the row's local number and record into NUMERO_LOCAL and REGISTRO and clears CANCELADO, while
''' cancelling sets it. Either way the form is only hidden, so the caller can still read these
''' fields afterwards.
''' </summary>
Public Class frmBuscar_ventas_presupuestos2
    Public CANCELADO As Boolean = True
    Public NUMERO_LOCAL As Byte
    Public REGISTRO As Integer

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        ' With no current row, accepting does nothing and CANCELADO keeps its previous value.
        If dg.CurrentRow Is Nothing Then
            Exit Sub
        End If
        CANCELADO = False
        ' The cell value is converted to Byte, so it must lie between 0 and 255.
        NUMERO_LOCAL = dg.CurrentRow.Cells(dgcNumero_local.Name).Value
        REGISTRO = dg.CurrentRow.Cells(dgcRegistro.Name).Value
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

    Private Sub frmBuscar_ventas_factura2_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F12
                ' F12 goes through the same checks as the accept button.
                cmdAceptar_Click(sender, e)
        End Select
    End Sub

    Private Sub dg_KeyDown(sender As Object, e As KeyEventArgs) Handles dg.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                If Not dg.CurrentRow Is Nothing Then
                    cmdAceptar_Click(sender, e)
                End If
        End Select
    End Sub
End Class
