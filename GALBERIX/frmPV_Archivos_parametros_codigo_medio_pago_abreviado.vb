''' <summary>
''' Edits the abbreviated payment-method code held in ZenlaNix.oConfiguracionLocalEmpresa. Load
''' copies the stored value into the text box. Aplicar parses the text as a Short, assigns it to the
''' configuration and calls Grabar. Only after Grabar succeeds does it set CANCELADO False and hide
''' the form; both buttons hide rather than close it, so the caller reads CANCELADO afterwards.
''' </summary>
Public Class frmPV_Archivos_parametros_codigo_medio_pago_abreviado

    ' Starts True, so any close other than a successful save counts as cancelled.
    Public CANCELADO As Boolean = True

    Private Sub frmPV_Archivos_parametros_codigo_medio_pago_abreviado_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtCodigo_medio_pago_abreviado.Text = ZenlaNix.oConfiguracionLocalEmpresa.CODIGO_MEDIO_PAGO_ABREVIADO.ToString
    End Sub

    Private Sub cmdAplicar_Click(sender As Object, e As EventArgs) Handles cmdAplicar.Click
        Dim v_codigo_medio_pago_abreviado As Short
        ' Short limits the value to -32768..32767, so text such as "40000" is rejected like any
        ' other bad input.
        If Not Short.TryParse(txtCodigo_medio_pago_abreviado.Text, v_codigo_medio_pago_abreviado) Then
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("Valor incorrecto: Código de medio de pago.", "PUNTO DE VENTA > ARCHIVOS > PARAMETROS > Aplicar", "", Nothing)
            txtCodigo_medio_pago_abreviado.Focus()
            Exit Sub
        End If
        ZenlaNix.oConfiguracionLocalEmpresa.CODIGO_MEDIO_PAGO_ABREVIADO = v_codigo_medio_pago_abreviado
        Try
            ZenlaNix.oConfiguracionLocalEmpresa.Grabar()
        Catch ex As Exception
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError(ex.Message, "PUNTO DE VENTA > ARCHIVOS > PARAMETROS > Aplicar", "", Nothing)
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
