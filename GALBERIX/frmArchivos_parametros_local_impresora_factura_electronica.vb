' Lets the user pick the electronic-invoice printer kept in the shared local configuration object.
' Load shows the stored name, the search button fills it from a dialog, and Apply saves the text
' box. The default-printer button saves an empty name instead. Both saving buttons set CANCELADO
' to False and hide the form.
Imports ZenlaNix
Imports Fenix_Mensajes_Pantalla

Public Class frmArchivos_parametros_local_impresora_factura_electronica


    ''' <summary>
    ''' Starts True and turns False only after a save, so leaving the form any other way keeps it
    ''' True.
    ''' </summary>
    Public CANCELADO As Boolean = True

    Private Sub frmArchivos_parametros_local_impresora_caja_consumidor_final_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        txtImpresora_caja_consumidor_final.Text = oConfiguracionLocalEmpresa.IMPRESORA_FACTURAS_ELECTRONICAS

    End Sub


    Private Sub cmdBuscarImpresora_Click(sender As Object, e As EventArgs) Handles cmdBuscarImpresora.Click

        Dim oImpresora As String = oMovimientosVentasFacturacion.ShowDialogoPrinterName(oConfiguracionLocalEmpresa.IMPRESORA_FACTURAS_ELECTRONICAS)

        ' An empty result from the dialog leaves the text box as it was.
        If oImpresora <> "" Then
            Me.txtImpresora_caja_consumidor_final.Text = oImpresora
        End If
    End Sub

    Private Sub cmdAplicar_Click(sender As Object, e As EventArgs) Handles cmdAplicar.Click

        'GUARDO EN EL EQUIPO LA CONFIGURACION

        oConfiguracionLocalEmpresa.IMPRESORA_FACTURAS_ELECTRONICAS = Me.txtImpresora_caja_consumidor_final.Text
        oConfiguracionLocalEmpresa.Grabar()

        oMessageBox.MostrarInformacion("Se guardo la configuración de impresora.", "PARAMETROS > LOCALES > IMPRESORA DE CAJA CONSUMIDOR FINAL > Aplicar")

        CANCELADO = False


        Me.Hide()

    End Sub

    Private Sub cmdImpresoraPredeterminada_Click(sender As Object, e As EventArgs) Handles cmdImpresoraPredeterminada.Click
        ' Any answer other than No goes on to clear the printer.
        If oMessageBox.MostrarPregunta("Está seguro que el sistema consulte la impresora predeterminada antes de imprimir comprobantes?", "ARCHIVOS > PARAMETROS > LOCALES > IMPRESORA DE CAJA CONSUMIDOR FINAL > Impresora predeterminada de Windows", MessageBoxDefaultButton.Button2, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub

        'GUARDO EN EL EQUIPO LA CONFIGURACION
        oConfiguracionLocalEmpresa.IMPRESORA_FACTURAS_ELECTRONICAS = ""
        ' An empty name is what the following message describes as using the Windows default
        ' printer for each receipt.
        oConfiguracionLocalEmpresa.Grabar()

        oMessageBox.MostrarInformacion("La impresora será establecdida en cada comprobante conforme lo configure en impresora predeterminada de Windows.", "PARAMETROS > LOCALES > IMPRESORA DE CAJA CONSUMIDOR FINAL > Aplicar")

        CANCELADO = False


        ' Hiding rather than closing keeps the instance alive, so CANCELADO can still be read.
        Me.Hide()
    End Sub

End Class
