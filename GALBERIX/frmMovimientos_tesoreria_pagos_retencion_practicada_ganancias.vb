''' <summary>
''' A dialog that collects the data for a withholding on a payment (date, certificate number and
''' amounts) and computes how much to withhold. The caller sets PARAMETRO_TOTAL_COMPROBANTE, shows
''' the form, and reads CANCELADO and the text boxes after it hides. Load and every amount field's
''' LostFocus run TOTALIZA. TOTALIZA reformats the inputs, fills the subtotals and monthly
''' withholding, and writes the capped result into txtImporte_retencion. Accept validates the date,
''' the month's payments and the certificate number, then clears CANCELADO. Both buttons only hide
''' the form, so the instance and its field values remain for the caller.
''' </summary>
Public Class frmMovimientos_tesoreria_pagos_retencion_practicada_ganancias

    ''' <summary>
    ''' Starts True, and only cmdAceptar_Click sets it False, after every check passes. A dialog
    ''' left any other way through these handlers reads as cancelled.
    ''' </summary>
    Public CANCELADO As Boolean = True
    ''' <summary>
    ''' Upper limit for the computed withholding in TOTALIZA. Because Load already runs TOTALIZA, it
    ''' must be set before the form is first shown. While it is zero or negative, the withholding
    ''' written is always 0.
    ''' </summary>
    Public PARAMETRO_TOTAL_COMPROBANTE As Decimal

    Private Sub frmMovimientos_valores_retencion_practicada_ganancias_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Computes from whatever values the fields hold when the form loads. If any of the five
        ' parsed fields is empty or not numeric, TOTALIZA exits and nothing is computed.
        Call TOTALIZA()


    End Sub

    Private Sub txtNumero_constancia_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_certificado.KeyPress
        '---------------------------------------------------------------------------------------------------------
        KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.SoloNumeros)
        '---------------------------------------------------------------------------------------------------------
    End Sub

    Private Sub txtImporte_pagado_mes_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtImporte_pagos_mes.KeyPress
        '---------------------------------------------------------------------------------------------------------------
        Call KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.ImportesYPorcentajes)
        '---------------------------------------------------------------------------------------------------------------
    End Sub

    Private Sub txtImporte_pagos_mes_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtImporte_pagos_mes.LostFocus
        '-----------------------------

        Call TOTALIZA()

    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        '--------------------------------------------------------------------------------------------------
        CANCELADO = True
        ' Hide rather than Close keeps the instance alive, so the caller can still read CANCELADO
        ' and the fields.
        Me.Hide()
        '---------------------------------------------------------------------------------------------------
    End Sub

    Private Sub dtpFecha_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpFecha.CloseUp
        '--------------------------------------------------------------------------------------------------
        txtFecha.Text = Format(dtpFecha.Value, "dd/MM/yyyy")
        txtFecha.Focus()
        SendKeys.Send("{TAB}")
        '----------------------------------------------------------------------------------------------------
    End Sub

    Private Sub txtFecha_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFecha.GotFocus
        '-------------------------------------------------------------------------
        txtFecha.SelectAll()
        '-------------------------------------------------------------------------
    End Sub

    Private Sub txtFecha_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha.KeyPress
        'VALIDA LAS ENTRADAS
        '-------------------------------------------------------------------------
        KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.SoloNumeros)
        '--------------------------------------------------------------------------
    End Sub


    Private Sub txtImporte_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtImporte_retencion.KeyPress
        '---------------------------------------------------------------------------------------------------------
        Call KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.ImportesYPorcentajes)
        '---------------------------------------------------------------------------------------------------------
    End Sub

    Private Sub txtImporte_neto_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtImporte_neto.KeyPress
        '-------------------------------------------------------------------------------------------------
        Call KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.ImportesYPorcentajes)
        '-------------------------------------------------------------------------------------------------
    End Sub

    Private Sub txtImporte_retenciones_mes_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtImporte_retencion_acumulada_mes.KeyPress
        '----------------------------------------------------------------------------------------------------------
        Call KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.ImportesYPorcentajes)
        '-----------------------------------------------------------------------------------------------------------
    End Sub

    Private Sub txtPorcentaje_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPorcentaje.KeyPress
        '-----------------------------------------------------------------------------------------------------------
        Call KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.ImportesYPorcentajes)
        '-----------------------------------------------------------------------------------------------------------
    End Sub


    Private Sub txtImporte_retenido_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtImporte_retencion.LostFocus
        '------------------------------
        Call TOTALIZA()

    End Sub

    Private Sub txtImporte_neto_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtImporte_neto.LostFocus
        '-------------------------------
        Call TOTALIZA()

    End Sub

    Private Sub txtImporte_retenciones_mes_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtImporte_retencion_acumulada_mes.LostFocus
        '---------------------------------
        Call TOTALIZA()

    End Sub

    Private Sub txtPorcentaje_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPorcentaje.LostFocus
        '-------------------------------------------------
        Call TOTALIZA()

    End Sub

    Private Sub txtNo_imponible_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtImporte_no_imponible.LostFocus
        '----------------------------------------------------
        Call TOTALIZA()

    End Sub

    Private Sub txtNo_imponible_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtImporte_no_imponible.GotFocus
        '----------------------------------------------------------------------------------
        txtImporte_no_imponible.SelectAll()
        '-----------------------------------------------------------------------------------

    End Sub

    Private Sub txtNo_imponible_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtImporte_no_imponible.KeyPress
        'VALIDA LAS ENTRADAS
        '------------------------------------------------------------------------------------------------------------
        Call KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.ImportesYPorcentajes)
        '-----------------------------------------------------------------------------------------------------------
        '-----------------------------------------------------------------------------------------------------------

    End Sub


    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        '-----------------------------------------------------------------------------------------------
        Dim datetmp As DateTime, importetmp As Decimal
        Dim numero_constanciatmp As Integer, numero_certificado As Integer

        '-----------------------------------------------------------------------------------------------
        If DateTime.TryParse(txtFecha.Text, datetmp) = False Then
            '-----------------------------------------------------------------------------------------------
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha.Focus()
            Exit Sub
        End If
        '-----------------------------------------------------------------------------------------------
        If Decimal.TryParse(txtImporte_pagos_mes.Text, importetmp) = False Then
            '-----------------------------------------------------------------------------------------------
            MessageBox.Show("Importe incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtImporte_pagos_mes.Focus()
            Exit Sub
        End If
        '-----------------------------------------------------------------------------------------------
        If txtNumero_certificado.Text <> "" Then
            If Integer.TryParse(txtNumero_certificado.Text, numero_constanciatmp) = False Then
                '-----------------------------------------------------------------------------------------------
                MessageBox.Show("El número de constancia debe ser numérico.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNumero_certificado.Focus()
                Exit Sub

            End If

        End If
        '-----------------------------------------------------------------------------------------------
        If txtNumero_certificado.Text <> "" Then
            If Integer.TryParse(txtNumero_certificado.Text, numero_certificado) = False Then
                '-----------------------------------------------------------------------------------------------
                MessageBox.Show("Número de certificado inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNumero_certificado.Focus()
                Exit Sub
            End If
        End If
        '-----------------------------------------------------------------------------------------------
        '-----------------------------------------------------------------------------------------------
        CANCELADO = False
        Me.Hide()
        '-----------------------------------------------------------------------------------------------
    End Sub

    ''' <summary>
    ''' Withholding = ((payments this month + net amount − non-taxable) × percentage / 100) − amount
    ''' already withheld this month, floored at 0 and capped at PARAMETRO_TOTAL_COMPROBANTE.
    ''' Example: 100,000 + 50,000 − 30,000 = 120,000; at 2% that gives 2,400; minus 1,000 already
    ''' withheld gives 1,400.
    ''' </summary>
    Private Sub TOTALIZA()

        Dim importe_no_imponibletmp As Decimal, importe_retencion_acumulada_mestmp As Decimal, importe_pagos_mestmp As Decimal
        Dim subtotal1 As Decimal, subtotal2 As Decimal, neto As Decimal, porcentajetmp As Decimal
        Dim importe_retencion_mestmp As Decimal, importe_retenciontmp As Decimal, importe_a_retenertmp As Decimal

        ' If any of the five inputs fails to parse, the method leaves before touching any field.
        ' txtImporte_retencion then keeps its previous value. txtImporte_retencion_acumulada_mes
        ' is parsed but, unlike the others, not reformatted.
        If Decimal.TryParse(txtImporte_no_imponible.Text, importe_no_imponibletmp) = False Then Exit Sub
        If Decimal.TryParse(txtImporte_retencion_acumulada_mes.Text, importe_retencion_acumulada_mestmp) = False Then Exit Sub
        If Decimal.TryParse(txtImporte_pagos_mes.Text, importe_pagos_mestmp) = False Then Exit Sub
        If Decimal.TryParse(txtImporte_neto.Text, neto) = False Then Exit Sub
        If Decimal.TryParse(txtPorcentaje.Text, porcentajetmp) = False Then Exit Sub

        ' Format uses the current culture's group and decimal separators. Decimal.TryParse accepts
        ' thousands separators by default, so the next run can read these formatted values back.
        txtImporte_no_imponible.Text = Format(importe_no_imponibletmp, "#,###,###,##0.00")
        txtImporte_pagos_mes.Text = Format(importe_pagos_mestmp, "#,###,###,##0.00")

        txtImporte_neto.Text = Format(neto, "#,###,###,##0.00")
        txtPorcentaje.Text = Format(porcentajetmp, "#,###,###,##0.00")

        subtotal1 = importe_pagos_mestmp + neto
        ' subtotal2 is displayed even when negative, for example 20,000 of base against 30,000
        ' non-taxable shows −10,000. The withholding below is guarded separately.
        subtotal2 = (importe_pagos_mestmp + neto) - importe_no_imponibletmp

        txtSubtotal1.Text = Format(subtotal1, "#,###,###,##0.00")
        txtSubtotal2.Text = Format(subtotal2, "#,###,###,##0.00")

        ' Only a base strictly above the non-taxable amount produces a withholding; equal or lower
        ' gives 0.
        If (importe_pagos_mestmp + neto) > importe_no_imponibletmp Then
            '-------------------------------------------------------------------------------------------------------------------------------------------------
            importe_retencion_mestmp = (((importe_pagos_mestmp + neto) - importe_no_imponibletmp) * porcentajetmp) / 100
            '------------------------------------------------------------------------------------------------------------------------------------------------
        Else
            importe_retencion_mestmp = 0
        End If

        txtImporte_retencion_mes.Text = Format(importe_retencion_mestmp, "#,###,###,##0.00")


        '-----------------------------------------------------------------------------------------------------------------
        If (importe_retencion_mestmp > importe_retencion_acumulada_mestmp) Then
            '--------------------------------------------------------------------------------------------------------------
            '------------------------------------------------------------------------------------------------------------------------
            importe_retenciontmp = importe_retencion_mestmp - importe_retencion_acumulada_mestmp
            '------------------------------------------------------------------------------------------------------------------
        Else
            importe_retenciontmp = 0
        End If
        '-----------------------------------------------------------------


        If (importe_retenciontmp < PARAMETRO_TOTAL_COMPROBANTE) = True Then
            If (importe_retenciontmp > 0) = True Then
                importe_a_retenertmp = importe_retenciontmp
            Else
                importe_a_retenertmp = 0
            End If
        Else
            If (PARAMETRO_TOTAL_COMPROBANTE > 0) Then
                importe_a_retenertmp = PARAMETRO_TOTAL_COMPROBANTE
            Else
                importe_a_retenertmp = 0
            End If
        End If

        ' The computed amount goes into the same field the user can type in, which is why leaving
        ' that field recomputes and overwrites it.
        txtImporte_retencion.Text = Format(importe_a_retenertmp, "#,###,###,##0.00")


    End Sub

End Class
