' Collects the concept type and service period for an electronic sales invoice in two dialogs.
' Mostrar first shows the type-selection form and returns False if it is cancelled. For any type
' other than PRODUCTO, it fills the date form from its arguments, shows it, and copies the
' accepted dates into its shared fields. The date form checks its boxes on Aceptar, sets its
' public CANCELADO flag and hides itself, so Mostrar can still read its text boxes before
' disposing it.
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla


Public Class frmMovimientos_ventas_facturas_electronicas_fechas

    'Variable publica del formulario completa en el CLICK del botón ACEPTAR
    Public CANCELADO As Boolean = True

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

    End Sub

    '  Sólo puede aceptar el caracter punto en el TXTconcepto
    Private Sub txtConcepto_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.PUNTO)
    End Sub

#Region "Tratamiento fechas"
    ''' <summary>
    ''' Selecting all the text on focus lets a typed date replace the old one instead of being
    ''' inserted into it.
    ''' </summary>
    Private Sub txtFecha_desde_GotFocus(sender As Object, e As System.EventArgs) Handles txtFecha_desde.GotFocus
        txtFecha_desde.SelectAll()
    End Sub

    Private Sub txtFecha_hasta_GotFocus(sender As Object, e As System.EventArgs) Handles txtFecha_hasta.GotFocus
        txtFecha_hasta.SelectAll()
    End Sub

    Private Sub txtFecha_vencimiento_pago_GotFocus(sender As Object, e As System.EventArgs) Handles txtFecha_vencimiento_pago.GotFocus
        txtFecha_vencimiento_pago.SelectAll()
    End Sub

    ''' <summary>
    ''' All three date boxes send their keystrokes to the shared KeyPressed filter in FECHA mode.
    ''' </summary>
    Private Sub txtFecha_desde_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_desde.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.FECHA)
    End Sub

    Private Sub txtFecha_hasta_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_hasta.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.FECHA)
    End Sub

    Private Sub txtFecha_vencimiento_pago_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_vencimiento_pago.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.FECHA)
    End Sub
#End Region
    Private Sub cmdAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        Dim fecha_desde As Date
        Dim fecha_hasta As Date
        Dim fecha_vence_pago As Date


        ' Validar las fechas
        If txtFecha_desde.Text = "  /  /" Then
            ' The code treats the text "  /  /" as an empty date box. The from and to dates are
            ' required, so an empty one stops the accept and returns focus to that box.
            oMessageBox.MostrarError("Debe indicar la fecha desde.", "MOVIMIENTOS > FACTURACION > Factura electrónica", "", Nothing)
            txtFecha_desde.Focus()
            Exit Sub
        End If

        If txtFecha_hasta.Text = "  /  /" Then
            oMessageBox.MostrarError("Debe indicar la fecha hasta.", "MOVIMIENTOS > FACTURACION > Factura electrónica", "", Nothing)
            txtFecha_hasta.Focus()
            Exit Sub
        End If

        ' A filled box must also parse as a Date. Mostrar parses the text again after the form
        ' closes. The payment due date is optional: an empty box skips this check, and a filled
        ' one must parse like the others.
        If txtFecha_desde.Text <> "  /  /" AndAlso Not Date.TryParse(txtFecha_desde.Text, fecha_desde) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_desde.Focus()
            Exit Sub
        End If

        If txtFecha_hasta.Text <> "  /  /" AndAlso Not Date.TryParse(txtFecha_hasta.Text, fecha_hasta) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_hasta.Focus()
            Exit Sub
        End If

        If txtFecha_vencimiento_pago.Text <> "  /  /" AndAlso Not Date.TryParse(txtFecha_vencimiento_pago.Text, fecha_vence_pago) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_vencimiento_pago.Focus()
            Exit Sub
        End If

        ' Si las fechas son correctos entonces salimos
        CANCELADO = False
        ' Hide ends ShowDialog, and the text boxes stay readable until Mostrar disposes the form.
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        ' A cancel leaves the flag True, so Mostrar returns False without reading any date.
        CANCELADO = True
        Me.Hide()
    End Sub

    Private Sub frmMovimientos_ventas_facturas_dialogo_fe_datos_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' F12 is a keyboard shortcut for Aceptar and runs the same checks.
        If e.KeyCode = Keys.F12 Then
            cmdAceptar_Click(sender, e)
        End If
    End Sub
End Class

''' <summary>
''' TIPO_CONCEPTO_FE is set on every call to Mostrar. The three dates are set only when the date
''' form is shown and accepted.
''' </summary>
Public Class oMovimientos_ventas_facturas_electronicas_tipo_producto
    Public Shared TIPO_CONCEPTO_FE As mTiposGeneral.TiposConceptoFacturaVentaENUM
    Public Shared FECHA_DESDE As Date
    Public Shared FECHA_HASTA As Date
    Public Shared FECHA_VENCE As Date

    Public Shared Function Mostrar(ByVal _tipo_concepto_fe As mTiposGeneral.TiposConceptoFacturaVentaENUM, _
                                    ByVal _fecha_desde As Date, _
                                    ByVal _fecha_hasta As Date, _
                                    ByVal _fecha_vence As Date) As Boolean
        Dim frm As frmMovimientos_ventas_facturas_electronicas_tipo_producto

#Region "Selección del tipo de factura"
        ' This uses the form's default instance. After the Dispose below, the next access creates
        ' a fresh instance, so nothing carries over from an earlier call.
        frm = frmMovimientos_ventas_facturas_electronicas_tipo_producto
        frm.TIPO_CONCEPTO_FE = _tipo_concepto_fe
        frm.ShowDialog()
        ' Si todo correcto, almacenamos los resultados y cerramos
        If Not frm.CANCELADO Then
            TIPO_CONCEPTO_FE = frm.TIPO_CONCEPTO_FE
        Else
            ' A cancelled selection is stored as NO_DEFINIDO, which the check below turns into a
            ' False result.
            TIPO_CONCEPTO_FE = mTiposGeneral.TiposConceptoFacturaVentaENUM.NO_DEFINIDO
        End If
        frm.Dispose()
        frm = Nothing

        If TIPO_CONCEPTO_FE = mTiposGeneral.TiposConceptoFacturaVentaENUM.NO_DEFINIDO Then
            Return False
        End If
#End Region

#Region "Fechas del servicio"
        ' Only non-product concepts ask for a service period. For PRODUCTO the method returns True
        ' without showing the date form, and the shared dates keep their earlier values.
        If TIPO_CONCEPTO_FE <> mTiposGeneral.TiposConceptoFacturaVentaENUM.PRODUCTO Then
            Dim CANCELADO As Boolean
            Dim frmFechas As frmMovimientos_ventas_facturas_electronicas_fechas

            ' Tiene que pedir una fecha mínimo
            frmFechas = frmMovimientos_ventas_facturas_electronicas_fechas
            ' The default Date value marks an absent argument and leaves that box empty. Other
            ' values are written as dd/MM/yyyy, so day 5 of month 3 becomes "05/03/" plus the
            ' four-digit year.
            If _fecha_desde <> #12:00:00 AM# Then
                frmFechas.txtFecha_desde.Text = Format(_fecha_desde, "dd/MM/yyyy")
            End If
            If _fecha_hasta <> #12:00:00 AM# Then
                frmFechas.txtFecha_hasta.Text = Format(_fecha_hasta, "dd/MM/yyyy")
            End If
            If _fecha_vence <> #12:00:00 AM# Then
                frmFechas.txtFecha_vencimiento_pago.Text = Format(_fecha_vence, "dd/MM/yyyy")
            End If
            frmFechas.ShowDialog()
            ' Si todo correcto, almacenamos los resultados y cerramos
            If Not frmFechas.CANCELADO Then
                ' An empty box is stored as the default Date value, the same marker Mostrar uses
                ' for absent arguments. A filled box has already passed the form's TryParse check.
                If frmFechas.txtFecha_desde.Text <> "  /  /" Then
                    Date.TryParse(frmFechas.txtFecha_desde.Text, FECHA_DESDE)
                Else
                    FECHA_DESDE = #12:00:00 AM#
                End If
                If frmFechas.txtFecha_hasta.Text <> "  /  /" Then
                    Date.TryParse(frmFechas.txtFecha_hasta.Text, FECHA_HASTA)
                Else
                    FECHA_HASTA = #12:00:00 AM#
                End If
                If frmFechas.txtFecha_vencimiento_pago.Text <> "  /  /" Then
                    Date.TryParse(frmFechas.txtFecha_vencimiento_pago.Text, FECHA_VENCE)
                Else
                    FECHA_VENCE = #12:00:00 AM#
                End If
                CANCELADO = False
            Else
                CANCELADO = True
            End If
            frmFechas.Dispose()
            frmFechas = Nothing
            ' Cancelling the date form returns False, but TIPO_CONCEPTO_FE still holds the chosen
            ' type.
            If CANCELADO Then
                Return False
            End If
        End If
#End Region

        Return True
    End Function

End Class
