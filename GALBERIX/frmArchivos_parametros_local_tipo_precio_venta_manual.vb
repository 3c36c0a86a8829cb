' Edits two local settings, the manual sale price type for A and B invoices, held on
' oConfiguracionLocalEmpresa. The constructor fills both lists, Load selects the stored codes, and
' Aplicar checks the choices, copies them onto the settings object and saves them. Both buttons
' hide the form, and the caller reads cancelado afterwards to learn whether saving succeeded.
Imports ZenlaNix
Imports Fenix_Mensajes_Pantalla

Public Class frmArchivos_parametros_local_tipo_precio_venta_manual

    ''' <summary>
    ''' Stays True unless saving succeeds. The form is hidden, not closed, so the caller can still
    ''' read it.
    ''' </summary>
    Public cancelado As Boolean = True

    Public Sub New()
        Me.InitializeComponent()

        ' Item order is the stored code: 0 blank, 1 base price, 2 final price. SelectedIndex is
        ' saved and reloaded as is.
        Me.txtTipo_precio_venta_facturas_A.Items.Add("")
        Me.txtTipo_precio_venta_facturas_A.Items.Add("1 - Precio base")
        Me.txtTipo_precio_venta_facturas_A.Items.Add("2 - Precio final")
        Me.txtTipo_precio_venta_facturas_A.SelectedIndex = 0

        Me.txtTipo_precio_venta_facturas_B.Items.Add("")
        Me.txtTipo_precio_venta_facturas_B.Items.Add("1 - Precio base")
        Me.txtTipo_precio_venta_facturas_B.Items.Add("2 - Precio final")
        Me.txtTipo_precio_venta_facturas_B.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Runs after the constructor, so the stored codes replace its blank default selection. For
    ''' example, a stored 2 selects "2 - Precio final".
    ''' </summary>
    Private Sub frmArchivos_parametros_local_tipo_precio_venta_manual_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'DATOS EMPRESA
        Me.txtTipo_precio_venta_facturas_A.SelectedIndex = oConfiguracionLocalEmpresa.TIPO_PRECIO_VENTA_MANUAL_FACTURA_A
        Me.txtTipo_precio_venta_facturas_B.SelectedIndex = oConfiguracionLocalEmpresa.TIPO_PRECIO_VENTA_MANUAL_FACTURA_B
    End Sub

    Private Sub cmdAplicar_Click(sender As Object, e As EventArgs) Handles cmdAplicar.Click
        ' Index 0 (blank) or -1 means no choice was made.
        If txtTipo_precio_venta_facturas_A.SelectedIndex < 1 Then
            oMessageBox.MostrarError("Seleccione el tipo de precio en facturas A.", "Parámetros locales.", "", Nothing)
            Me.txtTipo_precio_venta_facturas_A.Focus()
            Exit Sub
        End If

        If txtTipo_precio_venta_facturas_B.SelectedIndex < 1 Then
            oMessageBox.MostrarError("Seleccione el tipo de precio en facturas B.", "Parámetros locales.", "", Nothing)
            Me.txtTipo_precio_venta_facturas_B.Focus()
            Exit Sub
        End If

        ' The old codes are kept before the new ones are written because the catch block needs
        ' them to undo a failed save.
        Dim tipoAnteriorA As Integer = oConfiguracionLocalEmpresa.TIPO_PRECIO_VENTA_MANUAL_FACTURA_A
        Dim tipoAnteriorB As Integer = oConfiguracionLocalEmpresa.TIPO_PRECIO_VENTA_MANUAL_FACTURA_B
        ' After the checks above, SelectedIndex is at least 1, so the stored byte is 1 or 2.
        ' Choosing "1 - Precio base" stores 1.
        oConfiguracionLocalEmpresa.TIPO_PRECIO_VENTA_MANUAL_FACTURA_A = CByte(txtTipo_precio_venta_facturas_A.SelectedIndex)
        oConfiguracionLocalEmpresa.TIPO_PRECIO_VENTA_MANUAL_FACTURA_B = CByte(txtTipo_precio_venta_facturas_B.SelectedIndex)

        'grabamos
        Try
            ' If Grabar throws, the previous values are put back on oConfiguracionLocalEmpresa.
            oConfiguracionLocalEmpresa.Grabar()
        Catch exception As Exception
            oConfiguracionLocalEmpresa.TIPO_PRECIO_VENTA_MANUAL_FACTURA_A = CByte(tipoAnteriorA)
            oConfiguracionLocalEmpresa.TIPO_PRECIO_VENTA_MANUAL_FACTURA_B = CByte(tipoAnteriorB)
            oMessageBox.MostrarError(exception.Message, "ARCHIVOS > PARAMETROS > PUNTO DE VENTA > RECIBOS > Aplicar", "", Nothing)
            ' Exiting here leaves the form shown and cancelado as it was, so the user can retry or
            ' cancel.
            Exit Sub
        End Try

        MessageBox.Show("Los datos han sido grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ' This is the only place cancelado becomes False, and it is reached only after Grabar
        ' returned without throwing.
        cancelado = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        ' Setting it back to True means a form shown again after an earlier save still reports
        ' cancellation.
        cancelado = True
        Me.Hide()
    End Sub
End Class
