''' <summary>
''' Edits PUNTO_VENTA_ORDEN_COMPRA of oConfiguracionLocalEmpresa as an Integer point-of-sale number.
''' Load copies it into the text box. Aplicar parses the text, assigns the result and saves through
''' Grabar, and only then sets CANCELADO False and hides.
''' </summary>
Public Class frmArchivos_parametros_local_punto_venta_orden_compra

    ' Starts True, so any close other than a successful save counts as cancelled.
    Public CANCELADO As Boolean = True

    Private Sub frmArchivos_parametros_local_punto_venta_orden_compra_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtPunto_venta_orden_compra.Text = ZenlaNix.oConfiguracionLocalEmpresa.PUNTO_VENTA_ORDEN_COMPRA.ToString
    End Sub

    Private Sub cmdAplicar_Click(sender As Object, e As EventArgs) Handles cmdAplicar.Click
        Dim v_punto_venta_orden_compra As Integer
        ' Parsing fails for empty text or anything that is not a whole Int32, such as '4.5' or
        ' 'A1'. The error names the point of sale and nothing is assigned.
        If Not Integer.TryParse(txtPunto_venta_orden_compra.Text, v_punto_venta_orden_compra) Then
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("Valor incorrecto: Punto de venta.", "ARCHIVOS > PARAMETROS > LOCAL > Aplicar", "", Nothing)
            txtPunto_venta_orden_compra.Focus()
            Exit Sub
        End If
        ZenlaNix.oConfiguracionLocalEmpresa.PUNTO_VENTA_ORDEN_COMPRA = v_punto_venta_orden_compra
        Try
            ' If Grabar throws, the assigned value remains in memory and the form stays visible.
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
