' Asks for a sale price and its date. The price must be a non-negative number and the date must be
' dd/MM/yyyy or d/M/yyyy. The date is stored back in its two-digit form before the form hides
' itself.
Imports Fenix_Mensajes_Pantalla

Public Class frmArchivos_items_ventas_grabar_precio_venta

    ' The caller reads txtPrecio and txtFecha (dd/MM/yyyy) when CANCELADO is False.
    Public CANCELADO As Boolean = True

    Private Sub frmArchivos_items_ventas_grabar_precio_venta_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' A new price is dated today unless the caller passed the date it had.
        If txtFecha.Text.Trim = "" Then txtFecha.Text = Format(Date.Today, "dd/MM/yyyy")
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        Dim precio As Decimal
        If Not Decimal.TryParse(txtPrecio.Text, precio) OrElse precio < 0 Then
            oMessageBox.MostrarError("Precio incorrecto.", "ARCHIVOS > ITEMS DE VENTA > PRECIO DE VENTA", "", Nothing)
            txtPrecio.Focus()
            Exit Sub
        End If
        Dim fecha As Date
        ' InvariantCulture fixes "/" as the separator whatever the machine's date settings. The
        ' day comes before the month, and a one-digit day or month is accepted and padded to two
        ' digits when written back.
        If Not Date.TryParseExact(txtFecha.Text.Trim, {"dd/MM/yyyy", "d/M/yyyy"}, Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, fecha) Then
            oMessageBox.MostrarError("Fecha incorrecta.", "ARCHIVOS > ITEMS DE VENTA > PRECIO DE VENTA", "", Nothing)
            txtFecha.Focus()
            Exit Sub
        End If
        txtFecha.Text = Format(fecha, "dd/MM/yyyy")
        CANCELADO = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

End Class
