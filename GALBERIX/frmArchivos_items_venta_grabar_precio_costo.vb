' Edits the purchase price, cost percentage, cost price and cost date of a sale item. Recalcular
' keeps the cost price in step while either input is typed, and the user may still overwrite it.
' cmdAceptar then validates the four boxes in order, sets an empty percentage to "0" and writes
' the date either as dd/MM/yyyy or as the blank mask.
Imports Fenix_Mensajes_Pantalla

Public Class frmArchivos_items_venta_grabar_precio_costo

    ' The caller copies the four boxes back when CANCELADO is False. An empty date is "  /  /".
    Public CANCELADO As Boolean = True

    ''' <summary>
    ''' Set only while Recalcular writes txtPrecio_costo; while it is True, Recalcular exits at
    ''' once.
    ''' </summary>
    Private calculando As Boolean = False

    ' The cost price is the purchase price plus the cost percentage.
    Private Sub Recalcular(sender As Object, e As EventArgs) Handles txtPrecio_compra.TextChanged, txtPorcentaje_costo.TextChanged
        If calculando Then Exit Sub
        Dim precio_compra, porcentaje As Decimal
        ' An empty percentage counts as 0, and if either box fails to parse the cost box is left
        ' as it was. For example, purchase 100 and percentage 21 give 100 * 1.21 = 121.
        If Decimal.TryParse(txtPrecio_compra.Text, precio_compra) AndAlso Decimal.TryParse(If(txtPorcentaje_costo.Text.Trim = "", "0", txtPorcentaje_costo.Text), porcentaje) Then
            calculando = True
            ' Rounding to four places and then formatting with "0.00##" shows two to four
            ' decimals: 12.34567 becomes 12.3457, and 5 becomes 5.00.
            txtPrecio_costo.Text = Format(Math.Round(precio_compra * (1 + porcentaje / 100), 4), "0.00##")
            calculando = False
        End If
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        Dim precio_compra, porcentaje, precio_costo As Decimal
        If Not Decimal.TryParse(txtPrecio_compra.Text, precio_compra) OrElse precio_compra < 0 Then
            oMessageBox.MostrarError("Precio de compra incorrecto.", "ARCHIVOS > ITEMS DE VENTA > PRECIO DE COSTO", "", Nothing)
            txtPrecio_compra.Focus()
            Exit Sub
        End If
        If txtPorcentaje_costo.Text.Trim = "" Then txtPorcentaje_costo.Text = "0"
        ' Unlike both prices, the percentage may be negative.
        If Not Decimal.TryParse(txtPorcentaje_costo.Text, porcentaje) Then
            oMessageBox.MostrarError("Porcentaje de costo incorrecto.", "ARCHIVOS > ITEMS DE VENTA > PRECIO DE COSTO", "", Nothing)
            txtPorcentaje_costo.Focus()
            Exit Sub
        End If
        If Not Decimal.TryParse(txtPrecio_costo.Text, precio_costo) OrElse precio_costo < 0 Then
            oMessageBox.MostrarError("Precio de costo incorrecto.", "ARCHIVOS > ITEMS DE VENTA > PRECIO DE COSTO", "", Nothing)
            txtPrecio_costo.Focus()
            Exit Sub
        End If
        ' Removing the slashes lets an untouched "  /  /" mask count as no date.
        If txtFecha_costo.Text.Replace("/", "").Trim = "" Then
            txtFecha_costo.Text = "  /  /"
        Else
            Dim fecha As Date
            If Not Date.TryParseExact(txtFecha_costo.Text.Trim, {"dd/MM/yyyy", "d/M/yyyy"}, Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, fecha) Then
                oMessageBox.MostrarError("Fecha incorrecta.", "ARCHIVOS > ITEMS DE VENTA > PRECIO DE COSTO", "", Nothing)
                txtFecha_costo.Focus()
                Exit Sub
            End If
            txtFecha_costo.Text = Format(fecha, "dd/MM/yyyy")
        End If
        CANCELADO = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

End Class
