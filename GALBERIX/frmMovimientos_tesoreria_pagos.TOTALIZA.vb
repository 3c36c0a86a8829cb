' Sums the imputation rows' credit amounts converted by exchange rate, then shows that total and
' the balance left against the payment order total; cancelling sets CANCELADO and hides the form
' instead of closing it.
Imports Fenix_Datos_GT

Partial Public Class frmMovimientos_tesoreria_pagos
    Inherits System.Windows.Forms.Form

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

    Private Sub TOTALIZA()

		Dim CUENTA_IMPORTE_HABER As Decimal

		CUENTA_IMPORTE_HABER = 0

		For Each Fila As DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONESRow In dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES
			' Deleted rows are skipped because reading their column values would throw.
			If Fila.RowState <> DataRowState.Deleted Then
				' For example, IMPORTE_HABER 100 at TIPO_CAMBIO 1.5 adds 150.
				CUENTA_IMPORTE_HABER += Fila.IMPORTE_HABER * Fila.TIPO_CAMBIO
			End If
		Next

		txtTotal_pagos.Text = Format(CUENTA_IMPORTE_HABER, "###,###,##0.00")
		txtImporte_saldo.Text = Format(Decimal.Parse(txtTotal_orden_pago.Text) - CUENTA_IMPORTE_HABER, "###,###,##0.00")

    End Sub

End Class
