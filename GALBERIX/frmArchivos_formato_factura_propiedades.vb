' Gathers layout properties for a printed invoice format (page height, and font, size and position
' values for the header, detail and totals sections) across the three tabs of TabControl1.
' cmdAceptar_Click checks the fields in tab order and stops at the first failure: it switches to
' the tab holding that field, shows a message and focuses the field. Only when every check passes
' does it set cancelado to False and hide the form, while cmdCancelar_Click sets it to True and
' hides it. Hiding rather than closing keeps the instance and its controls, so the code that
' opened the form can read cancelado and the field values afterwards. The three font buttons open
' a FontDialog and copy the chosen name and size into their section's text boxes.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Mensajes_Pantalla.oMessageBox

Public Class frmArchivos_formato_factura_propiedades

    ''' <summary>
    ''' Starts True, so the form reads as cancelled unless cmdAceptar_Click gets through every
    ''' check; cmdCancelar_Click sets it back to True, which matters if the same instance is shown
    ''' again after an earlier accept.
    ''' </summary>
    Public cancelado As Boolean = True

    ''' <summary>
    ''' Passes the keystroke to KeyPressed in Alfanumerico mode, while the numeric boxes below use
    ''' Numerico_float.
    ''' </summary>
    Private Sub txtNombre_Fuente_encabezado_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtNombre_Fuente_encabezado.KeyPress
        Call KeyPressed(e, KeyPressedENUM.Alfanumerico)
    End Sub

    ''' <summary>
    ''' Selecting the whole text on focus lets a typed size replace the old one instead of being
    ''' appended to it.
    ''' </summary>
    Private Sub txtTamaño_fuente_encabezado_GotFocus(sender As Object, e As System.EventArgs) Handles txtTamaño_fuente_encabezado.GotFocus
        txtTamaño_fuente_encabezado.SelectAll()
    End Sub

    Private Sub txtTamaño_fuente_encabezado_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTamaño_fuente_encabezado.KeyPress
        Call KeyPressed(e, KeyPressedENUM.Numerico_float)
    End Sub

    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        ' The parsed values are thrown away; only parse success is checked, and the text boxes
        ' remain the source of the values.
        Dim n As Single
        Dim decimalValor As Decimal
        ' TryParse uses the current culture, so the accepted decimal separator follows the
        ' machine's regional settings.
        If Not Decimal.TryParse(txtAltura_pagina.Text, decimalValor) Then
            TabControl1.SelectedIndex = 0
            MostrarError("Valor inválido.", "ARCHIVOS > PARAMETROS > PREIMPRESOS > Propiedades del documento", "", Nothing)
            txtAltura_pagina.Focus()
            Exit Sub
        End If




        ' Trim makes a name of only spaces count as missing.
        If Trim(txtNombre_Fuente_encabezado.Text) = "" Then
            TabControl1.SelectedIndex = 0
            MessageBox.Show("Falta indicar la fuente.", "ATENCINO", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNombre_Fuente_encabezado.Focus()
            Exit Sub
        End If

        ' IsNumeric only tests that the text converts to a number, not its range, so "0" or a
        ' negative size passes.
        If IsNumeric(txtTamaño_fuente_encabezado.Text) = False Then
            TabControl1.SelectedIndex = 0
            MessageBox.Show("Tamaño de fuente incorrecto.", "ATENCINO", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtTamaño_fuente_encabezado.Focus()
            Exit Sub
        End If

        If Single.TryParse(txtAltura_encabezado.Text, n) = False Then
            TabControl1.SelectedIndex = 0
            MessageBox.Show("La posición X no es válida.", "ATENCINO", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtAltura_encabezado.Focus()
            Exit Sub
        End If


        ' A failure here sends the user to tab index 1, and this check runs before the detail font
        ' checks.
        If Single.TryParse(txtTotales2_altura.Text, n) = False Then
            TabControl1.SelectedIndex = 1
            MostrarError("Valor inválido.", "ARCHIVOS > PARAMETROS > PREIMPRESOS > Propiedades del documento", "", Nothing)
            txtTotales2_altura.Focus()
            Exit Sub
        End If

        'detalles
        If Trim(txtNombre_fuente_detalle.Text) = "" Then
            TabControl1.SelectedIndex = 1
            MessageBox.Show("Falta indicar la fuente.", "ATENCINO", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNombre_fuente_detalle.Focus()
            Exit Sub
        End If

        If IsNumeric(txtTamaño_fuente_detalle.Text) = False Then
            TabControl1.SelectedIndex = 1
            MessageBox.Show("Tamaño de fuente incorrecto.", "ATENCINO", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtTamaño_fuente_detalle.Focus()
            Exit Sub
        End If

        If Single.TryParse(txtInterlineado.Text, n) = False Then
            TabControl1.SelectedIndex = 1
            MessageBox.Show("Interlineado no válido.", "ATENCINO", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtInterlineado.Focus()
            Exit Sub
        End If

        If Single.TryParse(txtAltura_totales.Text, n) = False Then
            TabControl1.SelectedIndex = 1
            MessageBox.Show("La posición X no es válida.", "ATENCINO", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtAltura_totales.Focus()
            Exit Sub
        End If

        'Totales
        If Trim(txtNombre_fuente_totales.Text) = "" Then
            TabControl1.SelectedIndex = 2
            MessageBox.Show("Falta indicar la fuente.", "ATENCINO", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNombre_fuente_totales.Focus()
            Exit Sub
        End If

        If IsNumeric(txtTamaño_fuente_totales.Text) = False Then
            TabControl1.SelectedIndex = 2
            MessageBox.Show("Tamaño de fuente incorrecto.", "ATENCINO", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtTamaño_fuente_totales.Focus()
            Exit Sub
        End If

        ' Index -1 (nothing chosen) and index 0 both fail this test, so the first list entry
        ' counts as no choice; index 1 or higher passes.
        If txtLugar_titulo_total.SelectedIndex < 1 Then
            TabControl1.SelectedIndex = 2
            MessageBox.Show("Indique lugar del título.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtLugar_titulo_total.Focus()
            Exit Sub
        End If

        If Single.TryParse(txtPosicion_X_totales.Text, n) = False Then
            TabControl1.SelectedIndex = 2
            MessageBox.Show("La coordenada X no es válida.", "ATENCINO", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtPosicion_X_totales.Focus()
            Exit Sub
        End If

        If Single.TryParse(txtPosicion_Y_totales.Text, n) = False Then
            TabControl1.SelectedIndex = 2
            MessageBox.Show("La coordenada Y no es válida.", "ATENCINO", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtPosicion_Y_totales.Focus()
            Exit Sub
        End If

        ' Unlike the font-name checks there is no Trim here, so only a completely empty box is
        ' rejected.
        If txtAlineado_campo_total.Text = "" Then
            TabControl1.SelectedIndex = 2
            MessageBox.Show("Falta indicar alineado del campo TOTAL.", "ATENCINO", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtAlineado_campo_total.Focus()
            Exit Sub
        End If

        ' Reached only after every check above has passed, so False always means validated input.
        cancelado = False

        ' Hide keeps the form and its values alive for the caller, and the caller reads cancelado
        ' to tell Accept from Cancel.
        Me.Hide()
    End Sub

    Private Sub cmdBuscarFuenteDetalle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBuscarFuenteDetalle.Click
        ' Pressing Cancel in the dialog, or an exception while showing it, leaves both detail
        ' fields unchanged; an exception is reported in a message box.
        Dim o As New FontDialog

        Try
            o.AllowVectorFonts = True
            If o.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub
        Catch ex As Exception

            MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

        ' Font.Size.ToString formats with the current culture, so the size is written with the
        ' same decimal separator that IsNumeric reads back (10.5 becomes "10,5" under a comma
        ' culture).
        txtNombre_fuente_detalle.Text = o.Font.Name
        txtTamaño_fuente_detalle.Text = o.Font.Size.ToString

    End Sub

    Private Sub cmdBuscarFuenteTotales_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBuscarFuenteTotales.Click
        ' Same flow as the detail button, filling the totals font name and size instead.
        Dim o As New FontDialog

        Try
            If o.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub
        Catch ex As Exception

            MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

        txtNombre_fuente_totales.Text = o.Font.Name
        txtTamaño_fuente_totales.Text = o.Font.Size.ToString
    End Sub

    ''' <summary>
    ''' Resetting to True covers a form that was accepted earlier and is now being dismissed.
    ''' </summary>
    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        cancelado = True
        Me.Hide()
    End Sub

    Private Sub cmdDialogoFuenteEncabezado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDialogoFuenteEncabezado.Click
        ' Same flow as the other font buttons, filling the header font name and size.
        Dim o As New FontDialog

        Try
            If o.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub
        Catch ex As Exception

            MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

        txtNombre_Fuente_encabezado.Text = o.Font.Name
        txtTamaño_fuente_encabezado.Text = o.Font.Size.ToString
    End Sub

    Private Sub txtAltura_detalles_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Call KeyPressed(e, KeyPressedENUM.Numerico_float)
    End Sub

    ''' <summary>
    ''' Each Numerico_float handler passes its box's keystrokes to KeyPressed in the same mode.
    ''' </summary>
    Private Sub txtPosicion_X_totales_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPosicion_X_totales.KeyPress
        Call KeyPressed(e, KeyPressedENUM.Numerico_float)
    End Sub

    ''' <summary>
    ''' Despite its name, this handler is wired to txtAltura_encabezado.KeyPress.
    ''' </summary>
    Private Sub txtPosicion_y_detalle_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAltura_encabezado.KeyPress
        Call KeyPressed(e, KeyPressedENUM.Numerico_float)
    End Sub

    Private Sub txtPosicion_Y_totales_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPosicion_Y_totales.KeyPress
        Call KeyPressed(e, KeyPressedENUM.Numerico_float)
    End Sub

    Private Sub txtTamaño_fuente_detalle_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTamaño_fuente_detalle.KeyPress
        Call KeyPressed(e, KeyPressedENUM.Numerico_float)
    End Sub

    Private Sub txtTamaño_fuente_totales_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTamaño_fuente_totales.KeyPress
        Call KeyPressed(e, KeyPressedENUM.Numerico_float)
    End Sub

    Private Sub txtAltura_totales_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAltura_totales.KeyPress
        Call KeyPressed(e, KeyPressedENUM.Numerico_float)
    End Sub

    ''' <summary>
    ''' Page height is later checked with Decimal.TryParse, while the other numeric boxes are
    ''' checked with Single.TryParse or IsNumeric.
    ''' </summary>
    Private Sub txtAltura_pagina_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAltura_pagina.KeyPress
        Call KeyPressed(e, KeyPressedENUM.Numerico_float)
    End Sub


    ''' <summary>
    ''' This box is checked on tab index 1 during validation.
    ''' </summary>
    Private Sub txtTotales2_altura_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTotales2_altura.KeyPress
        Call KeyPressed(e, KeyPressedENUM.Numerico_float)
    End Sub
End Class
