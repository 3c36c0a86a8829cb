' Dialog that collects an optional minimum stock, maximum stock and start date, and checks them
' only when Aplicar is pressed. Keystrokes in each box go to the shared KeyPressed routine, the
' numeric boxes are reformatted when they lose focus, and the date picker fills the date box. Both
' buttons hide the form rather than close it, so CANCELADO and the entered values stay readable
' afterwards.
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Mensajes_Pantalla

Public Class frmArchivos_items_venta_almacenes_grabar_grabar
    ''' <summary>
    ''' Starts True, so any exit other than a successful Aplicar reports cancellation.
    ''' </summary>
    Public CANCELADO As Boolean = True

    Private Sub txtStock_minimo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtStock_minimo.KeyPress
        ' The maximum box uses this same DecimalCmb mode.
        Call KeyPressed(e, KeyPressedENUM.DecimalCmb)
    End Sub

    Private Sub cmdAplicar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAplicar.Click
        Dim dcProm As Decimal

        ' Blank text is allowed; only non-blank text that fails to parse is rejected, and focus
        ' goes back to the box.
        If txtStock_minimo.Text <> "" And Decimal.TryParse(txtStock_minimo.Text, dcProm) = False Then
            oMessageBox.MostrarError("Mínimo inválido.", "Aplicar en precio de costo de Item de venta.", "", Nothing)
            txtStock_minimo.Focus()
            Exit Sub
        End If

        Dim dcIva As Decimal
        If txtStock_maximo.Text <> "" And Decimal.TryParse(txtStock_maximo.Text, dcIva) = False Then
            oMessageBox.MostrarError("Máximo inválido.", "Aplicar en precio de costo de Item de venta.", "", Nothing)
            txtStock_maximo.Focus()
            Exit Sub
        End If

        Dim dtmFecha As DateTime
        ' This literal is treated as a blank date, so only other text is parsed.
        If txtFecha_inicio.Text <> "  /  /" And DateTime.TryParse(txtFecha_inicio.Text, dtmFecha) = False Then
            oMessageBox.MostrarError("Fecha inválida.", "ARCHIVOS > ITEMS DE VENTA > ALAMCENES", "", Nothing)
            txtFecha_inicio.Focus()
            Exit Sub
        End If

        ' Reached only after all three checks pass.
        CANCELADO = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

    Private Sub txtStock_minimo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtStock_minimo.LostFocus
        Dim dcStock As Decimal
        If Decimal.TryParse(txtStock_minimo.Text, dcStock) = True Then
            ' Reformats any parsable value; for example 1234.5 becomes "1,234.50" and 1.23456
            ' becomes "1.2346", with separators following the current culture.
            txtStock_minimo.Text = Format(dcStock, "#,###,###,##0.00##")
        End If
    End Sub

    Private Sub txtStock_maximo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtStock_maximo.KeyPress
        Call KeyPressed(e, KeyPressedENUM.DecimalCmb)
    End Sub

    Private Sub txtStock_maximo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtStock_maximo.LostFocus
        Dim dcStock As Decimal
        If Decimal.TryParse(txtStock_maximo.Text, dcStock) = True Then
            txtStock_maximo.Text = Format(dcStock, "#,###,###,##0.00##")
        End If
    End Sub


    Private Sub dtpFecha_inicio_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpFecha_inicio.CloseUp
        ' Writes day/month/year with hours and minutes, then TAB moves focus to the next control
        ' in tab order.
        txtFecha_inicio.Text = Format(dtpFecha_inicio.Value, "dd/MM/yyyy HH:mm")
        txtFecha_inicio.Focus()
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub txtFecha_inicio_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_inicio.KeyPress
        Call KeyPressed(e, KeyPressedENUM.Fecha)
    End Sub
End Class
