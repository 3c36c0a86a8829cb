' Dialog that chooses the gross-income regime code, 1 or 2, for the current REGISTRO_CUIT in
' oTABLA_CUITS. Load preselects the combo item whose leading number matches the stored code.
' cmdAceptar_Click requires a selection and saves that number.
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmArchivos_parametros_tipo_ingresos_brutos

    ' Stays True unless the values are saved.
    Public CANCELADO As Boolean = True

    Private Sub frmArchivos_parametros_tipo_ingresos_brutos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cboTipo_ingresos_brutos.Items.AddRange(New Object() {"1 - Ingresos Brutos Misiones", "2 - Convenio Multilateral"})
        ' Each item starts with the value that is stored.
        Dim v_tipo_ingresos_brutos As String = oTABLA_CUITS.SELECT_TIPO_INGRESOS_BRUTOS(mDB.REGISTRO_CUIT).ToString
        For Each item As String In cboTipo_ingresos_brutos.Items
            ' No item has code 0, so a stored 0, or any code other than 1 and 2, shows an empty
            ' combo and blocks saving until an item is picked.
            If item.Split(" "c)(0) = v_tipo_ingresos_brutos Then cboTipo_ingresos_brutos.SelectedItem = item
        Next
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        If cboTipo_ingresos_brutos.SelectedItem Is Nothing Then
            oMessageBox.MostrarError("Seleccione un valor: Régimen", "ARCHIVOS > PARAMETROS > REGIMEN DE INGRESOS BRUTOS > Grabar", "", Nothing)
            cboTipo_ingresos_brutos.Focus()
            Exit Sub
        End If
        ' "2 - Convenio Multilateral" splits to "2", which is saved as Byte 2.
        oTABLA_CUITS.UPDATE_TIPO_INGRESOS_BRUTOS(mDB.REGISTRO_CUIT, Byte.Parse(cboTipo_ingresos_brutos.SelectedItem.ToString.Split(" "c)(0)))
        MessageBox.Show("Los datos han sido grabados.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        CANCELADO = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

End Class
