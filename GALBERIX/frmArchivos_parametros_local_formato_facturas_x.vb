''' <summary>
''' Edits the X-invoice print formats of oConfiguracionLocalEmpresa, one general and one for final
''' consumers, each held as a Byte. Load fills the text boxes from the current values. Aplicar
''' validates both, assigns them and calls Grabar, and only a save without exceptions sets CANCELADO
''' False and hides the form.
''' </summary>
Public Class frmArchivos_parametros_local_formato_facturas_x

    ' Starts True, so any close other than a successful save counts as cancelled.
    Public CANCELADO As Boolean = True

    Private Sub frmArchivos_parametros_local_formato_facturas_x_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtFormato_impresion_factura_x.Text = ZenlaNix.oConfiguracionLocalEmpresa.FORMATO_IMPRESION_FACTURA_X.ToString
        txtFormato_impresion_factura_x_consumidor_final.Text = ZenlaNix.oConfiguracionLocalEmpresa.FORMATO_IMPRESION_FACTURA_X_CONSUMIDOR_FINAL.ToString
    End Sub

    Private Sub cmdAplicar_Click(sender As Object, e As EventArgs) Handles cmdAplicar.Click
        Dim v_formato_impresion_factura_x As Byte
        ' Any text outside the Byte range fails. '255' passes, while '300' fails and sends the
        ' user back to this box with nothing assigned.
        If Not Byte.TryParse(txtFormato_impresion_factura_x.Text, v_formato_impresion_factura_x) Then
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("Valor incorrecto: Formato de impresión.", "ARCHIVOS > PARAMETROS > LOCAL > Aplicar", "", Nothing)
            txtFormato_impresion_factura_x.Focus()
            Exit Sub
        End If
        Dim v_formato_impresion_factura_x_consumidor_final As Byte
        If Not Byte.TryParse(txtFormato_impresion_factura_x_consumidor_final.Text, v_formato_impresion_factura_x_consumidor_final) Then
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("Valor incorrecto: Formato a consumidor final.", "ARCHIVOS > PARAMETROS > LOCAL > Aplicar", "", Nothing)
            txtFormato_impresion_factura_x_consumidor_final.Focus()
            Exit Sub
        End If
        ' Assignments happen only after both parses pass, so a rejected entry never reaches the
        ' configuration object.
        ZenlaNix.oConfiguracionLocalEmpresa.FORMATO_IMPRESION_FACTURA_X = v_formato_impresion_factura_x
        ZenlaNix.oConfiguracionLocalEmpresa.FORMATO_IMPRESION_FACTURA_X_CONSUMIDOR_FINAL = v_formato_impresion_factura_x_consumidor_final
        Try
            ' A failing Grabar leaves the two new values in memory and the form open, with the
            ' error shown under the Aplicar caption.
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
