' Recalculates and shows the totals of a sales invoice, and handles the toolbar and menu actions
' that change its items, taxes or currency. TOTALIZA checks the discount, VAT condition and client
' fields, then drops item rows whose RENGLON is 0. It passes the grid dataset to
' oMovimientos_ventas_facturas_totaliza.TOTALIZA_AB, which fills dsVENTAS_FACTURAS. It then sums
' those rows into the form's SUMA_ fields, checks that debit and credit agree and writes the text
' boxes. The taxes dialog and the price-difference action call TOTALIZA after changing data, and
' the price-difference action also advances the shared renglon counter. The currency handlers only
' set the currency code, sign and exchange-rate text boxes.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT.oTABLA_CLIENTES
Imports Fenix_Datos_GT.oTABLA_ITEMS_VENTA
Imports Fenix_Datos_GT.oTIPOS_COMPROBANTE
Imports Fenix_Datos_GT.oTIPOS_MONEDA
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Datos_GT.oTABLA_ITEMS_VENTA_LISTA_PRECIOS
Imports Fenix_Datos_GT.oTABLA_COMPROBANTES_VENTA
Imports Fenix_Datos_GT.oTABLA_COMPROBANTES_VENTA_ITEMS
Imports Fenix_Datos_GT.oTABLA_COMPROBANTES_VENTA_IMPUESTOS
Imports Fenix_Datos_GT.oTIPOS_PORCENTAJE_IVA
Imports Fenix_Datos_GT.mVariablesGlobales
Imports Fenix_Datos_GT.oTIPOS_PUNTOS_VENTA
Imports Fenix_Datos_GT.oTABLA_ITEMS_VENTA_STOCK_LOTES
Imports Fenix_Datos_GT.oTABLA_BONIFICACIONES_REGLAS
Imports Fenix_Datos_GT.oTABLA_BONIFICACIONES_REGLAS_DEFINICIONES
Imports Fenix_Datos_GT.oTABLA_BONIFICACIONES_REGLAS_FECHAS
Imports Fenix_Datos_GT.oTABLA_BONIFICACIONES_REGLAS_CLIENTES
Imports Fenix_Datos_GT.oTABLA_BONIFICACIONES_REGLAS_ITEMS_VENTA
Imports Fenix_Datos_GT.oTABLA_ASIENTOS
Imports Fenix_Datos_GT.oTABLA_PERFILES_VENTA
Imports Fenix_Datos_GT.oTABLA_MENU
Imports Fenix_Mensajes_Pantalla

Imports Gma.QrCodeNet

Partial Public Class frmMovimientos_ventas_facturas_B
    Inherits System.Windows.Forms.Form

#Region "VARIABLES"

#End Region

