' Handles part of a type-B sales invoice form: it fills eventual-client data from a contributor
' lookup dialog, opens dialogs that impute orders or add sale items, and turns scanner input into
' invoice lines. Typed or scanned text goes from txtEscaner to ParseEscaner, which sets a pending
' quantity, resolves a barcode or internal code, and hands off to ParseEscanerCodigoNormal or
' ParseEscanerCodigoPesables. New lines are added to dsMovimientos_ventas_factura.ITEMS, numbered
' from the shared renglon counter, and followed by TOTALIZA. Every add path needs a selected price
' list and an IVA condition first, and each handler checks for them before doing anything else.
Option Explicit On
Option Infer Off

Imports System.Data.SqlClient
Imports ZenlaNix.oConfiguracionLocalEmpresa
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Partial Public Class frmMovimientos_ventas_facturas_B
    Inherits System.Windows.Forms.Form

#Region "Funciones de conversión"

    ''' <summary>
    ''' Shows the lookup dialog modally, then switches the form to an eventual client and copies the
    ''' returned general data into the header fields. Nothing is copied when the dialog is cancelled
    ''' or returns no person or no general data.
    ''' </summary>
    Private Sub ContribuyenteAFIPToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DesdeServidorAFIPToolStripMenuItem.Click
        With frmBuscar_WS_PadronA5
            .ShowDialog()
            If .CANCELADO = False Then
                opCliente_eventual.Checked = True
                Dim contribuyente As FE.WSPadronA5.personaReturn = .PERSONA5
                If contribuyente IsNot Nothing Then
                    If contribuyente.datosGenerales IsNot Nothing Then
                        ' If() with two arguments uses razonSocial unless it is Nothing, so people
                        ' without a company name show as "apellido nombre". The result is cut to
                        ' 40 characters, so a 55-character name keeps its first 40.
                        txtNombre.Text = Strings.Left(If(contribuyente.datosGenerales.razonSocial, contribuyente.datosGenerales.apellido & " " & contribuyente.datosGenerales.nombre), 40)
                        txtNumero_documento.Text = contribuyente.datosGenerales.idPersona.ToString
                        txtTipo_documento.SelectedValue = mTiposGeneral.TiposDocumentoENUM.CUIT
                        ' The fiscal address is used without a Nothing check; only datosGenerales
                        ' is checked above. Street is cut to 20 characters and locality to 40.
                        Dim direccion_fiscal As FE.WSPadronA5.domicilio = contribuyente.datosGenerales.domicilioFiscal
                        txtCalle.Text = Strings.Left(direccion_fiscal.direccion, 20)
                        txtLocalidad.Text = Strings.Left(direccion_fiscal.localidad, 40)
                        txtCP.Text = direccion_fiscal.codPostal
                        ' Maps the province id from the lookup result to the local province code
                        ' that the combo's SelectedValue expects.
                        txtCodigo_provincia.SelectedValue = oTIPOS_PROVINCIA.SELECT_CODIGO(direccion_fiscal.idProvincia)
                    End If
                End If
            End If
            ' The dialog is disposed on every path, cancelled or not, once its values have been
            ' read.
            .Dispose()
        End With
    End Sub

#End Region

#Region "ToolStrip"

    ''' <summary>
    ''' Validates the header before opening the order-imputation dialog: the IVA condition must be
    ''' set, the client must be registered and must exist, and a price list must be chosen. Each
    ''' failed check shows a message and exits, with nothing changed.
    ''' </summary>
    Private Sub ImputacionPedidosToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImputacionPedidosToolStripButton1.Click

        If txtTipo_condicion_iva.SelectedValue Is Nothing Then
            oMessageBox.MostrarError("Condición en IVA del cliente inválido.", "Comprobante A", "", Nothing)
            Exit Sub
        End If

        ' An uncommitted grid edit is dropped so that it does not reach the item table before
        ' AcceptChanges runs.
        If dg.IsCurrentRowDirty = True Then dg.CancelEdit()

        ' Commits all pending row states in ITEMS. Added and modified rows become Unchanged, and
        ' rows marked deleted are removed.
        Me.dsMovimientos_ventas_factura.ITEMS.AcceptChanges()

        If opCliente_eventual.Checked = True Then
            MessageBox.Show("No puede imputar remitos si la venta es a cliente enventual.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim Numero_cliente As Integer

        ' cliente
        If Integer.TryParse(txtNumero_cliente.Text, Numero_cliente) = True Then
            If oTABLA_CLIENTES.EXISTE(Numero_cliente) = False Then
                MessageBox.Show("Número de cliente inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNumero_cliente.Focus()
                Exit Sub
            End If
        Else
            MessageBox.Show("Número de cliente inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero_cliente.Focus()
            Exit Sub
        End If

        If txtCodigo_lista_precios.SelectedIndex = -1 Then
            MessageBox.Show("Indique el código de lista de precios.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' The dialog works directly on the form's VENTAS_FACTURAS_PEDIDOS table. Only a confirmed
        ' (not cancelled) result is passed to PROCESA_IMPUTACION_PEDIDO.
        With frmMovimientos_ventas_facturas_dialogo_imputar_pedidos
            .PARAMETRO_DATATABLE_VENTAS_FACTURAS_PEDIDOS = Me.dsVENTAS_FACTURAS.VENTAS_FACTURAS_PEDIDOS
            .PARAMETRO_NUMERO_CLIENTE = Numero_cliente
            .ShowDialog()
            If .CANCELADO = False Then
                PROCESA_IMPUTACION_PEDIDO(.RETORNO_IMPUTACIONES_PEDIDOS)
            End If
            .Dispose()
        End With
    End Sub

#Region "ToolStrip GENERAL"

    ''' <summary>
    ''' Adds one sale item chosen through the item search. It validates the form state, opens either
    ''' the base or the final item dialog depending on TIPO_PRECIO_VENTA_MANUAL_FACTURA_B, appends
    ''' the confirmed line to ITEMS, and can roll that line back if its price has expired. The
    ''' scanner's F3 key calls it too.
    ''' </summary>
    Private Sub BuscarItemVentaToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuscarItemVentaToolStripButton1.Click

        ' Integer.MinValue is the "not set" value. Any other value means the form edits a credit
        ' note tied to an invoice, and its lines may not be changed here.
        If PARAMETRO_REGISTRO_FACTURA_NC <> Integer.MinValue Then
            oMessageBox.MostrarError("No puede cambiar notas de crédito que anulan factura.",
                                     "Quitar renglón en comprobantes NC.",
                                     "Si desea emitir notas de crédito por devoluciónes parciales u otros no lo ingrese como nota de crédito de factura.",
                                     Nothing)
            Exit Sub
        End If

        ' A pending grid edit is discarded here instead of searching. CancelEdit reverts only the
        ' pending edit of the current row, and the button has to be pressed again to search.
        If Me.dg.IsCurrentRowDirty = True Then
            Me.dg.CancelEdit()
            Me.bsITEMS.CancelEdit()
            Exit Sub
        End If

        Dim Numero_cliente As Integer

        ' Only a registered client's number is checked. An eventual client sends Integer.MinValue
        ' to the item dialog as "no client".
        If Me.opCliente_registrado.Checked Then
            If Integer.TryParse(txtNumero_cliente.Text, Numero_cliente) Then
                If oTABLA_CLIENTES.EXISTE(Numero_cliente) = False Then
                    MessageBox.Show("Número de cliente inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            Else
                MessageBox.Show("Número de cliente inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        Else
            Numero_cliente = Integer.MinValue
        End If

        If txtTipo_condicion_iva.SelectedValue Is Nothing Then
            oMessageBox.MostrarError("Seleccione la condición frente al IVA.",
                                     "ATENCION",
                                     "MOVIMIENTOS > FACTURACION > FACTURAS B > Buscar item de venta",
                                     Nothing)
            txtTipo_condicion_iva.Focus()
            Exit Sub
        End If

        If txtCodigo_lista_precios.SelectedIndex = -1 Then
            MessageBox.Show("Indique el código de lista de precios.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCodigo_lista_precios.Focus()
            Exit Sub
        End If

        ' The search returns the chosen item code, or an empty string when nothing was chosen.
        ' AppActivate with this process's id then brings the application's window back to the
        ' front after the search window.
        Dim PID As Integer = Process.GetCurrentProcess.Id
        Dim codigo_par As String = oBuscar_items_venta_con_precio.Facil(CInt(txtCodigo_lista_precios.SelectedValue))
        AppActivate(PID)
        If Not codigo_par = "" Then
            ' The line counter is saved before any row is added. Later, renglon <>
            ' renglon_anterior tells whether this call really added a line, which the expiry
            ' rollback depends on.
            Dim renglon_anterior As Integer = renglon
            ' Two dialog variants. The base dialog supplies the net price from its txtPrecio_neto
            ' text and IVA from its PORCENTAJE_IVA property. The final dialog supplies PRECIO_NETO
            ' and IMPORTE_BONIFICACION_NETO as properties and the IVA percentage as text.
            If TIPO_PRECIO_VENTA_MANUAL_FACTURA_B = mTiposGeneral.TiposPrecioManualVentaENUM.CON_AUTOCOMPLETADO Then
                With frmMovimientos_ventas_facturas_items_base
                    .PARAMETRO_NUEVO = True
                    .txtCodigo.Text = codigo_par.ToString
                    .PARAMETRO_TIPO_FORMA_EMISION = PARAMETRO_TIPO_FORMA_EMISION
                    .PARAMETRO_NUMERO_CLIENTE = Numero_cliente
                    .PARAMETRO_CODIGO_LISTA_PRECIOS = CInt(Me.txtCodigo_lista_precios.SelectedValue)
                    .PARAMETRO_REGISTRO_PERFIL_VENTA = PARAMETRO_REGISTRO_PERFIL_VENTAS
                    .PARAMETRO_TIPO_CONDICION_IVA = CType(CByte(txtTipo_condicion_iva.SelectedValue), mTiposGeneral.TiposCondicionIVAClientesENUM)
                    .PARAMETRO_TIPO_BENEFICIO_DCTO_567_2019 = Fenix_Datos_GT.Module2.TiposBeneficioInscriptosIVADto5672019.NONE
                    .ShowDialog()
                    If .CANCELADO = False Then
                        If .CANCELADO = False Then
                            ' renglon is bumped only after the dialog is confirmed, so a cancelled
                            ' dialog uses no line number.
                            renglon += CType(1, Short)
                            Dim row_ITEMS As DataSetMovimientos_ventas_facturas.ITEMSRow
                            row_ITEMS = Me.dsMovimientos_ventas_factura.ITEMS.NewITEMSRow()
                            row_ITEMS.RENGLON = renglon
                            row_ITEMS.CODIGO = .txtCodigo.Text
                            row_ITEMS.DESCRIPCION = .txtDescripcion.Text
                            row_ITEMS.TIPO_UNIDAD_MEDIDA = Short.Parse(.txtTipo_unidad_medida.Text)
                            row_ITEMS.UNIDAD_MEDIDA = .txtUnidad_medida.Text
                            row_ITEMS.TIPO_PORCENTAJE_IVA = Byte.Parse(.txtTipo_porcentaje_iva.Text)
                            row_ITEMS.PORCENTAJE_IVA = .PORCENTAJE_IVA
                            ' Internal-tax values are read from the item table by code, not taken
                            ' from the dialog.
                            row_ITEMS.PORCENTAJE_IMPUESTO_INTERNO = oTABLA_ITEMS_VENTA.SELECT_PORCENTAJE_IMPUESTO_INTERNO(codigo_par)
                            row_ITEMS.IMPUESTO_INTERNO_FIJO = oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_INTERNO_FIJO(codigo_par)
                            row_ITEMS.IMPUESTO_ICLYGN = oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_ICLYGN(codigo_par)
                            row_ITEMS.IMPUESTO_TH = oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_TH(codigo_par)
                            ' Quantity and price go through format strings built from
                            ' DECIMALES_CANTIDAD and DECIMALES_PRECIO, so the stored values carry
                            ' those configured decimals. Bonus percentage and amount use 2
                            ' decimals.
                            row_ITEMS.CANTIDAD = Strings.Format(Decimal.Parse(.txtCantidad.Text), FORMATO_NUMERICO_SIMPLE(DECIMALES_CANTIDAD))
                            row_ITEMS.PRECIO_NETO = Strings.Format(Decimal.Parse(.txtPrecio_neto.Text), FORMATO_NUMERICO_SIMPLE(DECIMALES_PRECIO))
                            row_ITEMS.PORCENTAJE_BONIFICACION = Strings.Format(Decimal.Parse(.txtPorcentaje_bonificacion.Text), FORMATO_NUMERICO_SIMPLE(2))
                            row_ITEMS.IMPORTE_BONIFICACION_NETO = Strings.Format(Decimal.Parse(.txtImporte_bonificacion.Text), FORMATO_NUMERICO_SIMPLE(2))
                            ' A line added here starts with nothing delivered.
                            row_ITEMS.CANTIDAD_REMITIDO = Decimal.Zero
                            row_ITEMS.NUMERO_LOTE = .txtNumero_lote.Text
                            row_ITEMS.TIPO_ITEM_STOCK = .TIPO_ITEM_STOCK
                            row_ITEMS.CODIGO_LISTA_PRECIOS = CInt(Me.txtCodigo_lista_precios.SelectedValue)
                            row_ITEMS.PRECIO_TABLA_ITEMS = oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO(.txtCodigo.Text, CInt(Me.txtCodigo_lista_precios.SelectedValue))
                            Me.dsMovimientos_ventas_factura.ITEMS.AddITEMSRow(row_ITEMS)
                            ' Moves the binding source to the new line so the grid selects it.
                            Me.bsITEMS.Position = Me.bsITEMS.Find("RENGLON", renglon)
                            TOTALIZA()
                        End If
                    End If
                    .Dispose()
                End With
            Else
                With frmMovimientos_ventas_facturas_items_final
                    .PARAMETRO_NUEVO = True
                    .txtCodigo.Text = codigo_par.ToString
                    .PARAMETRO_TIPO_FORMA_EMISION = PARAMETRO_TIPO_FORMA_EMISION
                    .PARAMETRO_NUMERO_CLIENTE = Numero_cliente
                    .PARAMETRO_CODIGO_LISTA_PRECIOS = CInt(Me.txtCodigo_lista_precios.SelectedValue)
                    .PARAMETRO_REGISTRO_PERFIL_VENTA = PARAMETRO_REGISTRO_PERFIL_VENTAS
                    .PARAMETRO_TIPO_CONDICION_IVA = CType(CByte(txtTipo_condicion_iva.SelectedValue), mTiposGeneral.TiposCondicionIVAClientesENUM)
                    .PARAMETRO_TIPO_BENEFICIO_DCTO_567_2019 = Fenix_Datos_GT.Module2.TiposBeneficioInscriptosIVADto5672019.NONE
                    .ShowDialog()
                    If .CANCELADO = False Then
                        ' Same row-building steps as the base branch, but without repositioning
                        ' the binding source afterwards.
                        renglon += CType(1, Short)
                        Dim row_ITEMS As DataSetMovimientos_ventas_facturas.ITEMSRow
                        row_ITEMS = Me.dsMovimientos_ventas_factura.ITEMS.NewITEMSRow()
                        row_ITEMS.RENGLON = renglon
                        row_ITEMS.CODIGO = .txtCodigo.Text
                        row_ITEMS.DESCRIPCION = .txtDescripcion.Text
                        row_ITEMS.TIPO_UNIDAD_MEDIDA = Short.Parse(.txtTipo_unidad_medida.Text)
                        row_ITEMS.UNIDAD_MEDIDA = .txtUnidad_medida.Text
                        row_ITEMS.PORCENTAJE_IMPUESTO_INTERNO = oTABLA_ITEMS_VENTA.SELECT_PORCENTAJE_IMPUESTO_INTERNO(codigo_par)
                        row_ITEMS.IMPUESTO_INTERNO_FIJO = oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_INTERNO_FIJO(codigo_par)
                        row_ITEMS.IMPUESTO_ICLYGN = oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_ICLYGN(codigo_par)
                        row_ITEMS.IMPUESTO_TH = oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_TH(codigo_par)
                        row_ITEMS.CANTIDAD = Strings.Format(Decimal.Parse(.txtCantidad.Text), FORMATO_NUMERICO_SIMPLE(DECIMALES_CANTIDAD))
                        row_ITEMS.PRECIO_NETO = Strings.Format(.PRECIO_NETO, FORMATO_NUMERICO_SIMPLE(DECIMALES_PRECIO))
                        row_ITEMS.PORCENTAJE_BONIFICACION = Strings.Format(Decimal.Parse(.txtPorcentaje_bonificacion.Text), FORMATO_NUMERICO_SIMPLE(2))
                        row_ITEMS.IMPORTE_BONIFICACION_NETO = Strings.Format(.IMPORTE_BONIFICACION_NETO, FORMATO_NUMERICO_SIMPLE(2))
                        row_ITEMS.TIPO_PORCENTAJE_IVA = Byte.Parse(.txtTipo_porcentaje_iva.Text)
                        row_ITEMS.PORCENTAJE_IVA = Decimal.Parse(.txtPorcentaje_iva.Text)
                        row_ITEMS.PRECIO_TABLA_ITEMS = Decimal.Parse(.txtPrecio_tabla_items.Text)
                        row_ITEMS.CANTIDAD_REMITIDO = Decimal.Zero
                        row_ITEMS.NUMERO_LOTE = .txtNumero_lote.Text
                        row_ITEMS.TIPO_ITEM_STOCK = .TIPO_ITEM_STOCK
                        row_ITEMS.CODIGO_LISTA_PRECIOS = CInt(Me.txtCodigo_lista_precios.SelectedValue)
                        row_ITEMS.PRECIO_TABLA_ITEMS = oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO(.txtCodigo.Text, CInt(Me.txtCodigo_lista_precios.SelectedValue))
                        Me.dsMovimientos_ventas_factura.ITEMS.AddITEMSRow(row_ITEMS)
                        TOTALIZA()
                    End If
                    .Dispose()
                End With
            End If
            ' Alerta de vigencia.
            If ALERTA_POR_PRECIO_VENCIDO = True Then
                Dim dias_vencimiento As Integer = oTABLA_LISTAS_PRECIOS.SELECT_DIAS_VIGENCIA(CInt(Me.txtCodigo_lista_precios.SelectedValue))
                If dias_vencimiento <> 0 Then
                    If oTABLA_ITEMS_VENTA_PRECIOS.SELECT_FECHA_PRECIO(codigo_par, CInt(Me.txtCodigo_lista_precios.SelectedValue)) <> Date.MinValue Then
                        Dim fecha_precio As Date = oTABLA_ITEMS_VENTA_PRECIOS.SELECT_FECHA_PRECIO(codigo_par, CInt(Me.txtCodigo_lista_precios.SelectedValue))
                        If Not fecha_precio = Date.MinValue Then
                            ' Example: price dated day 0, validity 30, today is day 35. Then 0 +
                            ' 30 < 35, and the message says the price expired 5 days ago.
                            If fecha_precio.AddDays(dias_vencimiento) < Today Then
                                ' The default button is No. Answering No removes the line only if
                                ' this call actually added one; when the dialog was cancelled,
                                ' nothing is undone.
                                If MessageBox.Show("El precio del producto expiró hace " & DateDiff(DateInterval.Day, fecha_precio.AddDays(dias_vencimiento), Today) & " días." & vbCrLf & vbCrLf & "Ignorar y continuar?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.No AndAlso renglon <> renglon_anterior Then
                                    ' Finds the added line by its number. Delete on a row still in
                                    ' the Added state removes it from the table at once. The
                                    ' counter is restored so the next line reuses that number, and
                                    ' the totals are recalculated.
                                    Dim rows_agregados() As DataRow = Me.dsMovimientos_ventas_factura.ITEMS.Select("RENGLON = " & renglon.ToString)
                                    If rows_agregados.Length > 0 Then rows_agregados(0).Delete()
                                    renglon = renglon_anterior
                                    TOTALIZA()
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If

    End Sub

#End Region

#End Region

#Region "Código de barra"

    ''' <summary>
    ''' Scanned or typed characters are upper-cased as they arrive, so codes are always looked up in
    ''' upper case.
    ''' </summary>
    Private Sub txtEscaner_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtEscaner.KeyPress
        e.KeyChar = UCase(e.KeyChar)
    End Sub

    ''' <summary>
    ''' Keyboard hub for the scanner box. Enter processes the text, F3 opens the item search and
    ''' returns focus here, F10 issues the document, and Escape cancels the form.
    ''' </summary>
    Private Sub txtEscaner_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEscaner.KeyDown

        If e.KeyCode = Keys.Enter Then
            ParseEscaner(txtEscaner.Text)

        ElseIf e.KeyCode = Keys.F3 Then
            BuscarItemVentaToolStripButton1_Click(sender, e)
            txtEscaner.Focus()

        ElseIf e.KeyCode = Keys.F10 Then
            e.Handled = True
            ' F10 needs at least one grid row. It then runs the first visible issuing command, in
            ' this order: fiscal printer, CAE request, type 1001 save.
            If dg.Rows.Count = 0 Then
                MessageBox.Show("No hay renglones.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            If Me.cmdImprimirImpresoraFiscal.Visible = True Then
                cmdImprimirImpresoraFiscal_Click(sender, e)
            ElseIf Me.cmdSolicitarCAE.Visible = True Then
                cmdSolicitarCAE_Click(sender, e)
            ElseIf Me.cmdGrabarTipo1001.Visible = True Then
                cmdGrabarTipo1001_Click(sender, e)
            End If

        ElseIf e.KeyCode = Keys.Escape Then
            ' cancelar
            e.Handled = True
            cmdCancelar_Click(sender, e)

        ElseIf e.KeyCode = Keys.Tab Then
            e.Handled = True

        End If

    End Sub

    ''' <summary>
    ''' Reads the scanner text by its first character. "*" sets the quantity for the next items, "'"
    ''' marks a typed internal item code, and anything else is a barcode. The box is cleared after
    ''' each handled entry, but a lone "'" is left as typed. Empty text is ignored.
    ''' </summary>
    Private Sub ParseEscaner(ByVal codigo_escaner As String)
        If Not txtEscaner.Text.Length = 0 Then
            ' cantidad
            If txtEscaner.Text.Substring(0, 1) = "*" Then
                Dim cantidad_agregar As Decimal
                If Decimal.TryParse(ReemplazoPuntoDecimalConSeparadorDecimalWindows(txtEscaner.Text.Substring(1, txtEscaner.Text.Length - 1)), cantidad_agregar) Then
                    CantidadEscaner2ToolStripStatusLabel.Text = Format(Redondeo(cantidad_agregar, DECIMALES_CANTIDAD), FORMATO_NUMERICO_SIMPLE(DECIMALES_CANTIDAD))
                End If
                txtEscaner.Text = ""
            ElseIf codigo_escaner.Substring(0, 1) = "'" Then
                If txtCodigo_lista_precios.SelectedValue Is Nothing Then
                    MessageBox.Show("Debe indicar la lista de precios.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtCodigo_lista_precios.Focus()
                    txtEscaner.Text = ""
                    Exit Sub
                End If
                ' buscar codigo existente
                If Not codigo_escaner.Length = 1 Then
                    ParseEscanerCodigoNormal(codigo_escaner.Substring(1, codigo_escaner.Length - 1))
                    txtEscaner.Text = ""
                    Exit Sub
                End If
            Else
                If Not txtEscaner.Text.Trim.Length = 0 Then
                    If txtCodigo_lista_precios.SelectedValue Is Nothing Then
                        MessageBox.Show("Debe indicar la lista de precios.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        txtCodigo_lista_precios.Focus()
                        txtEscaner.Text = ""
                        Exit Sub
                    End If
                    Dim esPESABLE As Boolean = True

                    ' A barcode counts as weighable only if it is exactly 13 characters long and
                    ' starts with PREFIJO_CODIGO_BARRA_PESABLES. All other codes take the
                    ' normal-barcode path.
                    If codigo_escaner.Length = 13 Then
                        If txtEscaner.Text.Substring(0, PREFIJO_CODIGO_BARRA_PESABLES.Length) = PREFIJO_CODIGO_BARRA_PESABLES Then
                            esPESABLE = True
                        Else
                            esPESABLE = False
                        End If
                    Else
                        esPESABLE = False
                    End If
                    ' solo codigos normales
                    If Not esPESABLE Then
                        ' Normal barcodes must exist as NORMAL_ESCANER barcodes. They are resolved
                        ' to the item code before ParseEscanerCodigoNormal is called.
                        If oTABLA_ITEMS_VENTA.EXISTE_CODIGO_BARRAS(mTiposGeneral.TiposCodigoBarraENUM.NORMAL_ESCANER,
                                                     codigo_escaner) = False Then
                            MessageBox.Show("Código de barras inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            txtEscaner.Text = ""
                            Exit Sub
                        End If
                        Dim codigo_buscar As String = oTABLA_ITEMS_VENTA.SELECT_CODIGO_POR_CODIGO_BARRAS(mTiposGeneral.TiposCodigoBarraENUM.NORMAL_ESCANER, codigo_escaner)
                        ParseEscanerCodigoNormal(codigo_buscar)
                    Else
                        ParseEscanerCodigoPesables(codigo_escaner)
                    End If
                    txtEscaner.Text = ""
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds and adds one invoice line for an item code. Returns False without adding anything if
    ''' the IVA condition is missing, the code cannot be resolved or does not exist, or the
    ''' stock-type selection returns nothing. Returns True after ADD_ITEM.
    ''' </summary>
    Private Function ParseEscanerCodigoNormal(ByVal escaner As String) As Boolean
        Dim cantidad As Decimal
        If txtTipo_condicion_iva.SelectedValue Is Nothing Then
            oMessageBox.MostrarError("No ha seleccionado la condicón frente al IVA.",
                                     "MOVIMIENTOS > VENTAS > FACTURA B > Escaner",
                                     "",
                                     Nothing)
            txtTipo_condicion_iva.Focus()
            Return False
        End If
        Dim codigo_buscar As String
        ' An argument of exactly 13 characters is treated as a barcode and resolved again. Any
        ' other length is taken as the item code itself.
        If escaner.Length = 13 Then
            codigo_buscar = oTABLA_ITEMS_VENTA.SELECT_CODIGO_POR_CODIGO_BARRAS(mTiposGeneral.TiposCodigoBarraENUM.NORMAL_ESCANER, escaner)
        Else
            codigo_buscar = escaner
        End If
        If codigo_buscar = "" Then
            MessageBox.Show("Código de barra inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If

        If Not oTABLA_ITEMS_VENTA.EXISTE(codigo_buscar) Then
            oMessageBox.MostrarError("Código inexistente.",
                                     "MOVIMIENTOS > FACTURAS",
                                     "",
                                     Nothing)
            Return False
        End If
        Dim descripcion As String = ""
        Dim TABLA_ITEMS_VENTA As New DataTable
        ' Reads the item row for the current company (mDB.REGISTRO_CUIT). Rows(0) is read without
        ' a check, relying on the EXISTE check above to guarantee a row.
        Using da As New SqlClient.SqlDataAdapter("SELECT * FROM TABLA_ITEMS_VENTA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO",
                                                mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            da.SelectCommand.Parameters.AddWithValue("@CODIGO", codigo_buscar)
            da.Fill(TABLA_ITEMS_VENTA)
        End Using
        With TABLA_ITEMS_VENTA.Rows(0)
            ' Description rules: non-TIQUE documents use DESCRIPCION. TIQUE documents also use
            ' DESCRIPCION unless short descriptions are on. In that case they use
            ' DESCRIPCION_TIQUE, or, when it is empty, the first 20 characters of DESCRIPCION.
            If Not PARAMETRO_TIPO_FORMA_EMISION = mTiposGeneral.TiposFormaEmisionFacturaENUM.TIQUE Then
                descripcion = .Item("DESCRIPCION").ToString
            Else
                If IMPRIMIR_DESCRIPCION_CORTA = False Then
                    descripcion = .Item("DESCRIPCION").ToString
                Else
                    If Not .Item("DESCRIPCION_TIQUE").ToString = "" Then
                        descripcion = .Item("DESCRIPCION_TIQUE").ToString
                    Else
                        descripcion = Strings.Left(.Item("DESCRIPCION").ToString, 20)
                    End If
                End If
            End If
            Dim TIPO_STOCK As String
            ' Items with stock types need a choice through oBuscarTiposItemStock. An empty TIPO
            ' after the search ends the add with False. Items without stock types get an empty
            ' type.
            If oTABLA_ITEMS_VENTA_TIPOS_ITEM_STOCK.EXISTE(codigo_buscar) = True Then
                oBuscarTiposItemStock.Buscar(codigo_buscar)
                If oBuscarTiposItemStock.TIPO = String.Empty Then
                    Return False
                Else
                    TIPO_STOCK = oBuscarTiposItemStock.TIPO
                End If
            Else
                TIPO_STOCK = String.Empty
            End If
            Dim precio_neto As Decimal = oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO(codigo_buscar, CInt(txtCodigo_lista_precios.SelectedValue))
            ' The IVA type depends on both the client's IVA condition and the item. Its percentage
            ' is looked up and passed as the rate to CALCULA_PRECIO_FINAL.
            Dim tipo_sobretasa As mTiposGeneral.TiposPorcentajeIvaENUM = mDB.DeterminarTipoPorcentajeIVADcto567ExeptoInscriptos(CType(CByte(txtTipo_condicion_iva.SelectedValue), mTiposGeneral.TiposCondicionIVAClientesENUM), codigo_buscar)
            Dim sobretasa As Decimal = oTIPOS_PORCENTAJE_IVA.SELECT_PORCENTAJE(tipo_sobretasa)
            Dim impuesto_interno_fijo As Decimal = CDec(.Item("IMPUESTO_INTERNO_FIJO"))
            Dim impuesto_iclygn As Decimal = CDec(.Item("IMPUESTO_ICLYGN"))
            Dim impuesto_th As Decimal = CDec(.Item("IMPUESTO_TH"))
            Dim Precio_final As Decimal
            ' A zero net price only triggers a warning. The line is still added, with a final
            ' price of 0 and therefore a line amount of 0.
            If precio_neto <> 0 Then
                Precio_final = mDB.CALCULA_PRECIO_FINAL(precio_neto, sobretasa, cantidad, impuesto_interno_fijo, impuesto_iclygn, impuesto_th)
            Else
                oMessageBox.MostrarExclamacion("El precio no está establecido.", "MOVIMIENTOS > VENTAS > FACTURACION > FACTURA B")
                Precio_final = 0
            End If
            Dim OBSERVACION As String = ""
            ' The quantity is read from the status label set by a "*" entry. The line amount is
            ' the final price times that quantity, rounded to 2 decimals; for example, 12.10 × 2.5
            ' gives 30.25. The two zeros are passed as the bonus values, and the list price is
            ' read again for the list-price argument.
            ADD_ITEM(codigo_buscar,
                        descripcion,
                        CShort(.Item("TIPO_UNIDAD_MEDIDA")),
                        .Item("UNIDAD_MEDIDA").ToString,
                        Decimal.Parse(CantidadEscaner2ToolStripStatusLabel.Text),
                        precio_neto,
                        Precio_final,
                        tipo_sobretasa,
                        0,
                        0,
                        Redondeo(Precio_final * Decimal.Parse(CantidadEscaner2ToolStripStatusLabel.Text), 2),
                        cantidad,
                        impuesto_interno_fijo,
                        impuesto_iclygn,
                        impuesto_th,
                        OBSERVACION,
                        TIPO_STOCK,
                        CInt(txtCodigo_lista_precios.SelectedValue),
                        oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO(codigo_buscar, CInt(txtCodigo_lista_precios.SelectedValue)))
        End With
        Return True
    End Function

#End Region

End Class
