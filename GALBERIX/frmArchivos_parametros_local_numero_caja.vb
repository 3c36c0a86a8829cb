''' <summary>
''' Edits the NUMERO_CAJA value of oConfiguracionLocalEmpresa, a Short. Load puts the current value
''' in the text box, and Aplicar validates it, assigns it and persists it through Grabar before
''' hiding with CANCELADO False.
''' </summary>
Public Class frmArchivos_parametros_local_numero_caja

    ' Starts True, so any close other than a successful save counts as cancelled.
    Public CANCELADO As Boolean = True

    Private Sub frmArchivos_parametros_local_numero_caja_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtNumero_caja.Text = ZenlaNix.oConfiguracionLocalEmpresa.NUMERO_CAJA.ToString
    End Sub

    Private Sub cmdAplicar_Click(sender As Object, e As EventArgs) Handles cmdAplicar.Click
        Dim v_numero_caja As Short
        ' Only whole numbers within the Short range pass. '7' becomes 7, while '32768' or an empty
        ' box shows the error and returns focus.
        If Not Short.TryParse(txtNumero_caja.Text, v_numero_caja) Then
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("Valor incorrecto: Número de caja.", "ARCHIVOS > PARAMETROS > LOCAL > Aplicar", "", Nothing)
            txtNumero_caja.Focus()
            Exit Sub
        End If
        ZenlaNix.oConfiguracionLocalEmpresa.NUMERO_CAJA = v_numero_caja
        Try
            ' A save failure keeps the new number in memory but leaves CANCELADO True.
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
