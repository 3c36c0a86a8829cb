' A Windows Forms dialog for entering one sales-catalogue item as a line of a type A purchase
' invoice, computing its subtotal and IVA and handing the figures back to the caller. The
' constructor fills the IVA-type and purchase-unit combos, and choosing a code loads the item's
' defaults from TABLA_ITEMS_VENTA. Each field's TextChanged handler clears the amounts derived
' from it, its LostFocus handler re-derives them, and both paths end in TOTALIZA, which writes the
' public result fields. Accepting validates the inputs, runs TOTALIZA a last time and hides the
' form with cancelado False, so the caller reads the public fields from a live instance.
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmMovimientos_compras_facturas_A_item_venta
    ''' <summary>
    ''' Starts True and only the accept path sets it False, so hiding the form in any other way
    ''' reports a cancellation.
    ''' </summary>
    Public cancelado As Boolean = True

    ''' <summary>
    ''' Result fields from CANTIDAD through IMPORTE_SUBTOTAL are written only by TOTALIZA, so they
    ''' hold the figures of its last successful run; the caller reads them after the form hides.
    ''' </summary>
    Public CANTIDAD As Decimal
    Public PRECIO As Decimal
    Public IMPORTE_BONIFICACION As Decimal
    Public PORCENTAJE_IVA As Decimal
    Public IMPORTE_GRAVADO As Decimal
    Public IMPORTE_EXENTO As Decimal
    Public IMPORTE_NO_GRAVADO As Decimal
    Public IMPORTE_IVA As Decimal
    Public IMPORTE_IVA_COMPUTABLE As Decimal
    Public IMPORTE_SUBTOTAL As Decimal
    ''' <summary>
    ''' Set by cmdGrabar_Click: the type picked in the stock-type search, or String.Empty when the
    ''' item has no stock types.
    ''' </summary>
    Public TIPO_ITEM_STOCK As String
    ''' <summary>
    ''' Supplier number used by txtCodigo_LostFocus to replace the item's generic purchase code with
    ''' that supplier's own code.
    ''' </summary>
    Public PARAMETRO_NUMERO_PROVEEDOR As Integer
    Public PARAMETRO_NUMERO_ALMACEN As Int16

    Public Sub New()
        InitializeComponent()
        ' Loads both lookup lists over one connection, which the outer Using closes once both
        ' combos are filled.
        Using oCNLocal = New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER())
            oCNLocal.Open()
            Using oDASELECCION As New SqlClient.SqlDataAdapter("SELECT * FROM TIPOS_PORCENTAJE_IVA ORDER BY TIPO", oCNLocal)
                Dim oDTSELECCION As New DataTable
                oDASELECCION.Fill(oDTSELECCION)

                txtTipo_porcentaje_iva.DisplayMember = "DESCRIPCION"
                txtTipo_porcentaje_iva.ValueMember = "TIPO"
                txtTipo_porcentaje_iva.DataSource = oDTSELECCION
                ' Binding the DataSource selects the first row, so the index is reset to -1;
                ' SelectedValue is then Nothing, which blocks TOTALIZA and makes cmdGrabar_Click
                ' demand an IVA choice.
                txtTipo_porcentaje_iva.SelectedIndex = -1
            End Using

            Using oDASELECCION As New SqlClient.SqlDataAdapter("SELECT DESCRIPCION FROM TIPOS_UNIDAD_MEDIDA", oCNLocal)
                Dim oDTSELECCION As New DataTable
                Dim oBS As BindingSource

                oDASELECCION.Fill(oDTSELECCION)
                oBS = New BindingSource
                oBS.DataSource = oDTSELECCION
                ' The sort sits on the BindingSource rather than in the query, so the combo lists
                ' units alphabetically.
                oBS.Sort = "DESCRIPCION"

                txtUnidad_medida_compra.DataSource = oBS
                txtUnidad_medida_compra.DisplayMember = "DESCRIPCION"
                txtUnidad_medida_compra.ValueMember = "DESCRIPCION"
                txtUnidad_medida_compra.SelectedIndex = -1

            End Using

        End Using

        ' Defaults: quantity 1, and zero for price, discount, IVA and net; the price uses four
        ' decimals and the amounts two.
        txtCantidad.Text = 1.ToString
        txtPrecio.Text = Format(0, "###,###,##0.0000")
        txtPorcentaje_bonificacion.Text = Format(0, "###,###,##0.00")
        txtImporte_bonificacion.Text = Format(0, "###,###,##0.00")
        txtImporte_iva.Text = Format(0, "###,###,##0.00")
        txtImporte_neto.Text = Format(0, "###,###,##0.00")

    End Sub

    Private Sub frmMovimientos_compras_facturas_A_item_venta_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        ' When a code is already in the box as the form loads, this runs the same lookup as
        ' leaving the code field, so the item's defaults appear at once.
        If txtCodigo.Enabled = True Then
            If txtCodigo.Text <> "" Then
                txtCodigo_LostFocus(sender, e)
            End If
        End If
    End Sub

    Private Sub frmMovimientos_compras_facturas_A_item_venta_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' F12 is a keyboard shortcut for the accept button.
        If e.KeyCode = Keys.F12 Then
            cmdGrabar_Click(sender, e)
        End If
    End Sub

    Private Sub txtCodigo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo.GotFocus
        txtCodigo.SelectAll()
    End Sub

    Private Sub txtCodigo_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtCodigo.KeyDown
        ' F3 in the code box opens the item search.
        If e.KeyCode = Keys.F3 Then
            cmdBuscarConcepto_Click(sender, e)
        End If

    End Sub

    Private Sub txtCodigo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo.KeyPress
        GALBERIX.KeyPressed(e, mTiposGeneral.KeyPressedENUM.texto)
    End Sub

    ''' <summary>
    ''' Fills the item's defaults only when the description is empty; txtCodigo_TextChanged clears
    ''' the description, so typing a new code forces a fresh load, while leaving an unchanged code
    ''' keeps any edits already made.
    ''' </summary>
    Private Sub txtCodigo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo.LostFocus
        If txtCodigo.Text <> "" Then
            If oTABLA_ITEMS_VENTA.EXISTE(txtCodigo.Text) Then
                If txtDescripcion.Text = "" Then

                    Using oCNLocal = New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
                        oCNLocal.Open()
                        ' The code is passed as a parameter; REGISTRO_CUIT comes from mDB and is
                        ' joined into the SQL text.
                        Using oCMLocal = New SqlClient.SqlCommand("SELECT * FROM TABLA_ITEMS_VENTA WHERE REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND CODIGO = @CODIGO", oCNLocal)
                            Dim oITEM As SqlClient.SqlDataReader

                            oCMLocal.Parameters.AddWithValue("@CODIGO", txtCodigo.Text)
                            oITEM = oCMLocal.ExecuteReader()
                            ' The row is read without checking Read's result, relying on EXISTE
                            ' having matched the code just before.
                            oITEM.Read()

                            txtDescripcion.Text = oITEM("descripcion").ToString
                            ' The price is reset to zero rather than taken from the item; its
                            ' TextChanged handler also clears the IVA and discount amounts so
                            ' TOTALIZA recomputes them.
                            txtPrecio.Text = Format(0, "###,###,##0.0000")
                            txtUnidad_medida.Text = oITEM("unidad_medida").ToString
                            txtUnidad_medida_compra.Text = oITEM("unidad_medida_compra").ToString
                            txtTipo_porcentaje_iva.SelectedValue = oITEM("TIPO_PORCENTAJE_IVA")
                            txtCodigo_item_proveedor.Text = oITEM("CODIGO_COMPRA").ToString
                            txtCoeficiente_unidad_medida.Text = oITEM("COEFICIENTE_UNIDAD_MEDIDA").ToString

                            ' A code recorded for this supplier takes priority over the item's
                            ' CODIGO_COMPRA.
                            If oTABLA_ITEMS_VENTA_CODIGO_PROVEEDOR.EXISTE(txtCodigo.Text, PARAMETRO_NUMERO_PROVEEDOR) Then
                                txtCodigo_item_proveedor.Text = oTABLA_ITEMS_VENTA_CODIGO_PROVEEDOR.SELECT_CODIGO_ITEM_PROVEEDOR(txtCodigo.Text, PARAMETRO_NUMERO_PROVEEDOR)
                            End If

                            ' Recomputes the stock quantity from the loaded coefficient and the
                            ' current quantity, then refreshes the totals.
                            txtCoeficiente_unidad_medida_LostFocus(sender, e)
                            TOTALIZA()

                        End Using
                    End Using

                End If
            End If
        End If
    End Sub

    Private Sub txtCantidad_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCantidad.GotFocus
        txtCantidad.SelectAll()
    End Sub

    Private Sub txtCantidad_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCantidad.KeyPress
        GALBERIX.KeyPressed(e, mTiposGeneral.KeyPressedENUM.numerico_con_punto)
    End Sub

    ''' <summary>
    ''' A new quantity clears the discount amount and both IVA amounts; an empty IVA box is what
    ''' tells TOTALIZA to compute IVA again instead of keeping the typed value.
    ''' </summary>
    Private Sub txtCantidad_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCantidad.TextChanged
        txtImporte_bonificacion.Text = ""
        txtImporte_iva.Text = ""
        txtImporte_iva_computable.Text = ""
    End Sub

    ''' <summary>
    ''' Rewrites the quantity, recomputes the per-unit discount amount from price and percentage,
    ''' refreshes the totals and then the stock quantity. Example: quantity 2 with coefficient 12
    ''' gives 24 stock units.
    ''' </summary>
    Private Sub txtCantidad_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCantidad.LostFocus
        Dim NEW_TEXT_CANTIDAD As Decimal
        Dim PRECIO As Decimal
        Dim PORCENTAJE_BONIFICACION As Decimal
        Dim UNIDADES_INGRESAN_STOCK As Decimal
        Dim COEFICIENTE_UNIDAD As Decimal

        If Decimal.TryParse(txtCantidad.Text, NEW_TEXT_CANTIDAD) Then
            ' Decimal.ToString writes the parsed value back without group separators.
            txtCantidad.Text = NEW_TEXT_CANTIDAD.ToString
            If Decimal.TryParse(txtPrecio.Text, PRECIO) Then
                If Decimal.TryParse(txtPorcentaje_bonificacion.Text, PORCENTAJE_BONIFICACION) Then
                    txtPorcentaje_bonificacion.Text = Format(PORCENTAJE_BONIFICACION, "###,###,##0.00")
                    ' The discount amount is per unit: price 100 with 10 percent gives 10.00,
                    ' which TOTALIZA subtracts from the price before multiplying by the quantity.
                    txtImporte_bonificacion.Text = Format(PRECIO * PORCENTAJE_BONIFICACION / 100, "###,###,##0.00")
                    TOTALIZA()

                    If Decimal.TryParse(txtCoeficiente_unidad_medida.Text, COEFICIENTE_UNIDAD) Then
                        UNIDADES_INGRESAN_STOCK = NEW_TEXT_CANTIDAD * COEFICIENTE_UNIDAD
                        txtCantidad_ingresada_stock.Text = UNIDADES_INGRESAN_STOCK
                    End If

                End If
            End If
        End If
    End Sub

    Private Sub txtPrecio_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPrecio.GotFocus
        txtPrecio.SelectAll()
    End Sub

    Private Sub txtPrecio_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPrecio.KeyPress
        GALBERIX.KeyPressed(e, mTiposGeneral.KeyPressedENUM.numerico_con_punto)
    End Sub

    ''' <summary>
    ''' Same clearing as the quantity field, so the IVA is recomputed from the new price.
    ''' </summary>
    Private Sub txtPrecio_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPrecio.TextChanged
        txtImporte_iva.Text = ""
        txtImporte_iva_computable.Text = ""
        txtImporte_bonificacion.Text = ""
    End Sub

    ''' <summary>
    ''' Formats the price to four decimals and recalculates the discount amount from the current
    ''' percentage before refreshing the totals. Decimal.TryParse accepts the group separators the
    ''' format adds, so the text parses again later.
    ''' </summary>
    Private Sub txtPrecio_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPrecio.LostFocus
        Dim NEW_TEXT_PRECIO As Decimal
        Dim PORCENTAJE_BONIFICACION As Decimal


        If Decimal.TryParse(txtPrecio.Text, NEW_TEXT_PRECIO) Then
            txtPrecio.Text = Format(NEW_TEXT_PRECIO, "###,###,##0.0000")

            If Decimal.TryParse(txtPorcentaje_bonificacion.Text, PORCENTAJE_BONIFICACION) Then
                txtPorcentaje_bonificacion.Text = Format(PORCENTAJE_BONIFICACION, "###,###,##0.00")
                txtImporte_bonificacion.Text = Format(NEW_TEXT_PRECIO * PORCENTAJE_BONIFICACION / 100, "###,###,##0.00")
                TOTALIZA()

            End If

        End If

    End Sub

    ''' <summary>
    ''' Search path for F3: the selected code is loaded directly, then focus returns to the code box
    ''' and TAB moves on to the next field.
    ''' </summary>
    Private Sub cmdBuscarConcepto_Click(sender As System.Object, e As System.EventArgs)
        Dim CODIGO As String

        CODIGO = oBuscar_items_venta_sin_precio.Facil(True, True, True, True, True, True, True, True, False, Nothing)
        If CODIGO <> "" Then
            txtCodigo.Text = CODIGO
            txtCodigo_LostFocus(sender, e)
            txtCodigo.Focus()
            SendKeys.Send("{TAB}")
        End If

    End Sub

    ''' <summary>
    ''' Accept: checks the code, rejects bulk items, requires an IVA type and numeric stock
    ''' quantity, quantity and price, resolves the stock type, and only then hides the form as
    ''' accepted. Each failed check focuses the offending field and leaves the form open.
    ''' </summary>
    Private Sub cmdGrabar_Click(sender As System.Object, e As System.EventArgs) Handles cmdAceptar.Click

        Dim IMPORTE_IVA As Decimal
        Dim IMPORTE_COMPUTABLE_IVA As Decimal
        Dim PRECIO_UNITARIO_SIN_IVA As Decimal
        Dim CANTIDAD As Decimal
        Dim PRECIO As Decimal

        ' Moving focus runs the LostFocus handler of the field being edited, as a click would.
        cmdAceptar.Focus()

        If oTABLA_ITEMS_VENTA.EXISTE(txtCodigo.Text) = False Then
            MessageBox.Show("Concepto inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCodigo.Focus()
            Exit Sub
        End If

        ' Items flagged as bulk are refused here; the message asks for their component items to be
        ' entered instead.
        If oTABLA_ITEMS_VENTA.SELECT_BULTO(txtCodigo.Text) = True Then
            oMessageBox.MostrarError("Los items tipo Bulto no están admitidos en compras.", "MOVIMIENTOS > COMPRAS > Items", "Puedede indicar los items componenetes del bulto/kit/combo.", Nothing)
            txtCodigo.Focus()
            Exit Sub
        End If

        If txtTipo_porcentaje_iva.SelectedValue Is Nothing Then
            MessageBox.Show("Seleccione el porcentaje de iva.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtTipo_porcentaje_iva.Focus()
            Exit Sub
        End If

        ' Only checks that the stock quantity parses; the parsed value is not used afterwards.
        If Not Decimal.TryParse(txtCantidad_ingresada_stock.Text, PRECIO_UNITARIO_SIN_IVA) Then
            oMessageBox.MostrarError("Coeficiente inválido.", "Comano aceptar Item de venta en factura de compra tipo A", "", Nothing)
            txtCantidad_ingresada_stock.Focus()
            Exit Sub
        End If

        If Not Decimal.TryParse(txtCantidad.Text, CANTIDAD) Then
            MessageBox.Show("Cantidad inválida.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCantidad.Focus()
            Exit Sub
        End If

        If Not Decimal.TryParse(txtPrecio.Text, PRECIO) Then
            MessageBox.Show("Precio inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtPrecio.Focus()
            Exit Sub
        End If

        ' When stock types exist for the item the user must choose one; an empty choice aborts the
        ' accept without closing the form.
        If oTABLA_ITEMS_VENTA_TIPOS_ITEM_STOCK.EXISTE(txtCodigo.Text) Then
            oBuscarTiposItemStock.Buscar(txtCodigo.Text)
            If oBuscarTiposItemStock.TIPO = String.Empty Then
                Exit Sub
            End If
            TIPO_ITEM_STOCK = oBuscarTiposItemStock.TIPO
        Else
            TIPO_ITEM_STOCK = String.Empty
        End If

        TOTALIZA()
        ' IVA and computable IVA are parsed from the text TOTALIZA just formatted, so both reflect
        ' the latest inputs.
        IMPORTE_IVA = Decimal.Parse(txtImporte_iva.Text)
        IMPORTE_COMPUTABLE_IVA = Decimal.Parse(txtImporte_iva_computable.Text)

        ' Equal amounts pass silently; otherwise the form closes unless the user answers No, and
        ' the default button is No.
        If IMPORTE_IVA = IMPORTE_COMPUTABLE_IVA OrElse oMessageBox.MostrarPregunta("El importe IVA y el importe computable IVA son distintos!!!" & vbNewLine & vbNewLine & "Ignorar y continuar?", "MOVIMIENTOS > COMPRAS > FACTURAS > ITEMS > Aceptar", MessageBoxDefaultButton.Button2, MessageBoxIcon.Question) <> DialogResult.No Then

            TOTALIZA()
            cancelado = False
            ' Hide rather than Close keeps the instance and its public fields available to the
            ' caller.
            Me.Hide()

        End If

    End Sub

    Private Sub cmdCancelar_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancelar.Click
        cancelado = True
        Me.Hide()
    End Sub

    Private Sub txtDescripcion_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDescripcion.GotFocus

        ' HAGO VISIBLE LO ESCRITO

        txtDescripcion.SelectionStart = txtDescripcion.Text.Length

    End Sub

    ''' <summary>
    ''' Swallows Enter in the description box.
    ''' </summary>
    Private Sub txtDescripcion_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDescripcion.KeyDown

        If e.KeyCode = Keys.Return Then

            e.Handled = True

        End If

    End Sub

    Private Sub txtDescripcion_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDescripcion.KeyPress

        GALBERIX.KeyPressed(e, mTiposGeneral.KeyPressedENUM.texto_libre)
    End Sub

    Private Sub txtTipo_porcentaje_iva_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipo_porcentaje_iva.KeyPress
        GALBERIX.KeyPressed(e, mTiposGeneral.KeyPressedENUM.solo_numeros)
    End Sub

    Private Sub txtUnidad_medida_compra_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtUnidad_medida_compra.KeyPress
        GALBERIX.KeyPressed(e, mTiposGeneral.KeyPressedENUM.texto_libre)
    End Sub

    ''' <summary>
    ''' Changing the IVA type refreshes the totals; TOTALIZA keeps any amount already in the IVA
    ''' box, so only a cleared box is recomputed at the new rate.
    ''' </summary>
    Private Sub txtTipo_porcentaje_iva_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles txtTipo_porcentaje_iva.SelectedIndexChanged
        TOTALIZA()
    End Sub

    ''' <summary>
    ''' Opens the item-creation form; on success its new code is placed in the code box and the TAB
    ''' leaves the field, so txtCodigo_LostFocus loads the new item.
    ''' </summary>
    Private Sub cmdNuevo_item_venta_Click(sender As System.Object, e As System.EventArgs) Handles cmdNuevo_item_venta.Click

        Dim frm As frmArchivos_items_venta_grabar = My.Forms.frmArchivos_items_venta_grabar

        frm.ShowDialog()
        If frm.CANCELADO = False Then
            txtCodigo.Text = frm.txtCodigo.Text
            txtCodigo.Focus()
            SendKeys.Send("{TAB}")
        End If
        frm.Dispose()
        frm = Nothing

    End Sub

    Private Sub txtCantidad_ingresada_stock_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtCantidad_ingresada_stock.GotFocus
        txtCantidad_ingresada_stock.SelectAll()
    End Sub

    Private Sub txtCantidad_ingresada_stock_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCantidad_ingresada_stock.KeyPress
        GALBERIX.KeyPressed(e, mTiposGeneral.KeyPressedENUM.numerico_con_punto)
    End Sub

    Private Sub txtCoeficiente_unidad_medida_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtCoeficiente_unidad_medida.GotFocus
        txtCoeficiente_unidad_medida.SelectAll()
    End Sub

    Private Sub txtCoeficiente_unidad_medida_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCoeficiente_unidad_medida.KeyPress
        GALBERIX.KeyPressed(e, mTiposGeneral.KeyPressedENUM.numerico_con_punto)

    End Sub

    ''' <summary>
    ''' Reverse of the coefficient calculation: the coefficient is stock units divided by quantity,
    ''' e.g. 24 / 2 = 12. A zero quantity leaves the coefficient unchanged instead of dividing by
    ''' zero.
    ''' </summary>
    Private Sub txtCantidad_ingresada_stock_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtCantidad_ingresada_stock.LostFocus
        Dim UNIDADES_QUE_INGRESAN_STOCK As Decimal
        Dim CANTIDAD As Decimal

        If Decimal.TryParse(txtCantidad_ingresada_stock.Text, UNIDADES_QUE_INGRESAN_STOCK) Then
            If Decimal.TryParse(txtCantidad.Text, CANTIDAD) AndAlso CANTIDAD <> 0 Then
                txtCoeficiente_unidad_medida.Text = UNIDADES_QUE_INGRESAN_STOCK / CANTIDAD
            End If
        End If

    End Sub

    ''' <summary>
    ''' Stock units are quantity times coefficient, e.g. 2 × 12 = 24; nothing changes if either
    ''' field does not parse.
    ''' </summary>
    Private Sub txtCoeficiente_unidad_medida_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtCoeficiente_unidad_medida.LostFocus
        Dim UNIDADES_QUE_INGRESAN_STOCK As Decimal
        Dim COEFICIENTE_UNIDAD_MEDIDA As Decimal

        If Decimal.TryParse(txtCoeficiente_unidad_medida.Text, COEFICIENTE_UNIDAD_MEDIDA) Then
            If Decimal.TryParse(txtCantidad.Text, UNIDADES_QUE_INGRESAN_STOCK) Then
                txtCantidad_ingresada_stock.Text = UNIDADES_QUE_INGRESAN_STOCK * COEFICIENTE_UNIDAD_MEDIDA
            End If
        End If

    End Sub

    ''' <summary>
    ''' Unlike cmdBuscarConcepto_Click, this reads the chosen code from the search object's CODIGO
    ''' property and relies on the TAB leaving the code box to load the item.
    ''' </summary>
    Private Sub cmdBusacarItemVentaCompleta_Click(sender As System.Object, e As System.EventArgs) Handles cmdBusacarItemVentaCompleta.Click
        oBuscar_items_venta_sin_precio.Facil(True, False, True, True, True, False, True, True, True, Nothing)
        If oBuscar_items_venta_sin_precio.CODIGO <> "" Then
            txtCodigo.Text = oBuscar_items_venta_sin_precio.CODIGO
            txtCodigo.Focus()
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub txtImporte_iva_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtImporte_iva.GotFocus
        txtImporte_iva.SelectAll()
    End Sub

    Private Sub txtImporte_iva_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtImporte_iva.KeyPress
        GALBERIX.KeyPressed(e, mTiposGeneral.KeyPressedENUM.numerico_con_punto)
    End Sub

    ''' <summary>
    ''' A typed IVA amount is kept by TOTALIZA, which reformats it and resets the computable amount
    ''' to match.
    ''' </summary>
    Private Sub txtImporte_iva_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtImporte_iva.LostFocus
        TOTALIZA()
    End Sub

    Private Sub txtImporte_iva_computable_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtImporte_iva_computable.KeyPress
        GALBERIX.KeyPressed(e, mTiposGeneral.KeyPressedENUM.numerico_con_punto)
    End Sub

    ''' <summary>
    ''' Clearing the computable amount makes TOTALIZA set it equal to the IVA amount again.
    ''' </summary>
    Private Sub txtImporte_iva_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtImporte_iva.TextChanged
        txtImporte_iva_computable.Text = ""
    End Sub

    Private Sub txtImporte_iva_computable_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtImporte_iva_computable.LostFocus
        Dim IMPORTE As Decimal

        If Decimal.TryParse(txtImporte_iva_computable.Text, IMPORTE) Then
            txtImporte_iva_computable.Text = Format(IMPORTE, "###,###,##0.00")
        End If
    End Sub

    Private Sub txtCodigo_compra_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtCodigo_item_proveedor.GotFocus
        txtCodigo_item_proveedor.SelectAll()
    End Sub

    Private Sub txtCodigo_compra_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo_item_proveedor.KeyPress
        GALBERIX.KeyPressed(e, mTiposGeneral.KeyPressedENUM.texto_libre)
    End Sub

    ''' <summary>
    ''' Clearing the description marks the item as not loaded, so txtCodigo_LostFocus will fill it
    ''' again.
    ''' </summary>
    Private Sub txtCodigo_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtCodigo.TextChanged
        txtDescripcion.Text = ""
    End Sub

    Private Sub txtImporte_bonificacion_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtImporte_bonificacion.GotFocus
        txtImporte_bonificacion.SelectAll()
    End Sub

    ''' <summary>
    ''' A changed discount amount clears only the IVA, so any typed computable amount survives.
    ''' </summary>
    Private Sub txtImporte_bonificacion_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtImporte_bonificacion.TextChanged
        txtImporte_iva.Text = ""

    End Sub

    ''' <summary>
    ''' Derives the percentage from the amount: 15 off a price of 150 gives (15 / 150) × 100 =
    ''' 10.00. A zero price is skipped to avoid dividing by zero.
    ''' </summary>
    Private Sub txtImporte_bonificacion_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtImporte_bonificacion.LostFocus
        Dim IMPORTE_BONIFICACION As Decimal
        Dim PRECIO As Decimal

        If Decimal.TryParse(txtImporte_bonificacion.Text, IMPORTE_BONIFICACION) Then
            txtImporte_bonificacion.Text = Format(IMPORTE_BONIFICACION, "###,###,##0.00")
            If Decimal.TryParse(txtPrecio.Text, PRECIO) AndAlso PRECIO <> 0 Then
                txtPorcentaje_bonificacion.Text = Format((IMPORTE_BONIFICACION / PRECIO) * 100, "###,###,##0.00")
                TOTALIZA()
            End If
        End If
    End Sub

    Private Sub txtPorcentaje_bonificacion_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtPorcentaje_bonificacion.GotFocus
        txtPorcentaje_bonificacion.SelectAll()
    End Sub

    Private Sub txtPorcentaje_bonificacion_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtPorcentaje_bonificacion.KeyPress
        GALBERIX.KeyPressed(e, mTiposGeneral.KeyPressedENUM.numerico_con_punto)
    End Sub

    Private Sub txtImporte_bonificacion_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtImporte_bonificacion.KeyPress
        GALBERIX.KeyPressed(e, mTiposGeneral.KeyPressedENUM.numerico_con_punto)
    End Sub

    Private Sub txtPorcentaje_bonificacion_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtPorcentaje_bonificacion.TextChanged
        txtImporte_iva.Text = ""
        txtImporte_iva_computable.Text = ""
    End Sub

    ''' <summary>
    ''' Derives the discount amount from the percentage: price 200 with 5 percent gives 10.00, then
    ''' refreshes the totals.
    ''' </summary>
    Private Sub txtPorcentaje_bonificacion_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtPorcentaje_bonificacion.LostFocus
        Dim PORCENTAJE_BONIFICACION As Decimal
        Dim PRECIO As Decimal

        If Decimal.TryParse(txtPorcentaje_bonificacion.Text, PORCENTAJE_BONIFICACION) Then
            txtPorcentaje_bonificacion.Text = Format(PORCENTAJE_BONIFICACION, "###,###,##0.00")
            If Decimal.TryParse(txtPrecio.Text, PRECIO) Then
                txtImporte_bonificacion.Text = Format(PRECIO * PORCENTAJE_BONIFICACION / 100, "###,###,##0.00")
                TOTALIZA()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Needs an IVA type, numeric quantity, price and discount amount, and an existing code; if any
    ''' is missing it returns without changing fields or text boxes.
    ''' </summary>
    Private Sub TOTALIZA()
        Dim IMPORTE_IVA As Decimal
        Dim IMPORTE_IVA_COMPUTABLE As Decimal

        If Not txtTipo_porcentaje_iva.SelectedValue Is Nothing Then
            If Decimal.TryParse(txtCantidad.Text, CANTIDAD) Then
                If Decimal.TryParse(txtPrecio.Text, PRECIO) Then
                    If Decimal.TryParse(txtImporte_bonificacion.Text, IMPORTE_BONIFICACION) Then
                        If oTABLA_ITEMS_VENTA.EXISTE(txtCodigo.Text) Then

                            ' Subtotal is rounded to two places: price 100, discount 10 and
                            ' quantity 3 give (100 − 10) × 3 = 270.00.
                            IMPORTE_SUBTOTAL = Redondeo((PRECIO - IMPORTE_BONIFICACION) * CANTIDAD, 2)
                            ' The rate is looked up on every run, so a change in the IVA combo
                            ' takes effect on the next recalculation.
                            PORCENTAJE_IVA = oTIPOS_PORCENTAJE_IVA.SELECT_PORCENTAJE(txtTipo_porcentaje_iva.SelectedValue)

                            ' Exempt and non-taxed types move the whole subtotal out of the taxed
                            ' base; because the taxed base is then zero, a computed IVA is 0.
                            Select Case txtTipo_porcentaje_iva.SelectedValue
                                Case mTiposGeneral.TiposPorcentajeIvaENUM.exento
                                    IMPORTE_GRAVADO = 0
                                    IMPORTE_EXENTO = IMPORTE_SUBTOTAL
                                    IMPORTE_NO_GRAVADO = 0
                                Case mTiposGeneral.TiposPorcentajeIvaENUM.no_gravado
                                    IMPORTE_GRAVADO = 0
                                    IMPORTE_EXENTO = 0
                                    IMPORTE_NO_GRAVADO = IMPORTE_SUBTOTAL
                                Case Else
                                    IMPORTE_GRAVADO = IMPORTE_SUBTOTAL
                                    IMPORTE_EXENTO = 0
                                    IMPORTE_NO_GRAVADO = 0
                            End Select

                            ' An empty IVA box means compute: a taxed 270.00 at a 21 percent rate
                            ' gives 56.70; any other text is a user amount and is kept as typed.
                            If txtImporte_iva.Text = "" Then
                                IMPORTE_IVA = Redondeo(IMPORTE_GRAVADO * PORCENTAJE_IVA / 100, 2)
                            Else
                                ' Unparsable IVA text stops the run here, leaving the public
                                ' fields at their previous values.
                                If Not Decimal.TryParse(txtImporte_iva.Text, IMPORTE_IVA) Then
                                    Exit Sub
                                End If
                            End If

                            ' An empty computable box follows the IVA amount; a typed value is
                            ' kept so it can differ, which cmdGrabar_Click then asks the user to
                            ' confirm.
                            If txtImporte_iva_computable.Text = "" Then
                                IMPORTE_IVA_COMPUTABLE = IMPORTE_IVA
                            Else
                                If Not Decimal.TryParse(txtImporte_iva_computable.Text, IMPORTE_IVA_COMPUTABLE) Then
                                    txtImporte_iva_computable.Focus()
                                    Exit Sub
                                End If
                            End If

                            ' The locals shadow the public fields of the same names, hence the Me.
                            ' qualifier to publish the results.
                            Me.IMPORTE_IVA = IMPORTE_IVA
                            Me.IMPORTE_IVA_COMPUTABLE = IMPORTE_IVA_COMPUTABLE
                            ' The IVA box is written before the computable box because writing it
                            ' fires txtImporte_iva_TextChanged, which empties the computable box;
                            ' reversing the order would lose the computable amount.
                            txtImporte_iva.Text = Format(IMPORTE_IVA, "###,###,##0.00")
                            txtImporte_iva_computable.Text = Format(IMPORTE_IVA_COMPUTABLE, "###,###,##0.00")
                            txtImporte_neto.Text = Format(IMPORTE_SUBTOTAL, "###,###,##0.00")

                        End If
                    End If
                End If
            End If
        End If
    End Sub

End Class
