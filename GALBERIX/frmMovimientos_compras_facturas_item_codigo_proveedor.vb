Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

''' <summary>
''' Asks for an item by the code its supplier gives it (TABLA_ITEMS_VENTA_CODIGO_PROVEEDOR) and
''' shows the item it stands for. Accepted only when the code belongs to an item of
''' PARAMETRO_NUMERO_PROVEEDOR. Hidden, not closed, so the caller reads CANCELADO and
''' txtCodigo_item_proveedor after it returns.
''' </summary>
Public Class frmMovimientos_compras_facturas_item_codigo_proveedor
    ''' <summary>Starts True; only Aceptar with a known code sets it False.</summary>
    Public CANCELADO As Boolean = True
    Public PARAMETRO_NUMERO_PROVEEDOR As Integer

    ''' <summary>Code of the item the supplier's code stands for, "" when none.</summary>
    Private Function CodigoItem() As String
        txtCodigo_item_proveedor.Text = txtCodigo_item_proveedor.Text.Trim
        If txtCodigo_item_proveedor.Text = "" Then Return ""
        Return oTABLA_ITEMS_VENTA_CODIGO_PROVEEDOR.SELECT_CODIGO_POR_PROVEEDOR_Y_CODIGO_ITEM_PROVEEDOR(PARAMETRO_NUMERO_PROVEEDOR, txtCodigo_item_proveedor.Text)
    End Function

    Private Sub txtCodigo_item_proveedor_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles txtCodigo_item_proveedor.Validated
        Dim codigo As String = CodigoItem()
        txtDescripcion.Text = If(codigo = "", "", codigo & " - " & oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION(codigo))
    End Sub

    Private Sub cmdAceptar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdAceptar.Click
        If CodigoItem() = "" Then
            oMessageBox.MostrarError("El proveedor no tiene un item con ese código.", "MOVIMIENTOS > COMPRAS > Comprobantes de compra > Item por código del proveedor")
            txtCodigo_item_proveedor.Focus()
            Exit Sub
        End If
        CANCELADO = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

    Private Sub frmMovimientos_compras_facturas_item_codigo_proveedor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmdAceptar_Click(sender, e)
        ElseIf e.KeyCode = Keys.Escape Then
            cmdCancelar_Click(sender, e)
        End If
    End Sub
End Class
