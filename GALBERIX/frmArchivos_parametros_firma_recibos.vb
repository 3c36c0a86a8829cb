' Lets a user view, replace and clear a signature image stored as binary in one TABLA_CUITS row,
' picked by REGISTRO_CUIT. Loading the form reads that column into PictureBox1. The load button
' writes a chosen JPG or BMP file's bytes to the column and shows them. The delete button sets the
' column to NULL and clears the picture. Each database handler opens its own connection, so the
' only state the form shares between handlers is the displayed image.
Imports System.Data.SqlClient
Imports System.IO
Imports Fenix_Datos_GT.mDB

Public Class frmArchivos_parametros_firma_recibos

    Private Sub frmSJ_Archivos_parametros_firma_recibos_Load(sender As Object, e As EventArgs) Handles Me.Load

        Dim bytes_arreglo_imagen As Byte() = Nothing

        Using cnn As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            cnn.Open()

            Using com As New SqlCommand("SELECT * FROM TABLA_CUITS WHERE REGISTRO = @REGISTRO", cnn)

                com.Parameters.AddWithValue("@REGISTRO", REGISTRO_CUIT)

                Dim dr As SqlDataReader = com.ExecuteReader()
                dr.Read()

                ' A NULL column leaves the array Nothing, so the picture box is cleared instead of
                ' the cast failing.
                If (Not (dr("FIRMA_DIGITAL_RECIBOS") Is DBNull.Value)) Then
                    bytes_arreglo_imagen = CType(dr("FIRMA_DIGITAL_RECIBOS"), Byte())
                Else
                    bytes_arreglo_imagen = Nothing
                End If

                dr.Close()

            End Using

        End Using

        If bytes_arreglo_imagen IsNot Nothing Then
            ' The stream stays open because an image built with Image.FromStream needs its stream
            ' for as long as the image is used.
            Dim ms As New MemoryStream(bytes_arreglo_imagen)
            PictureBox1.Image = Image.FromStream(ms)
        Else
            PictureBox1.Image = Nothing
        End If

    End Sub

    Private Sub cmdCargarFirma_Click(sender As Object, e As EventArgs) Handles cmdCargarFirma.Click

        Dim ofd_firma_digital As New OpenFileDialog
        ofd_firma_digital.Filter = "Imágen|*.JPG;*.BMP"

        If ofd_firma_digital.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then

            Dim fs_firma_digital As New FileStream(ofd_firma_digital.FileName, FileMode.Open, FileAccess.Read)

            Dim tamaño_archivo_leer As Long
            Dim fi_firma_digital As New FileInfo(ofd_firma_digital.FileName)
            tamaño_archivo_leer = fi_firma_digital.Length

            ' VB array bounds give the last index, so a 2048-byte file yields New Byte(2047),
            ' which holds 2048 elements.
            Dim bytes_arreglo_imagen As Byte() = New Byte(CInt(tamaño_archivo_leer) - 1) {}

            fs_firma_digital.Read(bytes_arreglo_imagen, 0, CInt(tamaño_archivo_leer))
            fs_firma_digital.Close()

            Using cnn As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))

                cnn.Open()

                Using com As New SqlCommand("UPDATE TABLA_CUITS SET FIRMA_DIGITAL_RECIBOS = @FIRMA_DIGITAL_RECIBOS WHERE REGISTRO = @REGISTRO", cnn)

                    com.Parameters.AddWithValue("@REGISTRO", REGISTRO_CUIT)
                    ' The size equals the byte count, so the whole file goes to the column as
                    ' binary.
                    com.Parameters.Add("@FIRMA_DIGITAL_RECIBOS", SqlDbType.Image, bytes_arreglo_imagen.Length).Value = bytes_arreglo_imagen
                    com.ExecuteNonQuery()

                End Using

            End Using

            Dim ms_firma_digital As New MemoryStream(bytes_arreglo_imagen)

            ' The old image is disposed only after the new one is shown, so the picture box never
            ' holds a disposed image.
            Dim imagen_anterior As Image = PictureBox1.Image
            PictureBox1.Image = Image.FromStream(ms_firma_digital)
            If imagen_anterior IsNot Nothing Then imagen_anterior.Dispose()

            MessageBox.Show("Se ha guardado la imágen.", "ATENCION", MessageBoxButtons.OK)

        End If

    End Sub

    Private Sub cmdBorrarFirma_Click(sender As Object, e As EventArgs) Handles cmdBorrarFirma.Click

        Using cnn As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            cnn.Open()

            Using com As New SqlCommand("UPDATE TABLA_CUITS SET FIRMA_DIGITAL_RECIBOS = NULL WHERE REGISTRO = @REGISTRO", cnn)

                com.Parameters.AddWithValue("@REGISTRO", REGISTRO_CUIT)
                com.ExecuteNonQuery()

            End Using

        End Using

        ' This runs only after the update succeeds, because a failed ExecuteNonQuery throws before
        ' this line.
        PictureBox1.Image = Nothing

        MessageBox.Show("Se ha eliminado la imágen.", "ATENCION", MessageBoxButtons.OK)

    End Sub

    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click

        ' Hide does not dispose the form, so its instance can be shown again.
        Me.Hide()

    End Sub

End Class
