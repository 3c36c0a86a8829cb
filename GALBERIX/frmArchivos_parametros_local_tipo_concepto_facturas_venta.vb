''' <summary>
''' Dialog for the sales-invoice concept type in ZenlaNix.oConfiguracionLocalEmpresa. A value is
''' saved only after it parses as a Byte and Grabar returns without an exception, and only then does
''' CANCELADO become False.
''' </summary>
Public Class frmArchivos_parametros_local_tipo_concepto_facturas_venta

    ' Starts True, so any close other than a successful save counts as cancelled.
    Public CANCELADO As Boolean = True

    Private Sub frmArchivos_parametros_local_tipo_concepto_facturas_venta_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' ToString turns a stored 3 into "3", which Byte.TryParse reads back unchanged on apply.
        txtTipo_concepto_factura_venta.Text = ZenlaNix.oConfiguracionLocalEmpresa.TIPO_CONCEPTO_FACTURA_VENTA.ToString
    End Sub

    Private Sub cmdAplicar_Click(sender As Object, e As EventArgs) Handles cmdAplicar.Click
        Dim v_tipo_concepto_factura_venta As Byte
        ' Leading or trailing spaces are allowed, but a decimal such as "1.5" fails.
        If Not Byte.TryParse(txtTipo_concepto_factura_venta.Text, v_tipo_concepto_factura_venta) Then
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("Valor incorrecto: Tipo de concepto.", "ARCHIVOS > PARAMETROS > LOCAL > Aplicar", "", Nothing)
            txtTipo_concepto_factura_venta.Focus()
            Exit Sub
        End If
        ZenlaNix.oConfiguracionLocalEmpresa.TIPO_CONCEPTO_FACTURA_VENTA = v_tipo_concepto_factura_venta
        ' If Grabar throws, its error message is shown and the handler exits, so the form stays
        ' visible and the user can retry or cancel.
        Try
            ZenlaNix.oConfiguracionLocalEmpresa.Grabar()
        Catch ex As Exception
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError(ex.Message, "ARCHIVOS > PARAMETROS > LOCAL > Aplicar", "", Nothing)
            Exit Sub
        End Try
        MessageBox.Show("Los datos han sido grabados.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        CANCELADO = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

End Class
