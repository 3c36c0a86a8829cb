''' <summary>
''' Edits the single X-receipt print format of oConfiguracionLocalEmpresa. Load shows it, and
''' Aplicar parses the text as a Byte, stores it, saves with Grabar and hides the form with
''' CANCELADO False once the save succeeds.
''' </summary>
Public Class frmArchivos_parametros_local_formato_impresion_recibos_x

    ' Starts True, so any close other than a successful save counts as cancelled.
    Public CANCELADO As Boolean = True

    Private Sub frmArchivos_parametros_local_formato_impresion_recibos_x_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtFormato_impresion_recibo_x.Text = ZenlaNix.oConfiguracionLocalEmpresa.FORMATO_IMPRESION_RECIBO_X.ToString
    End Sub

    Private Sub cmdAplicar_Click(sender As Object, e As EventArgs) Handles cmdAplicar.Click
        Dim v_formato_impresion_recibo_x As Byte
        ' A value such as '4' passes. '-1', '256' or text with letters fails before anything is
        ' assigned, and focus returns to the box.
        If Not Byte.TryParse(txtFormato_impresion_recibo_x.Text, v_formato_impresion_recibo_x) Then
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("Valor incorrecto: Formato de impresión.", "ARCHIVOS > PARAMETROS > LOCAL > Aplicar", "", Nothing)
            txtFormato_impresion_recibo_x.Focus()
            Exit Sub
        End If
        ZenlaNix.oConfiguracionLocalEmpresa.FORMATO_IMPRESION_RECIBO_X = v_formato_impresion_recibo_x
        Try
            ' If saving throws, the new format is already in memory and the form stays open.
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
