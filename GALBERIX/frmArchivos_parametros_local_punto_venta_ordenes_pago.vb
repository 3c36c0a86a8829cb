''' <summary>
''' Edits PUNTO_VENTA_ORDENES_PAGO of oConfiguracionLocalEmpresa. The stored Integer is shown on
''' Load, and Aplicar replaces it with the parsed text, persists it with Grabar and hides with
''' CANCELADO False when the save succeeds.
''' </summary>
Public Class frmArchivos_parametros_local_punto_venta_ordenes_pago

    ' Starts True, so any close other than a successful save counts as cancelled.
    Public CANCELADO As Boolean = True

    Private Sub frmArchivos_parametros_local_punto_venta_ordenes_pago_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtPunto_venta_ordenes_pago.Text = ZenlaNix.oConfiguracionLocalEmpresa.PUNTO_VENTA_ORDENES_PAGO.ToString
    End Sub

    Private Sub cmdAplicar_Click(sender As Object, e As EventArgs) Handles cmdAplicar.Click
        Dim v_punto_venta_ordenes_pago As Integer
        ' '8' is stored as 8 and surrounding spaces are tolerated. A non-numeric or out-of-range
        ' entry shows the error, refocuses the box and returns before assignment.
        If Not Integer.TryParse(txtPunto_venta_ordenes_pago.Text, v_punto_venta_ordenes_pago) Then
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("Valor incorrecto: Punto de venta.", "ARCHIVOS > PARAMETROS > LOCAL > Aplicar", "", Nothing)
            txtPunto_venta_ordenes_pago.Focus()
            Exit Sub
        End If
        ZenlaNix.oConfiguracionLocalEmpresa.PUNTO_VENTA_ORDENES_PAGO = v_punto_venta_ordenes_pago
        Try
            ' An exception here leaves the new number assigned in memory while CANCELADO keeps its
            ' True value.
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
