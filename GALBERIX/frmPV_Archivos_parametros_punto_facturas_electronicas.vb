''' <summary>
''' Edits the point-of-sale number used for electronic invoices on
''' ZenlaNix.oConfiguracionLocalEmpresa. Load shows the stored number as text. Aplicar parses it as
''' an Integer, assigns it and saves with Grabar. It clears CANCELADO and hides the form only when
''' the save does not throw.
''' </summary>
Public Class frmPV_Archivos_parametros_punto_facturas_electronicas

    ' Starts True, so any close other than a successful save counts as cancelled.
    Public CANCELADO As Boolean = True

    Private Sub frmPV_Archivos_parametros_punto_facturas_electronicas_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtPunto_venta_caja_factura_electronica.Text = ZenlaNix.oConfiguracionLocalEmpresa.PUNTO_VENTA_CAJA_FACTURA_ELECTRONICA.ToString
    End Sub

    Private Sub cmdAplicar_Click(sender As Object, e As EventArgs) Handles cmdAplicar.Click
        Dim v_punto_venta_caja_factura_electronica As Integer
        ' Integer.TryParse accepts any whole number in the Int32 range, including 0 and negatives.
        ' For example, 5 passes, while abc, 2.5 or an empty box shows the error and returns focus.
        If Not Integer.TryParse(txtPunto_venta_caja_factura_electronica.Text, v_punto_venta_caja_factura_electronica) Then
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("Valor incorrecto: Punto de venta.", "PUNTO DE VENTA > ARCHIVOS > PARAMETROS > Aplicar", "", Nothing)
            txtPunto_venta_caja_factura_electronica.Focus()
            Exit Sub
        End If
        ' The value is assigned only after parsing succeeds, so a rejected entry never reaches the
        ' configuration.
        ZenlaNix.oConfiguracionLocalEmpresa.PUNTO_VENTA_CAJA_FACTURA_ELECTRONICA = v_punto_venta_caja_factura_electronica
        Try
            ZenlaNix.oConfiguracionLocalEmpresa.Grabar()
        Catch ex As Exception
            ' On failure the dialog stays open and CANCELADO keeps its value.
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
