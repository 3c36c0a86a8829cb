''' <summary>
''' Shows a payment summary whose total, payments and surcharge legend the caller sets in the
''' PARAMETRO_ fields before showing it. It computes the balance as total minus payments. Accept or
''' F10 set CANCELADO to False, while Cancel or Escape set it to True. Each path hides the form
''' instead of closing it, so the caller can still read CANCELADO afterwards.
''' </summary>
Public Class frmMovimientos_tesoreria_cobros_ctacte

    Public CANCELADO As Boolean
    Public PARAMETRO_IMPORTE_TOTAL As Decimal
    Public PARAMETRO_IMPORTE_PAGOS As Decimal
    Public PARAMETRO_LEYENDA_RECARGO As String

    Private Sub frmPV_Movimientos_punto_de_venta_ctacte_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Starts as cancelled, so hiding the form any way other than accepting reports a cancel.
        CANCELADO = True
        txtImporte_total.Text = Format(PARAMETRO_IMPORTE_TOTAL, "###,###,##0.00")
        txtImporte_pagos.Text = Format(PARAMETRO_IMPORTE_PAGOS, "###,###,##0.00")
        ' Total 1500 with payments 400 shows a balance of 1100 with two decimals, using the
        ' current culture's separators.
        txtImporte_saldo.Text = Format(PARAMETRO_IMPORTE_TOTAL - PARAMETRO_IMPORTE_PAGOS, "###,###,##0.00")
        txtLeyendaRecargo.Text = PARAMETRO_LEYENDA_RECARGO
    End Sub

    Private Sub frmPV_Movimientos_punto_de_venta_ctacte_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.F10 Then
            CANCELADO = False
            Me.Hide()
            Exit Sub
        End If
        If e.KeyCode = Keys.Escape Then
            CANCELADO = True
            Me.Hide()
        End If
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        CANCELADO = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub
End Class
