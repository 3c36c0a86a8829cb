' Adds a price list, or edits the description and validity days of an existing one. Load fills the
' boxes from the stored list when PARAMETRO_CODIGO is set, and it locks the code. cmdAceptar
' checks the code, description and days, and it refuses a code already in use only when adding. It
' writes inside one transaction: the table helper's INSERT handles an addition, and its own
' UPDATE, limited to the current REGISTRO_CUIT, handles an edit.
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmArchivos_listas_precios_nuevo

    ' Stays True unless the list is saved.
    Public CANCELADO As Boolean = True
    ' The list to modify; Integer.MinValue adds a new one.
    Public PARAMETRO_CODIGO As Integer = Integer.MinValue

    Private Sub frmArchivos_listas_precios_nuevo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Reset here as well, so a hidden instance that is shown again starts as cancelled.
        CANCELADO = True
        If PARAMETRO_CODIGO <> Integer.MinValue Then
            txtCodigo.Text = PARAMETRO_CODIGO.ToString
            txtCodigo.Enabled = False
            txtDescripcion.Text = oTABLA_LISTAS_PRECIOS.SELECT_DESCRIPCION(PARAMETRO_CODIGO)
            txtDias_vigencia.Text = oTABLA_LISTAS_PRECIOS.SELECT_DIAS_VIGENCIA(PARAMETRO_CODIGO).ToString
        Else
            ' A new list defaults to 0 validity days.
            txtDias_vigencia.Text = "0"
        End If
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        Dim codigo, dias As Integer
        ' Codes must be positive, so 0 and negative codes are refused.
        If Not Integer.TryParse(txtCodigo.Text, codigo) OrElse codigo <= 0 Then
            oMessageBox.MostrarError("Código incorrecto.", "ARCHIVOS > LISTAS DE PRECIOS > Grabar", "", Nothing)
            txtCodigo.Focus()
            Exit Sub
        End If
        If txtDescripcion.Text.Trim = "" Then
            oMessageBox.MostrarError("Ingrese la descripción.", "ARCHIVOS > LISTAS DE PRECIOS > Grabar", "", Nothing)
            txtDescripcion.Focus()
            Exit Sub
        End If
        If Not Integer.TryParse(txtDias_vigencia.Text, dias) OrElse dias < 0 Then
            oMessageBox.MostrarError("Días de vigencia incorrectos.", "ARCHIVOS > LISTAS DE PRECIOS > Grabar", "", Nothing)
            txtDias_vigencia.Focus()
            Exit Sub
        End If
        ' The duplicate check runs only when adding. When editing, the code box is locked and the
        ' stored code is used.
        If PARAMETRO_CODIGO = Integer.MinValue AndAlso oTABLA_LISTAS_PRECIOS.EXISTE(codigo) Then
            oMessageBox.MostrarError("Ya existe una lista de precios con ese código.", "ARCHIVOS > LISTAS DE PRECIOS > Grabar", "", Nothing)
            txtCodigo.Focus()
            Exit Sub
        End If
        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Using trs As SqlClient.SqlTransaction = cn.BeginTransaction
                If PARAMETRO_CODIGO = Integer.MinValue Then
                    oTABLA_LISTAS_PRECIOS.INSERT(trs, codigo, txtDescripcion.Text.Trim, dias)
                Else
                    Using cmd As New SqlClient.SqlCommand("UPDATE TABLA_LISTAS_PRECIOS SET DESCRIPCION = @DESCRIPCION, DIAS_VIGENCIA = @DIAS_VIGENCIA, F_MODI = @F_MODI, USUARIO = @USUARIO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", cn, trs)
                        cmd.Parameters.AddWithValue("@DESCRIPCION", txtDescripcion.Text.Trim)
                        cmd.Parameters.AddWithValue("@DIAS_VIGENCIA", dias)
                        cmd.Parameters.AddWithValue("@F_MODI", Date.Now)
                        cmd.Parameters.AddWithValue("@USUARIO", If(mDB.USUARIO, ""))
                        cmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                        ' The WHERE uses PARAMETRO_CODIGO rather than the parsed box value, so the
                        ' row updated is the one the form was opened for.
                        cmd.Parameters.AddWithValue("@CODIGO", PARAMETRO_CODIGO)
                        cmd.ExecuteNonQuery()
                    End Using
                End If
                ' If INSERT or UPDATE throws, Commit is skipped, disposing the transaction rolls
                ' it back, and CANCELADO stays True.
                trs.Commit()
            End Using
        End Using
        CANCELADO = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

End Class
