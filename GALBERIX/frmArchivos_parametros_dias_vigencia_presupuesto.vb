' Edits the number of days a budget stays valid for the current REGISTRO_CUIT, loaded and saved
' through oTABLA_CUITS.
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmArchivos_parametros_dias_vigencia_presupuesto

    ' Stays True unless the values are saved.
    Public CANCELADO As Boolean = True

    Private Sub frmArchivos_parametros_dias_vigencia_presupuesto_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtDias_vigencia_presupuesto.Text = oTABLA_CUITS.SELECT_DIAS_VIGENCIA_PRESUPUESTO(mDB.REGISTRO_CUIT).ToString
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        Dim v_dias_vigencia_presupuesto As Short
        ' Any Short from -32768 to 32767 is accepted, and no other range is checked here, so zero
        ' and negative values reach the update. Text or values outside that range show an error
        ' and put focus back on the box.
        If Not Short.TryParse(txtDias_vigencia_presupuesto.Text, v_dias_vigencia_presupuesto) Then
            oMessageBox.MostrarError("Valor incorrecto: Días de vigencia", "ARCHIVOS > PARAMETROS > DIAS DE VIGENCIA DE PRESUPUESTOS > Grabar", "", Nothing)
            txtDias_vigencia_presupuesto.Focus()
            Exit Sub
        End If
        oTABLA_CUITS.UPDATE_DIAS_VIGENCIA_PRESUPUESTO(mDB.REGISTRO_CUIT, v_dias_vigencia_presupuesto)
        MessageBox.Show("Los datos han sido grabados.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        CANCELADO = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

End Class
