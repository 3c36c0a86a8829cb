' Builds and edits the invoice item lines held in the form's ITEMS table, and sets the invoice
' currency. Lines arrive three ways: a weighed-product barcode is parsed and handed to ADD_ITEM;
' the add button, its menu item or the Insert key open the item dialog and copy its fields into a
' new row; the modify path loads a selected row into the same dialog and writes the results back.
' New rows take their number from the shared renglon counter, and each path calls TOTALIZA once
' the table has changed. The currency handlers write a currency type, its sign and a rate into
' three text boxes.
#Region "Imports"
Imports GALBERIX.Module1
Imports GALBERIX.Module2
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla
Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports Fenix_Datos_GT.oTABLA_LOG_SISTEMA
Imports ZenlaNix
#End Region

Partial Public Class frmMovimientos_ventas_facturas_C
    Inherits System.Windows.Forms.Form

#Region "Variables y constantes"

#End Region

#Region "Controles"

#End Region


#Region "Funciones y procedimientos"

    ''' <summary>
    ''' Reads a weighed-product barcode. The PLU digits follow PREFIJO_CODIGO_BARRA_PESABLES, and
    ''' the next LONGITUD_IMPORTE_BARRAS_PESABLES digits are read either as hundredths of a sale
    ''' amount or as thousandths of a quantity. It returns True only after a row has been added.
    ''' Every rejection shows a message and returns False.
    ''' </summary>
    Private Function ParseEscanerCodigoPesables(ByVal codigo_escanner As String) As Boolean
        Dim codigo, plu_barra, descripcion_item_venta, tipo_stock As String
        Dim cantidad_determinada_por_el_escaner, precio As Decimal
        Dim tipoCodigoBarraEnum As mTiposGeneral.TiposCodigoBarraENUM
        Dim UP_importe_total_bruto_con_iva As Decimal

        plu_barra = ""
        codigo = ""
        descripcion_item_venta = ""

        ' A price list and an IVA condition must be selected before parsing, because the price
        ' lookup further down uses the selected list.
        If txtCodigo_lista_precios.SelectedValue Is Nothing Then
            oMessageBox.MostrarError("Código de lista de precios inválido.", _
                                     "MOVIMIENTOS > VENTAS > FACTURA B > Escaner", "", Nothing)
            txtCodigo_lista_precios.Focus()
            Return False
        End If

        If txtTipo_condicion_iva.SelectedValue Is Nothing Then
            oMessageBox.MostrarError("No ha seleccionado la condicón frente al IVA.", _
                                    "MOVIMIENTOS > VENTAS > FACTURA B > Escaner", "", Nothing)
            txtTipo_condicion_iva.Focus()
            Return False
        End If


        ' Codes shorter than 12 characters are rejected before any Substring call runs on them.
        If codigo_escanner.Length < 12 Then
            MessageBox.Show("Código de pesables incorrecto.", _
                             "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If


        ' Converting the PLU slice to Integer and back drops leading zeros, so the digits 00042
        ' become "42". A non-numeric slice throws an exception here instead of returning False.
        plu_barra = Integer.Parse(codigo_escanner.Substring(PREFIJO_CODIGO_BARRA_PESABLES.Length, LONGITUD_PLU_BARRAS_PESABLES)).ToString.Trim

        ' The amount or weight field starts right after the prefix and the PLU digits.
        Dim UP_importe_barra_pesables As String = codigo_escanner.Substring((PREFIJO_CODIGO_BARRA_PESABLES.Length + LONGITUD_PLU_BARRAS_PESABLES), LONGITUD_IMPORTE_BARRAS_PESABLES)


        'Existe el plu?
        If Integer.Parse(plu_barra) <> 0 Then
            ' A nonzero PLU must exist as a CODIGO_PLU barcode; the item code is then looked up
            ' from it.
            If Not oTABLA_ITEMS_VENTA.EXISTE_CODIGO_BARRAS(mTiposGeneral.TiposCodigoBarraENUM.CODIGO_PLU, plu_barra) Then
                oMessageBox.MostrarError("Código de PLU incorrecto.", _
                                        "MOVIMIENTOS > VENTAS > FACTURACION > FACTURAS A > Codigo pesable", "", Nothing)
                Return False
            End If
            codigo = oTABLA_ITEMS_VENTA.SELECT_CODIGO_POR_CODIGO_BARRAS(mTiposGeneral.TiposCodigoBarraENUM.CODIGO_PLU, plu_barra)
        Else
            ' A PLU of zero falls back to an interactive department search. An empty CODIGO means
            ' no item was chosen, so nothing is added.
            oBuscar_items_venta_sin_precio.BuscarDepartamento()

            If oBuscar_items_venta_sin_precio.CODIGO = "" Then
                Return False
            Else
                codigo = oBuscar_items_venta_sin_precio.CODIGO
            End If

        End If

        ' The description and the unit-of-measure type come from the first item row. The price
        ' comes from the selected list and may be zero, which the code handles below.
        Dim dt_item_venta As DataTable = oTABLA_ITEMS_VENTA.SELECT_DATATABLE(codigo)
        Dim row As DataRow = dt_item_venta.Rows(0)
        descripcion_item_venta = row("DESCRIPCION").ToString
        precio = oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO(codigo, txtCodigo_lista_precios.SelectedValue)

        '######################################################''''''''''''###################
        '''''''''Importe incluido en barras pesables
        '''#########################################################''''''''#################
        tipoCodigoBarraEnum = row("TIPO_CODIGO_BARRA")
        ' Holds the whole barcode field as a number, before it is scaled to an amount or a weight.
        Dim pesosEnteros As Decimal

        ' Joining the two slices gives back the whole field, so this TryParse in effect checks
        ' that the field is numeric.
        If Decimal.TryParse(UP_importe_barra_pesables.Substring(0, LONGITUD_IMPORTE_BARRAS_PESABLES - 2) & UP_importe_barra_pesables.Substring(LONGITUD_IMPORTE_BARRAS_PESABLES - 2, 2), pesosEnteros) = False Then
            oMessageBox.MostrarError("El código no tenía el formato correcto.", _
                                     "PUNTO DE VENTA > MOVIMIENOTS > Parse datos del escaner", "", Nothing)
            Return False
        End If


        ' Amount mode applies when the setting for REGISTRO_CUIT returns 1 or the item's barcode
        ' type is PESABLES_IMPORTE_CON_COMA. In every other case the field is read as a weight.
        If oTABLA_CUITS.SELECT_TIPO_DATO_CODIGO_PESABLES(mDB.REGISTRO_CUIT) = 1 _
           Or tipoCodigoBarraEnum = mTiposGeneral.TiposCodigoBarraENUM.PESABLES_IMPORTE_CON_COMA Then

            ' Example: the field 01250 gives 1250 / 100 = 12.50. With a list price of 5.00 the
            ' quantity becomes Redondeo(12.50 / 5.00) = 2.5.
            Dim decimales As Decimal = pesosEnteros / 100

            If decimales <= 0 Then
                MessageBox.Show("El importe total de venta del pesable arrojo cero o negativo.", _
                                "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            ' With a zero list price, the scanned amount becomes the unit price and the quantity
            ' is 1. This lets the zero-price check below pass.
            If precio <> 0 Then
                cantidad_determinada_por_el_escaner = Redondeo(decimales / precio, mVariablesGlobales.DECIMALES_CANTIDAD)
            Else
                precio = decimales
                cantidad_determinada_por_el_escaner = 1
            End If
        Else
            ' Weight mode: the field 01250 gives a quantity of 1.25, and the list price stays as
            ' the unit price.
            If pesosEnteros = 0 Then
                MessageBox.Show("El peso arrojo cero.", _
                                "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            Else
                cantidad_determinada_por_el_escaner = pesosEnteros / 1000
            End If
        End If
        '''##########################################################'''''''''############################
        '''''
        '''' F I N    i m p o r t e   i n c l u i d o   e n   b a r r a s   p e s a b l e s 
        ''''
        ''''
        '''''########################################################################################

        If precio = 0 Then
            oMessageBox.MostrarError("No fue posible incluir el código debido a que el precio resultó cero.", _
                                     "MOVIMIENTOS > PUNTO DE VENTA > Código de barras pesables.", "", Nothing)
            Return False
        Else

            ' In amount mode, rounding to DECIMALES_CANTIDAD can turn a very small amount divided
            ' by a large price into zero, so the quantity is checked again here.
            If cantidad_determinada_por_el_escaner = 0 Then
                MessageBox.Show("La cantidad no puede ser cero.", _
                                "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If


            UP_importe_total_bruto_con_iva = Redondeo(precio * cantidad_determinada_por_el_escaner, 2)


            ' Items registered in the stock-type table require the user to choose a stock type; an
            ' empty choice aborts without adding a row. All other items carry an empty stock type.
            If oTABLA_ITEMS_VENTA_TIPOS_ITEM_STOCK.EXISTE(codigo) Then
                oBuscarTiposItemStock.Buscar(codigo)
                If oBuscarTiposItemStock.TIPO = String.Empty Then
                    Return False
                Else
                    tipo_stock = oBuscarTiposItemStock.TIPO
                End If
            Else
                tipo_stock = String.Empty
            End If


            ' The quantity is formatted into the status label and parsed back for ADD_ITEM. The
            ' stored quantity is therefore the FORMATO_CANTIDAD-rounded value, and the total is
            ' price times that value rounded to 2 places, e.g. 5.00 × 2.5 = 12.50.
            CantidadEscaner2ToolStripStatusLabel.Text = Format(cantidad_determinada_por_el_escaner, mVariablesGlobales.FORMATO_CANTIDAD)

            txtDescripcion.Text = descripcion_item_venta

            ' Scanned items carry an empty lot number.
            Dim IUC As String = ""


            ' The bonus percentage and bonus amount are passed as zero, and the list price is read
            ' again for PRECIO_TABLA_ITEMS.
            ADD_ITEM(codigo, descripcion_item_venta, dt_item_venta.Rows(0).Item("TIPO_UNIDAD_MEDIDA"), _
                                    Decimal.Parse(CantidadEscaner2ToolStripStatusLabel.Text), precio, 0, 0, _
                                    Redondeo(precio * Decimal.Parse(CantidadEscaner2ToolStripStatusLabel.Text), 2), IUC, tipo_stock, txtCodigo_lista_precios.SelectedValue, _
                                    oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO(codigo, txtCodigo_lista_precios.SelectedValue))

            TOTALIZA()
            Return True
        End If

    End Function


    ''' <summary>
    ''' Appends one ITEMS row numbered with the next renglon value, then moves the binding source to
    ''' that row and recalculates the totals. Quantity, price and bonus percentage are stored as
    ''' formatted strings; bonus and total amounts are stored as decimals. The unit description is
    ''' looked up from the unit type.
    ''' </summary>
    Private Sub ADD_ITEM(ByVal codigo As String, ByVal descripcion As String, ByVal tipo_unidad_medida As Short, ByVal cantidad As Decimal, _
                            ByVal precio_final As Decimal, ByVal porcentaje_bonificacion As Decimal, ByVal importe_bonificacion As Decimal, _
                            ByVal importe_total As Decimal, ByVal numero_lote As String, ByVal tipo_item_stock As String, _
                            ByVal codigo_lista_precios As Integer, ByVal precio_tabla_items As Decimal)

        Dim oRow As DataSetMovimientos_ventas_facturas_C.ITEMSRow

        ' The counter goes up before the row is created, so the new line gets the next RENGLON
        ' value. Find and FindByRENGLON later locate rows by this value.
        renglon += 1S
        oRow = dsMovimientos_ventas_facturas.ITEMS.NewITEMSRow
        oRow.RENGLON = renglon
        oRow.CODIGO = codigo
        oRow.DESCRIPCION = descripcion
        oRow.TIPO_UNIDAD_MEDIDA = tipo_unidad_medida
        oRow.UNIDAD_MEDIDA = oTIPOS_UNIDAD_MEDIDA.SELECT_DESCRIPCION(tipo_unidad_medida)
        oRow.CANTIDAD = Format(cantidad, mVariablesGlobales.FORMATO_CANTIDAD).ToString
        oRow.PRECIO = Format(precio_final, mVariablesGlobales.FORMATO_PRECIO)
        oRow.PRECIO_TABLA_ITEMS = oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO(codigo, txtCodigo_lista_precios.SelectedValue)
        oRow.PORCENTAJE_BONIFICACION = Format(porcentaje_bonificacion, "###,###,##0.00")
        oRow.IMPORTE_BONIFICACION = importe_bonificacion
        oRow.IMPORTE_TOTAL = importe_total
        oRow.CANTIDAD_REMITIDO = 0
        oRow.NUMERO_LOTE = numero_lote
        oRow.TIPO_ITEM_STOCK = tipo_item_stock
        oRow.CODIGO_LISTA_PRECIOS = codigo_lista_precios
        oRow.PRECIO_TABLA_ITEMS = precio_tabla_items
        dsMovimientos_ventas_facturas.ITEMS.Rows.Add(oRow)

        ' Selects the new line in the grid by looking up its RENGLON through the binding source.
        bsITEMS.Position = bsITEMS.Find("RENGLON", renglon)

        TOTALIZA()
    End Sub

#End Region


#Region "Tool Strip Files Buttons"
    ''' <summary>
    ''' Adds a line through the item dialog after checking the document type, the client and the
    ''' price list, with an optional price-expiry warning before the row is written.
    ''' </summary>
    Private Sub BuscarItemVentaToolStripButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BuscarItemVentaToolStripButton1.Click
        Dim PROCESS_ID As Integer
        Dim CODIGO As String
        Dim frm As frmMovimientos_ventas_facturas_items_C

        ' When PARAMETRO_REGISTRO_FACTURA_NC holds anything other than Integer.MinValue, the
        ' document is a credit note that voids an invoice, and its lines cannot be changed.
        If PARAMETRO_REGISTRO_FACTURA_NC <> Integer.MinValue Then
            oMessageBox.MostrarError("No puede cambiar notas de crédito que anulan factura.", _
                                  "Quitar renglón en comprobantes NC.", "Si desea emitir notas de crédito por devoluciónes parciales u otros no lo ingrese como nota de crédito de factura.", Nothing)
            Exit Sub
        End If

        'Cierro linea en edición
        If dg.IsCurrentRowDirty Then
            ' An uncommitted edit in the current grid row is cancelled before a new row is added.
            dg.CancelEdit()
        End If


        Dim NUMERO_CLIENTE As Integer
        ' A registered client must parse as a number and exist. Otherwise Integer.MinValue is
        ' passed to the dialog; the modify path passes 0 in this case.
        If Me.opCliente_registrado.Checked Then
            If Not Integer.TryParse(Me.txtNumero_cliente.Text, NUMERO_CLIENTE) Then
                MessageBox.Show("Número de cliente inválido.", _
                                "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            If Not oTABLA_CLIENTES.EXISTE(NUMERO_CLIENTE) Then
                MessageBox.Show("Número de cliente inexistente.", _
                                    "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        Else
            NUMERO_CLIENTE = Integer.MinValue
        End If

        If txtCodigo_lista_precios.SelectedIndex = -1 Then
            MessageBox.Show("Indique el código de lista de precios.", _
                            "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' The process id is kept so that AppActivate can bring this application back to the front
        ' after the search returns.
        PROCESS_ID = Process.GetCurrentProcess.Id
        CODIGO = oBuscar_items_venta_con_precio.Facil(txtCodigo_lista_precios.SelectedValue)
        AppActivate(PROCESS_ID)

        ' An empty code means the search picked nothing, so no dialog opens.
        If Not CODIGO = "" Then
            ' Uses the form's default instance. After Dispose, Visual Basic creates a fresh
            ' instance the next time it is accessed.
            frm = frmMovimientos_ventas_facturas_items_C
            frm.PARAMETRO_TIPO_FORMA_EMISION = PARAMETRO_TIPO_FORMA_EMISION
            frm.PARAMETRO_PERFIL_VENTA = PARAMETRO_REGISTRO_PERFIL_VENTAS
            frm.PARAMETRO_NUMERO_CLIENTE = NUMERO_CLIENTE

            frm.PARAMETRO_CODIGO_LISTA_PRECIOS = txtCodigo_lista_precios.SelectedValue

            frm.txtCodigo.Text = CODIGO

            frm.ShowDialog()

            If Not frm.CANCELADO Then

                ' A price-expiry warning appears only when the list has nonzero validity days and
                ' the item has a price date. Example: a price set 40 days ago with 30 days of
                ' validity reports that it expired 10 days ago. Answering No, which is the default
                ' button, adds nothing.
                If oConfiguracionLocalEmpresa.ALERTA_POR_PRECIO_VENCIDO Then
                    Dim dias_vigencia As Integer

                    dias_vigencia = oTABLA_LISTAS_PRECIOS.SELECT_DIAS_VIGENCIA(txtCodigo_lista_precios.SelectedValue)

                    If Not dias_vigencia = 0 AndAlso Not oTABLA_ITEMS_VENTA_PRECIOS.SELECT_FECHA_PRECIO(frm.txtCodigo.Text, txtCodigo_lista_precios.SelectedValue) = Date.MinValue Then
                        Dim fecha_precio As Date = oTABLA_ITEMS_VENTA_PRECIOS.SELECT_FECHA_PRECIO(frm.txtCodigo.Text, txtCodigo_lista_precios.SelectedValue)

                        If Not fecha_precio = Date.MinValue AndAlso fecha_precio.AddDays(dias_vigencia) < Date.Today Then
                            If MessageBox.Show("El precio del producto expiró hace " & DateDiff(DateInterval.Day, fecha_precio.AddDays(dias_vigencia), Date.Today) & " días." & vbNewLine & vbNewLine & "Ignorar y continuar?", _
                                            "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.No Then

                                frm.Dispose()
                                frm = Nothing
                                Exit Sub
                            End If

                        End If

                    End If


                End If

                ' Copies the dialog's text boxes into a new row. The unit type and the two amounts
                ' are parsed, so non-numeric text in them throws an exception. Unlike ADD_ITEM,
                ' this path does not move the grid position to the new row.
                Dim oRow As DataSetMovimientos_ventas_facturas_C.ITEMSRow
                renglon += 1S
                oRow = dsMovimientos_ventas_facturas.ITEMS.NewITEMSRow
                oRow.RENGLON = renglon
                oRow.CODIGO = frm.txtCodigo.Text
                oRow.DESCRIPCION = frm.txtDescripcion.Text
                oRow.TIPO_UNIDAD_MEDIDA = Short.Parse(frm.txtTipo_unidad_medida.Text)
                oRow.UNIDAD_MEDIDA = frm.txtUnidad_medida.Text
                oRow.CANTIDAD = frm.txtCantidad.Text
                oRow.PRECIO = frm.txtPrecio.Text
                oRow.PORCENTAJE_BONIFICACION = frm.txtPorcentaje_bonificacion.Text
                oRow.IMPORTE_BONIFICACION = Decimal.Parse(frm.txtImporte_bonificacion.Text)
                oRow.IMPORTE_TOTAL = Decimal.Parse(frm.txtImporte_total.Text)
                oRow.CANTIDAD_REMITIDO = 0
                oRow.NUMERO_LOTE = frm.txtNumero_lote.Text
                oRow.TIPO_ITEM_STOCK = frm.TIPO_ITEM_STOCK
                oRow.CODIGO_LISTA_PRECIOS = txtCodigo_lista_precios.SelectedValue
                oRow.PRECIO_TABLA_ITEMS = oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO(frm.txtCodigo.Text, txtCodigo_lista_precios.SelectedValue)
                dsMovimientos_ventas_facturas.ITEMS.AddITEMSRow(oRow)

                TOTALIZA()
            End If

            ' The dialog is disposed whether or not it was cancelled.
            frm.Dispose()
            frm = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Edits the selected line in the item dialog. The guards run in this order: credit note, price
    ''' list, current row, uncommitted row, empty table, delivery-note link, client, and unconfirmed
    ''' RENGLON.
    ''' </summary>
    Private Sub ModificarToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ModificarToolStripButton.Click
        Dim NUMERO_CLIENTE As Integer
        Dim RENGLON_SELECCIONADO As Short
        Dim frm As frmMovimientos_ventas_facturas_items_C
        Dim oRow As DataSetMovimientos_ventas_facturas_C.ITEMSRow

        If PARAMETRO_REGISTRO_FACTURA_NC <> Integer.MinValue Then
            oMessageBox.MostrarError("No puede cambiar notas de crédito que anulan factura.", _
                                  "Quitar renglón en comprobantes NC.", "Si desea emitir notas de crédito por devoluciónes parciales u otros no lo ingrese como nota de crédito de factura.", Nothing)
            Exit Sub
        End If

        If txtCodigo_lista_precios.SelectedIndex = -1 Then
            MessageBox.Show("Indique el código de lista de precios.", _
                            "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If


        If dg.CurrentRow Is Nothing Then
            oMessageBox.MostrarError("Seleccione un renglón.", "Modificar renglón en Comprobantes tipo A.", "", Nothing)
            Exit Sub
        End If

        If dg.IsCurrentRowDirty Then
            oMessageBox.MostrarError("Operación no admitida cuando el renglón no tiene datos o está sin confirmar.", "Modificar renglón de factura en emisión de Comprobantes B.", "Confirme el renglón antes de usar el botón modificar. Para confirmar debe rellenar el código y pulsar Enter o bien avanzar un rengón hacia abajo.", Nothing)
            Exit Sub
        End If

        ' With no item rows there is nothing to look up, so the handler exits silently.
        If dsMovimientos_ventas_facturas.ITEMS.Rows.Count = 0 Then Exit Sub

        'validacion
        If dsVENTAS_FACTURAS.VENTAS_FACTURAS_REMITOS.Select("RENGLON = " & dg.CurrentRow.Cells(dgcRenglon.Name).Value.ToString).Count > 0 Then

            ' The selected RENGLON appears in VENTAS_FACTURAS_REMITOS, so the line can only be
            ' changed through the delivery-note imputation.
            oMessageBox.MostrarError("No puede modificar un Item que imputa remitos. Modifique a traves del botón Imputar remitos.", _
                                    "MOVIMIENTOS > FACTURAS > Modificar item", "", Nothing)

            Exit Sub
        End If

        If Me.opCliente_registrado.Checked Then
            If Not Integer.TryParse(Me.txtNumero_cliente.Text, NUMERO_CLIENTE) Then
                MessageBox.Show("Número de cliente inválido.", _
                                "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            If Not oTABLA_CLIENTES.EXISTE(NUMERO_CLIENTE) Then
                MessageBox.Show("Número de cliente inexistente.", _
                                    "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        Else
            ' An unregistered client is passed as 0 here, while the add path uses
            ' Integer.MinValue.
            NUMERO_CLIENTE = 0
        End If

        RENGLON_SELECCIONADO = dg.CurrentRow.Cells(dgcRenglon.Name).Value
        ' A RENGLON of zero means the grid row has not yet been committed with a number.
        If RENGLON_SELECCIONADO = 0 Then
            oMessageBox.MostrarError("No puede modificar un renglón que aún no está confirmado.", _
                                    "Modificar ítem de factura en Comprobantes C.", "Confirme el renglón moviendo el foco hacia abajo.", Nothing)
            Exit Sub
        End If

        ' RENGLON is the key of ITEMS, so this finds the data row behind the selected grid row.
        oRow = dsMovimientos_ventas_facturas.ITEMS.FindByRENGLON(RENGLON_SELECCIONADO)

        frm = frmMovimientos_ventas_facturas_items_C
        ' The quantity already delivered is passed in so the dialog has it while the quantity is
        ' edited.
        frm.CANTIDAD_REMITIDO = oRow.CANTIDAD_REMITIDO
        frm.PARAMETRO_TIPO_FORMA_EMISION = PARAMETRO_TIPO_FORMA_EMISION
        frm.PARAMETRO_PERFIL_VENTA = PARAMETRO_REGISTRO_PERFIL_VENTAS
        frm.PARAMETRO_NUMERO_CLIENTE = NUMERO_CLIENTE
        ' Disabling the code box and the search keeps the line tied to its item; the write-back
        ' still copies txtCodigo.
        frm.txtCodigo.Enabled = False
        frm.cmdBuscar_item_venta.Enabled = False

        frm.PARAMETRO_CODIGO_LISTA_PRECIOS = txtCodigo_lista_precios.SelectedValue

        frm.txtCodigo.Text = oRow.CODIGO
        frm.txtDescripcion.Text = oRow.DESCRIPCION
        frm.txtCantidad.Text = oRow.CANTIDAD
        frm.txtTipo_unidad_medida.Text = oRow.TIPO_UNIDAD_MEDIDA.ToString
        frm.txtUnidad_medida.Text = oRow.UNIDAD_MEDIDA
        frm.txtPrecio.Text = oRow.PRECIO
        frm.txtPorcentaje_bonificacion.Text = oRow.PORCENTAJE_BONIFICACION
        frm.txtImporte_bonificacion.Text = Format(oRow.IMPORTE_BONIFICACION, "###,###,##0.00")
        frm.txtImporte_total.Text = Format(oRow.IMPORTE_TOTAL, "###,###,##0.00")
        frm.txtNumero_lote.Text = oRow.NUMERO_LOTE
        frm.TIPO_ITEM_STOCK = oRow.TIPO_ITEM_STOCK

        frm.ShowDialog()

        ' The write-back reads the dialog's numeric properties rather than its text boxes, and
        ' reformats them the same way ADD_ITEM does. The price list and PRECIO_TABLA_ITEMS are
        ' refreshed from the currently selected list, while RENGLON and CANTIDAD_REMITIDO stay
        ' unchanged.
        If Not frm.CANCELADO Then
            oRow.CODIGO = frm.txtCodigo.Text
            oRow.DESCRIPCION = frm.txtDescripcion.Text
            oRow.TIPO_UNIDAD_MEDIDA = Short.Parse(frm.txtTipo_unidad_medida.Text)
            oRow.UNIDAD_MEDIDA = frm.txtUnidad_medida.Text
            oRow.CANTIDAD = Format(frm.CANTIDAD, mVariablesGlobales.FORMATO_CANTIDAD)
            oRow.PRECIO = Format(frm.PRECIO, mVariablesGlobales.FORMATO_PRECIO)
            oRow.PORCENTAJE_BONIFICACION = Format(frm.PORCENTAJE_BONIFICACION, "###,###,##0.00")
            oRow.IMPORTE_BONIFICACION = frm.IMPORTE_BONIFICACION
            oRow.IMPORTE_TOTAL = frm.IMPORTE_TOTAL
            oRow.NUMERO_LOTE = frm.txtNumero_lote.Text
            oRow.TIPO_ITEM_STOCK = frm.TIPO_ITEM_STOCK
            oRow.CODIGO_LISTA_PRECIOS = txtCodigo_lista_precios.SelectedValue
            oRow.PRECIO_TABLA_ITEMS = oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO(frm.txtCodigo.Text, txtCodigo_lista_precios.SelectedValue)

            TOTALIZA()
        End If

        frm.Dispose()
        frm = Nothing
    End Sub

#End Region
#Region "TOOL STRIP DGRILLA"
    ''' <summary>
    ''' The context-menu items pass sender and arguments to the toolbar handlers, so the menu runs
    ''' the same checks as the buttons.
    ''' </summary>
    Private Sub BorrarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BorrarToolStripMenuItem.Click
        QuitarToolStripButton_Click(sender, e)
    End Sub
    Private Sub AgregarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AgregarToolStripMenuItem.Click
        BuscarItemVentaToolStripButton1_Click(sender, e)
    End Sub
    Private Sub ModificarImporteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModificarToolStripMenuItem.Click
        ModificarToolStripButton_Click(sender, e)
    End Sub
#End Region
#Region "Grilla"
    ''' <summary>
    ''' The border style shows whether the grid has focus: single line when focused, 3D otherwise.
    ''' </summary>
    Private Sub dg_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dg.GotFocus
        dg.BorderStyle = BorderStyle.FixedSingle
    End Sub

    Private Sub dg_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dg.LostFocus
        dg.BorderStyle = BorderStyle.Fixed3D
    End Sub

    ''' <summary>
    ''' Handled is set before the add handler runs, so the grid does not also process the Insert key
    ''' itself.
    ''' </summary>
    Private Sub dg_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dg.KeyDown
        If e.KeyCode = Keys.Insert Then 'si se apreta insert
            e.Handled = True
            BuscarItemVentaToolStripButton1_Click(sender, e) 'Agrega nuevo Item 
        End If
    End Sub
#End Region

#Region "Monedas"

    ''' <summary>
    ''' The user picks a currency, and the stored rate for it is offered as the default in an
    ''' InputBox. An empty reply, which is also what Cancel gives, leaves the currency fields
    ''' unchanged. A valid rate is shown with four decimals, e.g. 1234.5 becomes 1234.5000.
    ''' </summary>
    Private Sub TipoMonedaExtranjeraToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TipoMonedaExtranjeraToolStripMenuItem.Click
        Dim tipo_moneda As mTiposGeneral.TiposMonedaENUM
        Dim importe As Decimal = 1
        Dim valor As String

        tipo_moneda = oBuscar_tipos_moneda.Buscar(True, mTiposGeneral.TiposMonedaENUM.SIN_ESPECIFICAR)
        valor = oTIPOS_MONEDA.SELECT_COTIZACION(tipo_moneda).ToString
        valor = InputBox("Ingrese la cotización por " & vbNewLine & oTIPOS_MONEDA.SELECT_DESCRIPCION(tipo_moneda), "", valor)

        If Not valor = "" Then
            If Not Decimal.TryParse(valor, importe) Then
                oMessageBox.MostrarError("Importe inválido.", _
                                        "MOVIMIENTOS > VENTAS > FACTURACION > Moneda", "", Nothing)
                Exit Sub
            End If

            txtTipo_moneda.Text = tipo_moneda
            txtSigno_moneda.Text = oTIPOS_MONEDA.SELECT_SIGNO(tipo_moneda)
            txtCotizacion_moneda.Text = Format(importe, "0.0000")
        End If
    End Sub

    ''' <summary>
    ''' The local currency always has a rate of 1, shown as 1.0000, and its sign is looked up like
    ''' that of any other currency.
    ''' </summary>
    Private Sub MonedaLocalToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TipoMonedaLocalToolStripMenuItem.Click
        txtTipo_moneda.Text = MONEDA_LOCAL
        txtSigno_moneda.Text = oTIPOS_MONEDA.SELECT_SIGNO(MONEDA_LOCAL)
        txtCotizacion_moneda.Text = Format(1, "0.0000")
    End Sub
#End Region
End Class
