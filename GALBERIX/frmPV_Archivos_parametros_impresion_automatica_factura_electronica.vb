''' <summary>
''' Shows one checkbox for automatic printing of electronic invoices at the final-consumer cash
''' desk. Load copies the stored flag into it. Aplicar writes the checkbox state back to
''' ZenlaNix.oConfiguracionLocalEmpresa and saves with Grabar. Only a save that does not throw
''' clears CANCELADO and hides the form.
''' </summary>
Public Class frmPV_Archivos_parametros_impresion_automatica_factura_electronica

    ' Starts True, so any close other than a successful save counts as cancelled.
    Public CANCELADO As Boolean = True

    Private Sub frmPV_Archivos_parametros_impresion_automatica_factura_electronica_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        chkImprimir_automaticamente_factura_electronica_caja_consumidor_final.Checked = ZenlaNix.oConfiguracionLocalEmpresa.IMPRIMIR_AUTOMATICAMENTE_FACTURA_ELECTRONICA_CAJA_CONSUMIDOR_FINAL
    End Sub

    Private Sub cmdAplicar_Click(sender As Object, e As EventArgs) Handles cmdAplicar.Click
        ' A checkbox has no invalid state, so the value is assigned straight away with no
        ' validation step.
        ZenlaNix.oConfiguracionLocalEmpresa.IMPRIMIR_AUTOMATICAMENTE_FACTURA_ELECTRONICA_CAJA_CONSUMIDOR_FINAL = chkImprimir_automaticamente_factura_electronica_caja_consumidor_final.Checked
        Try
            ZenlaNix.oConfiguracionLocalEmpresa.Grabar()
        Catch ex As Exception
            ' The form stays open after an error so the user can retry or cancel.
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError(ex.Message, "PUNTO DE VENTA > ARCHIVOS > PARAMETROS > Aplicar", "", Nothing)
            Exit Sub
        End Try
        MessageBox.Show("Los datos han sido grabados.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        CANCELADO = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        ' Restores True in case a previous save on this reused instance set it False.
        CANCELADO = True
        Me.Hide()
    End Sub

End Class
