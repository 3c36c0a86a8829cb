' Modal dialog for entering one sale item on a type B/C purchase invoice. Typing or searching a
' code loads the item's description, units, supplier code and unit coefficient, and resets the
' price to zero. LostFocus handlers call one another directly to keep quantity, coefficient, stock
' quantity, discount and total consistent. The caller sets PARAMETRO_NUMERO_PROVEEDOR before
' showing the form. After the form hides, the caller reads CANCELADO, TIPO_ITEM_STOCK and the
' controls.
Option Explicit On
Option Strict On
Imports System.Data.SqlClient
Imports System.Math
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT.mVariablesGlobales
Imports Fenix_Mensajes_Pantalla

Public Class frmMovimientos_compras_facturas_CB_item_venta

    ''' <summary>
    ''' Starts True, so any exit other than a successful accept reads as cancelled. Only
    ''' cmdAceptar_Click sets it False, and only after every check passes.
    ''' </summary>
    Public CANCELADO As Boolean = True
    ''' <summary>
    ''' Filled only on accept. It is empty when the item has no stock types; an accept that fails
    ''' before the stock type step leaves it unchanged.
    ''' </summary>
    Public TIPO_ITEM_STOCK As String
    ''' <summary>
    ''' Must be set before the code lookup runs, so the supplier-specific item code can replace the
    ''' item's default purchase code.
    ''' </summary>
    Public PARAMETRO_NUMERO_PROVEEDOR As Integer

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

        Using cn As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()

            ' Fills the purchase unit combo with unit descriptions, sorted by the BindingSource.
            ' Display and value are both the description, so the combo's Text is the stored
            ' description. SelectedIndex -1 leaves it blank until an item lookup sets the text.
            Using da As New SqlDataAdapter("SELECT DESCRIPCION FROM TIPOS_UNIDAD_MEDIDA", cn)
                Dim dt As New DataTable
                da.Fill(dt)
                Dim Bsource As New BindingSource
                Bsource.DataSource = dt
                Bsource.Sort = "DESCRIPCION"
                txtUnidad_medida_compra.DataSource = Bsource
                txtUnidad_medida_compra.DisplayMember = "DESCRIPCION"
                txtUnidad_medida_compra.ValueMember = "DESCRIPCION"
                txtUnidad_medida_compra.SelectedIndex = -1
            End Using

        End Using

        ' Quantity defaults to 1 and every amount to zero. The price format shows at least two and
        ' up to six decimals.
        txtCantidad.Text = Format(1, FORMATO_CANTIDAD())
        txtPrecio.Text = Format(0, "#,###,###,##0.00####")
        txtPorcentaje_bonificacion.Text = Format(0, "###,###,##0.00")
        txtImporte_bonificacion.Text = Format(0, "###,###,##0.00")
        txtImporte_total.Text = Format(0, "#,###,##0.00")

    End Sub

    Private Sub frmMovimientos_compras_facturas_CB_items_venta_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' A code preset by the caller loads its details immediately. An empty or disabled code
        ' field loads nothing.
        If txtCodigo.Enabled AndAlso txtCodigo.Text <> "" Then txtCodigo_LostFocus(sender, e)

    End Sub

    Private Sub txtCodigo_GotFocus(sender As Object, e As EventArgs) Handles txtCodigo.GotFocus
        txtCodigo.SelectAll()
    End Sub

    Private Sub txtCodigo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigo.KeyDown
        If e.KeyCode = Keys.F3 Then cmdBuscarItemVenta_Click(sender, e)
    End Sub

    Private Sub txtCodigo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigo.KeyPress
        KeyPressed(e, KeyPressedEnum.Codigo)
    End Sub

    Private Sub txtCodigo_LostFocus(sender As Object, e As EventArgs) Handles txtCodigo.LostFocus

        ' The lookup runs only while the description is empty. txtCodigo_TextChanged clears it on
        ' every edit, so leaving the field unchanged never overwrites what was already loaded.
        ' EXISTE is checked first, so the reader is expected to return a row.
        If txtCodigo.Text <> "" AndAlso oTABLA_ITEMS_VENTA.EXISTE(txtCodigo.Text) AndAlso txtDescripcion.Text = "" Then

            Using cn As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                cn.Open()


                Using cm As New SqlCommand("SELECT * FROM TABLA_ITEMS_VENTA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", cn)

                    cm.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)

                    cm.Parameters.AddWithValue("@CODIGO", txtCodigo.Text)

                    Dim dr As SqlDataReader = cm.ExecuteReader

                    dr.Read()

                    txtDescripcion.Text = dr.Item("descripcion").ToString

                    ' The purchase price is not taken from the item; the user must type it.
                    txtPrecio.Text = Format(0, "#,###,###,##0.00####")

                    txtUnidad_medida.Text = dr.Item("unidad_medida").ToString

                    txtUnidad_medida_compra.Text = dr.Item("unidad_medida_compra").ToString

                    ' Defaults to the item's own purchase code. It is replaced just below when
                    ' this supplier has its own code for the item.
                    txtCodigo_item_proveedor.Text = dr.Item("CODIGO_COMPRA").ToString

                    If oTABLA_ITEMS_VENTA_CODIGO_PROVEEDOR.EXISTE(txtCodigo.Text, PARAMETRO_NUMERO_PROVEEDOR) Then
                        txtCodigo_item_proveedor.Text = oTABLA_ITEMS_VENTA_CODIGO_PROVEEDOR.SELECT_CODIGO_ITEM_PROVEEDOR(txtCodigo.Text, PARAMETRO_NUMERO_PROVEEDOR)
                    End If

                    txtCoeficiente_unidad_medida.Text = dr.Item("coeficiente_unidad_medida").ToString

                    ' With the coefficient set, this derives the stock quantity as quantity times
                    ' coefficient. For example, 3 units with coefficient 12 gives 36. The total is
                    ' recomputed after that.
                    txtCoeficiente_unidad_medida_LostFocus(sender, e)

                    TOTALIZA()

                End Using

            End Using

        End If

    End Sub

    Private Sub txtCantidad_GotFocus(sender As Object, e As EventArgs) Handles txtCantidad.GotFocus
        txtCantidad.SelectAll()
    End Sub

    Private Sub txtCantidad_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCantidad.KeyPress
        KeyPressed(e, KeyPressedEnum.Importe)
    End Sub

    Private Sub txtCantidad_LostFocus(sender As Object, e As EventArgs) Handles txtCantidad.LostFocus

        Dim CANTIDAD As Decimal

        ' Unparsable text is left as typed, and nothing is recomputed.
        If Decimal.TryParse(txtCantidad.Text, CANTIDAD) Then
            txtCantidad.Text = Format(CANTIDAD, FORMATO_CANTIDAD())
            ' A new quantity keeps the coefficient and recomputes the stock quantity from it.
            txtCoeficiente_unidad_medida_LostFocus(sender, e)
            TOTALIZA()
        End If

    End Sub

    Private Sub txtPrecio_GotFocus(sender As Object, e As EventArgs) Handles txtPrecio.GotFocus
        txtPrecio.SelectAll()
    End Sub

    Private Sub txtPrecio_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPrecio.KeyPress
        KeyPressed(e, KeyPressedEnum.Importe)
    End Sub

    Private Sub txtPrecio_LostFocus(sender As Object, e As EventArgs) Handles txtPrecio.LostFocus

        Dim PRECIO As Decimal

        If Decimal.TryParse(txtPrecio.Text, PRECIO) Then
            txtPrecio.Text = Format(PRECIO, "#,###,###,##0.00####")
            TOTALIZA()
        End If

    End Sub

    Private Sub cmdBuscarItemVenta_Click(sender As Object, e As EventArgs) Handles cmdBuscarItemVenta.Click

        Dim Filtro As String

        ' Returns the chosen item code, or an empty string when the search is closed without a
        ' choice.
        Filtro = oBuscar_items_venta_sin_precio.Facil(True, True, True, True, True, True, True, True, False, Nothing)

        If Filtro <> "" Then

            ' Setting the text fires TextChanged, which clears the description, so the lookup
            ' below actually runs.
            txtCodigo.Text = Filtro

            txtCodigo_LostFocus(sender, e)

            txtDescripcion.Text = oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION(Filtro, Nothing)
            txtUnidad_medida.Text = oTABLA_ITEMS_VENTA.SELECT_UNIDAD_MEDIDA(txtCodigo.Text, Nothing)

            txtCodigo.Focus()
            ' Moving focus off the code fires LostFocus again. The description is already filled,
            ' so no second query runs.
            SendKeys.Send("{TAB}")

        End If

    End Sub

    ''' <summary>
    ''' Checks run in order: the item exists, it is not a bundle, the stock quantity is numeric,
    ''' then quantity, then price. The first failure focuses the offending field and leaves the form
    ''' open.
    ''' </summary>
    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click

        If Not oTABLA_ITEMS_VENTA.EXISTE(txtCodigo.Text) Then
            MessageBox.Show("Concepto inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCodigo.Focus()
            Exit Sub
        End If

        If oTABLA_ITEMS_VENTA.SELECT_BULTO(txtCodigo.Text) Then
            oMessageBox.MostrarError("Los items tipo Bulto no están admitidos en compras.", "MOVIMIENTOS > COMPRAS > Items", "Puedede indicar los items componenetes del bulto/kit/combo.", Nothing)
            txtCodigo.Focus()
            Exit Sub
        End If

        Dim COEFICIENTE_UNIDAD_MEDIDA_ACTUAL As Decimal

        ' Only checks that the stock quantity field holds a number. An empty field, such as after
        ' the unit combo clears it, blocks the accept.
        If Not Decimal.TryParse(txtCantidad_ingresada_stock.Text, COEFICIENTE_UNIDAD_MEDIDA_ACTUAL) Then
            oMessageBox.MostrarError("Coeficiente inválido.", "Comano aceptar Item de venta en factura de compra tipo B/C", "", Nothing)
            txtCantidad_ingresada_stock.Focus()
            Exit Sub
        End If

        Dim Cantidad As Decimal

        If Not Decimal.TryParse(txtCantidad.Text, Cantidad) Then
            MessageBox.Show("Cantidad inválida.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCantidad.Focus()
            Exit Sub
        End If
        Dim IMPORTE_PRECIO As Decimal
        If Not Decimal.TryParse(txtPrecio.Text, IMPORTE_PRECIO) Then
            MessageBox.Show("Precio inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtPrecio.Focus()
            Exit Sub
        End If

        If oTABLA_ITEMS_VENTA_TIPOS_ITEM_STOCK.EXISTE(txtCodigo.Text) Then

            ' Items with stock types require a choice. Closing the picker without one returns an
            ' empty TIPO, and the form stays open with CANCELADO unchanged.
            oBuscarTiposItemStock.Buscar(txtCodigo.Text)
            If oBuscarTiposItemStock.TIPO = String.Empty Then Exit Sub
            TIPO_ITEM_STOCK = oBuscarTiposItemStock.TIPO

        Else

            TIPO_ITEM_STOCK = String.Empty

        End If

        ' Recomputes the total so the caller reads a value that matches the final fields.
        TOTALIZA()

        CANCELADO = False
        ' Hide rather than Close, so the instance and its controls stay readable by the caller.
        Hide()

    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Hide()
    End Sub

    ''' <summary>
    ''' The discount amount is per unit and is subtracted before multiplying. For example, price
    ''' 100, discount 10 and quantity 3 give 270.00. The total is cleared first, so any unparsable
    ''' input leaves it blank.
    ''' </summary>
    Private Sub TOTALIZA()

        txtImporte_total.Text = ""

        Dim Cantidad As Decimal
        Dim Precio As Decimal
        Dim ImporteBonificacion As Decimal

        If Decimal.TryParse(txtCantidad.Text, Cantidad) AndAlso
            Decimal.TryParse(txtPrecio.Text, Precio) AndAlso
            Decimal.TryParse(txtImporte_bonificacion.Text, ImporteBonificacion) Then

            txtImporte_total.Text = Format((Precio - ImporteBonificacion) * Cantidad, "#,###,##0.00")

        End If

    End Sub

    Private Sub frmMovimientos_compras_facturas_CB_items_venta_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' F12 anywhere on the form runs the same checks as the accept button.
        If e.KeyCode = Keys.F12 Then cmdAceptar_Click(sender, e)
    End Sub

    Private Sub txtDescripcion_GotFocus(sender As Object, e As EventArgs) Handles txtDescripcion.GotFocus
        txtDescripcion.SelectionStart = txtDescripcion.Text.Length
    End Sub

    Private Sub txtDescripcion_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDescripcion.KeyDown
        ' Swallows Enter so it cannot add a line break to the description.
        If e.KeyCode = Keys.Enter Then e.Handled = True
    End Sub

    Private Sub txtDescripcion_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtDescripcion.KeyPress
        KeyPressed(e, KeyPressedEnum.SoloLetras)
    End Sub

    Private Sub txtUnidad_medida_compra_KeyDown(sender As Object, e As KeyEventArgs) Handles txtUnidad_medida_compra.KeyDown
        ' Pressing Enter on a purchase unit that differs from the sale unit clears the stock
        ' quantity. The user must then enter it again, because accept rejects an empty value.
        If e.KeyCode = Keys.Enter AndAlso txtUnidad_medida_compra.Text <> txtUnidad_medida.Text Then txtCantidad_ingresada_stock.Text = ""
    End Sub

    Private Sub txtUnidad_medida_compra_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtUnidad_medida_compra.KeyPress
        KeyPressed(e, KeyPressedEnum.SoloLetras)
    End Sub

    Private Sub cmdNuevo_item_venta_Click(sender As Object, e As EventArgs) Handles cmdNuevo_item_venta.Click

        ' Opens the item creation dialog. When it is saved, the new code is copied here, and the
        ' TAB below triggers the normal lookup through LostFocus.
        With My.Forms.frmArchivos_items_venta_grabar

            .ShowDialog()

            If Not .CANCELADO Then
                txtCodigo.Text = .txtCodigo.Text
                txtCodigo.Focus()
                SendKeys.Send("{TAB}")
            End If

            ' Disposing makes the next My.Forms access build a fresh dialog instead of reusing
            ' this one.
            .Dispose()

        End With

    End Sub

    Private Sub txtCantidad_ingresada_stock_GotFocus(sender As Object, e As EventArgs) Handles txtCantidad_ingresada_stock.GotFocus
        txtCantidad_ingresada_stock.SelectAll()
    End Sub

    Private Sub txtCantidad_ingresada_stock_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCantidad_ingresada_stock.KeyPress
        KeyPressed(e, KeyPressedEnum.Importe)
    End Sub

    Private Sub txtCoeficiente_unidad_medida_GotFocus(sender As Object, e As EventArgs) Handles txtCoeficiente_unidad_medida.GotFocus
        txtCoeficiente_unidad_medida.SelectAll()
    End Sub

    Private Sub txtCoeficiente_unidad_medida_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCoeficiente_unidad_medida.KeyPress
        KeyPressed(e, KeyPressedEnum.Importe)
    End Sub

    Private Sub txtCantidad_ingresada_stock_LostFocus(sender As Object, e As EventArgs) Handles txtCantidad_ingresada_stock.LostFocus

        Dim CantidadIngresadaStock As Decimal
        Dim Cantidad As Decimal

        ' Coefficient equals stock quantity divided by quantity; for example, 36 / 3 gives 12. A
        ' zero quantity is skipped to avoid dividing by zero. CStr writes the value unformatted.
        If Decimal.TryParse(txtCantidad_ingresada_stock.Text, CantidadIngresadaStock) AndAlso Decimal.TryParse(txtCantidad.Text, Cantidad) AndAlso Cantidad <> 0 Then txtCoeficiente_unidad_medida.Text = CStr(CantidadIngresadaStock / Cantidad)

    End Sub

    Private Sub txtCoeficiente_unidad_medida_LostFocus(sender As Object, e As EventArgs) Handles txtCoeficiente_unidad_medida.LostFocus

        Dim CANTIDAD_INGRESADA_STOCK As Decimal
        Dim CANTIDAD As Decimal

        ' The inverse of the stock quantity handler: stock quantity equals quantity times
        ' coefficient. Either unparsable field leaves the stock quantity untouched.
        If Decimal.TryParse(txtCoeficiente_unidad_medida.Text, CANTIDAD_INGRESADA_STOCK) AndAlso Decimal.TryParse(txtCantidad.Text, CANTIDAD) Then txtCantidad_ingresada_stock.Text = CStr(CANTIDAD * CANTIDAD_INGRESADA_STOCK)

    End Sub

    Private Sub txtCodigo_compra_GotFocus(sender As Object, e As EventArgs) Handles txtCodigo_item_proveedor.GotFocus
        txtCodigo_item_proveedor.SelectAll()
    End Sub

    Private Sub txtCodigo_compra_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigo_item_proveedor.KeyPress
        KeyPressed(e, KeyPressedEnum.SoloLetras)
    End Sub

    Private Sub txtCodigo_TextChanged(sender As Object, e As EventArgs) Handles txtCodigo.TextChanged
        ' Clearing the description marks the code as needing a lookup; txtCodigo_LostFocus checks
        ' for this.
        txtDescripcion.Text = ""
    End Sub

    Private Sub txtImporte_bonificacion_GotFocus(sender As Object, e As EventArgs) Handles txtImporte_bonificacion.GotFocus
        txtImporte_bonificacion.SelectAll()
    End Sub

    Private Sub txtPorcentaje_bonificacion_GotFocus(sender As Object, e As EventArgs) Handles txtPorcentaje_bonificacion.GotFocus
        txtPorcentaje_bonificacion.SelectAll()
    End Sub

    Private Sub txtPorcentaje_bonificacion_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPorcentaje_bonificacion.KeyPress
        KeyPressed(e, KeyPressedEnum.Importe)
    End Sub

    Private Sub txtImporte_bonificacion_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtImporte_bonificacion.KeyPress
        KeyPressed(e, KeyPressedEnum.Importe)
    End Sub

    Private Sub txtPorcentaje_bonificacion_LostFocus(sender As Object, e As EventArgs) Handles txtPorcentaje_bonificacion.LostFocus

        Dim Porcentaje_bonificacion As Decimal

        ' Converts a percentage into a per-unit amount. For example, 15% of a price of 200 gives
        ' 30.00. Nothing is recomputed unless the price parses.
        If Decimal.TryParse(txtPorcentaje_bonificacion.Text, Porcentaje_bonificacion) Then

            txtPorcentaje_bonificacion.Text = Format(Porcentaje_bonificacion, "###,###,##0.00")

            Dim Precio As Decimal

            If Decimal.TryParse(txtPrecio.Text, Precio) Then
                txtImporte_bonificacion.Text = Format(Precio * Porcentaje_bonificacion / 100, "###,###,##0.00")
                TOTALIZA()
            End If

        End If

    End Sub

    Private Sub txtImporte_bonificacion_LostFocus(sender As Object, e As EventArgs) Handles txtImporte_bonificacion.LostFocus

        Dim Importe_bonificacion As Decimal

        If Decimal.TryParse(txtImporte_bonificacion.Text, Importe_bonificacion) Then

            txtImporte_bonificacion.Text = Format(Importe_bonificacion, "###,###,##0.00")

            Dim Precio As Decimal

            ' Converts an amount back into a percentage. For example, 30 on a price of 200 gives
            ' 15.00. A zero price is skipped to avoid dividing by zero.
            If Decimal.TryParse(txtPrecio.Text, Precio) AndAlso Precio <> 0 Then
                txtPorcentaje_bonificacion.Text = Format(Importe_bonificacion / Precio * 100, "###,###,##0.00")
                TOTALIZA()
            End If

        End If

    End Sub

End Class
