' Asks for one stock type name for item PARAMETRO_CODIGO and checks
' TABLA_ITEMS_VENTA_TIPOS_ITEM_STOCK so the name is not repeated for that item within the
' session's REGISTRO_CUIT. The form itself writes nothing to the database; it only sets CANCELADO
' and hides.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmArchivos_tabla_items_venta_tipos_item_stock_grabar
    ' A new stock type (size, colour ...) of item PARAMETRO_CODIGO; the caller saves txtTipo.
    Public CANCELADO As Boolean = True
    Public PARAMETRO_CODIGO As String = ""

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        ' The trimmed value is put back into the box, so the caller reads the same text that was
        ' checked.
        txtTipo.Text = txtTipo.Text.Trim
        If txtTipo.Text = "" Then
            MessageBox.Show("Falta el tipo.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtTipo.Focus()
            Exit Sub
        End If
        ' The item may not have the same type twice (it is the table's key).
        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Using cmd As New SqlCommand("SELECT COUNT(*) FROM TABLA_ITEMS_VENTA_TIPOS_ITEM_STOCK WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO AND TIPO = @TIPO", cn)
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@CODIGO", PARAMETRO_CODIGO)
                cmd.Parameters.AddWithValue("@TIPO", txtTipo.Text)
                ' A count above zero means the pair of item and type is already stored.
                If CInt(cmd.ExecuteScalar) > 0 Then
                    oMessageBox.MostrarError("El tipo ya existe para este item.", "ARCHIVOS > TABLA ITEMS VENTA > TIPOS PARA CONTROL DE STOCK")
                    txtTipo.Focus()
                    Exit Sub
                End If
            End Using
        End Using
        ' CANCELADO is set to False only after both checks pass.
        CANCELADO = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

End Class
