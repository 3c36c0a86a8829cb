''' <summary>
''' Dialog for entering a SUSS withholding: the user types a taxable base and a percentage, and the
''' form fills in the withheld amount as base times percentage over 100, rounded to two decimals.
''' Key presses on the numeric boxes go through the shared KeyPressed filter, and each LostFocus
''' handler reformats its box with thousand separators and two decimals. CANCELADO starts True and
''' becomes False only when Aceptar finds all three boxes parseable. Both buttons hide the form
''' rather than close it, so CANCELADO and the box texts can still be read after it is hidden.
''' </summary>
Public Class frmMovimientos_tesoreria_pagos_retencion_practicada_suss

    ''' <summary>
    ''' Any path except a successful Aceptar leaves this True.
    ''' </summary>
    Public CANCELADO As Boolean = True
    Public PARAMETRO_IMPORTE_NETO_DE_IVA As Decimal

    Private Sub txtNumero_constancia_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Call KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.EsNumerico)
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

    Private Sub txtImporte_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtImporte_retenido.KeyPress
        ' Only the decimal filter mode is requested, and the typed value is checked again on
        ' LostFocus and in Aceptar.
        Call KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.EsDecimal)
    End Sub

    Private Sub txtImporte_neto_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBase_imponible.KeyPress
        Call KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.EsDecimal)
    End Sub

    Private Sub txtPorcentaje_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPorcentaje.KeyPress
        Call KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.EsDecimal)
    End Sub

    Private Sub txtImporte_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtImporte_retenido.LostFocus
        Dim IMPORTE As Decimal

        If Decimal.TryParse(txtImporte_retenido.Text, IMPORTE) Then
            ' The grouped text still parses back, because Decimal.TryParse with its default number
            ' style accepts thousands separators, so the other handlers can reread it.
            txtImporte_retenido.Text = Format(IMPORTE, "#,###,###,##0.00")
        End If

    End Sub

    Private Sub txtImporte_neto_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBase_imponible.LostFocus
        Dim IMPORTE As Decimal

        If Decimal.TryParse(txtBase_imponible.Text, IMPORTE) Then
            txtBase_imponible.Text = Format(IMPORTE, "#,###,###,##0.00")

            ' The box is cleared first so a stale amount never survives a change to the base. If
            ' the percentage is missing or invalid, the box stays empty and Aceptar rejects it.
            txtImporte_retenido.Text = ""

            Dim PORCENTAJE As Decimal

            If Decimal.TryParse(txtPorcentaje.Text, PORCENTAJE) Then
                ' For example, a base of 10000 with a percentage of 2.5 gives 10000 * 2.5 / 100 =
                ' 250, passed to Redondeo with 2 decimals and shown as 250.00.
                txtImporte_retenido.Text = Format(Redondeo((IMPORTE * PORCENTAJE) / 100, 2), "###,###,##0.00")
            End If

        End If

    End Sub


    Private Sub txtPorcentaje_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPorcentaje.LostFocus
        Dim IMPORTE As Decimal

        If Decimal.TryParse(txtPorcentaje.Text, IMPORTE) Then
            txtPorcentaje.Text = Format(IMPORTE, "#,###,###,##0.00")

            ' This repeats the clearing and recomputation of the base handler with the roles
            ' swapped, so editing either input keeps the withheld amount in step.
            txtImporte_retenido.Text = ""

            Dim BASE_IMPONIBLE As Decimal

            If Decimal.TryParse(txtBase_imponible.Text, BASE_IMPONIBLE) Then
                txtImporte_retenido.Text = Format(Redondeo((BASE_IMPONIBLE * IMPORTE) / 100, 2), "###,###,##0.00")
            End If

        End If

    End Sub

    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        Dim IMPORTE As Decimal

        ' The checks run in the order percentage, base, then withheld amount, and the first box
        ' that fails gets focus. IMPORTE serves only as a parse target here, and none of the
        ' parsed values are kept.
        If Decimal.TryParse(txtPorcentaje.Text, IMPORTE) = False Then
            MessageBox.Show("Importe incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtPorcentaje.Focus()
            Exit Sub
        End If

        If Decimal.TryParse(txtBase_imponible.Text, IMPORTE) = False Then
            MessageBox.Show("Importe incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtBase_imponible.Focus()
            Exit Sub
        End If

        If Decimal.TryParse(txtImporte_retenido.Text, IMPORTE) = False Then
            MessageBox.Show("Importe incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtImporte_retenido.Focus()
            Exit Sub
        End If

        ' This is reached only when all three boxes parse, and a withheld amount typed by hand is
        ' accepted as it stands.
        CANCELADO = False
        Me.Hide()
    End Sub


End Class
