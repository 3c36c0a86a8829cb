' Lets the user choose among the four listed libro IVA formats for the current REGISTRO_CUIT and
' stores the chosen number through oTABLA_CUITS.
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmArchivos_parametros_formato_libro_iva

    ' Stays True unless the values are saved.
    Public CANCELADO As Boolean = True

    Private Sub frmArchivos_parametros_formato_libro_iva_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cboTipo_formato_libro_iva.Items.AddRange(New Object() {"1 - Formato 1", "2 - Formato 2", "3 - Formato 3", "4 - Formato 4"})
        ' Each item starts with the value that is stored.
        Dim v_tipo_formato_libro_iva As String = oTABLA_CUITS.SELECT_TIPO_FORMATO_LIBRO_IVA(mDB.REGISTRO_CUIT).ToString
        For Each item As String In cboTipo_formato_libro_iva.Items
            ' For "3 - Formato 3" the first token is "3", which is compared as text with the
            ' stored value. If nothing matches, no item is selected and Aceptar asks for a choice.
            If item.Split(" "c)(0) = v_tipo_formato_libro_iva Then cboTipo_formato_libro_iva.SelectedItem = item
        Next
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        If cboTipo_formato_libro_iva.SelectedItem Is Nothing Then
            oMessageBox.MostrarError("Seleccione un valor: Formato del libro IVA ventas", "ARCHIVOS > PARAMETROS > FORMATO DEL LIBRO IVA > Grabar", "", Nothing)
            cboTipo_formato_libro_iva.Focus()
            Exit Sub
        End If
        ' Parses the leading token as a Byte, so "2 - Formato 2" stores 2. Every item starts with
        ' a digit, so this parse cannot fail.
        oTABLA_CUITS.UPDATE_TIPO_FORMATO_LIBRO_IVA(mDB.REGISTRO_CUIT, Byte.Parse(cboTipo_formato_libro_iva.SelectedItem.ToString.Split(" "c)(0)))
        MessageBox.Show("Los datos han sido grabados.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        CANCELADO = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

End Class
