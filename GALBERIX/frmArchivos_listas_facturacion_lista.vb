' Adds or modifies a billing list. The constructor loads the electronic-invoice concept types into
' the combo. cmdAceptar checks the description and concept, then inserts or updates the list row
' for the current REGISTRO_CUIT inside one transaction. For an addition, the new registro is the
' highest one for that REGISTRO_CUIT plus one, computed in the same transaction, and it is left in
' registro for the caller.
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmArchivos_listas_facturacion_lista

    ' The caller rereads the list registro when cancelado is False.
    Public cancelado As Boolean = True
    ' The list to modify; 0 adds one (its new registro is left here).
    Public registro As Integer = 0

    Public Sub New()
        InitializeComponent()
        ' The combo is filled here, before the caller sets SelectedValue for a modification.
        Using ad As New SqlClient.SqlDataAdapter("SELECT CAST(TIPO AS TINYINT) AS TIPO, DESCRIPCION FROM TIPOS_CONCEPTO_FE ORDER BY TIPO", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim dt As New DataTable
            ad.Fill(dt)
            txtConcepto.ValueMember = "TIPO"
            txtConcepto.DisplayMember = "DESCRIPCION"
            txtConcepto.DataSource = dt
        End Using
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        Const TITULO As String = "ARCHIVOS > LISTAS DE FACTURACION > Grabar"
        If txtDescripcion.Text.Trim = "" Then
            oMessageBox.MostrarError("Ingrese la descripción.", TITULO, "", Nothing)
            txtDescripcion.Focus()
            Exit Sub
        End If
        ' SelectedValue is Nothing when the concept table is empty or no row is selected.
        If txtConcepto.SelectedValue Is Nothing Then
            oMessageBox.MostrarError("Seleccione el concepto.", TITULO, "", Nothing)
            txtConcepto.Focus()
            Exit Sub
        End If
        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Using trs As SqlClient.SqlTransaction = cn.BeginTransaction
                Dim nuevo_registro As Integer = registro
                If registro = 0 Then
                    ' Registros are numbered per REGISTRO_CUIT. With no lists yet, ISNULL gives 0
                    ' and the first list gets 1. With 1, 2 and 5 taken, the next is 6, so gaps are
                    ' not reused.
                    Using cmd As New SqlClient.SqlCommand("SELECT ISNULL(MAX(REGISTRO), 0) + 1 FROM TABLA_LISTAS_FACTURACION WHERE REGISTRO_CUIT = @REGISTRO_CUIT", cn, trs)
                        cmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                        nuevo_registro = CInt(cmd.ExecuteScalar)
                    End Using
                End If
                Dim sql As String = If(registro = 0,
                    "INSERT INTO TABLA_LISTAS_FACTURACION (REGISTRO_CUIT, REGISTRO, DESCRIPCION, TIPO_CONCEPTO_FE, F_ALTA, F_MODI, USUARIO) VALUES (@REGISTRO_CUIT, @REGISTRO, @DESCRIPCION, @TIPO_CONCEPTO_FE, @F, @F, @USUARIO)",
                    "UPDATE TABLA_LISTAS_FACTURACION SET DESCRIPCION = @DESCRIPCION, TIPO_CONCEPTO_FE = @TIPO_CONCEPTO_FE, F_MODI = @F, USUARIO = @USUARIO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO")
                Using cmd As New SqlClient.SqlCommand(sql, cn, trs)
                    cmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    cmd.Parameters.AddWithValue("@REGISTRO", nuevo_registro)
                    cmd.Parameters.AddWithValue("@DESCRIPCION", txtDescripcion.Text.Trim)
                    cmd.Parameters.AddWithValue("@TIPO_CONCEPTO_FE", CByte(txtConcepto.SelectedValue))
                    ' On an insert, F_ALTA and F_MODI both take this one timestamp; an update
                    ' changes only F_MODI.
                    cmd.Parameters.AddWithValue("@F", Date.Now)
                    cmd.Parameters.AddWithValue("@USUARIO", If(mDB.USUARIO, ""))
                    cmd.ExecuteNonQuery()
                End Using
                trs.Commit()
                ' If any command throws, Commit is not reached, disposing the transaction rolls it
                ' back, and registro keeps its old value.
                registro = nuevo_registro
            End Using
        End Using
        cancelado = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        cancelado = True
        Me.Hide()
    End Sub

End Class
