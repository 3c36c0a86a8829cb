''' <summary>
''' DDJJ IVA Digital: the Libro IVA Digital files of the period (sales and purchase vouchers and their
''' rates, oDDJJRG3685) written into the folder chosen, for the tax authority's import.
''' </summary>
Public Class frmListados_ddjj_iva_digital

    Private Sub frmListados_ddjj_iva_digital_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtPeriodo.Text = PeriodoUnMesAtras()
        txtCarpeta.Text = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
    End Sub

    Private Sub cmdExaminar_Click(sender As Object, e As EventArgs) Handles cmdExaminar.Click
        FolderBrowserDialog1.SelectedPath = txtCarpeta.Text
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then txtCarpeta.Text = FolderBrowserDialog1.SelectedPath
    End Sub

    Private Sub cmdGenerar_Click(sender As Object, e As EventArgs) Handles cmdGenerar.Click
        If Not PeriodoOk(txtPeriodo.Text) Then
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("Período incorrecto.", "DDJJ - IVA Digital", "", Nothing)
            txtPeriodo.Focus()
            Exit Sub
        End If
        If Not IO.Directory.Exists(txtCarpeta.Text) Then
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("La carpeta no existe.", "DDJJ - IVA Digital", "", Nothing)
            txtCarpeta.Focus()
            Exit Sub
        End If

        lstArchivos.Items.Clear()
        Me.Cursor = Cursors.WaitCursor
        ' "LIBRO IVA" gives the files the Libro IVA Digital names; the other callers keep the
        ' RG 3685 ones. Each step shows its own error; the sales vouchers file is left out when the
        ' period has none.
        oDDJJRG3685.PARAMETRO_RG = "LIBRO IVA"
        oDDJJRG3685.GRABAR_ARCHIVOS_TXT(GetAnioPeriodo(txtPeriodo.Text), GetMesPeriodo(txtPeriodo.Text), txtCarpeta.Text)
        For Each archivo As String In {oDDJJRG3685.NOMBRE_ARCHIVO_VENTAS_CBTE, oDDJJRG3685.NOMBRE_ARCHIVO_VENTAS_ALICUOTAS, oDDJJRG3685.NOMBRE_ARCHIVO_COMPRAS_CBTE, oDDJJRG3685.NOMBRE_ARCHIVO_COMPRAS_ALICUOTAS}
            If IO.File.Exists(txtCarpeta.Text & "\" & archivo) Then lstArchivos.Items.Add(archivo)
        Next
        oDDJJRG3685.PARAMETRO_RG = "RG 3685"
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

End Class
