' Collects and checks the data for a new purchase voucher: client number, quantity, amount and
' observations. The client can be typed in or picked with the search (F3 or the button). Leaving
' the client box refreshes the name shown beside it. Accepting, by button or F12, validates each
' field in turn and focuses the first bad one. Only when all pass does it clear CANCELADO and hide
' the form; hiding rather than closing keeps the form and its boxes readable afterwards.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmMovimientos_tesoreria_vales_compra_grabar

    ' Starts True so closing the window counts as cancelled. The caller reads the text boxes
    ' (cliente, cantidad, importe, observaciones) and writes the vouchers itself.
    Public CANCELADO As Boolean = True

    Private Const NOMBRE_MODULO As String = "MOVIMIENTOS > TESORERIA > VALES DE COMPRA > Nuevo"

    Private Sub frmMovimientos_tesoreria_vales_compra_grabar_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' F12 anywhere on the form runs the same validation as the Accept button.
        If e.KeyCode = Keys.F12 Then Call cmdAceptar_Click(sender, e)
    End Sub

    Private Sub txtNumero_cliente_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNumero_cliente.KeyDown
        ' F3 in the client box opens the same search as the button.
        If e.KeyCode = Keys.F3 Then Call cmdBuscar_Click(sender, e)
    End Sub

    Private Sub txtNumero_cliente_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_cliente.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM._Solo_numeros)
    End Sub

    Private Sub txtNumero_cliente_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero_cliente.LostFocus
        ' Trimming first lets " 42 " parse as 42. The name is cleared before the lookup, so an
        ' empty, non-numeric or unknown code leaves it blank instead of showing the previous
        ' client.
        txtNumero_cliente.Text = txtNumero_cliente.Text.Trim()
        txtNombre.Text = ""

        Dim _Codigo As Integer
        If Integer.TryParse(txtNumero_cliente.Text, _Codigo) Then
            If oTABLA_CLIENTES.EXISTE(_Codigo) Then
                txtNombre.Text = oTABLA_CLIENTES.SELECT_NOMBRE(_Codigo)
            End If
        End If
    End Sub

    Private Sub cmdBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBuscar.Click
        ' A returned 0 is treated as no selection and leaves the current fields untouched.
        Dim _Codigo As Integer = oBuscar_cliente.Buscar
        If Not _Codigo = 0 Then
            txtNumero_cliente.Text = _Codigo.ToString
            txtNombre.Text = oTABLA_CLIENTES.SELECT_NOMBRE(_Codigo)
            txtCantidad.Focus()
        End If
    End Sub

    Private Sub txtCantidad_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCantidad.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM._Solo_numeros)
    End Sub

    Private Sub txtImporte_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtImporte.GotFocus
        ' Selecting everything on entry lets typing replace the formatted amount instead of
        ' appending to it.
        txtImporte.SelectAll()
    End Sub

    Private Sub txtImporte_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtImporte.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM._Numerico)
    End Sub

    Private Sub txtImporte_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtImporte.LostFocus
        ' Only a parsable amount is reformatted, e.g. 1234.5 becomes 1,234.50 with comma grouping;
        ' unparsable text is left for the Accept check to reject.
        Dim _Importe As Decimal
        If Decimal.TryParse(txtImporte.Text, _Importe) Then
            txtImporte.Text = Format(_Importe, "###,###,##0.00")
        End If
    End Sub

    Private Sub txtObservaciones_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtObservaciones.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM._Alfabetico)
    End Sub

    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        Dim _Numero_cliente As Integer
        Dim _Cantidad As Integer
        Dim _Importe As Decimal

        ' The caller parses these same boxes, so each must hold a valid value before the form hides.
        If Not Integer.TryParse(txtNumero_cliente.Text, _Numero_cliente) Then
            oMessageBox.MostrarError("Número de cliente inválido.", NOMBRE_MODULO, "", Nothing)
            txtNumero_cliente.Focus() : Exit Sub
        End If

        ' A numeric code is not enough; the client must also exist.
        If Not oTABLA_CLIENTES.EXISTE(_Numero_cliente) Then
            oMessageBox.MostrarError("Número de cliente inexistente.", NOMBRE_MODULO, "", Nothing)
            txtNumero_cliente.Focus() : Exit Sub
        End If

        ' Empty text, text that isn't a number and 0 are all rejected.
        If Not Integer.TryParse(txtCantidad.Text, _Cantidad) OrElse _Cantidad < 1 Then
            oMessageBox.MostrarError("Cantidad inválida.", NOMBRE_MODULO, "Indique cuántos vales iguales se emiten (1 o más).", Nothing)
            txtCantidad.Focus() : Exit Sub
        End If

        ' Decimal.TryParse accepts the group separators added on leaving the box, so "1,234.50"
        ' parses back; zero and negative amounts are rejected.
        If Not Decimal.TryParse(txtImporte.Text, _Importe) OrElse _Importe <= 0 Then
            oMessageBox.MostrarError("Importe inválido.", NOMBRE_MODULO, "", Nothing)
            txtImporte.Focus() : Exit Sub
        End If

        ' Reached only after every check has passed.
        CANCELADO = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        ' Set explicitly because the instance survives Hide, so an earlier Accept would otherwise
        ' still report False.
        CANCELADO = True
        Me.Hide()
    End Sub

End Class
