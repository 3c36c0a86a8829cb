' Handles the item grid and the tax, currency, voucher-type and price-list controls of a manual
' invoice form. Adding or editing an item passes the customer, IVA condition, benefit type and
' price list into a shared item dialog. When the dialog is accepted, its fields are copied into a
' typed dtITEMS row and TOTALIZA recalculates the totals. A row cannot be removed while any remito
' imputation is tied to it. The form-level renglon counter numbers new rows.
' PARAMETRO_CODIGO_LISTA_PRECIOS is shared by the add handler and the price-list button, and it
' must be nonzero before an item can be added. The combo and text-box handlers keep the internal
' voucher type and its AFIP code in step.
Imports Fenix_Mensajes_Pantalla
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.Module2
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Datos_GT.mVariablesGlobales

Partial Public Class frmMovimientos_ventas_facturas_manual_A
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The customer is validated only when the registered-customer option is checked; otherwise it
    ''' is 0. For example, "12a" in txtNumero_cliente fails TryParse, an error is shown and the
    ''' dialog never opens.
    ''' </summary>
    private sub AgregarItemToolStripButton_Click(sender As System.Object, e As System.EventArgs) handles AgregarItemToolStripButton.Click

        Dim CLIENTE As Integer

        If Me.opCliente_registrado.Checked Then
            If Not Integer.TryParse(Me.txtNumero_cliente.Text, CLIENTE) Then
                System.Windows.Forms.MessageBox.Show("Número de cliente inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            If Not oTABLA_CLIENTES.EXISTE(CLIENTE) Then
                System.Windows.Forms.MessageBox.Show("Número de cliente inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        Else
            CLIENTE = 0
        End If

        'verifica la lista de precios
        If Me.PARAMETRO_CODIGO_LISTA_PRECIOS = 0 Then
            ' A price list is asked for only the first time, while the code is still 0. If the
            ' search also returns 0, nothing is chosen and the add is abandoned before the dialog
            ' opens.
            Me.PARAMETRO_CODIGO_LISTA_PRECIOS = oBuscar_listas_precio.Buscar(Integer.MinValue)
            If Me.PARAMETRO_CODIGO_LISTA_PRECIOS = 0 Then
                Exit Sub
            End If
            Me.txtCodigoListaPreciosToolStripStatusLabel6.Text = Me.PARAMETRO_CODIGO_LISTA_PRECIOS.ToString
        End If


        ' The dialog is the My.Forms default instance. Every PARAMETRO value is set before
        ' ShowDialog. Dispose at the end makes the next My.Forms access create a fresh form, so
        ' one add or edit leaves nothing behind for the next.
        With My.Forms.frmMovimientos_ventas_facturas_items_base

            .PARAMETRO_NUEVO = True
            .PARAMETRO_TIPO_FORMA_EMISION = TiposFormaEmisionFacturaENUM.MANUAL
            .PARAMETRO_NUMERO_CLIENTE = CLIENTE
            .PARAMETRO_REGISTRO_PERFIL_VENTA = Integer.MinValue
            .PARAMETRO_TIPO_CONDICION_IVA = Me.txtTipo_condicion_iva.SelectedValue
            .PARAMETRO_TIPO_BENEFICIO_DCTO_567_2019 = TIPO_BENEFICIO_DCTO_567_2019

            .PARAMETRO_CODIGO_LISTA_PRECIOS = Me.PARAMETRO_CODIGO_LISTA_PRECIOS

            .ShowDialog()

            If Not .CANCELADO Then
                Dim dtR As DataSetMovimientos_ventas_facturas_manual_A.ITEMSRow
                ' The counter is raised before the row is built, so each added row gets the next
                ' number. The same number is used below to put the grid cursor on the new row.
                Me.renglon += 1
                dtR = Me.dtITEMS.NewITEMSRow

                dtR.RENGLON = Me.renglon

                dtR.CODIGO = .txtCodigo.Text
                dtR.DESCRIPCION = .txtDescripcion.Text
                ' Int16.Parse and Byte.Parse throw if the dialog leaves these fields empty or
                ' non-numeric.
                dtR.TIPO_UNIDAD_MEDIDA = Int16.Parse(.txtTipo_unidad_medida.Text)
                dtR.UNIDAD_MEDIDA = .txtUnidad_medida.Text
                dtR.TIPO_PORCENTAJE_IVA = Byte.Parse(.txtTipo_porcentaje_iva.Text)
                dtR.PORCENTAJE_IVA = .PORCENTAJE_IVA
                ' Internal-tax, ICLYGN and TH values are always read again from the sales item
                ' table by code rather than taken from the dialog.
                dtR.PORCENTAJE_IMPUESTO_INTERNO = Fenix_Datos_GT.oTABLA_ITEMS_VENTA.SELECT_PORCENTAJE_IMPUESTO_INTERNO(.txtCodigo.Text)
                dtR.IMPUESTO_INTERNO_FIJO = Fenix_Datos_GT.oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_INTERNO_FIJO(.txtCodigo.Text)
                dtR.IMPUESTO_ICLYGN = Fenix_Datos_GT.oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_ICLYGN(.txtCodigo.Text)
                dtR.IMPUESTO_TH = Fenix_Datos_GT.oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_TH(.txtCodigo.Text)


                ' CANTIDAD is stored as text in the format given by FORMATO_CANTIDAD; PRECIO_NETO
                ' is copied as text.
                dtR.CANTIDAD = Format(Decimal.Parse(.txtCantidad.Text), FORMATO_CANTIDAD())
                dtR.PRECIO_NETO = .txtPrecio_neto.Text
                dtR.PORCENTAJE_BONIFICACION = Decimal.Parse(.txtPorcentaje_bonificacion.Text)
                dtR.IMPORTE_BONIFICACION = Decimal.Parse(.txtImporte_bonificacion.Text)
                ' A new row starts with nothing remitted against it.
                dtR.CANTIDAD_REMITIDO = 0
                dtR.TIPO_ITEM_STOCK = .TIPO_ITEM_STOCK
                dtR.NUMERO_LOTE = .txtNumero_lote.Text
                dtR.CODIGO_LISTA_PRECIOS = Me.PARAMETRO_CODIGO_LISTA_PRECIOS

                Me.dtITEMS.AddITEMSRow(dtR)
                ' Find searches the binding source for the new RENGLON and moves the grid's
                ' current row to it.
                Me.bsITEMS.Position = Me.bsITEMS.Find("RENGLON", Me.renglon)

                ' Totals are recalculated only when an item was actually added; a cancelled dialog
                ' leaves them untouched.
                TOTALIZA()
            End If

            .Dispose()

        End With

    End Sub

    private sub ModificarToolStripButton_Click(sender As System.Object, e As System.EventArgs) handles ModificarToolStripButton.Click

        If Me.dg.CurrentRow Is Nothing Then
            System.Windows.Forms.MessageBox.Show("Seleccione un renglón.", "ATENCINO", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' The selected grid row is mapped back to its dtITEMS row through RENGLON. The value is
        ' converted with CShort and quoted inside the Select filter.
        Dim fila As DataSetMovimientos_ventas_facturas_manual_A.ITEMSRow = Me.dtITEMS.Select("RENGLON = '" & CShort(Me.dg.CurrentRow.Cells(Me.dgcRenglon.Name).Value).ToString & "'")(0)

        Dim CLIENTE As Integer

        ' Same customer check as when adding, so editing is also refused for an invalid or unknown
        ' registered customer.
        If Me.opCliente_registrado.Checked Then
            If Not Integer.TryParse(Me.txtNumero_cliente.Text, CLIENTE) Then
                System.Windows.Forms.MessageBox.Show("Número de cliente inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            If Not oTABLA_CLIENTES.EXISTE(CLIENTE) Then
                System.Windows.Forms.MessageBox.Show("Número de cliente inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        Else
            CLIENTE = 0
        End If


        With My.Forms.frmMovimientos_ventas_facturas_items_base

            ' The dialog opens in edit mode. Unlike adding, it is given Integer.MinValue for the
            ' price list instead of the form's current list.
            .PARAMETRO_NUEVO = False
            .PARAMETRO_TIPO_FORMA_EMISION = TiposFormaEmisionFacturaENUM.MANUAL
            .PARAMETRO_NUMERO_CLIENTE = CLIENTE
            .PARAMETRO_CODIGO_LISTA_PRECIOS = Integer.MinValue
            .PARAMETRO_REGISTRO_PERFIL_VENTA = Integer.MinValue
            .PARAMETRO_TIPO_CONDICION_IVA = Me.txtTipo_condicion_iva.SelectedValue
            .PARAMETRO_TIPO_BENEFICIO_DCTO_567_2019 = TIPO_BENEFICIO_DCTO_567_2019

            ' The dialog is filled from the stored row before it is shown, so it starts with the
            ' current values.
            .txtCodigo.Text = fila.CODIGO
            .txtDescripcion.Text = fila.DESCRIPCION
            .txtTipo_unidad_medida.Text = fila.TIPO_UNIDAD_MEDIDA.ToString
            .txtTipo_porcentaje_iva.Text = fila.TIPO_PORCENTAJE_IVA.ToString
            .txtDescripcion_tipo_porcentaje_iva.Text = oTIPOS_PORCENTAJE_IVA.SELECT_DESCRIPCION(fila.TIPO_PORCENTAJE_IVA)
            .txtPorcentaje_iva.Text = fila.PORCENTAJE_IVA.ToString
            .txtCantidad.Text = fila.CANTIDAD
            .txtPrecio_neto.Text = fila.PRECIO_NETO
            ' Discounts are shown with two decimals and group separators; for example, 1234.5
            ' becomes "1,234.50" under an en-US culture.
            .txtPorcentaje_bonificacion.Text = Format(fila.PORCENTAJE_BONIFICACION, "###,###,##0.00")
            .txtImporte_bonificacion.Text = Format(fila.IMPORTE_BONIFICACION, "###,###,##0.00")
            .txtImpuesto_interno_fijo.Text = fila.IMPUESTO_INTERNO_FIJO.ToString
            .txtImpuesto_iclygn.Text = fila.IMPUESTO_ICLYGN.ToString
            .txtImpuesto_th.Text = fila.IMPUESTO_TH.ToString
            .txtPorcentaje_impuesto_interno.Text = fila.PORCENTAJE_IMPUESTO_INTERNO.ToString
            .txtNumero_lote.Text = fila.NUMERO_LOTE
            .TIPO_ITEM_STOCK = fila.TIPO_ITEM_STOCK

            .ShowDialog()

            If Not .CANCELADO Then
                If Not .CANCELADO Then
                    Me.renglon += 1

                    ' The existing row is edited in place. RENGLON is not changed, so its position
                    ' and any references to its number stay the same.
                    fila.CODIGO = .txtCodigo.Text
                    fila.DESCRIPCION = .txtDescripcion.Text
                    fila.TIPO_PORCENTAJE_IVA = Byte.Parse(.txtTipo_porcentaje_iva.Text)
                    fila.PORCENTAJE_IVA = .PORCENTAJE_IVA
                    fila.TIPO_UNIDAD_MEDIDA = Int16.Parse(.txtTipo_unidad_medida.Text)
                    fila.UNIDAD_MEDIDA = .txtUnidad_medida.Text
                    ' Taxes are looked up again by the possibly new item code, so changing the
                    ' code also changes the tax rates.
                    fila.PORCENTAJE_IMPUESTO_INTERNO = Fenix_Datos_GT.oTABLA_ITEMS_VENTA.SELECT_PORCENTAJE_IMPUESTO_INTERNO(.txtCodigo.Text)
                    fila.IMPUESTO_INTERNO_FIJO = Fenix_Datos_GT.oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_INTERNO_FIJO(.txtCodigo.Text)
                    fila.IMPUESTO_ICLYGN = Fenix_Datos_GT.oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_ICLYGN(.txtCodigo.Text)
                    fila.IMPUESTO_TH = Fenix_Datos_GT.oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_TH(.txtCodigo.Text)

                    fila.CANTIDAD = Format(Decimal.Parse(.txtCantidad.Text), FORMATO_CANTIDAD())
                    fila.PRECIO_NETO = .txtPrecio_neto.Text
                    fila.PORCENTAJE_BONIFICACION = Decimal.Parse(.txtPorcentaje_bonificacion.Text)
                    fila.IMPORTE_BONIFICACION = Decimal.Parse(.txtImporte_bonificacion.Text)

                    fila.NUMERO_LOTE = .txtNumero_lote.Text
                    fila.TIPO_ITEM_STOCK = .TIPO_ITEM_STOCK

                    TOTALIZA()
                End If

            End If

            .Dispose()

        End With

    End Sub

    private sub QuitarToolStripButton_Click(sender As System.Object, e As System.EventArgs) handles QuitarToolStripButton.Click

        ' With no current row, the handler returns without a message.
        If Me.dg.CurrentRow Is Nothing Then
            Exit Sub
        End If

        ' This local renglon hides the form's counter field. It holds the grid row's number.
        Dim renglon As Int16 = Me.dg.CurrentRow.Cells(Me.dgcRenglon.Name).Value

        Dim fila As DataSetMovimientos_ventas_facturas_manual_A.ITEMSRow = Me.dtITEMS.Select("RENGLON = '" & renglon.ToString & "'")(0)

        ' Two checks are made for this local and invoice record. The first looks for remitos that
        ' impute this row; the second looks for remitos that this row imputes. A count above zero
        ' in either one blocks the removal and explains what to undo.
        If oVENTAS_REMITOS_FACTURAS.SELECT_COUNT_REGISTRO_FACTURA_RENGLON_FACTURA(Me.PARAMETRO_NUMERO_LOCAL, Me.PARAMETRO_REGISTRO, renglon) > 0 Then
            oMessageBox.MostrarError("No puede realizarse la operación porque uno o más remitos imputan este renglón.", "Quitar renglón de factura.", "Elimine todas las imputaciones de remitos a este renglón (rectificar imputación de facturas en el módulo Remitos).", Nothing)
            Exit Sub
        End If

        If oVENTAS_FACTURAS_REMITOS.COUNT_VENTAS_FACTURAS_REMITOS(Me.PARAMETRO_NUMERO_LOCAL, Me.PARAMETRO_REGISTRO, renglon) > 0 Then
            oMessageBox.MostrarError("No puede realizarse la operación porque el renglón imputa uno o más remitos.", "Quitar renglón de factura.", "Elimine todas las imputaciones del renglón a los remitos (rectificar imputación de remitos en el módulo Facturación).", Nothing)
            Exit Sub
        End If

        ' The form's renglon counter is not lowered, so rows added later never reuse a removed
        ' number.
        Me.dtITEMS.Rows.Remove(fila)
        TOTALIZA()

    End Sub

    ''' <summary>
    ''' The context-menu items call the toolbar handlers, so each action runs the same path from
    ''' both places.
    ''' </summary>
    Private Sub AgregarToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AgregarToolStripMenuItem.Click
        AgregarItemToolStripButton_Click(sender, e)
    End Sub

    Private Sub ModificarImporteToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ModificarImporteToolStripMenuItem.Click
        ModificarToolStripButton_Click(sender, e)
    End Sub

    Private Sub QuitarToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles QuitarToolStripMenuItem.Click
        QuitarToolStripButton_Click(sender, e)
    End Sub

    private sub txtImporte_impuesto_iclygn_GotFocus(sender As Object, e As System.EventArgs) handles txtImporte_impuesto_iclygn.GotFocus
        ' Selecting all the text on focus makes typing replace the amount instead of adding to it.
        Me.txtImporte_impuesto_iclygn.SelectAll()
    End Sub

    private sub txtImporte_impuesto_iclygn_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) handles txtImporte_impuesto_iclygn.KeyPress
        KeyPressed(e, KeyPressedENUM.DECIMAL)
    End Sub

    ''' <summary>
    ''' A value that parses is reformatted and the totals are recalculated, so "1500.5" becomes
    ''' "1,500.50" (en-US). Text that does not parse is left as it is, and no recalculation happens.
    ''' </summary>
    private sub txtImporte_impuesto_iclygn_LostFocus(sender As Object, e As System.EventArgs) handles txtImporte_impuesto_iclygn.LostFocus
        Dim IMPORTE As Decimal

        If Decimal.TryParse(Me.txtImporte_impuesto_iclygn.Text, IMPORTE) Then
            Me.txtImporte_impuesto_iclygn.Text = Format(IMPORTE, "###,###,##0.00")
            TOTALIZA()
        End If
    End Sub

    private sub txtImporte_impuesto_th_GotFocus(sender As Object, e As System.EventArgs) handles txtImporte_impuesto_th.GotFocus
        Me.txtImporte_impuesto_th.SelectAll()
    End Sub

    private sub txtImporte_impuesto_th_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) handles txtImporte_impuesto_th.KeyPress
        KeyPressed(e, KeyPressedENUM.DECIMAL)
    End Sub

    private sub txtImporte_impuesto_th_LostFocus(sender As Object, e As System.EventArgs) handles txtImporte_impuesto_th.LostFocus
        Dim IMPORTE As Decimal

        ' Same parse, format and recalculate rule as for the ICLYGN amount.
        If Decimal.TryParse(Me.txtImporte_impuesto_th.Text, IMPORTE) Then
            Me.txtImporte_impuesto_th.Text = Format(IMPORTE, "###,###,##0.00")
            TOTALIZA()
        End If

    End Sub

    private sub ImpuestosToolStripButton1_Click(sender As System.Object, e As System.EventArgs) handles ImpuestosToolStripButton1.Click

        With My.Forms.frmMovimientos_ventas_facturas_dialogo_impuestos
            .PARAMETRO_TOOLSTRIP_VISIBLE = True
            ' The dialog gets the form's own tax dataset object to work on. Totals are refreshed
            ' only if the dialog is not cancelled.
            .PARAMETRO_DATASET_VENTAS_FACTURAS_IMPUESTOS = Me.dsMovimientos_ventas_facturas_impuestos
            .ShowDialog()
            If Not .CANCELADO Then
                TOTALIZA()
            End If
            .Dispose()
        End With

    End Sub

    Private Function signo_comprobante() As Integer
        ' The sign comes from the voucher-type table for the selected type.
        signo_comprobante = oTIPOS_COMPROBANTE.SELECT_SIGNO(CShort(Me.txtTipo_comprobante.SelectedValue))
    End Function

    private sub cmdBuscarTipoComprobante_Click(sender As System.Object, e As System.EventArgs) handles cmdBuscarTipoComprobante.Click
        ' A search result of 0 means nothing was chosen. Focus moves to the AFIP code box whether
        ' or not a type was picked.
        If oBuscarTiposComprobante.Buscar = 0 Then
            Me.txtTipo_comprobante_afip.Focus()
            Exit Sub
        End If
        Me.txtTipo_comprobante.SelectedValue = oBuscarTiposComprobante.TIPO
        Me.txtTipo_comprobante_afip.Focus()

    End Sub

    private sub txtTipo_comprobante_SelectedIndexChanged(sender As Object, e As System.EventArgs) handles txtTipo_comprobante.SelectedIndexChanged
        ' With no selection, the AFIP code box is cleared.
        If Me.txtTipo_comprobante.SelectedValue Is Nothing Then
            Me.txtTipo_comprobante_afip.Text = ""
            Exit Sub
        End If

        ' SELECT_TIPO_AFIP returning Int16.MinValue is taken to mean the type has no AFIP code,
        ' and the box is left blank.
        If oTIPOS_COMPROBANTE.SELECT_TIPO_AFIP(Me.txtTipo_comprobante.SelectedValue) <> Int16.MinValue Then
            Me.txtTipo_comprobante_afip.Text = oTIPOS_COMPROBANTE.SELECT_TIPO_AFIP(Me.txtTipo_comprobante.SelectedValue).ToString
        Else
            Me.txtTipo_comprobante_afip.Text = ""
        End If

    End Sub

    private sub txtTipo_comprobante_afip_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) handles txtTipo_comprobante_afip.KeyPress
        KeyPressed(e, KeyPressedENUM.NUMERICO)
    End Sub

    private sub txtTipo_comprobante_afip_LostFocus(sender As Object, e As System.EventArgs) handles txtTipo_comprobante_afip.LostFocus
        ' This is the reverse of the combo sync: trimmed text is looked up as an AFIP code. Empty
        ' text changes nothing.
        Me.txtTipo_comprobante_afip.Text = Me.txtTipo_comprobante_afip.Text.Trim
        If Me.txtTipo_comprobante_afip.Text <> "" Then
            Dim comprobante As Int16
            If Not Int16.TryParse(Me.txtTipo_comprobante_afip.Text, comprobante) Then
                ' Text that is not numeric clears the combo selection. That fires
                ' SelectedIndexChanged, which blanks this box when the index actually changes.
                Me.txtTipo_comprobante.SelectedIndex = -1
                Exit Sub
            End If
            If oTIPOS_COMPROBANTE.EXISTE_TIPO_AFIP(comprobante) = True Then
                ' A known AFIP code selects the matching internal voucher type, and the combo
                ' handler then writes the code back.
                Me.txtTipo_comprobante.SelectedValue = oTIPOS_COMPROBANTE.SELECT_TIPO(comprobante)
                Exit Sub
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns one more than the largest RENGLON among the tax rows. Rows numbered 1, 2 and 5 give
    ''' 6; an empty table gives 1.
    ''' </summary>
    Private Function CaluclaRenglonImpuestos() As Int16
        Dim renglon As Int16 = 0
        For Each Fila As DataSetMovimientos_ventas_facturas_impuestos.VENTAS_FACTURAS_IMPUESTOSRow In Me.dsMovimientos_ventas_facturas_impuestos.VENTAS_FACTURAS_IMPUESTOS
            If renglon < Fila.RENGLON Then
                renglon = Fila.RENGLON
            End If
        Next

        Return renglon + 1
    End Function

    Private Sub BeneficioDto5672019ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles BeneficioDto5672019ToolStripMenuItem.Click
        ' The search opens on the current benefit type. A result of 0 means cancel. The stored
        ' value is read from the search object's property, not from the returned value.
        Dim TIPO As TiposBeneficioInscriptosIVADto5672019 = oBuscar_tipo_beneficio_dcto_567_2019.Buscar(Me.TIPO_BENEFICIO_DCTO_567_2019)
        If TIPO = 0 Then
            Exit Sub
        End If
        Me.TIPO_BENEFICIO_DCTO_567_2019 = oBuscar_tipo_beneficio_dcto_567_2019.TIPO_BENEFICIO_DCTO_5672019
    End Sub

    Private Sub TipoMonedaExtranjeraToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles TipoMonedaExtranjeraToolStripMenuItem.Click
        ' A result of 0 means no currency was chosen, and the current currency stays as it is.
        Dim TIPO As TiposMonedaENUM = oBuscar_tipos_moneda.Buscar(True, 0)
        If TIPO = 0 Then
            Exit Sub
        End If

        Dim COTIZACION As Decimal = Decimal.One
        ' The rate stored for the currency becomes the InputBox default, shown with four decimals.
        Dim COTIZACION_STRING As String = Format(oTIPOS_MONEDA.SELECT_COTIZACION(TIPO), "0.0000")

        COTIZACION_STRING = InputBox("Ingrese la cotización por " & vbNewLine & oTIPOS_MONEDA.SELECT_DESCRIPCION(TIPO), DefaultResponse:=COTIZACION_STRING)

        ' An empty answer, which is also what InputBox returns on Cancel, leaves everything
        ' unchanged. The three currency boxes are updated only after the rate parses, so they
        ' never show a currency with an invalid rate.
        If COTIZACION_STRING <> "" Then
            If Not Decimal.TryParse(COTIZACION_STRING, COTIZACION) Then
                oMessageBox.MostrarError("Importe inválido.", "MOVIMIENTOS > VENTAS > FACTURACION > Moneda", "", Nothing)
                Exit Sub
            End If
            Me.txtTipo_moneda.Text = CByte(TIPO).ToString
            Me.txtSigno_moneda.Text = oTIPOS_MONEDA.SELECT_SIGNO(TIPO)
            ' The rate is stored to four decimals; for example, an entry of 1050.25 is shown as
            ' "1050.2500" under an en-US culture.
            Me.txtCotizacion_moneda.Text = Format(COTIZACION, "0.0000")
        End If
    End Sub

    Private Sub MonedaLocalToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles MonedaLocalToolStripMenuItem.Click
        Me.txtTipo_moneda.Text = CByte(MONEDA_LOCAL).ToString
        Me.txtSigno_moneda.Text = oTIPOS_MONEDA.SELECT_SIGNO(MONEDA_LOCAL)
        ' Local currency always uses a rate of 1, shown as "1.0000" under an en-US culture.
        Me.txtCotizacion_moneda.Text = Format(1, "0.0000")
    End Sub

    Private Sub ListaPreciosToolStripButton1_Click(sender As System.Object, e As System.EventArgs) Handles ListaPreciosToolStripButton1.Click
        ' A result of 0 keeps the current list. Any other code becomes the list used by later Add
        ' calls and is shown in the status bar.
        Dim codigo_lista_precios As Integer = oBuscar_listas_precio.Buscar(Integer.MinValue)

        If codigo_lista_precios = 0 Then
            Exit Sub
        End If

        Me.PARAMETRO_CODIGO_LISTA_PRECIOS = codigo_lista_precios
        Me.txtCodigoListaPreciosToolStripStatusLabel6.Text = Me.PARAMETRO_CODIGO_LISTA_PRECIOS.ToString

    End Sub

End Class
