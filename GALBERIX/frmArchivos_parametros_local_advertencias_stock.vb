''' <summary>
''' Keeps this station's stock-warnings option for the current company as an ADVERTENCIAS_STOCK
''' element in oConfiguracionLocalEmpresa's XML file, beside the values that object manages itself.
''' Load reads the element straight from the file. Aplicar first saves the object's in-memory
''' values, edits the element in the reloaded file, saves the file, then calls Init so the object
''' starts again from the file. CANCELADO turns False only after the whole save succeeds.
''' </summary>
Public Class frmArchivos_parametros_local_advertencias_stock

    Public CANCELADO As Boolean = True

    ' Opción de esta estación para la empresa actual, en CONFIGURACION_EMPRESA_nnnn.XML como las demás
    ' de oConfiguracionLocalEmpresa (que aún no tiene una propiedad para ella).
    Private Const NODO As String = "ADVERTENCIAS_STOCK"

    Private Sub frmArchivos_parametros_local_advertencias_stock_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim xml As New Xml.XmlDocument
        If IO.File.Exists(ZenlaNix.oConfiguracionLocalEmpresa.ARCHIVO) Then xml.Load(ZenlaNix.oConfiguracionLocalEmpresa.ARCHIVO)
        Dim n As Xml.XmlNode = If(xml.DocumentElement Is Nothing, Nothing, xml.DocumentElement.SelectSingleNode(NODO))
        ' The box is checked only when the element exists and its text is exactly "True"
        ' (Boolean.ToString). A missing file, root or element reads as unchecked.
        chkAdvertencias_stock.Checked = n IsNot Nothing AndAlso n.InnerText = True.ToString
    End Sub

    Private Sub cmdAplicar_Click(sender As Object, e As EventArgs) Handles cmdAplicar.Click
        Try
            ' Graba primero lo que oConfiguracionLocalEmpresa tiene en memoria y lo vuelve a leer después.
            ZenlaNix.oConfiguracionLocalEmpresa.Grabar()
            Dim xml As New Xml.XmlDocument
            xml.Load(ZenlaNix.oConfiguracionLocalEmpresa.ARCHIVO)
            Dim n As Xml.XmlNode = xml.DocumentElement.SelectSingleNode(NODO)
            ' XmlDocument.Load throws on a file with no root, so DocumentElement is set here. An
            ' element that is missing is appended under it.
            If n Is Nothing Then n = xml.DocumentElement.AppendChild(xml.CreateElement(NODO))
            n.InnerText = chkAdvertencias_stock.Checked.ToString
            ZenlaNix.oConfiguracionLocal.SafeSaveXml(xml, ZenlaNix.oConfiguracionLocalEmpresa.ARCHIVO)
            ZenlaNix.oConfiguracionLocalEmpresa.Init(ZenlaNix.oConfiguracionLocalEmpresa.REGISTRO_CUIT)
        Catch ex As Exception
            ' Any failure, such as a missing file in xml.Load, leaves CANCELADO True and the form
            ' open.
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
