' Collects one invoice line in a dialog: item code, description, quantity, price and discount
' percentage. Any edit to the code box raises flag_cambio_codigo. Leaving that box with a known
' code reloads the description and the list-1 price, then clears the flag. F3 or the search button
' fill in the code and move focus on, which triggers that same reload. Accept (button or F12)
' checks the fields in order and resolves TIPO_ITEM_STOCK, then sets CANCELADO to False and hides
' the form. Cancel sets CANCELADO to True and hides it.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Datos_GT.mVariablesGlobales

Public Class frmArchivos_listas_facturacion_comprobante_item

    ''' <summary>
    ''' Starts True so that every way out except a successful accept reports a cancel; only
    ''' cmdAceptar_Click sets it False.
    ''' </summary>
    Public CANCELADO As Boolean = True
    ''' <summary>
    ''' Filled on accept: the type picked through oBuscarTiposItemStock when the code has stock
    ''' types, otherwise String.Empty.
    ''' </summary>
    Public TIPO_ITEM_STOCK As String
    ''' <summary>
    ''' Set on every text change of txtCodigo, including changes made in code, and cleared on load
    ''' and after a successful reload.
    ''' </summary>
    Public flag_cambio_codigo As Boolean = False


    Private Sub txtCodigo_GotFocus(sender As Object, e As EventArgs) Handles txtCodigo.GotFocus
        txtCodigo.SelectAll()
    End Sub
    ''' <summary>
    ''' F3 in the code box runs the same search as the button.
    ''' </summary>
    Private Sub txtCodigo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigo.KeyDown

        If e.KeyCode = Keys.F3 Then
            cmdBuscarConcepto_Click(sender, e)
        End If

    End Sub

    Private Sub txtCodigo_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo.KeyPress
        KeyPressed(e, KeyPressedENUM.TipoNumero)
    End Sub

    ''' <summary>
    ''' When the code is unknown the flag stays set and the description and price are left
    ''' unchanged, so each later exit retries the lookup.
    ''' </summary>
    Private Sub txtCodigo_LostFocus(sender As Object, e As EventArgs) Handles txtCodigo.LostFocus

        ' The flag is cleared once the description and price have been reloaded, so a later exit
        ' from the code box without a new change keeps what was typed there.
        ' The price always comes from list 1.
        If Me.flag_cambio_codigo = True And oTABLA_ITEMS_VENTA.EXISTE(txtCodigo.Text) = True Then
            txtDescripcion.Text = oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION(txtCodigo.Text, Nothing)
            txtPrecio.Text = Format(oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO(txtCodigo.Text, 1), FORMATO_PRECIO)
            Me.flag_cambio_codigo = False
        End If

    End Sub

    Private Sub txtCantidad_GotFocus(sender As Object, e As EventArgs) Handles txtCantidad.GotFocus
        txtCantidad.SelectAll()
    End Sub

    Private Sub txtCantidad_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCantidad.KeyPress
        KeyPressed(e, KeyPressedENUM.TipoDecimal)
    End Sub

    ''' <summary>
    ''' Reformats only text that parses; anything invalid is left as typed so cmdAceptar_Click can
    ''' reject it and focus this box.
    ''' </summary>
    Private Sub txtCantidad_LostFocus(sender As Object, e As EventArgs) Handles txtCantidad.LostFocus
        Dim valor As Decimal

        txtCantidad.Text = txtCantidad.Text.Trim

        If Decimal.TryParse(txtCantidad.Text, valor) Then
            txtCantidad.Text = Format(valor, FORMATO_CANTIDAD)
        End If

    End Sub

    Private Sub txtPrecio_GotFocus(sender As Object, e As EventArgs) Handles txtPrecio.GotFocus
        txtPrecio.SelectAll()
    End Sub

    Private Sub txtPrecio_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPrecio.KeyPress
        KeyPressed(e, KeyPressedENUM.TipoDecimal)
    End Sub

    Private Sub txtPrecio_LostFocus(sender As Object, e As EventArgs) Handles txtPrecio.LostFocus
        Dim valor As Decimal

        txtPrecio.Text = txtPrecio.Text.Trim

        If Decimal.TryParse(txtPrecio.Text, valor) Then
            txtPrecio.Text = Format(valor, FORMATO_PRECIO)
        End If

    End Sub

    Private Sub txtPorcentaje_bonificacion_GotFocus(sender As Object, e As EventArgs) Handles txtPorcentaje_bonificacion.GotFocus
        txtPorcentaje_bonificacion.SelectAll()
    End Sub

    Private Sub txtPorcentaje_bonificacion_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPorcentaje_bonificacion.KeyPress
        KeyPressed(e, KeyPressedENUM.TipoDecimal)
    End Sub

    ''' <summary>
    ''' Uses a fixed two-decimal format, so 15 becomes 15.00 under a culture whose decimal separator
    ''' is a point.
    ''' </summary>
    Private Sub txtPorcentaje_bonificacion_LostFocus(sender As Object, e As EventArgs) Handles txtPorcentaje_bonificacion.LostFocus
        Dim valor As Decimal

        txtPorcentaje_bonificacion.Text = txtPorcentaje_bonificacion.Text.Trim

        If Decimal.TryParse(txtPorcentaje_bonificacion.Text, valor) Then
            txtPorcentaje_bonificacion.Text = Format(valor, "0.00")
        End If

    End Sub

    Private Sub cmdBuscarConcepto_Click(sender As Object, e As EventArgs) Handles cmdBuscarConcepto.Click
        Dim codigo As String = oBuscar_items_venta_sin_precio.Facil(True, False, True, True, True, True, True, True, True, Nothing)

        ' An empty result means the search was abandoned, and nothing on the form changes.
        If codigo <> "" Then
            txtCodigo.Text = codigo
            txtDescripcion.Text = oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION(codigo, Nothing)
            ' Setting Text raised TextChanged and set the flag. Focusing the code box and then
            ' sending TAB makes it lose focus, so txtCodigo_LostFocus reloads the description and
            ' the list-1 price before focus moves to the next control.
            txtCodigo.Focus()
            SendKeys.Send("{TAB}")
        End If

    End Sub


    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub


    ''' <summary>
    ''' Checks run in a fixed order, and the first failure shows a message, focuses its field and
    ''' returns without hiding, so CANCELADO keeps its earlier value. The parsed values are thrown
    ''' away; only validity matters. A code such as "12a", or "3000000000" (which overflows
    ''' Integer), is rejected before the table lookup.
    ''' </summary>
    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        Dim valor_integer As Integer
        Dim valor_decimal As Decimal

        If Integer.TryParse(txtCodigo.Text, valor_integer) = False Then
            MessageBox.Show("Código inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCodigo.Focus()
            Exit Sub
        End If

        If oTABLA_ITEMS_VENTA.EXISTE(txtCodigo.Text) = False Then
            MessageBox.Show("Código inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCodigo.Focus()
            Exit Sub
        End If

        If txtDescripcion.Text = "" Then
            MessageBox.Show("Falta la descripción.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtDescripcion.Focus()
            Exit Sub
        End If

        If Decimal.TryParse(txtCantidad.Text, valor_decimal) = False Then
            MessageBox.Show("Cantidad inválida.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCantidad.Focus()
            Exit Sub
        End If

        If Decimal.TryParse(txtPrecio.Text, valor_decimal) = False Then
            MessageBox.Show("Precio inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtPrecio.Focus()
            Exit Sub
        End If

        If Decimal.TryParse(txtPorcentaje_bonificacion.Text, valor_decimal) = False Then
            MessageBox.Show("% Bonificación inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtPorcentaje_bonificacion.Focus()
            Exit Sub
        End If

        ' A code with stock types makes the user choose one; an empty choice returns silently and
        ' leaves the form open.
        If oTABLA_ITEMS_VENTA_TIPOS_ITEM_STOCK.EXISTE(txtCodigo.Text) = True Then
            oBuscarTiposItemStock.Buscar(txtCodigo.Text)

            If oBuscarTiposItemStock.TIPO <> String.Empty Then
                TIPO_ITEM_STOCK = oBuscarTiposItemStock.TIPO
            Else
                Exit Sub
            End If
        Else
            TIPO_ITEM_STOCK = String.Empty
        End If

        CANCELADO = False
        Me.Hide()

    End Sub

    Private Sub txtDescripcion_GotFocus(sender As Object, e As EventArgs)
        txtDescripcion.SelectedText = ""
    End Sub

    Private Sub txtDescripcion_TextChanged(sender As Object, e As EventArgs)
        ' Shows a count such as "12 de 50" for 12 characters with a MaxLength of 50.
        txtLongitud_descripcion.Text = txtDescripcion.Text.Length & " de " & CStr(txtDescripcion.MaxLength)
    End Sub


    Private Sub txtCodigo_TextChanged(sender As Object, e As EventArgs) Handles txtCodigo.TextChanged
        Me.flag_cambio_codigo = True
    End Sub


    ''' <summary>
    ''' Default values are a quantity of 1, a price of 0 and a 0 discount, each in the same format
    ''' its LostFocus handler applies.
    ''' </summary>
    Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        txtCantidad.Text = Format(1, FORMATO_CANTIDAD)
        txtPrecio.Text = Format(0, FORMATO_PRECIO)
        txtPorcentaje_bonificacion.Text = Format(0, "0.00")

    End Sub

    ''' <summary>
    ''' F12, whenever the form receives the key, runs the same validation as the Accept button.
    ''' </summary>
    Private Sub frmArchivos_listas_facturacion_comprobante_item_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F12 Then
            cmdAceptar_Click(sender, e)
        End If
    End Sub

    Private Sub frmArchivosListasFacturacion_comprobante_item_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Clears any flag raised while the form was being built, so the first exit from the code
        ' box only overwrites the description and price after a real edit.
        Me.flag_cambio_codigo = False
    End Sub

    Private Sub txtDescripcion_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDescripcion.KeyPress
        KeyPressed(e, KeyPressedENUM.TipoCadena)
    End Sub

    ''' <summary>
    ''' A description made only of spaces becomes empty here, and cmdAceptar_Click then rejects it.
    ''' </summary>
    Private Sub txtDescripcion_LostFocus(sender As Object, e As EventArgs) Handles txtDescripcion.LostFocus
        txtDescripcion.Text = txtDescripcion.Text.Trim
    End Sub

End Class
