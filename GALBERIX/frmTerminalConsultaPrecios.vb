Imports Fenix_Datos_GT

''' <summary>
''' Price check for customers: a product code or bar code is read and its description and the
''' final price of the company's ticket price list (with the item's taxes, as the point of sale
''' charges it) are shown in large type. ESC closes.
''' </summary>
Public Class frmTerminalConsultaPrecios

    Private Sub frmTerminalConsultaPrecios_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        txtCodigo.Focus()
    End Sub

    Private Sub txtCodigo_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtCodigo.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            e.SuppressKeyPress = True
            CONSULTAR(txtCodigo.Text.Trim())
            txtCodigo.SelectAll()
        End If
    End Sub

    Private Sub CONSULTAR(ByVal lectura As String)
        txtDescripcion.Text = ""
        txtPrecio.Text = ""
        txtMensaje.Text = ""
        If lectura = "" Then
            Exit Sub
        End If
        Try
            ' A product's own code is tried first, then its bar code.
            Dim codigo As String = lectura
            If Not oTABLA_ITEMS_VENTA.EXISTE(codigo) Then
                codigo = oTABLA_ITEMS_VENTA.SELECT_CODIGO_POR_CODIGO_BARRAS(lectura)
            End If
            If codigo Is Nothing OrElse codigo = "" OrElse Not oTABLA_ITEMS_VENTA.EXISTE(codigo) Then
                txtMensaje.Text = "Producto no encontrado: " & lectura
                Exit Sub
            End If
            Dim lista As Integer = oTABLA_CUITS.SELECT_CODIGO_LISTA_PRECIOS_TIQUES(mDB.REGISTRO_CUIT)
            txtDescripcion.Text = oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION(codigo)
            If oTABLA_ITEMS_VENTA_PRECIOS.EXISTE(codigo, lista) Then
                txtPrecio.Text = "$ " & Format(Module2.Redondeo(mDB.CALCULA_PRECIO_FINAL(oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO(codigo, lista), oTIPOS_PORCENTAJE_IVA.SELECT_PORCENTAJE(oTABLA_ITEMS_VENTA.SELECT_TIPO_PORCENTAJE_IVA(codigo)),
                                                                               oTABLA_ITEMS_VENTA.SELECT_PORCENTAJE_IMPUESTO_INTERNO(codigo), oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_INTERNO_FIJO(codigo),
                                                                               oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_ICLYGN(codigo), oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_TH(codigo)), 2), "#,##0.00")
            Else
                txtMensaje.Text = "El producto no tiene precio en la lista " & lista & "."
            End If
        Catch ex As Exception
            txtMensaje.Text = "No se pudo consultar el precio: " & ex.Message
        End Try
    End Sub

    Private Sub cmdSalir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

End Class
