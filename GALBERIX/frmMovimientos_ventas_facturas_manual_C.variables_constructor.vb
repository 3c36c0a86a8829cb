' Builds a manual sales-invoice entry form: the constructor fills each lookup combo box from a SQL
' Server table, sets number formats and alignment on the item grid, binds that grid to an
' in-memory items table, and resets location and currency defaults. Each lookup runs through its
' own adapter inside a Using block, fills a new DataTable and binds it, mostly through a
' BindingSource that does the sorting. The fields hold state that the class's other parts share:
' the datasets, the items table with its binding source, line counters and the running subtotal
' and discount.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT

Partial Public Class frmMovimientos_ventas_facturas_manual_C
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starts True and is public, so code outside the form can read it after the form closes.
    ''' </summary>
    Public CANCELADO As Boolean = True

    Private FE_NUMERO_COMPROBANTE As Long = 0

    Private REGISTRO_ENVIADO_FE As Integer = 0

    ''' <summary>
    ''' Stays True while the combo boxes below are being bound and is cleared only after all lookups
    ''' are loaded, so any code that reads it during that binding sees True.
    ''' </summary>
    Dim flag_new As Boolean = True

    Private dsVENTAS_FACTURAS As New DataSetVENTAS_FACTURAS

    Private dsASIENTOS_TESORERIA As New DataSetASIENTOS_TESORERIA

    ''' <summary>
    ''' Rows of this table are the invoice lines shown in dg, reached through bsDATAGRID once the
    ''' constructor binds them.
    ''' </summary>
    Dim dtITEMS As New DataSetMovimientos_ventas_facturas_C.ITEMSDataTable
    Dim bsDATAGRID As New BindingSource

    Dim renglon As Short = 0

    ''' <summary>
    ''' Running amounts start at zero for each new form instance.
    ''' </summary>
    Dim importe_subtotal As Decimal = 0
    Dim IMPORTE_DESCUENTO As Decimal = 0

    Public Sub New()

        InitializeComponent()

        ' The quantity and price formats set here are later replaced when whole new styles are
        ' assigned to those two columns.
        dgcPrecio.DefaultCellStyle.Format = mVariablesGlobales.FORMATO_PRECIO()
        dgcCantidad.DefaultCellStyle.Format = mVariablesGlobales.FORMATO_CANTIDAD()
        dgcPorcentaje_bonificacion.DefaultCellStyle.Format = "###,###,##0.00"
        dgcImporte_total.DefaultCellStyle.Format = "###,###,##0.00"

        Dim estiloCantidad, estiloPrecio As DataGridViewCellStyle

        ' The flag picks the comprobante list. When it is off, type 1001 is left out and plain
        ' descriptions are shown. When it is on, every type is kept and each description is
        ' prefixed with its TIPO_AFIP padded to four digits, with null read as 1001.
        If Not mVariablesGlobales.PUBLIC_FLAG_COMPROBANTES_1001 Then
            Using daComprobantes As New SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_COMPROBANTE WHERE TIPO <> " & 1001 & " AND (OTRI = 1 OR OTOT = 1)", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                Dim dtComprobantes As New DataTable
                daComprobantes.Fill(dtComprobantes)
                Dim bsComprobantes As New BindingSource
                bsComprobantes.DataSource = dtComprobantes
                bsComprobantes.Sort = "DESCRIPCION"
                txtTipo_comprobante.ValueMember = "TIPO"
                txtTipo_comprobante.DisplayMember = "DESCRIPCION"
                txtTipo_comprobante.DataSource = bsComprobantes
                ' Selects the first entry in DESCRIPCION order. Setting index 0 needs at least one
                ' row in the table.
                txtTipo_comprobante.SelectedIndex = 0
            End Using
        Else
            ' Padding trace: TIPO_AFIP 6 gives STR "6" after LTRIM, '0000' + '6' gives "00006",
            ' and RIGHT 4 gives "0006 - " ahead of the description.
            Using daComprobantes As New SqlDataAdapter("SELECT TIPO, RIGHT('0000' + LTRIM(STR(ISNULL(TIPO_AFIP, 1001))), 4) + ' - ' + DESCRIPCION AS DESCRIPCION FROM TIPOS_COMPROBANTE WHERE (OTRI = 1 OR OTOT = 1)", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                Dim dtComprobantes As New DataTable
                daComprobantes.Fill(dtComprobantes)
                Dim bsComprobantes As New BindingSource
                bsComprobantes.DataSource = dtComprobantes
                bsComprobantes.Sort = "DESCRIPCION"
                txtTipo_comprobante.ValueMember = "TIPO"
                txtTipo_comprobante.DisplayMember = "DESCRIPCION"
                txtTipo_comprobante.DataSource = bsComprobantes
                txtTipo_comprobante.SelectedIndex = 0
            End Using
        End If

        ' Bound to the DataTable directly, so the order comes from the query's ORDER BY. Index -1
        ' leaves the combo with nothing selected.
        Using daRegimen As New SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_REGIMEN_FACTURACION ORDER BY TIPO", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim dtRegimen As New DataTable
            daRegimen.Fill(dtRegimen)
            txtTipo_regimen.DataSource = dtRegimen
            txtTipo_regimen.DisplayMember = "DESCRIPCION"
            txtTipo_regimen.ValueMember = "TIPO"
            txtTipo_regimen.SelectedIndex = -1
        End Using

        Using daConcepto As New SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_CONCEPTO_FE", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim dtConcepto As New DataTable
            daConcepto.Fill(dtConcepto)
            Dim bsConcepto As New BindingSource
            bsConcepto.DataSource = dtConcepto
            txtConcepto.DataSource = bsConcepto
            txtConcepto.ValueMember = "TIPO"
            txtConcepto.DisplayMember = "DESCRIPCION"
            ' The sort is applied after binding, and the BindingSource reorders the bound list in
            ' place.
            bsConcepto.Sort = "TIPO"
            txtConcepto.SelectedIndex = -1
        End Using

        Using daDocumento As New SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_DOCUMENTO ORDER BY TIPO", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim dtDocumento As New DataTable
            daDocumento.Fill(dtDocumento)
            Dim bsDocumento As New BindingSource
            bsDocumento.DataSource = dtDocumento
            txtTipo_documento.DataSource = bsDocumento
            txtTipo_documento.ValueMember = "TIPO"
            txtTipo_documento.DisplayMember = "DESCRIPCION"
            bsDocumento.Sort = "TIPO"
            txtTipo_documento.SelectedIndex = -1
        End Using

        Using daCondicionIva As New SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_CONDICION_IVA_CLIENTES", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim dtCondicionIva As New DataTable
            daCondicionIva.Fill(dtCondicionIva)
            Dim bsCondicionIva As New BindingSource
            bsCondicionIva.DataSource = dtCondicionIva
            txtTipo_condicion_iva.DataSource = bsCondicionIva
            txtTipo_condicion_iva.ValueMember = "TIPO"
            txtTipo_condicion_iva.DisplayMember = "DESCRIPCION"
            bsCondicionIva.Sort = "TIPO"
            txtTipo_condicion_iva.SelectedIndex = -1
        End Using

        Using daCondicionVenta As New SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_CONDICION_VENTA", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim dtCondicionVenta As New DataTable
            daCondicionVenta.Fill(dtCondicionVenta)
            Dim bsCondicionVenta As New BindingSource
            bsCondicionVenta.DataSource = dtCondicionVenta
            txtCondicion_venta.DataSource = bsCondicionVenta
            txtCondicion_venta.ValueMember = "TIPO"
            txtCondicion_venta.DisplayMember = "DESCRIPCION"
            bsCondicionVenta.Sort = "TIPO"
            txtCondicion_venta.SelectedIndex = -1
        End Using

        Using daProvincia As New SqlDataAdapter("SELECT CODIGO, NOMBRE FROM TIPOS_PROVINCIA ORDER BY NOMBRE", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim dtProvincia As New DataTable
            daProvincia.Fill(dtProvincia)
            ' Adds a row with null CODIGO and NOMBRE. A DataView sorts null before any value, so
            ' this blank row comes first and is the entry shown once the combo is bound.
            Dim filaVacia As DataRow = dtProvincia.NewRow()
            dtProvincia.Rows.Add(filaVacia)
            Dim bsProvincia As New BindingSource
            bsProvincia.DataSource = dtProvincia
            bsProvincia.Sort = "NOMBRE"
            txtCodigo_provincia.DataSource = bsProvincia
            txtCodigo_provincia.ValueMember = "CODIGO"
            txtCodigo_provincia.DisplayMember = "NOMBRE"
        End Using

        ' The vendor list is limited to the current REGISTRO_CUIT through a query parameter. Each
        ' name is shown with its number in front, for example "12 - name".
        Using daVendedores As New SqlDataAdapter("SELECT NUMERO, LTRIM(STR(NUMERO)) + ' - ' + NOMBRE AS NOMBRE FROM TABLA_VENDEDORES WHERE REGISTRO_CUIT = @REGISTRO_CUIT", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            daVendedores.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            Dim dtVendedores As New DataTable
            daVendedores.Fill(dtVendedores)
            Dim filaVacia As DataRow = dtVendedores.NewRow()
            ' The blank entry has a null NUMERO, so sorting by NUMERO puts it first and the combo
            ' opens with no vendor chosen.
            filaVacia("numero") = DBNull.Value
            filaVacia("nombre") = ""
            dtVendedores.Rows.Add(filaVacia)
            Dim bsVendedores As New BindingSource
            bsVendedores.DataSource = dtVendedores
            txtNumero_vendedor.DataSource = bsVendedores
            txtNumero_vendedor.ValueMember = "NUMERO"
            txtNumero_vendedor.DisplayMember = "NOMBRE"
            bsVendedores.Sort = "NUMERO"
        End Using

        flag_new = False

        ' Replaces the instance created by the field initializer with a fresh one.
        dsASIENTOS_TESORERIA = New DataSetASIENTOS_TESORERIA

        ' Clears any retention amount that is still set when a new form is built.
        RetencionIVA.importe = 0

        ' New style objects replace the columns' earlier DefaultCellStyle. They keep the global
        ' formats and add right alignment.
        estiloCantidad = New DataGridViewCellStyle
        estiloCantidad.Alignment = DataGridViewContentAlignment.MiddleRight
        estiloCantidad.Format = mVariablesGlobales.FORMATO_CANTIDAD()
        dgcCantidad.DefaultCellStyle = estiloCantidad

        estiloPrecio = New DataGridViewCellStyle
        estiloPrecio.Alignment = DataGridViewContentAlignment.MiddleRight
        estiloPrecio.Format = mVariablesGlobales.FORMATO_PRECIO()
        dgcPrecio.DefaultCellStyle = estiloPrecio

        bsDATAGRID.DataSource = dtITEMS
        ' With auto generation off, only the designer columns are shown, filled from the items
        ' table through their bound property names.
        dg.AutoGenerateColumns = False
        dg.DataSource = bsDATAGRID

        NUMERO_ALMACEN = Short.MinValue
        NUMERO_UNIDAD_NEGOCIO = 0
        NUMERO_ESTABLECIMIENTO = Short.MinValue
        NUMERO_CAJA = Short.MinValue

        ' Currency starts as type 1 with its sign looked up. Format(1, "0.0000") gives a rate of
        ' 1.0000, using the current culture's decimal separator.
        txtTipo_moneda.Text = "1"
        txtSigno_moneda.Text = oTIPOS_MONEDA.SELECT_SIGNO(1)
        txtCotizacion_moneda.Text = Format(1, "0.0000")

    End Sub

End Class
