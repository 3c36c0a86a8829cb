' Lets the user pick the printer for final-consumer cash receipts, kept in
' oConfiguracionLocalEmpresa.IMPRESORA_CAJA_CONSUMIDOR_FINAL. Load shows the stored name, the
' search button fills the text box from a printer dialog, Apply saves the text box, and the
' default-printer button saves an empty name after confirmation. Both save paths call Grabar,
' clear CANCELADO and hide the form, so the instance and its flag survive.
Imports ZenlaNix
Imports Fenix_Mensajes_Pantalla

Public Class frmPV_Archivos_parametros_impresora_caja_consumidor_final

    ''' <summary>
    ''' Starts True so any close without saving reports cancellation; only the two save handlers set
    ''' it False.
    ''' </summary>
    Public CANCELADO As Boolean = True

    Private Sub frmArchivos_parametros_local_impresora_caja_consumidor_final_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        txtImpresora_caja_consumidor_final.Text = oConfiguracionLocalEmpresa.IMPRESORA_CAJA_CONSUMIDOR_FINAL
    End Sub

    Private Sub cmdBuscarImpresora_Click(sender As Object, e As EventArgs) Handles cmdBuscarImpresora.Click

        Dim strImpresora As String = ""
        strImpresora = oMovimientosVentasFacturacion.ShowDialogoPrinterName(oConfiguracionLocalEmpresa.IMPRESORA_CAJA_CONSUMIDOR_FINAL)

        ' An empty result means no choice was made, so the text box keeps its previous value.
        If strImpresora = "" Then
            Exit Sub
        Else
            txtImpresora_caja_consumidor_final.Text = strImpresora
        End If
    End Sub

    Private Sub cmdAplicar_Click(sender As Object, e As EventArgs) Handles cmdAplicar.Click

        ' The text is not checked, so clearing the box stores the same empty name the
        ' default-printer button writes.
        oConfiguracionLocalEmpresa.IMPRESORA_CAJA_CONSUMIDOR_FINAL = txtImpresora_caja_consumidor_final.Text
        oConfiguracionLocalEmpresa.Grabar()
        oMessageBox.MostrarInformacion("Se guardo la configuración de impresora.", "PARAMETROS > LOCALES > IMPRESORA DE CAJA CONSUMIDOR FINAL > Aplicar")
        CANCELADO = False
        Me.Hide()

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles cmdImpresoraPredeterminada.Click
        Dim ResultadoPregunta As DialogResult = DialogResult.No
        ResultadoPregunta = oMessageBox.MostrarPregunta("Está seguro que el sistema consulte la impresora predeterminada antes de imprimir comprobantes?", "ARCHIVOS > PARAMETROS > LOCALES > IMPRESORA DE CAJA CONSUMIDOR FINAL > Impresora predeterminada de Windows", MessageBoxDefaultButton.Button2, MessageBoxIcon.Question)
        ' Only an explicit No aborts; Button2 is the preselected answer.
        If ResultadoPregunta = DialogResult.No Then
            Exit Sub
        End If

        oConfiguracionLocalEmpresa.IMPRESORA_CAJA_CONSUMIDOR_FINAL = ""
        oConfiguracionLocalEmpresa.Grabar()
        oMessageBox.MostrarInformacion("La impresora será establecdida en cada comprobante conforme lo configure en impresora predeterminada de Windows.", "PARAMETROS > LOCALES > IMPRESORA DE CAJA CONSUMIDOR FINAL > Aplicar")
        CANCELADO = False
        Me.Hide()
    End Sub
End Class