#Region "RUTINAS"

    ''' <summary>
    ''' Returns False on an unparsable discount, no VAT condition selected, a non-numeric or unknown
    ''' client, a failed TOTALIZA_AB call or an accounting difference above 1. The first cases
    ''' return before any SUMA_ field is touched. The last one returns after the sums are recomputed
    ''' but before any text box is written, so the screen keeps the previous totals.
    ''' </summary>
    Private Function TOTALIZA() As Boolean
        ' Remembers the grid column in use so that the same column can be made current again after
        ' the row cleanup below; with no current cell, column 0 is used.
        Dim ITEM_ENABLED As Integer
        If Not dg.CurrentCell Is Nothing Then
            ITEM_ENABLED = dg.CurrentCell.ColumnIndex
        Else
            ITEM_ENABLED = 0
        End If

        'Controla PORCENTAJE_DESCUENTO
        If Not Decimal.TryParse(txtPorcentaje_descuento.Text, PORCENTAJE_DESCUENTO) Then
            Return False
        End If

        'Controla TIPO_CONDICION_IVA
        If txtTipo_condicion_iva.SelectedValue Is Nothing Then
            Return False
        End If

        'Variables
        Dim NUMERO_CLIENTE As Integer
        ' An empty client box is allowed. In that case Integer.MinValue is what TOTALIZA_AB
        ' receives as the client number, while typed text must parse and exist in the clients
        ' table.
        If Not txtNumero_cliente.Text = "" Then
            If Not Integer.TryParse(txtNumero_cliente.Text, NUMERO_CLIENTE) Then
                Return False
            End If
            If Not oTABLA_CLIENTES.EXISTE(NUMERO_CLIENTE) Then
                Return False
            End If
        Else
            NUMERO_CLIENTE = Integer.MinValue
        End If
        ' The sign of the current voucher type is looked up on every call and passed on to
        ' TOTALIZA_AB.
        Dim TIPO_SIGNO As Int16 = oTIPOS_COMPROBANTE.SELECT_SIGNO(PARAMETRO_TIPO_COMPROBANTE)

        ' Pending edits are committed so that the RENGLON filter sees current values. Select
        ' returns an array, so removing rows inside the loop does not break the enumeration, and
        ' the second AcceptChanges commits the result.
        Me.dsMovimientos_ventas_factura.ITEMS.AcceptChanges()
        For Each ITEM As DataSetMovimientos_ventas_facturas.ITEMSRow In Me.dsMovimientos_ventas_factura.ITEMS.Select("RENGLON = 0")
            Me.dsMovimientos_ventas_factura.ITEMS.RemoveITEMSRow(ITEM)
        Next
        Me.dsMovimientos_ventas_factura.ITEMS.AcceptChanges()

        'Acomoda los renglones
        If Not dg.CurrentRow Is Nothing Then
            ' Removing rows can move or clear the grid's current cell, so the saved column index
            ' is reapplied to whatever row is now current.
            dg.CurrentCell = dg.CurrentRow.Cells(ITEM_ENABLED)
        End If

        'Totaliza
        If Not GALBERIX.oMovimientos_ventas_facturas_totaliza.TOTALIZA_AB(Me.dsVENTAS_FACTURAS, Me.dsMovimientos_ventas_factura, GALBERIX.oMovimientos_ventas_facturas_impuestos_calculo.dsMovimientos_ventas_facturas_impuestos, PARAMETRO_TIPO_COMPROBANTE, TIPO_SIGNO, NUMERO_CLIENTE, PARAMETRO_PUNTO_VENTA, txtTipo_condicion_iva.SelectedValue, PARAMETRO_TIPO_ACTIVIDAD, PORCENTAJE_DESCUENTO - PORCENTAJE_RECARGO_CTACTE) Then
            Return False
        End If

        'Muestra
        Me.SUMA_IMPORTE_DESCUENTO = 0
        Me.SUMA_IMPORTE_GRAVADO = 0
        Me.SUMA_IMPORTE_EXENTO = 0
        Me.SUMA_IMPORTE_NO_GRAVADO = 0
        Me.SUMA_IMPORTE_IVA = 0
        Me.SUMA_IMPORTE_IMPUESTOS_INTERNOS = 0
        Me.SUMA_IMPORTE_IMPUESTO_ICLYGN = 0
        Me.SUMA_IMPORTE_IMPUESTO_TH = 0
        Me.SUMA_IMPORTE_PERCEPCION_IVA_NO_CATEGORIZADO = 0
        Me.SUMA_IMPORTE_DESCUENTO_FINAL = 0
        Me.SUMA_IMPORTE_SUBTOTAL = 0

        ' These item rows are the ones TOTALIZA_AB has just filled, not the grid rows, so the
        ' totals always reflect the last calculation.
        For Each ITEM As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMSRow In Me.dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS
            Me.SUMA_IMPORTE_DESCUENTO = Me.SUMA_IMPORTE_DESCUENTO + ITEM.IMPORTE_DESCUENTO
            Me.SUMA_IMPORTE_GRAVADO = Me.SUMA_IMPORTE_GRAVADO + ITEM.IMPORTE_GRAVADO
            Me.SUMA_IMPORTE_EXENTO = Me.SUMA_IMPORTE_EXENTO + ITEM.IMPORTE_EXENTO
            Me.SUMA_IMPORTE_NO_GRAVADO = Me.SUMA_IMPORTE_NO_GRAVADO + ITEM.IMPORTE_NO_GRAVADO
            Me.SUMA_IMPORTE_IVA = Me.SUMA_IMPORTE_IVA + ITEM.IMPORTE_IVA
            Me.SUMA_IMPORTE_IMPUESTOS_INTERNOS = Me.SUMA_IMPORTE_IMPUESTOS_INTERNOS + ITEM.IMPORTE_IMPUESTOS_INTERNOS
            Me.SUMA_IMPORTE_IMPUESTO_ICLYGN = Me.SUMA_IMPORTE_IMPUESTO_ICLYGN + ITEM.IMPORTE_IMPUESTO_ICLYGN
            Me.SUMA_IMPORTE_IMPUESTO_TH = Me.SUMA_IMPORTE_IMPUESTO_TH + ITEM.IMPORTE_IMPUESTO_TH
            Me.SUMA_IMPORTE_PERCEPCION_IVA_NO_CATEGORIZADO = Me.SUMA_IMPORTE_PERCEPCION_IVA_NO_CATEGORIZADO + ITEM.IMPORTE_PERCEPCION_IVA_NO_CATEGORIZADO
            Me.SUMA_IMPORTE_SUBTOTAL = Me.SUMA_IMPORTE_SUBTOTAL + ITEM.IMPORTE_TOTAL
            ' The item discount is grossed up by its VAT and internal-tax rates to get the amount
            ' shown to the customer. For example, a discount of 100 at 21% VAT and 0% internal tax
            ' adds 100 * (1 + 0.21 + 0) = 121.
            Me.SUMA_IMPORTE_DESCUENTO_FINAL = Me.SUMA_IMPORTE_DESCUENTO_FINAL + (ITEM.IMPORTE_DESCUENTO * (1 + (ITEM.PORCENTAJE_IVA / 100) + (ITEM.PORCENTAJE_IMPUESTO_INTERNO / 100)))
        Next

        Me.SUMA_IMPORTE_PERCEPCION_IIBB = 0
        Me.SUMA_IMPORTE_PERCEPCION_MUNICIPAL = 0
        Me.SUMA_IMPORTE_TASA_FORESTAL = 0
        Me.SUMA_IMPORTE_OTROS_TRIBUTOS = 0
        ' IIBB, municipal and forestry amounts are rounded to 2 decimals row by row, while
        ' OTROS_TRIBUTOS rows are added unrounded and rounded only as a total below.
        ' PERCEPCION_IVA rows match a case with no body, and any other type is not added to any
        ' sum.
        For Each IMPUESTO As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOSRow In Me.dsVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOS
            Select Case IMPUESTO.TIPO_IMPUESTO
                Case TiposImpuestosENUM.PERCEPCION_IIBB
                    Me.SUMA_IMPORTE_PERCEPCION_IIBB = Me.SUMA_IMPORTE_PERCEPCION_IIBB + Redondeo(IMPUESTO.IMPORTE, 2)
                Case TiposImpuestosENUM.PERCEPCION_MUNICIPAL
                    Me.SUMA_IMPORTE_PERCEPCION_MUNICIPAL = Me.SUMA_IMPORTE_PERCEPCION_MUNICIPAL + Redondeo(IMPUESTO.IMPORTE, 2)
                Case TiposImpuestosENUM.TASA_FORESTAL
                    Me.SUMA_IMPORTE_TASA_FORESTAL = Me.SUMA_IMPORTE_TASA_FORESTAL + Redondeo(IMPUESTO.IMPORTE, 2)
                Case TiposImpuestosENUM.OTROS_TRIBUTOS
                    Me.SUMA_IMPORTE_OTROS_TRIBUTOS = Me.SUMA_IMPORTE_OTROS_TRIBUTOS + IMPUESTO.IMPORTE

                Case TiposImpuestosENUM.PERCEPCION_IVA
            End Select
        Next

        ' Each component is rounded to 2 decimals before combining. For example, a subtotal of
        ' 1210.004 becomes 1210.00; minus a final discount of 121.00 gives 1089.00; plus 30.00 of
        ' IIBB gives 1119.00.
        Me.SUMA_IMPORTE_TOTAL = Redondeo(Me.SUMA_IMPORTE_SUBTOTAL, 2) - Redondeo(Me.SUMA_IMPORTE_DESCUENTO_FINAL, 2) + Redondeo(Me.SUMA_IMPORTE_PERCEPCION_IVA_NO_CATEGORIZADO, 2) + Redondeo(Me.SUMA_IMPORTE_PERCEPCION_IIBB, 2) + Redondeo(Me.SUMA_IMPORTE_PERCEPCION_MUNICIPAL, 2) + Redondeo(Me.SUMA_IMPORTE_TASA_FORESTAL, 2) + Redondeo(Me.SUMA_IMPORTE_OTROS_TRIBUTOS, 2)

        Dim IMPORTE_DEBE As Decimal
        Dim IMPORTE_HABER As Decimal
        ' The debit side is the rounded invoice total. The credit side rebuilds that total from
        ' the net, exempt, non-taxed, VAT, internal and other tax components, each rounded
        ' separately, so REDONDEO_CONTABLE holds the rounding gap between the two ways of adding.
        IMPORTE_DEBE = Redondeo(Me.SUMA_IMPORTE_TOTAL, 2)
        IMPORTE_HABER = Redondeo(Me.SUMA_IMPORTE_GRAVADO, 2) + Redondeo(Me.SUMA_IMPORTE_EXENTO, 2) + Redondeo(Me.SUMA_IMPORTE_NO_GRAVADO, 2) + Redondeo(Me.SUMA_IMPORTE_IVA, 2) + Redondeo(Me.SUMA_IMPORTE_PERCEPCION_IVA_NO_CATEGORIZADO, 2) + Redondeo(Me.SUMA_IMPORTE_IMPUESTOS_INTERNOS, 2) + Redondeo(Me.SUMA_IMPORTE_IMPUESTO_ICLYGN, 2) + Redondeo(Me.SUMA_IMPORTE_IMPUESTO_TH, 2) + Redondeo(Me.SUMA_IMPORTE_PERCEPCION_IIBB, 2) + Redondeo(Me.SUMA_IMPORTE_PERCEPCION_MUNICIPAL, 2) + Redondeo(Me.SUMA_IMPORTE_TASA_FORESTAL, 2) + Redondeo(Me.SUMA_IMPORTE_OTROS_TRIBUTOS, 2)

        Me.REDONDEO_CONTABLE = IMPORTE_DEBE - IMPORTE_HABER
        ' Only a positive difference greater than 1 stops here: the message is shown and TOTALIZA
        ' returns False, as its other early returns do; the form stays open.
        If Me.REDONDEO_CONTABLE > 1 Then
            oMessageBox.MostrarError("Redondeo contable necesario REDONDEO_CONTABLE = IMPORTE_DEBE - IMPORTE_HABER es muy grande. COMUNIQUESE CON EL SOPORTE TECNICO.", "MOVIMIENTOS > FACTURACION", "", Nothing)
            Return False
        End If

        ' The subtotal and total use a fixed thousands pattern, while the discount uses
        ' FORMATO_NUMERICO_SIMPLE(2). In the other-taxes box, IIBB and municipal are added before
        ' rounding, whereas forestry and other taxes are rounded on their own.
        txtImporte_subtotal.Text = Format(Me.SUMA_IMPORTE_SUBTOTAL, "###,###,##0.00")
        txtImporte_descuento.Text = Format(Redondeo(Me.SUMA_IMPORTE_DESCUENTO_FINAL, 2), FORMATO_NUMERICO_SIMPLE(2))
        txtImporte_percepcion_iva_no_categorizado.Text = Format(Redondeo(Me.SUMA_IMPORTE_PERCEPCION_IVA_NO_CATEGORIZADO, 2), "###,###,##0.00")
        txtImporte_otros_impuestos.Text = Format(Redondeo(Me.SUMA_IMPORTE_PERCEPCION_IIBB + Me.SUMA_IMPORTE_PERCEPCION_MUNICIPAL, 2) + Redondeo(Me.SUMA_IMPORTE_TASA_FORESTAL, 2) + Redondeo(Me.SUMA_IMPORTE_OTROS_TRIBUTOS, 2), "###,###,##0.00")
        txtImporte_total.Text = Format(Me.SUMA_IMPORTE_TOTAL, "###,###,##0.00")
        ' The scanner quantity label is reset to 1, shown with the configured number of quantity
        ' decimals.
        CantidadEscaner2ToolStripStatusLabel.Text = Format(1, FORMATO_NUMERICO_SIMPLE(DECIMALES_CANTIDAD))

        ' Once the grid holds any item, the client number, client search, new-client and
        ' client-type options are locked, so the client cannot change under existing lines; an
        ' empty grid unlocks them again.
        If Me.dsMovimientos_ventas_factura.ITEMS.Count > 0 Then
            txtNumero_cliente.Enabled = False
            cmdBuscarCliente.Enabled = False
            cmdNuevo_cliente.Enabled = False
            opCliente_registrado.Enabled = False
            opCliente_eventual.Enabled = False
            opConsumidor_final.Enabled = False
        Else
            txtNumero_cliente.Enabled = True
            cmdBuscarCliente.Enabled = True
            cmdNuevo_cliente.Enabled = True
            opCliente_registrado.Enabled = True
            opCliente_eventual.Enabled = True
            opConsumidor_final.Enabled = True
        End If

        Return True
    End Function

