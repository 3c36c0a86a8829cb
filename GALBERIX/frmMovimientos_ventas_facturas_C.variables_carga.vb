' Runs the entry form for type C sales invoices. The constructor fills the lookup combos from SQL
' Server, sets up the item grid over the ITEMS table, and sets default dates, concept, scanner
' panel and currency. Load runs next. It sets the title and price list, then pre-fills the form
' from at most one source document (credit note, quote or order). It also picks which emission
' button is visible and checks the central server before the user works. Key handlers reformat the
' discount and recalculate through TOTALIZA, and map F12 and Escape to the form's buttons.
Imports System.Data.SqlClient
Imports Fenix_Mensajes_Pantalla
Imports Fenix_Impresion_preimpreso_GT
Imports GALBERIX.mTiposGeneral
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Impresion_Preimpreso_GT
Imports Fenix_Impresion_Fiscal_GT
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mDB
Imports Fenix_Facturacion_Electronica
Imports Newtonsoft
Imports ZenlaNix
Imports Fenix_Seguridad_SQLServer_GT.mSeguridadBDLocal
Imports Fenix_Seriales_GT.mSeriales
Imports Fenix_Datos_GT.mErrores
Imports System.Drawing.Printing
Imports EvriRex.DocumentoIF
Imports EvriRex.PrincipalIF
Imports Fenix_Facturacion_GT.mComprobanteFiscal
Imports Fenix_Facturacion_GT.mSubReportes
Imports Fenix_Facturacion_GT.mImpresionIF
Imports System.ComponentModel.DataAnnotations
Imports Fenix_Facturacion_GT.mFacturadorElectronico
Imports System.Reflection.Emit
Imports Fenix_Datos_GT.mEstados
Imports Gma.QrCodeNet.Encoding
Imports Fenix_Fecha_Licencia.mFechaHoraServidor
Imports AlsaTro.Mail
Imports GALBERIX.frmMovimientos_ventas_facturas_imputacion
Imports Fenix_Facturacion_GT.mImpresionPdf
Imports Fenix_Listados_GT

Partial Public Class frmMovimientos_ventas_facturas_C
    Inherits System.Windows.Forms.Form


