''' <summary>
''' Dialog that edits the activity type kept in ZenlaNix.oConfiguracionLocalEmpresa. Load shows the
''' value, cmdAplicar_Click validates it, stores it and saves it with Grabar, and the caller reads
''' CANCELADO once the form hides.
''' </summary>
Public Class frmArchivos_parametros_local_tipo_actividad

    ' Starts True, so any close other than a successful save counts as cancelled.
    Public CANCELADO As Boolean = True

    Private Sub frmArchivos_parametros_local_tipo_actividad_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtTipo_actividad.Text = ZenlaNix.oConfiguracionLocalEmpresa.TIPO_ACTIVIDAD.ToString
    End Sub

    Private Sub cmdAplicar_Click(sender As Object, e As EventArgs) Handles cmdAplicar.Click
        Dim v_tipo_actividad As Byte
        ' Byte.TryParse accepts only whole numbers 0 to 255, so "300", "-1" or an empty box stop
        ' here with nothing changed.
        If Not Byte.TryParse(txtTipo_actividad.Text, v_tipo_actividad) Then
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("Valor incorrecto: Tipo de actividad.", "ARCHIVOS > PARAMETROS > LOCAL > Aplicar", "", Nothing)
            txtTipo_actividad.Focus()
            Exit Sub
        End If
        ' The property changes before Grabar runs; if Grabar throws, the new value remains on the
        ' object while the form stays open.
        ZenlaNix.oConfiguracionLocalEmpresa.TIPO_ACTIVIDAD = v_tipo_actividad
        Try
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
