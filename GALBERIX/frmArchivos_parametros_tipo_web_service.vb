' Dialog that chooses the electronic-invoice web service code, 0 to 2, stored for the current
' REGISTRO_CUIT in oTABLA_CUITS. Codes are matched and saved through the number each combo item
' begins with.
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmArchivos_parametros_tipo_web_service

    ' Stays True unless the values are saved.
    Public CANCELADO As Boolean = True

    Private Sub frmArchivos_parametros_tipo_web_service_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cboTipo_webservice.Items.AddRange(New Object() {"0 - Ninguno", "1 - Homologación (pruebas)", "2 - Producción"})
        ' Each item starts with the value that is stored.
        Dim v_fe_tipo_webservice As String = oTABLA_CUITS.SELECT_FE_TIPO_WEBSERVICE(mDB.REGISTRO_CUIT).ToString
        For Each item As String In cboTipo_webservice.Items
            ' Splitting on a space gives the code alone, even for "1 - Homologación (pruebas)",
            ' whose text contains more spaces.
            If item.Split(" "c)(0) = v_fe_tipo_webservice Then cboTipo_webservice.SelectedItem = item
        Next
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        ' This check matters when the stored code matched no item and the user has picked none.
        If cboTipo_webservice.SelectedItem Is Nothing Then
            oMessageBox.MostrarError("Seleccione un valor: Web service", "ARCHIVOS > PARAMETROS > WEB SERVICE DE FACTURA ELECTRONICA > Grabar", "", Nothing)
            cboTipo_webservice.Focus()
            Exit Sub
        End If
        ' The update runs without a Try, so an exception leaves CANCELADO True and the form open.
        oTABLA_CUITS.UPDATE_FE_TIPO_WEBSERVICE(mDB.REGISTRO_CUIT, Byte.Parse(cboTipo_webservice.SelectedItem.ToString.Split(" "c)(0)))
        MessageBox.Show("Los datos han sido grabados.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        CANCELADO = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

End Class
