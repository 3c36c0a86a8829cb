''' <summary>
''' Shows a current-account summary: the public import fields are formatted into read-only text
''' boxes on load, with the balance computed as total minus payments. F10 or the accept button sets
''' CANCELADO False, while Escape or the cancel button sets it True. In every case the form hides
''' rather than closes, so CANCELADO stays readable afterward.
''' </summary>
Public Class frmPV_Movimientos_punto_de_venta_ctacte
    Public CANCELADO As Boolean
    Public PARAMETRO_IMPORTE_TOTAL As Decimal
    Public PARAMETRO_IMPORTE_PAGOS As Decimal
    Public PARAMETRO_LEYENDA_RECARGO As String

    Private Sub frmPV_Movimientos_punto_de_venta_ctacte_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Defaults to cancelled, so a form dismissed by any other means reports cancellation.
        CANCELADO = True
        txtImporte_total.Text = Format(PARAMETRO_IMPORTE_TOTAL, "###,###,##0.00")
        txtImporte_pagos.Text = Format(PARAMETRO_IMPORTE_PAGOS, "###,###,##0.00")
        ' Example: total 100 and payments 30 show a balance of 70.00.
        txtImporte_saldo.Text = Format(PARAMETRO_IMPORTE_TOTAL - PARAMETRO_IMPORTE_PAGOS, "###,###,##0.00")
        txtLeyendaRecargo.Text = PARAMETRO_LEYENDA_RECARGO
    End Sub

    Private Sub frmPV_Movimientos_punto_de_venta_ctacte_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F10 Then
            CANCELADO = False
            Me.Hide()
        Else
            If e.KeyCode = Keys.Escape Then
                CANCELADO = True
                Me.Hide()
            End If
        End If
    End Sub

    Private Sub cmdAceptar_Click(sender As System.Object, e As System.EventArgs) Handles cmdAceptar.Click
        CANCELADO = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub
End Class
