' Lets the user view, replace or clear the logo stored in the LOGOTIPO column of the TABLA_CUITS
' row whose REGISTRO equals mDB.REGISTRO_CUIT. Loading the form reads that column and shows it in
' PictureBox1. Opening a .bmp writes its bytes to that row and shows them. Deleting sets the
' column to NULL and empties the picture. Each action opens its own connection from
' mDB.CADENA_CONEXION_SQLSERVER, so the picture reflects the database only as of the last action
' taken on this form.
Imports System.Data.SqlClient
Imports System.IO
Imports Fenix_Datos_GT

Public Class frmArchivos_parametros_logotipo

    Private Sub frmArchivos_parametros_logotipo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Mostrar()
    End Sub

    Private Sub cmdAbrir_Click(sender As Object, e As EventArgs) Handles cmdAbrir.Click
        Dim dlg_abrir_archivo As New OpenFileDialog

        dlg_abrir_archivo.Filter = "Archivo de mapa de bits .BMP|*.bmp"
        If dlg_abrir_archivo.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            Dim stream As New FileStream(dlg_abrir_archivo.FileName, FileMode.Open, FileAccess.Read)
            Dim info As New FileInfo(dlg_abrir_archivo.FileName)
            Dim bytes As Long = info.Length
            ' VB array bounds are upper indexes, so bytes - 1 gives exactly bytes elements; a
            ' 1,000-byte file yields B(0) through B(999).
            Dim B(bytes - 1) As Byte
            stream.Read(B, 0, bytes)
            stream.Close()

            Using conx As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                conx.Open()
                Using cmd As New SqlCommand("UPDATE TABLA_CUITS SET LOGOTIPO = @LOGOTIPO WHERE REGISTRO = @REGISTRO", conx)
                    ' The size argument is the full array length, so the Image parameter carries
                    ' every byte read from the file.
                    cmd.Parameters.Add("@LOGOTIPO", SqlDbType.Image, B.Length).Value = B
                    cmd.Parameters.AddWithValue("@REGISTRO", mDB.REGISTRO_CUIT)
                    cmd.ExecuteNonQuery()
                End Using
            End Using
            ' The picture is decoded from the same bytes just written, so what is shown matches
            ' what was stored.
            Dim ms As New MemoryStream(B)
            PictureBox1.Image = Bitmap.FromStream(ms)
            MessageBox.Show("Se ha guardado la imágen.", "ATENCION", MessageBoxButtons.OK)

        End If

    End Sub

    Private Sub cmdBorrar_Click(sender As Object, e As EventArgs) Handles cmdBorrar.Click

        Using conx As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            conx.Open()
            Using cmd As New SqlCommand("UPDATE TABLA_CUITS SET LOGOTIPO = NULL WHERE REGISTRO = @REGISTRO", conx)
                cmd.Parameters.AddWithValue("@REGISTRO", mDB.REGISTRO_CUIT)
                cmd.ExecuteNonQuery()
            End Using
        End Using
        PictureBox1.Image = Nothing
        MessageBox.Show("Se ha eliminado la imágen.", "ATENCION", MessageBoxButtons.OK)

    End Sub

    '
    ' Metodo para cargar la imágen
    '
    Private Sub Mostrar()
        Dim bytes() As Byte = Nothing
        Using conx As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            conx.Open()
            Using cmd As New SqlCommand("SELECT * FROM TABLA_CUITS WHERE REGISTRO = @REGISTRO", conx)
                cmd.Parameters.AddWithValue("@REGISTRO", mDB.REGISTRO_CUIT)
                Dim dr As SqlDataReader = cmd.ExecuteReader()
                ' Only the first row returned is used to decide what the form shows.
                dr.Read()
                ' A NULL column, as left by the delete button, becomes Nothing so the picture box
                ' is cleared further down instead of decoding an image.
                If dr("LOGOTIPO") IsNot DBNull.Value Then
                    bytes = dr("LOGOTIPO")
                Else
                    bytes = Nothing
                End If
                dr.Close()
            End Using
        End Using
        If bytes IsNot Nothing Then
            Dim mstream As New System.IO.MemoryStream(bytes)
            PictureBox1.Image = Image.FromStream(mstream)
        Else
            PictureBox1.Image = Nothing
        End If

    End Sub

    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

End Class
