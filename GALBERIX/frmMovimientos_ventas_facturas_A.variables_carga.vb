' Prepares the type A sales invoice form for data entry. The constructor fills the price list,
' document type, VAT condition, sale condition and province combo boxes from SQL Server lookup
' tables. It binds the item grid to the ITEMS table through bsITEMS, and uses the local company
' configuration to choose which price columns and scanner controls are shown. Load then starts the
' tax calculation compiler, zeroes the displayed totals, and optionally preloads a credit note,
' quote or order. It also shows only the command that matches the emission mode. KeyDown maps the
' configured function keys onto those commands.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral.TiposDocumento_CUIT_CUIL_CDI_OtroDocumento
Imports Fenix_Datos_GT.mTiposGeneral.TiposFormaEmisionFacturaENUM
Imports Fenix_Datos_GT.mTiposGeneral.TiposOperacionFiscalENUM
Imports Fenix_Datos_GT.mTiposGeneral
Imports ZenlaNix
Imports Fenix_Mensajes_Pantalla
Imports CrystalDecisions.CrystalReports.Engine
Imports Gma.QrCodeNet
Imports Fenix_Facturacion_Electronica

Partial Public Class frmMovimientos_ventas_facturas_A

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starts True and is public, so code outside the form can read or change it.
    ''' </summary>
    Public CANCELADO As Boolean = True
    ''' <summary>
    ''' Starts at zero and is public, so code outside the form can read the value the form leaves
    ''' here.
    ''' </summary>
    Public REGISTRO_VENTAS_FACTURAS_GRABADO As Integer = 0

    ''' <summary>
    ''' Stays True while the constructor binds the lookup combo boxes, and is set to False once that
    ''' setup is done.
    ''' </summary>
    Private flag_new As Boolean = True
    Private dsVENTAS_FACTURAS As New DataSetVENTAS_FACTURAS
    Private dsASIENTOS_TESORERIA As New DataSetASIENTOS_TESORERIA
    Private dsMovimientos_ventas_factura As New DataSetMovimientos_ventas_facturas
    ''' <summary>
    ''' Carries the ITEMS table of dsMovimientos_ventas_factura to the grid; the constructor wires
    ''' it up after the combo boxes are loaded.
    ''' </summary>
    Private bsITEMS As New BindingSource
    Private renglon As Int16 = 0
    Private REGISTRO_ENVIANDO_FE As Integer = 0
    Private NUMERO_CAEI As String = ""
    Private NUMERO2 As Integer = 0
    Private IMPORTE_OTROS_CREDITOS As Decimal = 0
    Private PORCENTAJE_RECARGO_CTACTE As Decimal = 0
    Private REDONDEO_CONTABLE As Decimal = 0
    Private REDONDEO_FISCAL As Decimal = 0
    ''' <summary>
    ''' The running amounts use Decimal rather than Double, so currency sums keep exact decimal
    ''' digits and every total starts at zero.
    ''' </summary>
    Private SUMA_IMPORTE_SUBTOTAL As Decimal = 0
    Private SUMA_IMPORTE_DESCUENTO As Decimal = 0
    Private SUMA_IMPORTE_GRAVADO As Decimal = 0
    Private SUMA_IMPORTE_EXENTO As Decimal = 0
    Private SUMA_IMPORTE_NO_GRAVADO As Decimal = 0
    Private SUMA_IMPORTE_IVA As Decimal = 0
    Private SUMA_IMPORTE_IMPUESTOS_INTERNOS As Decimal = 0
    Private SUMA_IMPORTE_IMPUESTO_ICLYGN As Decimal = 0
    Private SUMA_IMPORTE_IMPUESTO_TH As Decimal = 0
    Private SUMA_IMPORTE_PERCEPCION_IVA As Decimal = 0
    Private SUMA_IMPORTE_PERCEPCION_IIBB As Decimal = 0
    Private SUMA_IMPORTE_PERCEPCION_MUNICIPAL As Decimal = 0
    Private SUMA_IMPORTE_TASA_FORESTAL As Decimal = 0
    Private SUMA_IMPORTE_OTROS_TRIBUTOS As Decimal = 0
    Private SUMA_IMPORTE_TOTAL As Decimal = 0

    Public Sub New()
        MyBase.New()

        InitializeComponent()

        ' Price and amount columns follow the configured DECIMALES_PRECIO precision, while the
        ' discount percentage and discount amounts always show two decimals.
        dgcPrecio_neto.DefaultCellStyle.Format = mDB.FORMATO_NUMERICO_SIMPLE(DECIMALES_PRECIO)
        dgcCantidad.DefaultCellStyle.Format = mDB.FORMATO_NUMERICO_SIMPLE(DECIMALES_CANTIDAD)
        dgcPorcentaje_bonificacion.DefaultCellStyle.Format = mDB.FORMATO_NUMERICO_SIMPLE(2)
        dgcImporte_bonificacion_neto.DefaultCellStyle.Format = mDB.FORMATO_NUMERICO_SIMPLE(2)
        dgcImporte_bonificacion_final.DefaultCellStyle.Format = mDB.FORMATO_NUMERICO_SIMPLE(2)
        dgcImporte_total_neto.DefaultCellStyle.Format = mDB.FORMATO_NUMERICO_SIMPLE(DECIMALES_PRECIO)

        ' The query is filtered by the REGISTRO_CUIT parameter. The Using block disposes only the
        ' adapter; the filled DataTable stays alive through the BindingSource assigned to the
        ' combo box.
        Using DAListaPrecios As New SqlClient.SqlDataAdapter("SELECT CODIGO, DESCRIPCION FROM TABLA_LISTAS_PRECIOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT", CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            DAListaPrecios.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
            Dim DTListaPrecios As New DataTable
            DAListaPrecios.Fill(DTListaPrecios)
            Dim BSListaPrecios As New BindingSource
            BSListaPrecios.DataSource = DTListaPrecios
            txtCodigo_lista_precios.DataSource = BSListaPrecios
            txtCodigo_lista_precios.ValueMember = "CODIGO"
            txtCodigo_lista_precios.DisplayMember = "DESCRIPCION"
            ' Sorting the BindingSource after binding reorders the entries by description,
            ' whatever order the query returned.
            BSListaPrecios.Sort = "DESCRIPCION"
            ' Binding auto-selects the first row, so the index is cleared here; Load then picks
            ' the configured list through SelectedValue.
            txtCodigo_lista_precios.SelectedIndex = -1
        End Using

        Using DATipoDocumento As New SqlClient.SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_DOCUMENTO ORDER BY TIPO", CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim DTLista As New DataTable
            DATipoDocumento.Fill(DTLista)
            Dim BSLista As New BindingSource
            BSLista.DataSource = DTLista
            txtTipo_documento.DataSource = BSLista
            txtTipo_documento.ValueMember = "TIPO"
            txtTipo_documento.DisplayMember = "DESCRIPCION"
            BSLista.Sort = "TIPO"
            txtTipo_documento.SelectedIndex = -1
        End Using

        ' The two allowed VAT conditions are concatenated into the SQL as the numeric values of
        ' the TiposCondicionIva members, so only INSCRIPTO and EXENTO rows are offered.
        Using DATipoCondicionIva As New SqlClient.SqlDataAdapter("
      SELECT 
      TIPO, 
      DESCRIPCION 
      FROM TIPOS_CONDICION_IVA_CLIENTES 
      WHERE 
      TIPO = " & TiposCondicionIva.INSCRIPTO & " OR
      TIPO = " & TiposCondicionIva.EXENTO, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim DTLista As New DataTable
            DATipoCondicionIva.Fill(DTLista)
            Dim BSLista As New BindingSource
            BSLista.DataSource = DTLista
            txtTipo_condicion_iva.DataSource = BSLista
            txtTipo_condicion_iva.ValueMember = "TIPO"
            txtTipo_condicion_iva.DisplayMember = "DESCRIPCION"
            BSLista.Sort = "TIPO"
            ' Unlike the other lookups, this one preselects index 0. After the sort by TIPO, that
            ' is whichever of the two allowed conditions has the lower code.
            txtTipo_condicion_iva.SelectedIndex = 0
        End Using

        ' The query has no ORDER BY; the BindingSource sort by TIPO below supplies the order.
        Using DACondicionVenta As New SqlClient.SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_CONDICION_VENTA", CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim DTLista As New DataTable
            DACondicionVenta.Fill(DTLista)
            Dim BSLista As New BindingSource
            BSLista.DataSource = DTLista
            txtTipo_condicion_venta.DataSource = BSLista
            txtTipo_condicion_venta.ValueMember = "TIPO"
            txtTipo_condicion_venta.DisplayMember = "DESCRIPCION"
            BSLista.Sort = "TIPO"
            txtTipo_condicion_venta.SelectedIndex = -1
        End Using

        ' Provinces are ordered by name both in SQL and in the BindingSource, so the list stays
        ' alphabetical if the source is re-sorted.
        Using DAProvincia As New SqlClient.SqlDataAdapter("SELECT CODIGO, NOMBRE FROM TIPOS_PROVINCIA ORDER BY NOMBRE", CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim DT As New DataTable
            DAProvincia.Fill(DT)
            Dim BS As New BindingSource
            BS.DataSource = DT
            BS.Sort = "NOMBRE"
            txtCodigo_provincia.DataSource = BS
            txtCodigo_provincia.ValueMember = "CODIGO"
            txtCodigo_provincia.DisplayMember = "NOMBRE"
            txtCodigo_provincia.SelectedIndex = -1
        End Using

        ' The lookup lists are bound at this point, so the new-form flag is turned off.
        flag_new = False

        ' Clears the IVA retention amount so a newly built form starts with no retention.
        RetencionIVA.importe = 0

        ' Assigning a fresh style object replaces the column's whole DefaultCellStyle. The number
        ' format therefore has to be set again together with the right alignment.
        Dim dgvCellStyleCantidad As New DataGridViewCellStyle
        dgvCellStyleCantidad.Alignment = DataGridViewContentAlignment.MiddleRight
        dgvCellStyleCantidad.Format = mDB.FORMATO_NUMERICO_SIMPLE(DECIMALES_CANTIDAD)
        dgcCantidad.DefaultCellStyle = dgvCellStyleCantidad

        Dim dgvCellStylePrecioNeto As New DataGridViewCellStyle
        dgvCellStylePrecioNeto.Alignment = DataGridViewContentAlignment.MiddleRight
        dgvCellStylePrecioNeto.Format = mDB.FORMATO_NUMERICO_SIMPLE(DECIMALES_PRECIO)
        dgcPrecio_neto.DefaultCellStyle = dgvCellStylePrecioNeto

        bsITEMS.DataSource = dsMovimientos_ventas_factura.ITEMS

        ' With auto-generation off, the grid shows only its designer columns, each bound by its
        ' own DataPropertyName to ITEMS.
        dg.AutoGenerateColumns = False
        dg.DataSource = bsITEMS

        ' The period and due dates start cleared for each new form.
        FECHA_DESDE = Nothing
        FECHA_HASTA = Nothing
        FECHA_VENCE = Nothing

        TIPO_CONCEPTO_FE = Nothing
        ' In each manual-price mode, one of the two sets of three price, discount and total
        ' columns is hidden. SI_CON_IMPUESTOS hides the final ones and SI_SIN_IMPUESTOS hides the
        ' net ones; any other value leaves all six visible.
        Select Case oConfiguracionLocalEmpresa.TIPO_PRECIO_VENTA_MANUAL_FACTURA_A
            Case TiposPrecioManualVentaENUM.SI_CON_IMPUESTOS
                dgcPrecio_final.Visible = False
                dgcImporte_bonificacion_final.Visible = False
                dgcImporte_total_final.Visible = False
            Case TiposPrecioManualVentaENUM.SI_SIN_IMPUESTOS
                dgcPrecio_neto.Visible = False
                dgcImporte_bonificacion_neto.Visible = False
                dgcImporte_total_neto.Visible = False
        End Select

        ' Without scanner sales, the scanner panel and both quantity labels are hidden. With them,
        ' the multiplier label starts at 1, shown with the quantity decimals, and focus starts in
        ' txtEscaner.
        If oConfiguracionLocalEmpresa.VENDER_CON_ESCANER = False Then
            PanelEscaner.Visible = False
            CantidadEscaner2ToolStripStatusLabel.Visible = False
            CantidadEscaner1ToolStripStatusLabel.Visible = False
        Else
            PanelEscaner.Visible = True
            CantidadEscaner2ToolStripStatusLabel.Visible = True
            CantidadEscaner1ToolStripStatusLabel.Visible = True
            CantidadEscaner2ToolStripStatusLabel.Text = Strings.Format(1, mDB.FORMATO_NUMERICO_SIMPLE(DECIMALES_CANTIDAD))
            Me.ActiveControl = txtEscaner
        End If

        ' The Decree 567/2019 benefit starts deactivated for every new invoice.
        TIPO_BENEFICIO_DCTO_567_2019 = TiposBeneficioInscriptosIVADto5672019.DESACTIVADO

        ' The currency defaults to type "1" with the local currency sign and a rate of 1, shown to
        ' four decimals.
        txtTipo_moneda.Text = "1"
        txtSigno_moneda.Text = oTIPOS_MONEDA.SELECT_SIGNO(MONEDA_LOCAL)
        txtCotizacion_moneda.Text = Strings.Format(1, "0.0000")

    End Sub

    Private Sub frmMovimientos_ventas_facturas_A_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Called first in Load, so the compiler is started before any of the preload branches
        ' below run.
        Call oMovimientos_ventas_facturas_impuestos_calculo.IniciaCompilador()

        ' This works because the constructor left the list unselected. If the code is not in the
        ' list, the combo box stays without a selection.
        txtCodigo_lista_precios.SelectedValue = PARAMETRO_CODIGO_LISTA_PRECIOS
        ' Totals are shown with thousands grouping and two decimals, so zero appears as 0.00.
        txtPorcentaje_descuento.Text = Strings.Format(0, "###,###,##0.00")
        txtImporte_subtotal.Text = Strings.Format(0, "###,###,##0.00")
        txtImporte_iva.Text = Strings.Format(0, "###,###,##0.00")
        txtImporte_impuestos_internos.Text = Strings.Format(0, "###,###,##0.00")
        txtImporte_otros_impuestos.Text = Strings.Format(0, "###,###,##0.00")
        txtImporte_total.Text = Strings.Format(0, "###,###,##0.00")

        ' Integer.MinValue marks a parameter as not supplied. The credit note is checked first,
        ' then the quote, then the order, so at most one preload runs even if several are set.
        If PARAMETRO_REGISTRO_FACTURA_NC <> Integer.MinValue Then
            Call PROCESA_PARAMETRO_REGISTRO_FACTURA_NC(sender, e)
        ElseIf PARAMETRO_REGISTRO_PRESUPUESTO <> Integer.MinValue Then
            Call PROCESA_PARAMETRO_REGISTRO_PRESUPUESTO(sender, e)
        ElseIf PARAMETRO_REGISTRO_PEDIDO <> Integer.MinValue Then
            Call PROCESA_PARAMETRO_REGISTRO_PEDIDO(sender, e)
        End If

        ' The remitos button shows only when the local number is 0, the voucher sign is positive
        ' and delivery is controlled by REMITOS. For example, local 0 with sign -1 hides both
        ' buttons. A nonzero local number hides the orders button and leaves the remitos button as
        ' designed.
        If oGT_META_DATOS.SELECT_NUMERO_LOCAL = 0 Then
            If oTIPOS_COMPROBANTE.SELECT_SIGNO(PARAMETRO_TIPO_COMPROBANTE) > 0 Then
                If PARAMETRO_TIPO_CONTROL_ENTREGA = TiposControlEntregaFacturaVentaENUM.REMITOS Then
                    ImputarRemitosToolStripButton1.Visible = True
                Else
                    ImputarRemitosToolStripButton1.Visible = False
                End If
            Else
                ImputarRemitosToolStripButton1.Visible = False
                ImputacionPedidosToolStripButton1.Visible = False
            End If
        Else
            ImputacionPedidosToolStripButton1.Visible = False
        End If

        ' Both fiscal printer modes show only the fiscal print command, and they cap the
        ' description at the configured footer length. An emission mode not listed here leaves the
        ' designer visibility unchanged.
        If PARAMETRO_TIPO_FORMA_EMISION = TiposFormaEmisionFacturaENUM.FACTURADORA_FISCAL Or
    PARAMETRO_TIPO_FORMA_EMISION = TiposFormaEmisionFacturaENUM.FACTURADORA_FISCAL_MANUAL Then
            cmdImprimirImpresoraFiscal.Visible = True
            cmdImprimirImpresoraWindows.Visible = False
            cmdSolicitarCAE.Visible = False
            txtDescripcion.MaxLength = oConfiguracionLocalEmpresa.LONGITUD_PIE
        ElseIf PARAMETRO_TIPO_FORMA_EMISION = TiposFormaEmisionFacturaENUM.IMPRESORA_PC Then
            cmdImprimirImpresoraWindows.Visible = True
            cmdImprimirImpresoraFiscal.Visible = False
            cmdSolicitarCAE.Visible = False
        ElseIf PARAMETRO_TIPO_FORMA_EMISION = TiposFormaEmisionFacturaENUM.FACTURACION_ELECTRONICA Then
            cmdSolicitarCAE.Visible = True
            cmdImprimirImpresoraFiscal.Visible = False
            cmdImprimirImpresoraWindows.Visible = False
        End If

        ' Imputing an invoice with differences is offered only for FACTURA_A and PRESUPUESTO_A
        ' vouchers.
        If PARAMETRO_TIPO_COMPROBANTE = TiposComprobanteENUM.FACTURA_A Or
    PARAMETRO_TIPO_COMPROBANTE = TiposComprobanteENUM.PRESUPUESTO_A Then
            ImputarFacturaConDiferenciasToolStripButton1.Visible = True
        Else
            ImputarFacturaConDiferenciasToolStripButton1.Visible = False
        End If

        ' Tooltips are active only when the local TOOLTIP setting equals 1.
        ToolTip1.Active = oConfiguracionLocal.TOOLTIP = 1
        ' The point of sale is padded to five digits and the cash drawer to four, so 3 and 12 show
        ' as 00003 and 0012.
        PuntoVentaToolStripStatusLabel2.Text = Strings.Format(PARAMETRO_PUNTO_VENTA, "00000")
        NumeroCajaToolStripStatusLabel5.Text = Strings.Format(PARAMETRO_NUMERO_CAJA, "0000")
        NumeroVendedorToolStripStatusLabel6.Text = PARAMETRO_NUMERO_VENDEDOR.ToString & " - " & oTABLA_VENDEDORES.SELECT_NOMBRE(PARAMETRO_NUMERO_VENDEDOR)
        ' The parameter is converted to TiposComprobanteENUM so the voucher description can be
        ' looked up for the title.
        txtTitulo.Text = oTIPOS_COMPROBANTE.SELECT_DESCRIPCION(CType(PARAMETRO_TIPO_COMPROBANTE, TiposComprobanteENUM))

        ' The form opens in all three cases and only reports a message. The message comes from an
        ' empty central connection string, from a version mismatch, or from any exception raised
        ' while reading the central version.
        If CADENA_CONEXION_SQLSERVER_CENTRAL <> "" Then
            Try
                Dim VERSION_SERVIDOR_CENTRAL As Integer = oVERSION_SERVIDOR_CENTRAL.SELECT_VERSION
                If oVERSION.SELECT_VERSION <> VERSION_SERVIDOR_CENTRAL Then
                    oMessageBox.MostrarInformacion("No se podrá calcular el saldo en la cuenta corriente debido a que la versión del punto de venta difiere de la versión del servidor." & vbNewLine & vbNewLine & "Ya puede continuar...", "MOVIMIENTOS > VENTAS > FACTURAS A")
                End If
            Catch ex As Exception
                oMessageBox.MostrarInformacion("No se pudo establecer conexión al servidor, por lo que no se podrá calcular el saldo en la cuenta corriente.", "MOVIMIENTOS > VENTAS > FACTURAS A")
            End Try
        Else
            oMessageBox.MostrarInformacion("No se ha parametrizado la base de datos central, por lo que no se podrá calcular el saldo en la cuenta corriente.", "MOVIMIENTOS > VENTAS > FACTURAS A")
        End If

    End Sub

    ''' <summary>
    ''' Keys are handled only while the form is enabled. The Case expressions are evaluated in
    ''' order, so Escape is tested first, and if two configured function keys share a key code the
    ''' earlier Case wins.
    ''' </summary>
    Private Sub frmMovimientos_ventas_facturas_A_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If Me.Enabled Then
            If Not e.Control Then
                Select Case e.KeyCode
                    Case Keys.Escape
                        e.Handled = True
                        Call cmdCancelar_Click(sender, e)
                    Case oTECLAS_FUNCION_PUNTO_VENTA.SELECT_KEYCODE(TeclasFuncionPuntoVentaENUM.PUERTO_FISCAL)
                        MessageBox.Show("Puerto fiscal activado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Case oTECLAS_FUNCION_PUNTO_VENTA.SELECT_KEYCODE(TeclasFuncionPuntoVentaENUM.ADMINISTRADOR)
                        oMessageBox.MostrarError("Comando inválido para facturas A/B/C.", "MOVIMIENTOS > FACTURAS B", "", Nothing)
                    Case oTECLAS_FUNCION_PUNTO_VENTA.SELECT_KEYCODE(TeclasFuncionPuntoVentaENUM.COMANDO_CANTIDAD)
                        oMessageBox.MostrarError("Comando de cantidad inválido para facturas A/B/C.", "MOVIMIENTOS > FACTURAS B", "", Nothing)
                    Case oTECLAS_FUNCION_PUNTO_VENTA.SELECT_KEYCODE(TeclasFuncionPuntoVentaENUM.COMANDO_PRECIO)
                        oMessageBox.MostrarError("Comando de precio inválido para facturas A/B/C.", "MOVIMIENTOS > FACTURAS B", "", Nothing)
                    ' Charging runs whichever command Load left visible, checking CAE first, then
                    ' the fiscal printer, then the Windows printer. If none is visible, the key is
                    ' still marked handled but nothing runs.
                    Case oTECLAS_FUNCION_PUNTO_VENTA.SELECT_KEYCODE(TeclasFuncionPuntoVentaENUM.COBRAR)
                        e.Handled = True
                        If cmdSolicitarCAE.Visible = True Then
                            Call cmdSolicitarCAE_Click(sender, e)
                        ElseIf cmdImprimirImpresoraFiscal.Visible = True Then
                            Call cmdImprimirImpresoraFiscal_Click(sender, e)
                        ElseIf cmdImprimirImpresoraWindows.Visible = True Then
                            Call cmdImprimirImpresoraWindows_Click(sender, e)
                        End If
                    Case oTECLAS_FUNCION_PUNTO_VENTA.SELECT_KEYCODE(TeclasFuncionPuntoVentaENUM.SOLO_ESCANEO)
                        txtEscaner.Focus()
                End Select
            Else
                ' Ctrl+F8 opens the fuel quantity dialog modally through its default instance.
                ' Disposing it afterwards means the next use gets a fresh instance.
                If e.KeyCode = Keys.F8 Then
                    With frmMovimientos_ventas_facturacion_grabar_tool_calculo_cantidad_combustible
                        .ShowDialog()
                        .Dispose()
                    End With
                End If
            End If
        End If

    End Sub

End Class
