' Dialog that sets the control code for delivery notes not yet invoiced, kept per REGISTRO_CUIT in
' oTABLA_CUITS. Each combo item begins with its code. Load preselects the item whose code equals
' the stored one, and cmdAceptar_Click saves the code of the chosen item.
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmArchivos_parametros_tipo_control_facturacion_remitos

    ' Stays True unless the values are saved.
    Public CANCELADO As Boolean = True

    Private Sub frmArchivos_parametros_tipo_control_facturacion_remitos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cboTipo_control.Items.AddRange(New Object() {"0 - Sin definir", "1 - Preguntar", "2 - Cancelar"})
        ' Each item starts with the value that is stored.
        Dim v_tipo_control_facturacion_remito As String = oTABLA_CUITS.SELECT_TIPO_CONTROL_FACTURACION_REMITO(mDB.REGISTRO_CUIT).ToString
        For Each item As String In cboTipo_control.Items
            ' Only the part before the first space is compared, as a string, against the ToString
            ' of the stored value.
            If item.Split(" "c)(0) = v_tipo_control_facturacion_remito Then cboTipo_control.SelectedItem = item
        Next
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        If cboTipo_control.SelectedItem Is Nothing Then
            oMessageBox.MostrarError("Seleccione un valor: Remitos no facturados", "ARCHIVOS > PARAMETROS > CONTROL DE FACTURACION DE REMITOS > Grabar", "", Nothing)
            cboTipo_control.Focus()
            Exit Sub
        End If
        ' Each item starts with a single digit, so choosing "2 - Cancelar" saves 2.
        oTABLA_CUITS.UPDATE_TIPO_CONTROL_FACTURACION_REMITO(mDB.REGISTRO_CUIT, Byte.Parse(cboTipo_control.SelectedItem.ToString.Split(" "c)(0)))
        MessageBox.Show("Los datos han sido grabados.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        CANCELADO = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

End Class
