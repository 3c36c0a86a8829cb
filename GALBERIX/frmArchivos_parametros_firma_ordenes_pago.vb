' Shows, replaces and clears a signature image held in the FIRMA_DIGITAL_RECIBOS column of the
' TABLA_CUITS row whose REGISTRO equals REGISTRO_CUIT. Loading the form reads that column and
' draws it in PictureBox1. Choosing a file writes its bytes to the column and then shows them.
' Deleting sets the column to NULL and empties the picture. Each handler opens its own connection
' from CADENA_CONEXION_SQLSERVER(Integer.MinValue).
Imports Fenix_Datos_GT.mDB
Imports System.IO
Imports System.Data.SqlClient

Public Class frmArchivos_parametros_firma_ordenes_pago

    Private Sub frmSJ_Archivos_parametros_firma_recibos_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim lFoto As Byte() = Nothing

        Using _Conexion As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            _Conexion.Open()

            Using _Comando As New SqlCommand("SELECT * FROM TABLA_CUITS WHERE REGISTRO = @REGISTRO", _Conexion)
                _Comando.Parameters.AddWithValue("@REGISTRO", REGISTRO_CUIT)

                Dim _Registro As SqlDataReader

                _Registro = _Comando.ExecuteReader

                _Registro.Read()

                ' A NULL column leaves lFoto as Nothing, which later clears the picture box
                ' instead of decoding an image.
                If _Registro("FIRMA_DIGITAL_RECIBOS") IsNot DBNull.Value Then
                    lFoto = _Registro("FIRMA_DIGITAL_RECIBOS")
                Else
                    lFoto = Nothing
                End If

                _Registro.Close()

            End Using

        End Using

        If Not (lFoto Is Nothing) Then
            ' Readbytes from database

            '' Convert bytes to stream
            Dim ms As New MemoryStream(lFoto)

            '' Convert stream to image
            PictureBox1.Image = Image.FromStream(ms)
        Else
            PictureBox1.Image = Nothing
        End If

    End Sub

    Private Sub cmdCargarFirma_Click(sender As Object, e As EventArgs) Handles cmdCargarFirma.Click

        Dim dlg As New OpenFileDialog()
        ' JPG and BMP share one filter entry, and the chosen file's bytes are stored unchanged.
        dlg.Filter = "Imágen|*.JPG;*.BMP"

        If dlg.ShowDialog() = System.Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If

        ' FileShare.ReadWrite lets the file open even while another process has it open for
        ' writing.
        Dim Fs As New FileStream(dlg.FileName, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)

        Dim f As FileInfo = New FileInfo(dlg.FileName)
        ' compute a file size
        Dim Size As Long = f.Length
        ' create a byte array and get file content
        Dim Bin(Size - 1) As Byte
        ' The array is sized from FileInfo.Length, so a 20000-byte file gives Bin(19999) and one
        ' Read call asks for all 20000 bytes.
        Fs.Read(Bin, 0, Size)
        Fs.Close()

        Using _Conexion As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            _Conexion.Open()

            Using _Comando As New SqlCommand("UPDATE TABLA_CUITS SET FIRMA_DIGITAL_RECIBOS = @FIRMA_DIGITAL_RECIBOS WHERE REGISTRO = @REGISTRO", _Conexion)
                _Comando.Parameters.AddWithValue("@REGISTRO", REGISTRO_CUIT)
                ' SqlDbType.Image with Bin.Length as its size sends the whole byte array as the
                ' column value.
                _Comando.Parameters.Add("@FIRMA_DIGITAL_RECIBOS", SqlDbType.Image, Bin.Length).Value = Bin

                _Comando.ExecuteNonQuery()

            End Using

        End Using

        ''''' Convert bytes to stream
        Dim ms As New MemoryStream(Bin)

        '''' Convert stream to image
        PictureBox1.Image = Image.FromStream(ms)

        MessageBox.Show("Se ha guardado la imágen.", "ATENCION", MessageBoxButtons.OK)

    End Sub

    Private Sub cmdBorrarFirma_Click(sender As Object, e As EventArgs) Handles cmdBorrarFirma.Click

        Using _Conexion As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            _Conexion.Open()

            ' Only the signature column of the current REGISTRO_CUIT row is set to NULL; the row's
            ' other columns keep their values.
            Using _Comando As New SqlCommand("UPDATE TABLA_CUITS SET FIRMA_DIGITAL_RECIBOS = NULL WHERE REGISTRO = @REGISTRO", _Conexion)
                _Comando.Parameters.AddWithValue("@REGISTRO", REGISTRO_CUIT)

                _Comando.ExecuteNonQuery()

            End Using

        End Using

        PictureBox1.Image = Nothing

        MessageBox.Show("Se ha eliminado la imágen.", "ATENCION", MessageBoxButtons.OK)

    End Sub

    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        ' Hide keeps this form instance, and showing it again does not raise Load, so the picture
        ' is not read again from the database.
        Me.Hide()
    End Sub

End Class