#Region "DATASET"
    Dim dsVENTAS_FACTURAS As New DataSetVENTAS_FACTURAS
    Dim dsASIENTOS_TESORERIA As New DataSetASIENTOS_TESORERIA
    ''' <summary>
    ''' Holds the ITEMS table that bsITEMS wraps and the grid shows, so edits in the grid land in
    ''' this dataset.
    ''' </summary>
    Dim dsMovimientos_ventas_facturas As New DataSetMovimientos_ventas_facturas_C
    Dim bsITEMS As New BindingSource
    ''' <summary>
    ''' Not read or written by any code in this file.
    ''' </summary>
    Dim renglon As Integer = 0
#End Region

    ''' <summary>
    ''' Starts True and is public, so it reads True unless other code in the class sets it to False.
    ''' </summary>
    Public CANCELADO As Boolean = True
    ''' <summary>
    ''' Stays 0 until code elsewhere stores the record of a saved invoice.
    ''' </summary>
    Public REGISTRO_VENTAS_FACTURAS_GRABADO As Integer = 0
    Dim REGISTRO_ENVIANDO_FE As Integer = 0

    Dim NUMERO_CAEI As String = ""
    Dim IMPORTE_OTROS_CREDITOS As Decimal = 0
    Dim REDONDEO_FISCAL As Decimal = 0

    ''' <summary>
    ''' Every combo is loaded and bound here, before Load runs. Load sets SelectedValue on the price
    ''' list combo, so its binding must already be in place.
    ''' </summary>
    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        dgcPrecio.DefaultCellStyle.Format = mVariablesGlobales.FORMATO_PRECIO
        dgcCantidad.DefaultCellStyle.Format = mVariablesGlobales.FORMATO_CANTIDAD

        ' These two columns always show two decimals with thousands grouping, for example 1234.5
        ' as "1,234.50", depending on the culture's separators.
        dgcPorcentaje_bonificacion.DefaultCellStyle.Format = "###,###,##0.00"
        dgcImporte_total.DefaultCellStyle.Format = "###,###,##0.00"

        ' combo codigo_lista_precios
        Using da As New SqlClient.SqlDataAdapter("SELECT CODIGO, DESCRIPCION " &
                                                 "FROM TABLA_LISTAS_PRECIOS " &
                                                 "WHERE REGISTRO_CUIT = @REGISTRO_CUIT", CADENA_CONEXION_SQLSERVER)
            ' Only price lists whose REGISTRO_CUIT matches the global value are loaded. The value
            ' goes in as a parameter, not concatenated into the SQL.
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
            Dim dt As New DataTable
            da.Fill(dt)
            Dim bs As New BindingSource
            bs.DataSource = dt
            txtCodigo_lista_precios.DataSource = bs
            txtCodigo_lista_precios.ValueMember = "CODIGO"
            txtCodigo_lista_precios.DisplayMember = "DESCRIPCION"
            ' The binding source's sort decides the order in the list, whatever the SQL returned.
            ' SelectedIndex -1 then clears the first row that binding selects by default, so no
            ' price list starts chosen.
            bs.Sort = "DESCRIPCION"
            txtCodigo_lista_precios.SelectedIndex = -1
        End Using

        ' combo tipo documento
        Using da As New SqlClient.SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_DOCUMENTO ORDER BY TIPO",
                                                 CADENA_CONEXION_SQLSERVER)
            Dim dt As New DataTable
            da.Fill(dt)
            Dim bs As New BindingSource
            bs.DataSource = dt
            txtTipo_documento.DataSource = bs
            txtTipo_documento.ValueMember = "TIPO"
            txtTipo_documento.DisplayMember = "DESCRIPCION"
            ' Sorting by TIPO matches the ORDER BY. Setting -1 leaves the document type blank
            ' until the user or loaded data picks one.
            bs.Sort = "TIPO"
            txtTipo_documento.SelectedIndex = -1
        End Using

        ' combo Condicion IVA
        Using da As New SqlClient.SqlDataAdapter("SELECT TIPO, DESCRIPCION " &
                                                 "FROM TIPOS_CONDICION_IVA_CLIENTES",
                                                 CADENA_CONEXION_SQLSERVER)
            Dim dt As New DataTable
            da.Fill(dt)
            Dim bs As New BindingSource
            bs.DataSource = dt
            txtTipo_condicion_iva.DataSource = bs
            txtTipo_condicion_iva.ValueMember = "TIPO"
            txtTipo_condicion_iva.DisplayMember = "DESCRIPCION"
            bs.Sort = "TIPO"
            txtTipo_condicion_iva.SelectedIndex = -1
        End Using

        ' combo txtTipo_condicion_venta
        Using da As New SqlClient.SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_CONDICION_VENTA",
                                                 CADENA_CONEXION_SQLSERVER)
            Dim dt As New DataTable
            da.Fill(dt)
            Dim bs As New BindingSource
            bs.DataSource = dt
            txtTipo_condicion_venta.DataSource = bs
            txtTipo_condicion_venta.ValueMember = "TIPO"
            txtTipo_condicion_venta.DisplayMember = "DESCRIPCION"
            bs.Sort = "TIPO"
            txtTipo_condicion_venta.SelectedIndex = -1
        End Using

        ' combo Codigo_provincia
        Using da As New SqlClient.SqlDataAdapter("SELECT CODIGO, NOMBRE FROM TIPOS_PROVINCIA ORDER BY NOMBRE",
                                                 CADENA_CONEXION_SQLSERVER)
            Dim dt As New DataTable
            da.Fill(dt)
            ' An empty row is added to the provinces. Its NOMBRE is DBNull, and DBNull sorts
            ' before all values in ascending order. So after sorting by NOMBRE, SelectedIndex 0
            ' selects the blank entry, and no province starts chosen.
            Dim dr As DataRow = dt.NewRow()
            dt.Rows.Add(dr)
            Dim bs As New BindingSource
            bs.DataSource = dt
            bs.Sort = "NOMBRE"
            txtCodigo_provincia.DataSource = bs
            txtCodigo_provincia.ValueMember = "CODIGO"
            txtCodigo_provincia.DisplayMember = "NOMBRE"
            txtCodigo_provincia.SelectedIndex = 0
        End Using

        ' The form starts in the not-new state; code elsewhere in the class decides when this flag
        ' changes.
        flag_new = False

        ' The shared IVA withholding amount is reset to 0 so a previous invoice's value is not
        ' carried into this one.
        RetencionIVA.importe = 0

        '// Cantidad

        Dim dgvStyleCantidad As New DataGridViewCellStyle
        ' Assigning a whole new style replaces the format set above on the same column. The format
        ' is repeated here and right alignment is added, so quantity and price line up by their
        ' decimals.
        dgvStyleCantidad.Alignment = DataGridViewContentAlignment.MiddleRight
        dgvStyleCantidad.Format = mVariablesGlobales.FORMATO_CANTIDAD
        dgcCantidad.DefaultCellStyle = dgvStyleCantidad

        '// Precio 

        Dim dgvStylePrecio As New DataGridViewCellStyle
        dgvStylePrecio.Alignment = DataGridViewContentAlignment.MiddleRight
        dgvStylePrecio.Format = mVariablesGlobales.FORMATO_PRECIO
        dgcPrecio.DefaultCellStyle = dgvStylePrecio

        ' AutoGenerateColumns is turned off before DataSource is set. The grid then shows only the
        ' columns built in the designer and creates none from the ITEMS schema.
        bsITEMS.DataSource = dsMovimientos_ventas_facturas.ITEMS
        dg.AutoGenerateColumns = False
        dg.DataSource = bsITEMS

        ' Date.MinValue marks these period and due dates as not yet set.
        FECHA_DESDE = Date.MinValue
        FECHA_HASTA = Date.MinValue
        FECHA_VENCE = Date.MinValue
        TIPO_CONCEPTO_FE = mTiposGeneral.TiposConceptoFacturaVentaENUM.PRODUCTOS

        '// Escaner

        If oConfiguracionLocalEmpresa.VENDER_CON_ESCANER = False Then

            ' Without scanner selling, the scan panel and its quantity labels are hidden.
            PanelEscaner.Visible = False

            CantidadEscaner2ToolStripStatusLabel.Visible = False
            ToolStripStatusLabel4.Visible = False

        Else

            PanelEscaner.Visible = True

            CantidadEscaner2ToolStripStatusLabel.Visible = True
            ToolStripStatusLabel4.Visible = True

            ' The scanner quantity starts at 1, shown in the global quantity format.
            CantidadEscaner2ToolStripStatusLabel.Text = Format(1, FORMATO_CANTIDAD)

            ' Focus starts in the scan box so a scanned code goes straight into it.
            Me.ActiveControl = txtEscaner

        End If

        '// MONEDA

        txtTipo_moneda.Text = "1"
        ' The currency starts as the local one. Its symbol comes from MONEDA_LOCAL and the
        ' exchange rate is 1, shown with four decimals as "1.0000".
        txtSigno_moneda.Text = oTIPOS_MONEDA.SELECT_SIGNO(MONEDA_LOCAL)
        txtCotizacion_moneda.Text = Format(1, "0.0000")

    End Sub

    Private Sub frmMovimientos_ventas_facturas_C_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' titulo
        txtTitulo.Text = oTIPOS_COMPROBANTE.SELECT_DESCRIPCION(PARAMETRO_TIPO_COMPROBANTE)

        '// Lista de precios

        If PARAMETRO_CODIGO_LISTA_PRECIOS <> Integer.MinValue Then
            ' Integer.MinValue means the parameter was not supplied; in that case no price list is
            ' selected.
            txtCodigo_lista_precios.SelectedValue = PARAMETRO_CODIGO_LISTA_PRECIOS
        Else
            txtCodigo_lista_precios.SelectedIndex = -1
        End If

        txtPorcentaje_descuento.Text = Format(0, "###,###,##0.00")
        txtImporte_total.Text = Format(0, "###,###,##0.00")

        ' Only one source document is loaded. A credit note parameter wins over a quote, and a
        ' quote over an order. If none is set, the form starts empty.
        If PARAMETRO_REGISTRO_FACTURA_NC <> Integer.MinValue Then
            PROCESA_PARAMETRO_REGISTRO_FACTURA_NC(sender, e)
        ElseIf PARAMETRO_REGISTRO_PRESUPUESTO <> Integer.MinValue Then
            PROCESA_PARAMETRO_REGISTRO_PRESUPUESTO(sender, e)
        ElseIf PARAMETRO_REGISTRO_PEDIDO <> Integer.MinValue Then
            PROCESA_PARAMETRO_REGISTRO_PEDIDO(sender, e)
        End If

        ' The imputation buttons depend on the local number and the sign of the voucher type. The
        ' remit button shows only for positive-sign vouchers with remit delivery control. With a
        ' non-zero local number the order imputation button is hidden.
        If oGT_META_DATOS.SELECT_NUMERO_LOCAL() = 0 Then

            If oTIPOS_COMPROBANTE.SELECT_SIGNO(PARAMETRO_TIPO_COMPROBANTE) > 0 Then

                If PARAMETRO_TIPO_CONTROL_ENTREGA = mTiposGeneral.TiposControlEntregaFacturaVentaENUM.ENTREGA_REMITOS Then

                    ImputarRemitosToolStripButton1.Visible = True
                Else
                    ImputarRemitosToolStripButton1.Visible = False

                End If

            Else
                ImputarRemitosToolStripButton1.Visible = False
                ImputacionPedidosToolStripButton1.Visible = False

            End If

        Else

            '// 214-menu alta factura o movimiento de caja no debe permitir dar de alta parametro de imputacion  

            ImputacionPedidosToolStripButton1.Visible = False

        End If

        ' Voucher type 1001 shows only cmdGrabarTipo1001 and hides the three emission buttons.
        ' Every other type shows at most one emission button, chosen by the emission form. An
        ' emission form outside the three branches leaves the designer visibility unchanged.
        If PARAMETRO_TIPO_COMPROBANTE <> 1001 Then
            If PARAMETRO_TIPO_FORMA_EMISION = mTiposGeneral.TiposFormaEmisionFacturaENUM.CONTROLADOR_FISCAL Or
           PARAMETRO_TIPO_FORMA_EMISION = mTiposGeneral.TiposFormaEmisionFacturaENUM.IMPRESORA_WINDOWS_CODIGO_BARRA Then
                cmdImprimir_impresora_fiscal.Visible = True
                cmdImprimir_impresora_windows_preimpreso.Visible = False
                cmdSolicitarCAE.Visible = False
                dg.Columns("dgcPorcentaje_bonificacion").Visible = False

                ' For fiscal printer or barcode emission, the bonus column is hidden. The
                ' description is limited to the configured footer length.
                txtDescripcion.MaxLength = CInt(oConfiguracionLocalEmpresa.LONGITUD_PIE)
            ElseIf PARAMETRO_TIPO_FORMA_EMISION = mTiposGeneral.TiposFormaEmisionFacturaENUM.IMPRESORA_WINDOWS_PREIMPRESO Then
                cmdImprimir_impresora_windows_preimpreso.Visible = True
                cmdImprimir_impresora_fiscal.Visible = False
                cmdSolicitarCAE.Visible = False
            ElseIf PARAMETRO_TIPO_FORMA_EMISION = mTiposGeneral.TiposFormaEmisionFacturaENUM.FACTURA_ELECTRONICA Then
                cmdSolicitarCAE.Visible = True
                cmdImprimir_impresora_fiscal.Visible = False
                cmdImprimir_impresora_windows_preimpreso.Visible = False
            End If
        Else
            cmdGrabarTipo1001.Visible = True
            cmdImprimir_impresora_windows_preimpreso.Visible = False
            cmdImprimir_impresora_fiscal.Visible = False
            cmdSolicitarCAE.Visible = False
        End If

        ToolTip1.Active = (oConfiguracionLocal.TOOLTIP = 1)
        ' Point of sale and cash register numbers are zero-padded to five digits, for example 3 as
        ' "00003".
        PuntoVentaToolStripStatusLabel2.Text = Format(PARAMETRO_PUNTO_VENTA, "00000")
        NumeroCajaToolStripStatusLabel5.Text = Format(PARAMETRO_NUMERO_CAJA, "00000")
        NumeroVendedorToolStripStatusLabel6.Text = PARAMETRO_NUMERO_VENDEDOR.ToString & " - " & oTABLA_VENDEDORES.SELECT_NOMBRE(PARAMETRO_NUMERO_VENDEDOR)

        ' This runs after the block above, so SIN_CONTROL_REMITO hides the remit button even if it
        ' was made visible there.
        If PARAMETRO_TIPO_CONTROL_ENTREGA = mTiposGeneral.TiposControlEntregaFacturaVentaENUM.SIN_CONTROL_REMITO Then ImputarRemitosToolStripButton1.Visible = False

        ' Failing this check never stops the form; it only warns that the account balance cannot
        ' be calculated. A version mismatch gives one message. Any exception from the version
        ' queries is reported as a failed connection, and an empty central connection string gives
        ' a third message.
        If oDBCentral.CADENA_CONEXION_SQLSERVER_CENTRAL <> "" Then
            Try
                Dim VERSION_SC = oVERSION_SERVIDOR_CENTRAL.SELECT_VERSION()

                If oVERSION.SELECT_VERSION() <> VERSION_SC Then
                    oMessageBox.MostrarInformacion("No se podrá calcular el saldo en la cuenta corriente debido a que la versión del punto de venta difiere de la versión del servidor." & vbCrLf & vbCrLf & "Ya puede continuar...", "MOVIMIENTOS > VENTAS > FACTURAS C")
                End If
            Catch ex As Exception
                oMessageBox.MostrarInformacion("No se pudo establecer conexión al servidor, por lo que no se podrá calcular el saldo en la cuenta corriente.", "MOVIMIENTOS > VENTAS > FACTURAS C")
            End Try
        Else
            oMessageBox.MostrarInformacion("No se ha parametrizado la base de datos central, por lo que no se podrá calcular el saldo en la cuenta corriente.", "MOVIMIENTOS > VENTAS > FACTURAS C")
        End If
    End Sub

    Private Sub txtPorcentaje_descuento_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPorcentaje_descuento.KeyPress

        ' Keystrokes are filtered through the shared KeyPressed helper in numbers mode.
        KeyPressed(e, KeyPressedENUM.NUMEROS)
    End Sub

    Private Sub txtPorcentaje_descuento_LostFocus(sender As Object, e As EventArgs) Handles txtPorcentaje_descuento.LostFocus

        Dim porcentaje_descuento As Decimal
        ' Text that does not parse as a decimal becomes 0, so "abc" is shown as "0.00". TOTALIZA
        ' then always runs with a valid, formatted percentage.
        If Not Decimal.TryParse(txtPorcentaje_descuento.Text, porcentaje_descuento) Then porcentaje_descuento = 0

        txtPorcentaje_descuento.Text = Format(porcentaje_descuento, "###,###,##0.00")

        TOTALIZA()

    End Sub

    Private Sub frmMovimientos_ventas_facturas_C_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown

        ' While the form is disabled, key presses are ignored, so F12 or Escape cannot start
        ' another action meanwhile.
        If Me.Enabled = False Then Exit Sub

        Select Case e.KeyCode
            ' F12 triggers the first visible button in the order fiscal printer, CAE request,
            ' preprinted Windows printer. Load shows at most one of them, so the order matters
            ' only if visibility changes later.
            Case Keys.F12
                If cmdImprimir_impresora_fiscal.Visible = True Then
                    cmdImprimir_controlador_fiscal_Click(sender, e)
                    Exit Sub
                End If

                If cmdSolicitarCAE.Visible = True Then
                    cmdSolicitarCAE_Click(sender, e)
                    Exit Sub
                End If

                If cmdImprimir_impresora_windows_preimpreso.Visible = True Then
                    cmdImprimirImpresoraWindows_Click(sender, e)
                    Exit Sub
                End If

            Case Keys.Escape
                ' Escape always goes through cmdCancelar_Click, the same path as the cancel
                ' button.
                cmdCancelar_Click(sender, e)
        End Select
    End Sub

End Class
