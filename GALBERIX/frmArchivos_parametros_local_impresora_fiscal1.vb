' Edits the fiscal printer settings stored in the shared oConfiguracionLocalEmpresa object. Load
' copies each stored value into the controls. Numeric values equal to Short.MinValue or
' Integer.MinValue are shown as empty text. The magnifier button opens
' frmArchivos_parametros_local_impresora_fiscal2 to choose the printer type. Aplicar checks the
' fields in a fixed order and stops at the first bad one, writes them all into the shared object
' and calls Grabar. The form hides rather than closes, so the caller can still read cancelado to
' learn whether the settings were saved.
Imports ZenlaNix
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmArchivos_parametros_local_impresora_fiscal1
    ''' <summary>
    ''' Starts True and is set False only after Grabar succeeds. Cancelar sets it back to True, so a
    ''' caller that checks it after ShowDialog can tell a save from a dismissal.
    ''' </summary>
    Public cancelado As Boolean = True
    ''' <summary>
    ''' Printer type code being edited. Short.MinValue means no printer is chosen, and Aplicar
    ''' refuses to save in that state. It is set from the stored configuration on Load and replaced
    ''' only when a type is accepted in the search dialog.
    ''' </summary>
    Dim tipo_impresora_fiscal As Short

    Public Sub New()
        InitializeComponent()
        ' Aplicar treats index 0 as "no technology chosen", so the combo starts there until Load
        ' applies the stored value.
        txtTipo_tecnologia.SelectedIndex = 0
    End Sub


    Private Sub frmArchivos_parametros_local_impresora_fiscal1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Two different cases produce the same warning text: an unset type (MinValue) and a code
        ' that EXISTE does not find. In the second case the field keeps the stored code, so only
        ' the label shows the problem.
        tipo_impresora_fiscal = oConfiguracionLocalEmpresa.TIPO_IMPRESORA_FISCAL
        If tipo_impresora_fiscal <> System.Int16.MinValue Then
            If oTIPOS_IMPRESORA_FISCAL.EXISTE(CInt(tipo_impresora_fiscal)) Then
                txtImpresora_instalada.Text = oTIPOS_IMPRESORA_FISCAL.SELECT_MODELO(CInt(tipo_impresora_fiscal))
            Else
                txtImpresora_instalada.Text = "Configuración de Impresora Fiscal incorrecta"
            End If
        Else
            txtImpresora_instalada.Text = "Configuración de Impresora Fiscal incorrecta"
        End If
        ' The stored byte is used directly as the combo index. A value past the last item makes
        ' the SelectedIndex setter throw ArgumentOutOfRangeException.
        txtTipo_tecnologia.SelectedIndex = oConfiguracionLocalEmpresa.TECNOLOGIA_IMPRESORA_FISCAL

        txtIp_impresora_fiscal.Text = oConfiguracionLocalEmpresa.IP_IMPRESORA_FISCAL
        ' Unlike the other numeric fields, the TCP port is shown as stored, without checking for a
        ' MinValue placeholder.
        txtPuerto_tcp.Text = oConfiguracionLocalEmpresa.PUERTO_TCP_IMPRESORA_FISCAL.ToString

        ' Showing an unset value as empty text forces the user to enter one, because TryParse
        ' fails on "" when Aplicar runs.
        If oConfiguracionLocalEmpresa.PUERTO_IMPRESORA_FISCAL <> System.Int16.MinValue Then
            txtPuerto.Text = oConfiguracionLocalEmpresa.PUERTO_IMPRESORA_FISCAL.ToString
        Else
            txtPuerto.Text = ""
        End If
        If oConfiguracionLocalEmpresa.VELOCIDAD_IMPRESORA_FISCAL <> System.Int32.MinValue Then
            txtVelocidad.Text = oConfiguracionLocalEmpresa.VELOCIDAD_IMPRESORA_FISCAL.ToString
        Else
            txtVelocidad.Text = ""
        End If
        chkUsarDescripcionCorta.Checked = oConfiguracionLocalEmpresa.IMPRIMIR_DESCRIPCION_CORTA
        If oConfiguracionLocalEmpresa.LONGITUD_DOMICILIO <> System.Int16.MinValue Then
            txtLongitud_domicilio.Text = oConfiguracionLocalEmpresa.LONGITUD_DOMICILIO.ToString
        Else
            txtLongitud_domicilio.Text = ""
        End If
        If oConfiguracionLocalEmpresa.LONGITUD_MEDIO_PAGO_IMPRESORA_FISCAL <> System.Int16.MinValue Then
            txtLongitud_medio_pago.Text = oConfiguracionLocalEmpresa.LONGITUD_MEDIO_PAGO_IMPRESORA_FISCAL.ToString
        Else
            txtLongitud_medio_pago.Text = ""
        End If
        If oConfiguracionLocalEmpresa.LONGITUD_ENCABEZADO <> System.Int16.MinValue Then
            txtLongitud_encabezado.Text = oConfiguracionLocalEmpresa.LONGITUD_ENCABEZADO.ToString
        Else
            txtLongitud_encabezado.Text = ""
        End If
        If oConfiguracionLocalEmpresa.LONGITUD_PIE <> System.Int16.MinValue Then
            txtLongitud_pie.Text = oConfiguracionLocalEmpresa.LONGITUD_PIE.ToString
        Else
            txtLongitud_pie.Text = ""
        End If
        chkFiscalizada.Checked = oConfiguracionLocalEmpresa.IMPRESORA_FISCALIZADA
    End Sub

    Private Sub cmdBuscarImpresora_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBuscarImpresora.Click
        ' Uses the form's default instance. Only an accepted choice (cancelado False) replaces the
        ' type code and the label. Cancelling the search keeps the previous selection.
        With frmArchivos_parametros_local_impresora_fiscal2
            .ShowDialog()
            If .cancelado = False Then
                tipo_impresora_fiscal = .tipo
                txtImpresora_instalada.Text = oTIPOS_IMPRESORA_FISCAL.SELECT_MODELO(CInt(tipo_impresora_fiscal))
            End If
            ' Disposing the default instance means the next click creates a fresh search form,
            ' with no state left over from this one.
            .Dispose()
        End With
    End Sub

    ''' <summary>
    ''' Validation runs in this order: printer type, technology, serial port, speed, the four
    ''' lengths, then the TCP port. The first failure shows a message, moves focus to that control
    ''' and exits, so nothing is written to the configuration.
    ''' </summary>
    Private Sub cmdAplicar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAplicar.Click
        If tipo_impresora_fiscal = System.Int16.MinValue Then
            MessageBox.Show("Seleccione una impresora fiscal haciendo click en la lupa.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        If txtTipo_tecnologia.SelectedIndex = 0 Then
            oMessageBox.MostrarError("Seleccione la tecnología de la impresora fiscal.", "ARCHIVOS > PARAMETROS > LOCALES > IMPRESORA FISCAL", "", Nothing)
            txtTipo_tecnologia.Focus()
            Exit Sub
        End If

        Dim puerto As Short = 0
        ' Short.TryParse fails on empty text, non-digits and values outside -32768..32767. For
        ' example, "40000" is rejected, while "-1" passes.
        If Not Short.TryParse(txtPuerto.Text, puerto) Then
            MessageBox.Show("Número de puerto incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtPuerto.Focus()
            Exit Sub
        End If
        Dim velocidad As Integer = 0
        ' Parsed as a 32-bit integer, so a value such as "115200" is accepted.
        If Not Integer.TryParse(txtVelocidad.Text, velocidad) Then
            MessageBox.Show("Velocidad de comunicación incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtVelocidad.Focus()
            Exit Sub
        End If
        Dim longitud_domicilio As Short
        Dim longitud_encabezado As Short
        Dim longitud_pie As Short
        Dim longitud_medio_pago As Short
        Dim puerto_impresora_fiscal_tcp As Int32

        If Not Short.TryParse(txtLongitud_domicilio.Text, longitud_domicilio) Then
            MessageBox.Show("Longitud de descripción de ítem.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtLongitud_domicilio.Focus()
            Exit Sub
        End If
        If Not Short.TryParse(txtLongitud_encabezado.Text, longitud_encabezado) Then
            MessageBox.Show("Longitud del encabezado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtLongitud_encabezado.Focus()
            Exit Sub
        End If
        If Not Short.TryParse(txtLongitud_pie.Text, longitud_pie) Then
            MessageBox.Show("Longitud del pie.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtLongitud_pie.Focus()
            Exit Sub
        End If
        If Not Short.TryParse(txtLongitud_medio_pago.Text, longitud_medio_pago) Then
            MessageBox.Show("Longitud del medio de pago inválida.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtLongitud_medio_pago.Focus()
            Exit Sub
        End If
        ' An empty TCP port defaults to 80. The default is written back into the textbox, so the
        ' saved value matches what the user sees.
        If txtPuerto_tcp.Text = "" Then txtPuerto_tcp.Text = "80"
        ' Parsed as Int32, so a value like 70000 passes this check even though it is larger than a
        ' Short.
        If Not Integer.TryParse(txtPuerto_tcp.Text, puerto_impresora_fiscal_tcp) Then
            oMessageBox.MostrarError("Número de puerto inválido.", "PARAMETROS > LOCAL > Aplicar", "", Nothing)
            txtPuerto_tcp.Focus()
            Exit Sub
        End If

        ' Every value is copied into the shared configuration object before Grabar runs. If Grabar
        ' throws, the previous values are put back while cancelado stays True.
        Dim ant_tipo As Short = oConfiguracionLocalEmpresa.TIPO_IMPRESORA_FISCAL
        Dim ant_puerto As Short = oConfiguracionLocalEmpresa.PUERTO_IMPRESORA_FISCAL
        Dim ant_velocidad As Integer = oConfiguracionLocalEmpresa.VELOCIDAD_IMPRESORA_FISCAL
        Dim ant_descripcion_corta As Boolean = oConfiguracionLocalEmpresa.IMPRIMIR_DESCRIPCION_CORTA
        Dim ant_longitud_domicilio As Short = oConfiguracionLocalEmpresa.LONGITUD_DOMICILIO
        Dim ant_longitud_encabezado As Short = oConfiguracionLocalEmpresa.LONGITUD_ENCABEZADO
        Dim ant_longitud_pie As Short = oConfiguracionLocalEmpresa.LONGITUD_PIE
        Dim ant_longitud_medio_pago As Short = oConfiguracionLocalEmpresa.LONGITUD_MEDIO_PAGO_IMPRESORA_FISCAL
        Dim ant_fiscalizada As Boolean = oConfiguracionLocalEmpresa.IMPRESORA_FISCALIZADA
        Dim ant_tecnologia As Byte = oConfiguracionLocalEmpresa.TECNOLOGIA_IMPRESORA_FISCAL
        Dim ant_ip As String = oConfiguracionLocalEmpresa.IP_IMPRESORA_FISCAL
        Dim ant_puerto_tcp As Integer = oConfiguracionLocalEmpresa.PUERTO_TCP_IMPRESORA_FISCAL
        oConfiguracionLocalEmpresa.TIPO_IMPRESORA_FISCAL = tipo_impresora_fiscal
        oConfiguracionLocalEmpresa.PUERTO_IMPRESORA_FISCAL = puerto
        oConfiguracionLocalEmpresa.VELOCIDAD_IMPRESORA_FISCAL = velocidad
        oConfiguracionLocalEmpresa.IMPRIMIR_DESCRIPCION_CORTA = chkUsarDescripcionCorta.Checked
        oConfiguracionLocalEmpresa.LONGITUD_DOMICILIO = longitud_domicilio
        oConfiguracionLocalEmpresa.LONGITUD_ENCABEZADO = longitud_encabezado
        oConfiguracionLocalEmpresa.LONGITUD_PIE = longitud_pie
        oConfiguracionLocalEmpresa.LONGITUD_MEDIO_PAGO_IMPRESORA_FISCAL = longitud_medio_pago
        oConfiguracionLocalEmpresa.IMPRESORA_FISCALIZADA = chkFiscalizada.Checked
        ' At this point SelectedIndex is at least 1, because index 0 was rejected earlier.
        oConfiguracionLocalEmpresa.TECNOLOGIA_IMPRESORA_FISCAL = CByte(txtTipo_tecnologia.SelectedIndex)
        oConfiguracionLocalEmpresa.IP_IMPRESORA_FISCAL = txtIp_impresora_fiscal.Text
        oConfiguracionLocalEmpresa.PUERTO_TCP_IMPRESORA_FISCAL = puerto_impresora_fiscal_tcp

        Try
            ' Grabar persists the values already placed in the shared object. Every field above
            ' has been assigned before this call.
            oConfiguracionLocalEmpresa.Grabar()
        Catch ex As Exception
            oConfiguracionLocalEmpresa.TIPO_IMPRESORA_FISCAL = ant_tipo
            oConfiguracionLocalEmpresa.PUERTO_IMPRESORA_FISCAL = ant_puerto
            oConfiguracionLocalEmpresa.VELOCIDAD_IMPRESORA_FISCAL = ant_velocidad
            oConfiguracionLocalEmpresa.IMPRIMIR_DESCRIPCION_CORTA = ant_descripcion_corta
            oConfiguracionLocalEmpresa.LONGITUD_DOMICILIO = ant_longitud_domicilio
            oConfiguracionLocalEmpresa.LONGITUD_ENCABEZADO = ant_longitud_encabezado
            oConfiguracionLocalEmpresa.LONGITUD_PIE = ant_longitud_pie
            oConfiguracionLocalEmpresa.LONGITUD_MEDIO_PAGO_IMPRESORA_FISCAL = ant_longitud_medio_pago
            oConfiguracionLocalEmpresa.IMPRESORA_FISCALIZADA = ant_fiscalizada
            oConfiguracionLocalEmpresa.TECNOLOGIA_IMPRESORA_FISCAL = ant_tecnologia
            oConfiguracionLocalEmpresa.IP_IMPRESORA_FISCAL = ant_ip
            oConfiguracionLocalEmpresa.PUERTO_TCP_IMPRESORA_FISCAL = ant_puerto_tcp
            ' The error is shown and the form stays open with the user's entries intact, so they
            ' can retry or cancel.
            oMessageBox.MostrarError(ex.Message, "ARCHIVOS > PARAMETROS > PUNTO DE VENTA > RECIBOS > Aplicar", "", Nothing)
            Exit Sub
        End Try

        ' Set only after Grabar returns without an exception. Every earlier exit leaves cancelado
        ' True.
        cancelado = False

        MessageBox.Show("Los cambios han sido grabados.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

        ' Hide keeps the instance alive, so the caller can still read cancelado after the dialog
        ' closes.
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        ' The shared configuration is not changed here. Any edits in the controls are simply
        ' dropped.
        cancelado = True
        Me.Hide()
    End Sub

    Private Sub txtPuerto_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPuerto.GotFocus
        ' Selecting the whole contents on focus lets a new number replace the old one instead of
        ' being appended to it.
        txtPuerto.SelectAll()
    End Sub

    Private Sub txtPuerto_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPuerto.KeyPress
        ' Keystrokes are filtered by KeyPressed with the Short kind, which matches the
        ' Short.TryParse that Aplicar applies to this field.
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Short)
    End Sub

    Private Sub txtBaudios_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtVelocidad.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Int)
    End Sub

    Private Sub txtLongitud_encabezado_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLongitud_encabezado.GotFocus
        txtLongitud_encabezado.SelectAll()
    End Sub

    Private Sub txtLongitud_encabezado_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLongitud_encabezado.KeyPress
        ' The length fields use the Int kind for typing, but Aplicar parses them as Short. A typed
        ' value above 32767 is therefore rejected only when Aplicar runs.
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Int)
    End Sub

    Private Sub txtLongitud_pie_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLongitud_pie.GotFocus
        txtLongitud_pie.SelectAll()
    End Sub

    Private Sub txtLongitud_pie_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLongitud_pie.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Int)
    End Sub

    ''' <summary>
    ''' This handler has no Handles clause, so it is not attached to any control in this class.
    ''' </summary>
    Private Sub txtLongitud_descripcion_items_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Int)
    End Sub

    Private Sub txtLongitud_domicilio_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLongitud_domicilio.GotFocus
        txtLongitud_domicilio.SelectAll()
    End Sub

    Private Sub txtLongitud_domicilio_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLongitud_domicilio.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Int)
    End Sub

    Private Sub txtLongitud_medio_pago_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLongitud_medio_pago.GotFocus
        txtLongitud_medio_pago.SelectAll()
    End Sub

    Private Sub txtLongitud_medio_pago_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLongitud_medio_pago.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Int)
    End Sub

    Private Sub chkUsarDescripcionCorta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles chkUsarDescripcionCorta.KeyPress
        ' The checkbox's key presses go through the same KeyPressed filter as the port field,
        ' using the Short kind.
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Short)
    End Sub

End Class
