Imports System.Data.SqlClient
Imports Fenix_Datos_GT

''' <summary>
''' Shows the user events (EVENTOS_USUARIO) of the company of one kind, newest first: when, what,
''' who and from which machine. The caller sets PARAMETRO_TIPO_EVENTO_USUARIO and shows it.
''' </summary>
Public Class frmVisorEventosUsuario

    Public PARAMETRO_TIPO_EVENTO_USUARIO As mTiposGeneral.TiposEventosUsuarioENUM

    Private Sub frmVisorEventosUsuario_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "EVENTOS DE USUARIO: " & UCase([Enum].GetName(GetType(mTiposGeneral.TiposEventosUsuarioENUM), PARAMETRO_TIPO_EVENTO_USUARIO)).Replace("_", " ")
        CargarEventos()
    End Sub

    Friend Sub CargarEventos()
        Dim dt As New DataTable
        Using da As New SqlDataAdapter("SELECT FECHA, DESCRIPCION, USUARIO, NOMBRE_PC FROM EVENTOS_USUARIO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND TIPO_EVENTO = @TIPO_EVENTO ORDER BY FECHA DESC, REGISTRO DESC", mDB.CADENA_CONEXION_SQLSERVER())
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            da.SelectCommand.Parameters.AddWithValue("@TIPO_EVENTO", CByte(PARAMETRO_TIPO_EVENTO_USUARIO))
            da.Fill(dt)
        End Using
        dg.DataSource = dt
        RegistrosToolStripStatusLabel.Text = "REGISTROS: " & dt.Rows.Count
    End Sub

    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub
End Class