#End Region

#Region "EVENTOS"

    ''' <summary>
    ''' The dialog edits the same tax dataset that TOTALIZA passes to TOTALIZA_AB, and it shows its
    ''' toolbar only if the sales profile allows changing taxes. Totals are recomputed only when the
    ''' dialog was not cancelled, and the default form instance is disposed afterwards.
    ''' </summary>
    Private Sub ImpuestosToolStripButton1_Click(sender As Object, e As EventArgs) Handles ImpuestosToolStripButton1.Click
        With frmMovimientos_ventas_facturas_dialogo_impuestos
            .PARAMETRO_DATASET_VENTAS_FACTURAS_IMPUESTOS = oMovimientos_ventas_facturas_impuestos_calculo.dsMovimientos_ventas_facturas_impuestos
            .PARAMETRO_TOOLSTRIP_VISIBLE = oTABLA_PERFILES_VENTA.ADMITIR_MODIFICAR_IMPUESTOS(Me.PARAMETRO_REGISTRO_PERFIL_VENTAS)
            .ShowDialog()
            If Not .CANCELADO Then
                Call TOTALIZA()
            End If
            .Dispose()
        End With
    End Sub

    Private Sub dg_GotFocus(sender As Object, e As EventArgs) Handles dg.GotFocus
        dg.BorderStyle = BorderStyle.FixedSingle
    End Sub

    Private Sub dg_LostFocus(sender As Object, e As EventArgs) Handles dg.LostFocus
        dg.BorderStyle = BorderStyle.Fixed3D
    End Sub

    ''' <summary>
    ''' Insert opens the item search, the same action as its toolbar button; setting Handled stops
    ''' the grid from also processing the key.
    ''' </summary>
    Private Sub dg_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dg.KeyDown
        Select Case e.KeyCode
            Case Keys.Insert
                e.Handled = True
                Call BuscarItemVentaToolStripButton1_Click(sender, e)
        End Select
    End Sub

    Private Sub TipoMonedaExtranjeraToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TipoMonedaExtranjeraToolStripMenuItem.Click
        ' A currency of 0 means the search was closed without a choice, and nothing is changed.
        Dim TIPO_MONEDA As TiposMonedaENUM = oBuscar_tipos_moneda.Buscar(True, 0)

        If TIPO_MONEDA = 0 Then
            Exit Sub
        End If

        ' The local currency keeps a rate of 1. For a foreign currency, the stored rate is offered
        ' as the default answer; an empty answer (including Cancel) leaves silently, and text that
        ' does not parse as a decimal shows an error.
        Dim COTIZACION As Decimal = 1
        If TIPO_MONEDA <> MONEDA_LOCAL Then
            Dim IMPORTE As String = CStr(SELECT_COTIZACION(TIPO_MONEDA))
            IMPORTE = InputBox("Ingrese la cotización por " & vbCrLf & oTIPOS_MONEDA.SELECT_DESCRIPCION(TIPO_MONEDA), "", IMPORTE)
            If IMPORTE = "" Then
                Exit Sub
            Else
                If Not Decimal.TryParse(IMPORTE, COTIZACION) Then
                    oMessageBox.MostrarError("Importe inválido.", "MOVIMIENTOS > VENTAS > FACTURACION > Moneda", "", Nothing)
                    Exit Sub
                End If
            End If
        End If

        ' The stale-rate check runs for whichever currency was chosen, local included, and
        ' compares the stored quote date with today. Answering No leaves the text boxes unchanged.
        If SELECT_FECHA_COTIZACION(TIPO_MONEDA) < Today Then
            If oMessageBox.MostrarPregunta("La cotización es obsoleta." & vbCrLf & vbCrLf & "Ignoara y continuar?", "MOVIMIENTOS > VENTAS > FACTURACION", MessageBoxDefaultButton.Button2, MessageBoxIcon.Question) = DialogResult.No Then
                Exit Sub
            End If
        End If

        ' The code, sign and rate are written only to the text boxes; the rate is shown with 4
        ' decimals, and nothing here recalculates the totals.
        Me.txtTipo_moneda.Text = TIPO_MONEDA
        Me.txtSigno_moneda.Text = oTIPOS_MONEDA.SELECT_SIGNO(TIPO_MONEDA)
        Me.txtCotizacion_moneda.Text = Format(COTIZACION, "0.0000")
    End Sub

    Private Sub MonedaLocalToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MonedaLocalToolStripMenuItem.Click
        ' Restores the local currency with a fixed rate of 1, with no prompt and no date check.
        Me.txtTipo_moneda.Text = MONEDA_LOCAL
        Me.txtSigno_moneda.Text = oTIPOS_MONEDA.SELECT_SIGNO(MONEDA_LOCAL)
        Me.txtCotizacion_moneda.Text = Format(1, "0.0000")
    End Sub


#End Region

    '------------------------  para saber  ---------------------------
    Private Sub ImputarFacturaConDiferenciasToolStripButton1_Click(sender As Object, e As EventArgs) Handles ImputarFacturaConDiferenciasToolStripButton1.Click
        ' Builds extra invoice lines for price differences on earlier invoices of the typed
        ' client. The client box must hold an integer, checked before the selection dialog opens.
        Dim CANCELADO As Boolean = False

        'Verifica que se ingresaron facturas para hacer el calculo de diferencia
        Dim FACTURAS As New DataSetMovimientos_ventas_facturas_calculo_diferencia_precios

        Dim NUMERO_CLIENTE_FACTURAS As Integer
        If Not Integer.TryParse(Me.txtNumero_cliente.Text, NUMERO_CLIENTE_FACTURAS) Then
            oMessageBox.MostrarError("Número de cliente inválido.", "MOVIMIENTOS > VENTAS > FACTURAS > Factura por cambios de precio.", "", Nothing)
            Exit Sub
        End If

        'Busca las facturas que se van a analizar
        With frmMovimientos_ventas_facturas_calcular_diferencia_precios_seleccionar_facturas
            ' Requires a numeric client number in the text box.
            .PARAMETRO_NUMERO_CLIENTE = NUMERO_CLIENTE_FACTURAS
            .ShowDialog()
            ' The cancel flag is copied before Dispose so that it can still be read when deciding
            ' whether to calculate.
            CANCELADO = .CANCELADO
            If Not .CANCELADO Then
                ' Only checked invoices are copied into the local dataset, keeping just
                ' NUMERO_LOCAL and REGISTRO as input for CalcularDiferencia.
                For a As Integer = 0 To .FACTURAS.FACTURAS.Count - 1
                    If .FACTURAS.FACTURAS(a).CHECKED Then
                        Dim FACTURA As DataSetMovimientos_ventas_facturas_calculo_diferencia_precios.FACTURASRow = FACTURAS.FACTURAS.NewFACTURASRow
                        FACTURA.NUMERO_LOCAL = .FACTURAS.FACTURAS(a).NUMERO_LOCAL
                        FACTURA.REGISTRO = .FACTURAS.FACTURAS(a).REGISTRO
                        FACTURAS.FACTURAS.AddFACTURASRow(FACTURA)
                    End If
                Next
            End If
            .Dispose()
        End With

        'Calcula
        If Not CANCELADO Then
            ' The differences are summed across all rows. Positive and negative differences that
            ' cancel out to exactly 0 also end here with the no-differences message.
            Dim DIFERENCIAS As DataSetMovimientos_ventas_facturas_calculo_diferencia_precios = oMovimientos_ventas_facturas_calcular_diferencia_precios_seleccionar_facturas_buscar.CalcularDiferencia(FACTURAS)

            Dim SUMA_IMPORTE_ITEMS_DIFERENCIA As Decimal = 0D
            For a As Integer = 0 To DIFERENCIAS.IMPORTES_DIFERENCIA.Count - 1
                SUMA_IMPORTE_ITEMS_DIFERENCIA = SUMA_IMPORTE_ITEMS_DIFERENCIA + DIFERENCIAS.IMPORTES_DIFERENCIA(a).IMPORTE_DIFERENCIA
            Next
            If SUMA_IMPORTE_ITEMS_DIFERENCIA = 0D Then
                oMessageBox.MostrarError("No se encontraron diferencias por cambio de precios.", "MOVIMIENTOS > VENTAS > FACTURAS > Factura por cambios de precio.", "", Nothing)
                Exit Sub
            End If

            'Codigo del producto para asentar la diferencia
            Dim NUMERO_CLIENTE As Integer = Integer.Parse(Me.txtNumero_cliente.Text)

            ' The user picks the item used to post the difference lines, searched within the
            ' selected price list. An empty code means no item was chosen, and the action ends
            ' without adding lines or messages.
            Dim COD_ITEM_VENTAS As String = oBuscar_items_venta_con_precio.Facil(Me.txtCodigo_lista_precios.SelectedValue)
            If Not COD_ITEM_VENTAS = "" Then
                'Agrega el renglon para la diferencia del precio
                Dim CONTADOR_RENGLONES As Integer = 0
                ' Adds one line per non-zero difference, numbered by incrementing the form's
                ' renglon field so numbering continues after existing lines. Each line has
                ' quantity 1, the difference as net price, the VAT type of that difference and
                ' zero internal taxes. After the loop, the binding source is moved to the last
                ' line and TOTALIZA runs.
                For a As Integer = 0 To DIFERENCIAS.IMPORTES_DIFERENCIA.Count - 1
                    With DIFERENCIAS.IMPORTES_DIFERENCIA(a)
                        If .IMPORTE_DIFERENCIA = 0 Then
                            'Continua
                        Else
                            CONTADOR_RENGLONES = CONTADOR_RENGLONES + 1
                            Me.renglon = Me.renglon + 1
                            Dim ITEM As DataSetMovimientos_ventas_facturas.ITEMSRow = Me.dsMovimientos_ventas_factura.ITEMS.NewITEMSRow
                            With ITEM
                                .RENGLON = Me.renglon
                                .CODIGO = COD_ITEM_VENTAS
                                .DESCRIPCION = oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION(COD_ITEM_VENTAS, Nothing)

                                .TIPO_PORCENTAJE_IVA = DIFERENCIAS.IMPORTES_DIFERENCIA(a).TIPO_PORCENTAJE_IVA
                                .PORCENTAJE_IVA = SELECT_PORCENTAJE(DIFERENCIAS.IMPORTES_DIFERENCIA(a).TIPO_PORCENTAJE_IVA)

                                .TIPO_UNIDAD_MEDIDA = SELECT_TIPO_UNIDAD_MEDIDA(COD_ITEM_VENTAS)
                                .UNIDAD_MEDIDA = SELECT_UNIDAD_MEDIDA(COD_ITEM_VENTAS, Nothing)
                                .PORCENTAJE_IMPUESTO_INTERNO = 0
                                .IMPUESTO_INTERNO_FIJO = 0
                                .IMPUESTO_ICLYGN = 0
                                .IMPUESTO_TH = 0

                                .CANTIDAD = 1
                                ' The price is the difference formatted with the app's price
                                ' pattern, so its decimals follow FORMATO_PRECIO.
                                .PRECIO_NETO = Format(DIFERENCIAS.IMPORTES_DIFERENCIA(a).IMPORTE_DIFERENCIA, FORMATO_PRECIO())
                                .PORCENTAJE_BONIFICACION = Format(0, FORMATO_PRECIO())
                                .IMPORTE_BONIFICACION_NETO = Format(0, FORMATO_PRECIO())

                                .CANTIDAD_REMITIDO = 0
                                .NUMERO_LOTE = ""
                                .TIPO_ITEM_STOCK = ""
                                .CODIGO_LISTA_PRECIOS = 0
                                .PRECIO_TABLA_ITEMS = 0

                                Me.dsMovimientos_ventas_factura.ITEMS.AddITEMSRow(ITEM)
                            End With
                        End If
                    End With
                Next
                If CONTADOR_RENGLONES = 0 Then
                    oMessageBox.MostrarInformacion("No se encontraron diferencias de precio.", "MOVIMIENTOS > VENTAS > COMPROBANTES > Facturación por diferencias de precio.")
                    Exit Sub
                End If

                'Reordena los datos en el grid
                Me.bsITEMS.Position = Me.bsITEMS.Find("RENGLON", renglon)
                '---------------------------------------------------------------------------------------------------------------------

                'Totaliza
                Call TOTALIZA()
                '---------------------------------------------------------------------------------------------------------------------

                oMessageBox.MostrarInformacion("Se establecio el importe a cobrar por diferencia de precios.", "MOVIMIENTOS > VENTAS > COMPROBANTES > Facturación por diferencias de precio.")
            End If
        End If
        '------------------------------------------------------------
    End Sub

End Class
