' Dialog that collects a quantity range, a price and a from-date, leaving them in public fields
' for the caller. CANCELADO becomes False only after all four inputs parse; both accept and cancel
' hide the form rather than closing it, so the caller can still read the fields afterward.
Imports Fenix_Mensajes_Pantalla

Public Class frmArchivos_items_venta_precios_escalas_datos
    ''' <summary>
    ''' Starts True, so a form dismissed without a successful save reads as cancelled.
    ''' </summary>
    Public CANCELADO As Boolean = True
    Public CANTIDAD_MIN As Decimal
    Public CANTIDAD_MAX As Decimal
    Public PRECIO As Decimal
    Public FECHA As Date

    'Este form lo uso para datos de fecha desde, cantidad y precio.

    Private Sub frmArchivos_items_venta_precios_escalas_datos_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub

    Private Sub dtpDesde_ValueChanged(sender As Object, e As EventArgs) Handles dtpDesde.ValueChanged
        ' Copies the picked date into the text box, which is what the save step parses.
        txtFecha.Text = Format(dtpDesde.Value, "dd/MM/yyyy")
    End Sub

    Private Sub cmdGrabar_Click(sender As Object, e As EventArgs) Handles cmdGrabar.Click

        ' Checks run in field order and stop at the first failure, focusing that box; a failed
        ' TryParse leaves its field at zero.
        If Not Decimal.TryParse(txtCantidad_min.Text, CANTIDAD_MIN) Then
            oMessageBox.MostrarError("Cantidad no válida.", "ATENCION", "", Nothing)
            txtCantidad_min.Focus()
            Return
        End If

        If Not Decimal.TryParse(txtCantidad_max.Text, CANTIDAD_MAX) Then
            oMessageBox.MostrarError("Cantidad no válida.", "ATENCION", "", Nothing)
            txtCantidad_max.Focus()
            Return
        End If

        If Not Decimal.TryParse(txtPrecio.Text, PRECIO) Then
            oMessageBox.MostrarError("Precio inválido.", "ATENCION", "", Nothing)
            txtPrecio.Focus()
            Return
        End If

        If Not Date.TryParse(txtFecha.Text, FECHA) Then
            oMessageBox.MostrarError("Fecha inválida.", "ATENCION", "", Nothing)
            txtFecha.Focus()
            Return
        End If

        CANCELADO = False
        Me.Hide()

    End Sub

    Private Sub frmArchivos_items_venta_precios_escalas_datos_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.Escape Then
            ' Escape takes the same path as the cancel button.
            Call cmdCancelar_Click(sender, e)
        End If

    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

End Class
