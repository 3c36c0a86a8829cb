' Covers the payment step and the field-level input handling of the manual sales-invoice form.
' MostrarDialogoPago reads the sign of the selected voucher type and opens either the treasury
' collections dialog or the payments dialog. It hands over the invoice total, date, cash box and
' the shared dsASIENTOS_TESORERIA dataset, and copies results back only when the dialog is not
' cancelled. Most other handlers select the text on focus, filter keystrokes through KeyPressed,
' or zero-pad numbers when focus leaves. The registered-customer option switches between a
' customer-number lookup and manual entry, clearing the manual fields.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral

Partial Public Class frmMovimientos_ventas_facturas_manual_B
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Returns True only when the user confirms the dialog. On cancel, dsASIENTOS_TESORERIA and
    ''' RetencionIVA keep their previous values, so the caller can retry without losing earlier
    ''' entries.
    ''' </summary>
    Private Function MostrarDialogoPago() As Boolean

        MostrarDialogoPago = False
        ' A sign of 1 for the voucher type takes the collections branch. Any other value,
        ' including 0 or a negative, takes the payments branch.
        If oTIPOS_COMPROBANTE.SELECT_SIGNO(CShort(txtTipo_comprobante.SelectedValue)) = 1 Then

            With frmMovimientos_tesoreria_cobros
                .PARAMETRO_NOMBRE = txtNombre.Text
                .PARAMETRO_NUMERO_CAJA = Me.NUMERO_CAJA

                .PARAMETRO_TIPO_MOVIMIENTO = TiposMovimientosTesoreriaENUM.Recibo_venta
                .PARAMETRO_NUMERO_LOCAL_MOVIMIENTO = Me.PARAMETRO_NUMERO_LOCAL
                .PARAMETRO_REGISTRO_MOVIMIENTO = Me.PARAMETRO_REGISTRO

                ' Decimal.Parse throws if the total box is empty or not numeric, so the total must
                ' be filled before this runs.
                .PARAMETRO_TOTAL_COMPROBANTE = Decimal.Parse(txtImporte_total.Text)
                ' The collections dialog gets retentions switched off, yet the IVA retention is
                ' still sent and read back.
                .PARAMETRO_ADMITE_RETENCIONES = False
                .PARAMETRO_ASIENTOS_TESORERIA = dsASIENTOS_TESORERIA

                .PARAMETRO_RETENCION_SUFRIDA_IVA = RetencionIVA

                .PARAMETRO_FECHA = FECHA

                ' ShowDialog blocks until the dialog closes, so CANCELADO and the returned
                ' parameters are read only after the user has finished.
                .ShowDialog()
                If .CANCELADO = False Then

                    ' The form's dataset is replaced by the one the dialog returns, so entries
                    ' edited in the dialog become this invoice's treasury entries.
                    dsASIENTOS_TESORERIA = .PARAMETRO_ASIENTOS_TESORERIA

                    Me.RetencionIVA = .PARAMETRO_RETENCION_SUFRIDA_IVA

                    MostrarDialogoPago = True

                Else

                    MostrarDialogoPago = False

                End If

                ' Dispose comes after every result has been copied out. Reading the dialog's
                ' properties after this point would not be valid.
                .Dispose()

            End With

        Else

            With frmMovimientos_tesoreria_pagos

                .PARAMETRO_NUMERO_PROVEEDOR = Integer.MinValue


                .PARAMETRO_NUMERO_CAJA = Me.NUMERO_CAJA


                ' Both branches record the movement as Recibo_venta and link it to the same local
                ' number and record as this invoice.
                .PARAMETRO_TIPO_MOVIMIENTO = TiposMovimientosTesoreriaENUM.Recibo_venta
                .PARAMETRO_NUMERO_LOCAL_MOVIMIENTO = Me.PARAMETRO_NUMERO_LOCAL
                .PARAMETRO_REGISTRO_MOVIMIENTO = Me.PARAMETRO_REGISTRO

                'CARGO LOS ASIENTOS DE PAGO

                .PARAMETRO_ADMITE_RETENCIONES = CShort(txtTipo_documento.SelectedValue) = 1

                ' Same parsing rule as the collections branch: a non-numeric total throws before
                ' the dialog opens.
                .PARAMETRO_TOTAL_COMPROBANTE = Decimal.Parse(txtImporte_total.Text)

                ' The payments dialog takes the dataset through
                ' PARAMETRO_DATASET_ASIENTOS_TESORERIA, unlike the collections dialog's
                ' PARAMETRO_ASIENTOS_TESORERIA.
                .PARAMETRO_DATASET_ASIENTOS_TESORERIA = Me.dsASIENTOS_TESORERIA


                .PARAMETRO_FECHA = Me.FECHA

                .ShowDialog()


                If .CANCELADO = False Then

                    ' Copied back only on confirmation, as in the collections branch. The IVA
                    ' retention is not exchanged with this dialog.
                    dsASIENTOS_TESORERIA = .PARAMETRO_DATASET_ASIENTOS_TESORERIA

                    MostrarDialogoPago = True


                Else

                    MostrarDialogoPago = False

                End If

                .Dispose()

            End With

        End If


    End Function

#Region "GENERAL ************************************"

    ''' <summary>
    ''' Selecting all on focus lets a typed value replace the old one instead of appending to it.
    ''' </summary>
    Private Sub txtNumero1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero1.GotFocus
        txtNumero1.SelectAll()
    End Sub
    Private Sub txtNumero1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero1.KeyPress
        KeyPressed(e, KeyPressedENUM.Numeros)
    End Sub
    Private Sub txtNumero1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero1.LostFocus

        Dim bNUMERO As Integer

        ' Pads to five digits, e.g. "42" becomes "00042". Text that does not parse is left as
        ' typed.
        If Integer.TryParse(txtNumero1.Text, bNUMERO) Then txtNumero1.Text = Format(bNUMERO, "00000")

    End Sub
    Private Sub txtNumero2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero2.GotFocus
        txtNumero2.SelectAll()
    End Sub
    Private Sub txtNumero2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero2.KeyPress
        KeyPressed(e, KeyPressedENUM.Numeros)
    End Sub
    Private Sub txtNumero2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero2.LostFocus

        Dim bNUMERO As Long

        ' Parsed as Long and padded to eight digits, e.g. "1234" becomes "00001234". A longer
        ' number such as 123456789 is not truncated by the format.
        If Long.TryParse(txtNumero2.Text, bNUMERO) Then
            txtNumero2.Text = Format(bNUMERO, "00000000")
        End If

    End Sub
    Private Sub txtFecha_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFecha.GotFocus
        txtFecha.SelectAll()
    End Sub
    Private Sub txtFecha_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha.KeyPress
        KeyPressed(e, KeyPressedENUM.Numeros)
    End Sub

