' Sets up the manual type-B sales invoice form. The form-level fields hold its state, and each
' SUMA_ and REDONDEO_ total starts at zero. The constructor fills five lookup combos from SQL
' Server and binds the item grid to the ITEMS table through bsITEMS. It then formats the grid's
' numeric columns and hides the net or final price columns according to the company configuration.
' Finally it shows or hides the scanner controls, defaults the currency fields to the local
' currency, and loads the settings for weighed-item barcodes for the current REGISTRO_CUIT.
Imports System.Windows.Forms
Imports Gma.QrCodeNet.Encoding
Imports Fenix_Datos_GT
Imports ZenlaNix

Partial Public Class frmMovimientos_ventas_facturas_B
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starts True, so the form counts as cancelled unless other code sets it to False.
    ''' </summary>
    Public CANCELADO As Boolean = True
    Public REGISTRO_VENTAS_FACTURAS_GRABADO As Integer = 0
    Dim flag_new As Boolean = True
    ''' <summary>
    ''' Each form instance creates its own datasets, so its item rows are not shared with other open
    ''' invoice forms.
    ''' </summary>
    Dim dsVENTAS_FACTURAS As New DataSetVENTAS_FACTURAS
    Dim dsASIENTOS_TESORERIA As New DataSetASIENTOS_TESORERIA

    Dim dsMovimientos_ventas_factura As New DataSetMovimientos_ventas_facturas
    Dim bsITEMS As New BindingSource
    Dim renglon As Integer = 0
    Dim REGISTRO_ENVIANDO_FE As Integer = 0
    Dim NUMERO_CAEI As String = ""

    Dim IMPORTE_OTROS_CREDITOS As Decimal = 0
    Dim PORCENTAJE_RECARGO_CTACTE As Decimal = 0
    Dim REDONDEO_CONTABLE As Decimal = 0
    Dim REDONDEO_FISCAL As Decimal = 0
    Dim SUMA_IMPORTE_DESCUENTO As Decimal = 0
    Dim SUMA_IMPORTE_GRAVADO As Decimal = 0
    Dim SUMA_IMPORTE_EXENTO As Decimal = 0
    Dim SUMA_IMPORTE_NO_GRAVADO As Decimal = 0
    Dim SUMA_IMPORTE_IVA As Decimal = 0
    Dim SUMA_IMPORTE_IMPUESTOS_INTERNOS As Decimal = 0
    Dim SUMA_IMPORTE_IMPUESTO_ICLYGN As Decimal = 0
    Dim SUMA_IMPORTE_IMPUESTO_TH As Decimal = 0
    Dim SUMA_IMPORTE_PERCEPCION_IVA_NO_CATEGORIZADO As Decimal = 0
    Dim SUMA_IMPORTE_PERCEPCION_IIBB As Decimal = 0
    Dim SUMA_IMPORTE_PERCEPCION_MUNICIPAL As Decimal = 0
    Dim SUMA_IMPORTE_TASA_FORESTAL As Decimal = 0
    Dim SUMA_IMPORTE_OTROS_TRIBUTOS As Decimal = 0
    Dim SUMA_IMPORTE_TOTAL As Decimal = 0
    Dim SUMA_IMPORTE_DESCUENTO_FINAL As Decimal = 0
    Dim SUMA_IMPORTE_SUBTOTAL As Decimal = 0


    ''' <summary>
    ''' InitializeComponent must run first, because every following step uses controls that it
    ''' creates.
    ''' </summary>
    Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

        Using DAListasPrecios As New SqlClient.SqlDataAdapter("SELECT CODIGO, DESCRIPCION FROM TABLA_LISTAS_PRECIOS WHERE REGISTRO_CUIT = " & REGISTRO_CUIT, CADENA_CONEXION_SQLSERVER)
            Dim DTListasPrecios As New DataTable
            DAListasPrecios.Fill(DTListasPrecios)

            Dim BSListasPrecios As New BindingSource
            BSListasPrecios.DataSource = DTListasPrecios
            txtCodigo_lista_precios.DataSource = BSListasPrecios
            txtCodigo_lista_precios.ValueMember = "CODIGO"
            txtCodigo_lista_precios.DisplayMember = "DESCRIPCION"
            BSListasPrecios.Sort = "DESCRIPCION"
            ' Binding a data source selects the first item, so the index is reset to -1 to leave
            ' no price list chosen by default. The other lookup combos are reset in the same way.
            txtCodigo_lista_precios.SelectedIndex = -1
        End Using

        Using DATipos_documento As New SqlClient.SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_DOCUMENTO ORDER BY TIPO", CADENA_CONEXION_SQLSERVER)
            Dim DTTipos_documento As New DataTable
            DATipos_documento.Fill(DTTipos_documento)
            Dim BSTipos_documento As New BindingSource
            BSTipos_documento.DataSource = DTTipos_documento
            txtTipo_documento.DataSource = BSTipos_documento
            txtTipo_documento.ValueMember = "TIPO"
            txtTipo_documento.DisplayMember = "DESCRIPCION"
            BSTipos_documento.Sort = "TIPO"
            txtTipo_documento.SelectedIndex = -1
        End Using

        Using DATiposcondicion_iva As New SqlClient.SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_CONDICION_IVA_CLIENTES", CADENA_CONEXION_SQLSERVER)
            Dim DTTiposcondicion_iva As New DataTable
            DATiposcondicion_iva.Fill(DTTiposcondicion_iva)
            Dim BSTiposcondicion_iva As New BindingSource
            BSTiposcondicion_iva.DataSource = DTTiposcondicion_iva
            txtTipo_condicion_iva.DataSource = BSTiposcondicion_iva
            txtTipo_condicion_iva.ValueMember = "TIPO"
            txtTipo_condicion_iva.DisplayMember = "DESCRIPCION"
            BSTiposcondicion_iva.Sort = "TIPO"
            txtTipo_condicion_iva.SelectedIndex = -1
        End Using

        Using DATipos_condicion_venta As New SqlClient.SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_CONDICION_VENTA", CADENA_CONEXION_SQLSERVER)
            Dim DTAplicaciones As New DataTable
            DATipos_condicion_venta.Fill(DTAplicaciones)
            Dim BS_Tipos_condicion_venta As New BindingSource
            BS_Tipos_condicion_venta.DataSource = DTAplicaciones
            txtTipo_condicion_venta.DataSource = BS_Tipos_condicion_venta
            txtTipo_condicion_venta.ValueMember = "TIPO"
            txtTipo_condicion_venta.DisplayMember = "DESCRIPCION"
            BS_Tipos_condicion_venta.Sort = "TIPO"
            txtTipo_condicion_venta.SelectedIndex = -1
        End Using

        Using DAProvincias As New SqlClient.SqlDataAdapter("SELECT CODIGO, NOMBRE FROM TIPOS_PROVINCIA", CADENA_CONEXION_SQLSERVER)
            Dim DTProvincias As New DataTable
            DAProvincias.Fill(DTProvincias)
            ' An empty row is added so the province combo can show a blank choice. Its NOMBRE is
            ' null, so it sorts first under the NOMBRE sort, and SelectedIndex 0 then selects it.
            Dim FILA_PROVINCIA As DataRow = DTProvincias.NewRow
            DTProvincias.Rows.Add(FILA_PROVINCIA)
            Dim BS_Proveedores As New BindingSource
            BS_Proveedores.DataSource = DTProvincias
            BS_Proveedores.Sort = "NOMBRE"
            txtCodigo_provincia.DataSource = BS_Proveedores
            txtCodigo_provincia.ValueMember = "CODIGO"
            txtCodigo_provincia.DisplayMember = "NOMBRE"
            txtCodigo_provincia.SelectedIndex = 0

        End Using

        flag_new = False

        RetencionIVA.importe = 0

        bsITEMS.DataSource = dsMovimientos_ventas_factura.ITEMS
        ' Must be False before DataSource is set. Otherwise the grid would add a column for every
        ' ITEMS field besides the designer columns.
        dg.AutoGenerateColumns = False

        dg.DataSource = bsITEMS

        ' Price and quantity columns use the configured decimal counts. Discount and percentage
        ' columns are fixed at two decimals.
        dgcPrecio_final.DefaultCellStyle.Format = mDB.FORMATO_NUMERICO_SIMPLE(DECIMALES_PRECIO)
        dgcCantidad.DefaultCellStyle.Format = mDB.FORMATO_NUMERICO_SIMPLE(DECIMALES_CANTIDAD)
        dgcPorcentaje_bonificacion.DefaultCellStyle.Format = mDB.FORMATO_NUMERICO_SIMPLE(2)
        dgcImporte_bonificacion_neto.DefaultCellStyle.Format = mDB.FORMATO_NUMERICO_SIMPLE(2)
        dgcImporte_bonificacion_final.DefaultCellStyle.Format = mDB.FORMATO_NUMERICO_SIMPLE(2)
        dgcImporte_total_final.DefaultCellStyle.Format = mDB.FORMATO_NUMERICO_SIMPLE(DECIMALES_PRECIO)

        ' Resets the period dates, due date and concept type, so each new form starts with none of
        ' them set.
        FECHA_DESDE = Nothing
        FECHA_HASTA = Nothing
        FECHA_VENCE = Nothing
        TIPO_CONCEPTO_FE = Nothing

        ' Rows whose RowError is set show the grid's error icon.
        dg.ShowRowErrors = True

        'ARREGLO VISUALIZACION PRECIOS
        Select Case oConfiguracionLocalEmpresa.TIPO_PRECIO_VENTA_MANUAL_FACTURA_B
            Case mTiposGeneral.TiposPrecioManualVentaENUM.PrecioNeto
                dgcPrecio_final.Visible = False
                dgcImporte_bonificacion_final.Visible = False
                dgcImporte_total_final.Visible = False
            Case mTiposGeneral.TiposPrecioManualVentaENUM.PrecioFinal
                dgcPrecio_neto.Visible = False
                dgcImporte_bonificacion_neto.Visible = False
                dgcImporte_total_neto.Visible = False
        End Select

        ' Set to DescuentoFinal on every construction, whatever the configuration.
        TIPO_BENEFICIO_DCTO_567_2019 = Fenix_Datos_GT.Module2.TiposBeneficioInscriptosIVADto5672019.DescuentoFinal

        If Not oConfiguracionLocalEmpresa.VENDER_CON_ESCANER Then
            PanelEscaner.Visible = False
            CantidadEscaner2ToolStripStatusLabel.Visible = False
            ToolStripStatusLabel4.Visible = False
        Else
            PanelEscaner.Visible = True
            CantidadEscaner2ToolStripStatusLabel.Visible = True
            ToolStripStatusLabel4.Visible = True
            CantidadEscaner2ToolStripStatusLabel.Text = Format(1, mDB.FORMATO_NUMERICO_SIMPLE(DECIMALES_CANTIDAD))
            Me.ActiveControl = txtEscaner
        End If

        ' The type code is set to "1", while the sign is read for MONEDA_LOCAL and the rate is
        ' fixed at one, shown as 1.0000.
        txtTipo_moneda.Text = "1"
        txtSigno_moneda.Text = oTIPOS_MONEDA.SELECT_SIGNO(MONEDA_LOCAL)
        txtCotizacion_moneda.Text = Format(1, "0.0000")

        LONGITUD_PLU_BARRAS_PESABLES = oTABLA_CUITS.SELECT_LONGITUD_CODIGO_PESABLES(REGISTRO_CUIT)
        ' The PLU length and the amount length together always total 10 digits. For example, a PLU
        ' length of 4 leaves 6 digits for the amount.
        LONGITUD_IMPORTE_BARRAS_PESABLES = 10 - LONGITUD_PLU_BARRAS_PESABLES
        PREFIJO_CODIGO_BARRA_PESABLES = oTABLA_CUITS.SELECT_PREFIJO_CODIGO_PESABLES(REGISTRO_CUIT)

    End Sub

End Class
