' Edits one purchase VAT perception regime of the current company (mDB.REGISTRO_CUIT) in
' TABLA_REGIMEN_PERCEPCION_IVA_COMPRAS. The caller sets codigo before showing the form. Load fills
' the description when codigo is not 0. Aceptar validates, inserts or updates, then hides the form
' with cancelado False and codigo set to the saved code. The form is hidden rather than closed, so
' the caller can still read its public fields afterwards.
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmArchivos_compras_regimenes_percepcionIVA2

    ' The caller rereads the regime codigo when cancelado is False.
    Public cancelado As Boolean = True
    ' The regime to modify; 0 adds one.
    Public codigo As Integer = 0

    Private Sub frmArchivos_compras_regimenes_percepcionIVA2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Reset on every load so a reused instance starts out as cancelled.
        cancelado = True
        If codigo <> 0 Then
            txtCodigo.Text = codigo.ToString
            txtCodigo.Enabled = False
            Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                cn.Open()
                Using cmd As New SqlClient.SqlCommand("SELECT DESCRIPCION FROM TABLA_REGIMEN_PERCEPCION_IVA_COMPRAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", cn)
                    cmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    cmd.Parameters.AddWithValue("@CODIGO", codigo)
                    ' ExecuteScalar returns Nothing when no row matches, and the If falls back to
                    ' "", so a missing regime leaves the description empty instead of throwing.
                    txtDescripcion.Text = If(cmd.ExecuteScalar, "").ToString
                End Using
            End Using
        End If
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        Const TITULO As String = "ARCHIVOS > COMPRAS > REGIMENES DE PERCEPCION DE IVA > Grabar"
        Dim nuevo_codigo As Short
        ' Short.TryParse together with the > 0 test limits codes to 1..32767, so "0", "-3",
        ' "40000" and "abc" are all refused.
        If Not Short.TryParse(txtCodigo.Text, nuevo_codigo) OrElse nuevo_codigo <= 0 Then
            oMessageBox.MostrarError("Código incorrecto.", TITULO, "", Nothing)
            txtCodigo.Focus()
            Exit Sub
        End If
        If txtDescripcion.Text.Trim = "" Then
            oMessageBox.MostrarError("Ingrese la descripción.", TITULO, "", Nothing)
            txtDescripcion.Focus()
            Exit Sub
        End If
        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            ' Only an insert needs the duplicate check. On modify the code box is disabled, so
            ' nuevo_codigo equals the existing codigo.
            If codigo = 0 Then
                Using cmd As New SqlClient.SqlCommand("SELECT COUNT(*) FROM TABLA_REGIMEN_PERCEPCION_IVA_COMPRAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", cn)
                    cmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    cmd.Parameters.AddWithValue("@CODIGO", nuevo_codigo)
                    If CInt(cmd.ExecuteScalar) > 0 Then
                        oMessageBox.MostrarError("Ya existe un régimen con ese código.", TITULO, "", Nothing)
                        txtCodigo.Focus()
                        Exit Sub
                    End If
                End Using
            End If
            ' The insert writes the same @F timestamp to both F_ALTA and F_MODI, while the update
            ' only touches F_MODI.
            Dim sql As String = If(codigo = 0,
                "INSERT INTO TABLA_REGIMEN_PERCEPCION_IVA_COMPRAS (REGISTRO_CUIT, CODIGO, DESCRIPCION, F_ALTA, F_MODI) VALUES (@REGISTRO_CUIT, @CODIGO, @DESCRIPCION, @F, @F)",
                "UPDATE TABLA_REGIMEN_PERCEPCION_IVA_COMPRAS SET DESCRIPCION = @DESCRIPCION, F_MODI = @F WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO")
            Using cmd As New SqlClient.SqlCommand(sql, cn)
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@CODIGO", nuevo_codigo)
                cmd.Parameters.AddWithValue("@DESCRIPCION", txtDescripcion.Text.Trim)
                cmd.Parameters.AddWithValue("@F", Date.Now)
                cmd.ExecuteNonQuery()
            End Using
        End Using
        codigo = nuevo_codigo
        cancelado = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        cancelado = True
        Me.Hide()
    End Sub

End Class
