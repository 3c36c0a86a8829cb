' Trims the typed supplier code and rejects it when it is empty or when the same supplier already
' uses it for a different item. It then replaces this item's row for that supplier inside one
' transaction. The caller sets PARAMETRO_CODIGO and PARAMETRO_NUMERO_PROVEEDOR before showing the
' form and reads CANCELADO afterwards; every early exit leaves it True.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmArchivos_items_venta_codigo_del_proveedor2
    ' Saves the code that supplier PARAMETRO_NUMERO_PROVEEDOR gives item PARAMETRO_CODIGO.
    Public CANCELADO As Boolean = True
    Public PARAMETRO_CODIGO As String = ""
    Public PARAMETRO_NUMERO_PROVEEDOR As Integer

    Private Sub cmdGrabar_Click(sender As Object, e As EventArgs) Handles cmdGrabar.Click
        ' The trim is written back to the box, so both the empty check and the stored value use
        ' the trimmed text.
        txtCodigo_item_proveedor.Text = txtCodigo_item_proveedor.Text.Trim
        If txtCodigo_item_proveedor.Text = "" Then
            MessageBox.Show("Falta el código del proveedor.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCodigo_item_proveedor.Focus()
            Exit Sub
        End If
        ' One supplier code leads to one item only.
        Dim otro As String = oTABLA_ITEMS_VENTA_CODIGO_PROVEEDOR.SELECT_CODIGO_POR_PROVEEDOR_Y_CODIGO_ITEM_PROVEEDOR(PARAMETRO_NUMERO_PROVEEDOR, txtCodigo_item_proveedor.Text)
        ' An empty result means no item holds the code, and this same item coming back means it is
        ' re-saving its own code, so both pass. If the code is already on item "X", saving it for
        ' "X" passes and saving it for "Y" stops here.
        If otro <> "" AndAlso otro <> PARAMETRO_CODIGO Then
            oMessageBox.MostrarError("El proveedor ya usa ese código para el item " & otro & ".", "ARCHIVOS > ITEMS DE VENTA > Código por proveedor")
            txtCodigo_item_proveedor.Focus()
            Exit Sub
        End If
        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            ' The delete and the insert share this transaction, so the old code goes only if the
            ' new row is stored; a throw before Commit leaves both undone.
            Dim trs As SqlTransaction = cn.BeginTransaction
            oTABLA_ITEMS_VENTA_CODIGO_PROVEEDOR.DELETE(trs, PARAMETRO_CODIGO, PARAMETRO_NUMERO_PROVEEDOR)
            Using cmd As New SqlCommand("INSERT INTO TABLA_ITEMS_VENTA_CODIGO_PROVEEDOR (REGISTRO_CUIT, CODIGO, NUMERO_PROVEEDOR, CODIGO_ITEM_PROVEEDOR) VALUES (@REGISTRO_CUIT, @CODIGO, @NUMERO_PROVEEDOR, @CODIGO_ITEM_PROVEEDOR)", cn, trs)
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@CODIGO", PARAMETRO_CODIGO)
                cmd.Parameters.AddWithValue("@NUMERO_PROVEEDOR", PARAMETRO_NUMERO_PROVEEDOR)
                cmd.Parameters.AddWithValue("@CODIGO_ITEM_PROVEEDOR", txtCodigo_item_proveedor.Text)
                cmd.ExecuteNonQuery()
            End Using
            trs.Commit()
        End Using
        CANCELADO = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

End Class
