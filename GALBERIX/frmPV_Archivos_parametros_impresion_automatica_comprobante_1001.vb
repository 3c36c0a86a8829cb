' A dialog that edits one setting, whether contado 1001 tickets are printed, through a checkbox
' tied to the shared ZenlaNix.oConfiguracionLocalEmpresa object. Aplicar saves the value and hides
' the form with CANCELADO cleared, while Cancelar hides it with CANCELADO set.
Imports System.IO.StringWriter
Imports System.Xml.XPath
Imports System.Data.SqlClient
Imports EvriRex.clsDriverIF
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.clsDatosFenixGT
Imports Fenix_Datos_GT.clsDatosFenixGT.ModoOperarFenixGT

Public Class frmPV_Archivos_parametros_impresion_automatica_comprobante_1001
#Region "VARIABLES"

    ''' <summary>
    ''' Stays True unless a save succeeds, so every other way of leaving counts as cancelled.
    ''' </summary>
    Private CANCELADO As Boolean = True

#End Region
    Private Sub frmArchivos_parametros_local_impresion_automatica_comprobante_1001_caja_consumidor_final_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Load runs only when a form is first shown, so hiding and reshowing this instance keeps
        ' the checkbox as last left.
        chkImprimir_tiques_1001_contado.Checked = ZenlaNix.oConfiguracionLocalEmpresa.IMPRIMIR_TIQUES_1001_CONTADO

    End Sub

    Private Sub cmdGrabar_Click(sender As Object, e As EventArgs) Handles cmdAplicar.Click

        ' The shared configuration object takes the new value before saving and gets the previous
        ' value back if Grabar fails.
        Dim valorAnterior As Boolean = ZenlaNix.oConfiguracionLocalEmpresa.IMPRIMIR_TIQUES_1001_CONTADO
        ZenlaNix.oConfiguracionLocalEmpresa.IMPRIMIR_TIQUES_1001_CONTADO = chkImprimir_tiques_1001_contado.Checked

        Try
            ZenlaNix.oConfiguracionLocalEmpresa.Grabar()
        Catch ex As Exception
            ZenlaNix.oConfiguracionLocalEmpresa.IMPRIMIR_TIQUES_1001_CONTADO = valorAnterior
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError(ex.Message, "ARCHIVOS > PARAMETROS > PUNTO DE VENTA > RECIBOS > Aplicar", "", Nothing)
            ' Leaves the form open and CANCELADO unchanged, so the user can retry or cancel.
            Exit Sub
        End Try

        MessageBox.Show("El registro ha sido grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        CANCELADO = False
        Me.Hide()

    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click

        ' Reset because an earlier successful Aplicar on this instance may have cleared it.
        CANCELADO = True
        Me.Hide()
    End Sub

End Class
