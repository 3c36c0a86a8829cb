''' <summary>
''' Edits the point-of-sale number used for tickets, PUNTO_VENTA_CAJA_TIQUE, on
''' ZenlaNix.oConfiguracionLocalEmpresa. Load shows the stored number, and Aplicar parses it as an
''' Integer, assigns it and persists it with Grabar. Only a save that does not throw clears
''' CANCELADO and hides the form.
''' </summary>
Public Class frmPV_Archivos_parametros_punto_venta_tique

    ' Starts True, so any close other than a successful save counts as cancelled.
    Public CANCELADO As Boolean = True

    Private Sub frmPV_Archivos_parametros_punto_venta_tique_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtPunto_venta_caja_tique.Text = ZenlaNix.oConfiguracionLocalEmpresa.PUNTO_VENTA_CAJA_TIQUE.ToString
    End Sub

    Private Sub cmdAplicar_Click(sender As Object, e As EventArgs) Handles cmdAplicar.Click
        Dim v_punto_venta_caja_tique As Integer
        ' Integer.TryParse rejects text outside the Int32 range or with letters or decimals, but
        ' it accepts 0 and negative values. For example, 3 passes, while 3.0 or an empty box shows
        ' the error.
        If Not Integer.TryParse(txtPunto_venta_caja_tique.Text, v_punto_venta_caja_tique) Then
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("Valor incorrecto: Punto de venta.", "PUNTO DE VENTA > ARCHIVOS > PARAMETROS > Aplicar", "", Nothing)
            txtPunto_venta_caja_tique.Focus()
            Exit Sub
        End If
        ' The assignment happens only after a successful parse.
        ZenlaNix.oConfiguracionLocalEmpresa.PUNTO_VENTA_CAJA_TIQUE = v_punto_venta_caja_tique
        Try
            ZenlaNix.oConfiguracionLocalEmpresa.Grabar()
        Catch ex As Exception
            ' The form stays visible after a failed save, with CANCELADO unchanged.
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
