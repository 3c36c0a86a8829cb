' Lets the user choose the logo image printed on receipts and its print size, and saves both to
' oConfiguracionLocalEmpresa. On load, the form shows the stored size and previews the stored
' image. The browse button changes the path and the preview. Apply checks that a size is chosen,
' then saves the path and size. Delete clears only the path. NombreArchivo carries the path
' between these handlers.
Imports System.Windows.Forms
Imports ZenlaNix
Imports Fenix_Mensajes_Pantalla

Public Class frmArchivos_parametros_local_ruta_logo_comprobantes

    Dim NombreArchivo As String

    Private Sub frmArchivos_parametros_logopv_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The blank item at index 0 means no size is chosen, so each index equals the stored byte
        ' (1 Grande, 2 Mediano).
        Me.txtTamanio_logo.Items.Add("")
        Me.txtTamanio_logo.Items.Add("1 - Grande")
        Me.txtTamanio_logo.Items.Add("2 - Mediano")
        ' The stored value is used directly as the index, so it must be 0 to 2.
        Me.txtTamanio_logo.SelectedIndex = oConfiguracionLocalEmpresa.IMPRIMIR_LOGO_SOBRE_FACTURA_ELECTRONICA_ROLLO_TERMICO_TAMANIO

        NombreArchivo = oConfiguracionLocalEmpresa.PATH_LOGO_COMPROBANTES
        If NombreArchivo <> "" Then

            Try
                Me.Panel1.BackgroundImage = Image.FromFile(NombreArchivo)
            Catch ex As Exception
                oMessageBox.MostrarExepcion("No se pudo importar la imágen " + NombreArchivo, "frmArchivos_parametros_logopv", ex, "")
            End Try
        End If

    End Sub

    Private Sub cmdBuscarLogo_Click(sender As Object, e As EventArgs) Handles cmdBuscarLogo.Click

        Dim ofd As New OpenFileDialog

        If ofd.ShowDialog() <> DialogResult.Cancel Then
            ' The path changes even if the image then fails to load, and apply saves whichever
            ' path is held.
            NombreArchivo = ofd.FileName
            Try
                Dim imagenAnterior As Image = Me.Panel1.BackgroundImage
                Me.Panel1.BackgroundImage = Image.FromFile(NombreArchivo)
                ' The old image is disposed only after the new one loads, so if FromFile throws,
                ' the panel keeps its previous image.
                If imagenAnterior IsNot Nothing Then imagenAnterior.Dispose()
            Catch ex As Exception
                oMessageBox.MostrarExepcion("No se pudo importar la imágen.", "cmdBuscarLogo", ex, "Quizá no sea un archivo de imágen.")
            End Try
        End If

    End Sub

    Private Sub cmdAplicar_Click(sender As Object, e As EventArgs) Handles cmdAplicar.Click

        If Me.txtTamanio_logo.SelectedIndex = 0 Then
            oMessageBox.MostrarError("Indique el tamaño del logo.", "ARCHIVOS > PARAMETROS > LOGO", "", Nothing)
            Me.txtTamanio_logo.Focus()
            Exit Sub
        End If

        oConfiguracionLocalEmpresa.PATH_LOGO_COMPROBANTES = NombreArchivo
        ' For example, "2 - Mediano" is stored as 2.
        oConfiguracionLocalEmpresa.IMPRIMIR_LOGO_SOBRE_FACTURA_ELECTRONICA_ROLLO_TERMICO_TAMANIO = CByte(Me.txtTamanio_logo.SelectedIndex)
        oConfiguracionLocalEmpresa.Grabar()
        MessageBox.Show("Se aplicaron los cambios.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Me.Hide()
    End Sub

    Private Sub cmdBorrar_Click(sender As Object, e As EventArgs) Handles cmdBorrar.Click

        ' The size and the preview are left unchanged.
        oConfiguracionLocalEmpresa.PATH_LOGO_COMPROBANTES = ""
        oConfiguracionLocalEmpresa.Grabar()
        MessageBox.Show("Se aplicaron los cambios.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Me.Hide()
    End Sub

End Class