#End Region


#Region "DATOS DEL CLIENTE ************************************"


    ''' <summary>
    ''' Hides the form rather than closing it, so the caller can still read CANCELADO after the form
    ''' goes away.
    ''' </summary>
    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        If MessageBox.Show("Está seguro que desea cancelar el comprobante?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        Me.CANCELADO = True
        Me.Hide()
    End Sub
    Private Sub dtpFecha_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpFecha.CloseUp

        ' Writes the picked date as dd/MM/yyyy. It then focuses the text box and sends TAB, so
        ' focus moves on exactly as if the date had been typed.
        txtFecha.Text = Format(dtpFecha.Value, "dd/MM/yyyy")
        txtFecha.Focus()
        SendKeys.Send("{TAB}")

    End Sub
    ''' <summary>
    ''' Menu entries reuse the toolbar button handlers, so both paths share one implementation.
    ''' </summary>
    Private Sub AgregarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AgregarToolStripMenuItem.Click
        AgregarItemVentaToolStripButton_Click(sender, e)
    End Sub
    Private Sub ModificarImporteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModificarImporteToolStripMenuItem.Click
        ModificarToolStripButton_Click(sender, e)
    End Sub
    Private Sub txtTipo_regimen_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipo_regimen.KeyPress
        KeyPressed(e, KeyPressedENUM.Normal)
    End Sub
    ''' <summary>
    ''' When checked, manual identity fields are locked. Calling txtNumero_cliente_LostFocus reloads
    ''' customer data for whatever number is already in the box.
    ''' </summary>
    Private Sub opClienteRegistrado_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opCliente_registrado.CheckedChanged

        If opCliente_registrado.Checked Then
            txtTipo_documento.Enabled = False
            txtNumero_documento.Enabled = False
            txtNombre.Enabled = False
            txtTipo_condicion_iva.Enabled = False

            txtNumero_cliente.Enabled = True
            cmdBuscarCliente.Enabled = True

            txtNumero_cliente_LostFocus(sender, e)

            txtNumero_cliente.Focus()


        Else

            txtTipo_documento.Enabled = True
            txtNumero_documento.Enabled = True
            txtNombre.Enabled = True
            txtTipo_condicion_iva.Enabled = True

            txtNumero_cliente.Enabled = False
            cmdBuscarCliente.Enabled = False

            ' Clearing every customer and address field ensures no data from a previously loaded
            ' registered customer stays on a manual invoice.
            txtNumero_cliente.Text = ""

            txtTipo_documento.SelectedIndex = -1
            txtNumero_documento.Text = ""
            txtNombre.Text = ""
            ' Manual customers start as IVA NO_INFORMADO with a cash (CONTADO) sale condition.
            txtTipo_condicion_iva.SelectedValue = CInt(TiposCondicionIVAClientesENUM.NO_INFORMADO)
            txtTipo_condicion_venta.SelectedValue = CInt(TiposCondicionVentaENUM.CONTADO)

            txtCalle.Text = ""
            txtNumero_casa.Text = ""
            txtPiso.Text = ""
            txtDpto.Text = ""
            txtLocalidad.Text = ""
            txtCP.Text = ""
            txtCodigo_provincia.SelectedIndex = -1

            txtNombre.Focus()

        End If

    End Sub
    Private Sub txtTipo_documento_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTipo_documento.SelectedIndexChanged


        ' The type check skips events where SelectedValue is not an Int16, for example Nothing
        ' after SelectedIndex is set to -1.
        If TypeOf txtTipo_documento.SelectedValue Is Int16 Then
            ' A final-consumer DNI needs no number, so the number box is disabled only for that
            ' document type.
            If CShort(txtTipo_documento.SelectedValue) <> TiposDocumentoENUM.DNI_CONSUMIDOR_FINAL Then
                txtNumero_documento.Enabled = True
            Else
                txtNumero_documento.Enabled = False
            End If
        End If


    End Sub
    Private Sub txtTipo_comprobante_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipo_comprobante.KeyPress
        KeyPressed(e, KeyPressedENUM.Normal)
    End Sub
    Private Sub txtNumero_casa_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero_casa.GotFocus
        txtNumero_casa.SelectAll()
    End Sub
    Private Sub txtNumero_casa_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_casa.KeyPress
        KeyPressed(e, KeyPressedENUM.NumerosYPuntoYGuion)
    End Sub
    Private Sub txtPiso_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPiso.GotFocus
        txtPiso.SelectAll()
    End Sub

    Private Sub txtPiso_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPiso.KeyPress
        KeyPressed(e, KeyPressedENUM.NumerosYPuntoYGuion)
    End Sub
    Private Sub txtDpto_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDpto.GotFocus
        txtDpto.SelectAll()
    End Sub
    Private Sub txtDpto_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDpto.KeyPress
        KeyPressed(e, KeyPressedENUM.NumerosYPuntoYGuion)
    End Sub
    Private Sub txtCondicion_iva_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTipo_condicion_iva.SelectedIndexChanged

        If txtTipo_condicion_iva.DisplayMember <> "" Then

            Select Case txtTipo_condicion_iva.SelectedValue

                Case Else

            End Select

        End If


    End Sub
    Private Sub txtNombre_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNombre.SelectedIndexChanged

        ' Choosing the first name entry presets final-consumer IVA and document type. The
        ' document-type change then disables the number box through
        ' txtTipo_documento_SelectedIndexChanged.
        If txtNombre.SelectedIndex = 0 Then

            Me.txtTipo_condicion_iva.SelectedValue = CInt(TiposCondicionIVAClientesENUM.Consumidor_final)
            Me.txtTipo_documento.SelectedValue = TiposDocumentoENUM.DNI_CONSUMIDOR_FINAL

        End If

    End Sub
    Private Sub txtNumero_vendedor_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_vendedor.KeyPress
        KeyPressed(e, KeyPressedENUM.Normal)
    End Sub

#End Region


#Region "RESUMEN FIN DE FORMULARIO ************************************"

    Private Sub txtImporte_percepcion_iva_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtImporte_percepcion_iva_no_categorizado.KeyPress
        KeyPressed(e, KeyPressedENUM.Decimal_positivo)

    End Sub

    ''' <summary>
    ''' A valid amount is reformatted with group separators, e.g. 1234.5 shows as "1,234.50" in a
    ''' culture using those separators. TOTALIZA then recalculates the totals. Text that does not
    ''' parse changes neither the box nor the totals.
    ''' </summary>
    Private Sub txtImporte_percepcion_iva_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtImporte_percepcion_iva_no_categorizado.LostFocus

        Dim bIMPORTE As Decimal

        If Decimal.TryParse(txtImporte_percepcion_iva_no_categorizado.Text, bIMPORTE) Then
            txtImporte_percepcion_iva_no_categorizado.Text = Format(bIMPORTE, "###,###,##0.00")
            TOTALIZA()
        End If

    End Sub

#End Region

End Class
