''' <summary>
''' Toggles the LEER_SALDO_CUENTA_CORRIENTE_EN_CADA_VENTA flag of oConfiguracionLocalEmpresa. Load
''' copies it into the check box, and Aplicar writes it back, saves with Grabar and reports success
''' by setting CANCELADO False before hiding.
''' </summary>
Public Class frmArchivos_parametros_local_leer_saldo_cuenta_corriente_en_cada_venta

    ' Starts True, so any close other than a successful save counts as cancelled.
    Public CANCELADO As Boolean = True

    Private Sub frmArchivos_parametros_local_leer_saldo_cuenta_corriente_en_cada_venta_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        chkLeer_saldo_cuenta_corriente_en_cada_venta.Checked = ZenlaNix.oConfiguracionLocalEmpresa.LEER_SALDO_CUENTA_CORRIENTE_EN_CADA_VENTA
    End Sub

    Private Sub cmdAplicar_Click(sender As Object, e As EventArgs) Handles cmdAplicar.Click
        ' A check box needs no validation, so the flag is assigned straight away. A later Grabar
        ' failure leaves it changed in memory.
        ZenlaNix.oConfiguracionLocalEmpresa.LEER_SALDO_CUENTA_CORRIENTE_EN_CADA_VENTA = chkLeer_saldo_cuenta_corriente_en_cada_venta.Checked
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
