' Constructor of the form that records a sales quote (presupuesto). It fills the list-price,
' document-type, VAT-condition, sale-condition and province combo boxes from SQL Server over one
' connection. It then restyles the grid columns and binds the grid to an in-memory items table
' through a BindingSource. It also clears the FECHA_* values, shows or hides the scanner panel
' according to local company settings, and starts with currency 1 at a rate of 1.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mVariablesGlobales
Imports Fenix_Datos_GT.mDB
Imports ZenlaNix

Partial Public Class frmMovimientos_ventas_presupuestos_grabar
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starts True, so the form counts as cancelled unless other code of the class sets it False.
    ''' </summary>
    Public CANCELADO As Boolean = True
    Public PARAMETRO_NUMERO_LOCAL As Byte = 0
    Public PARAMETRO_REGISTRO As Integer = 0

    ''' <summary>
    ''' Stays True while the constructor fills the combo boxes and is set False once they are
    ''' loaded, so it marks the loading phase.
    ''' </summary>
    Private flag_new As Boolean = True
    ''' <summary>
    ''' In-memory item rows shown in the grid through bsITEMS; nothing here loads them from the
    ''' database.
    ''' </summary>
    Private dtITEMS As New DataSetMovimientos_ventas_presupuesto.ITEMSDataTable
    Private bsITEMS As New BindingSource

    Private dsVENTAS_PRESUPUESTOS As New Fenix_Datos_GT.DataSetVENTAS_PRESUPUESTOS

    'CONTROL
    Private renglon As Short = 0

    'CABECERA
    Private NUMERO2 As Integer = 0

    Private REDONDEO_CONTABLE As Decimal = 0


    'TOTALES
    Private SUMA_IMPORTE_GRAVADO As Decimal = 0
    ''' <summary>
    ''' Running totals that all start at zero; this constructor never changes them.
    ''' </summary>
    Private SUMA_IMPORTE_DESCUENTO As Decimal = 0
    Private SUMA_IMPORTE_EXENTO As Decimal = 0
    Private SUMA_IMPORTE_NO_GRAVADO As Decimal = 0
    Private SUMA_IMPORTE_IVA As Decimal = 0
    Private SUMA_IMPORTE_IMPUESTOS_INTERNOS As Decimal = 0
    Private SUMA_IMPORTE_IMPUESTO_ICLYGN As Decimal = 0

    Private SUMA_IMPORTE_IMPUESTO_TH As Decimal = 0


    Private SUMA_IMPORTE_PERCEPCION_IVA As Decimal = 0
    Private SUMA_IMPORTE_PERCEPCION_IIBB As Decimal = 0
    Private SUMA_IMPORTE_PERCEPCION_MUNICIPAL As Decimal = 0

    Private SUMA_IMPORTE_SUBTOTAL_CON_REDONDEO As Decimal = 0
    Private SUMA_IMPORTE_TOTAL As Decimal = 0

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' These two formats are overwritten further down by new cell styles that keep the same
        ' formats and add right alignment.
        dgcPrecio_neto.DefaultCellStyle.Format = FORMATO_PRECIO()
        dgcCantidad.DefaultCellStyle.Format = FORMATO_CANTIDAD()

        ' Fixed two decimals with digit grouping, so 1234.5 shows as 1,234.50 with the current
        ' culture's separators.
        dgcPorcentaje_bonificacion.DefaultCellStyle.Format = "###,###,##0.00"
        dgcImporte_bonificacion.DefaultCellStyle.Format = "###,###,##0.00"
        dgcImporte_total.DefaultCellStyle.Format = "###,###,##0.00"

        ' One connection serves all five lookup queries and is closed when the outer Using ends.
        Using cnn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER())
            cnn.Open()

            ' Only price lists whose REGISTRO_CUIT matches the current value are loaded, as a
            ' parameter rather than concatenated text.
            Using da As New SqlClient.SqlDataAdapter("SELECT CODIGO, DESCRIPCION FROM TABLA_LISTAS_PRECIOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT", cnn)
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                Dim dt As New DataTable
                da.Fill(dt)

                Dim bs As New BindingSource
                bs.DataSource = dt

                txtCodigo_lista_precios.DataSource = bs

                txtCodigo_lista_precios.ValueMember = "CODIGO"
                txtCodigo_lista_precios.DisplayMember = "DESCRIPCION"

                ' Sorting the binding source orders the combo by description even though the query
                ' has no ORDER BY.
                bs.Sort = "DESCRIPCION"

                ' Index -1 leaves the combo empty, so no price list is chosen until the user picks
                ' one.
                txtCodigo_lista_precios.SelectedIndex = -1
            End Using

            Using da As New SqlClient.SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_DOCUMENTO ORDER BY TIPO", cnn)
                Dim dt As New DataTable
                da.Fill(dt)

                Dim bs As New BindingSource
                bs.DataSource = dt

                txtTipo_documento.DataSource = bs

                txtTipo_documento.ValueMember = "TIPO"
                txtTipo_documento.DisplayMember = "DESCRIPCION"

                bs.Sort = "TIPO"

                txtTipo_documento.SelectedIndex = -1
            End Using

            Using da As New SqlClient.SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_CONDICION_IVA_CLIENTES", cnn)
                Dim dt As New DataTable
                da.Fill(dt)

                Dim bs As New BindingSource
                bs.DataSource = dt

                txtTipo_condicion_iva.DataSource = bs

                txtTipo_condicion_iva.ValueMember = "TIPO"
                txtTipo_condicion_iva.DisplayMember = "DESCRIPCION"

                bs.Sort = "TIPO"

                ' Unlike the other combos, this one preselects the first row after sorting by
                ' TIPO, so a VAT condition is always set when rows exist.
                txtTipo_condicion_iva.SelectedIndex = 0
            End Using

            Using da As New SqlClient.SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_CONDICION_VENTA", cnn)
                Dim dt As New DataTable
                da.Fill(dt)

                Dim bs As New BindingSource
                bs.DataSource = dt

                txtCondicion_venta.DataSource = bs

                txtCondicion_venta.ValueMember = "TIPO"
                txtCondicion_venta.DisplayMember = "DESCRIPCION"

                bs.Sort = "TIPO"

                txtCondicion_venta.SelectedIndex = -1
            End Using

            Using da As New SqlClient.SqlDataAdapter("SELECT CODIGO, NOMBRE FROM TIPOS_PROVINCIA ORDER BY NOMBRE", cnn)
                Dim dt As New DataTable
                da.Fill(dt)

                Dim bs As New BindingSource
                bs.DataSource = dt
                ' The sort is set before binding here, matching the query's ORDER BY NOMBRE.
                bs.Sort = "NOMBRE"

                txtCodigo_provincia.DataSource = bs

                txtCodigo_provincia.ValueMember = "CODIGO"
                txtCodigo_provincia.DisplayMember = "NOMBRE"

                txtCodigo_provincia.SelectedIndex = -1
            End Using

        End Using

        flag_new = False

        ' A new style object replaces the whole default style, so its alignment and format must
        ' both be set here.
        Dim dgcs As New DataGridViewCellStyle()
        dgcs.Alignment = DataGridViewContentAlignment.MiddleRight
        dgcs.Format = FORMATO_CANTIDAD()

        dgcCantidad.DefaultCellStyle = dgcs

        Dim dgcs3 As New DataGridViewCellStyle()
        dgcs3.Alignment = DataGridViewContentAlignment.MiddleRight
        dgcs3.Format = FORMATO_PRECIO()

        dgcPrecio_neto.DefaultCellStyle = dgcs3

        bsITEMS.DataSource = dtITEMS

        ' With auto generation off, only the columns defined on the grid appear, each bound to its
        ' own data property.
        dg.AutoGenerateColumns = False
        dg.DataSource = bsITEMS

        ' Clears these values so a new quote starts without dates.
        FECHA_DESDE = Nothing
        FECHA_HASTA = Nothing
        FECHA_VENCE = Nothing

        TIPO_CONCEPTO = 0

        ' When scanning is enabled, the panel and both quantity labels are shown, and the label
        ' starts at quantity 1 in the quantity format.
        If Not oConfiguracionLocalEmpresa.VENDER_CON_ESCANER Then
            PanelEscaner.Visible = False
            CantidadEscaner2ToolStripStatusLabel.Visible = False
            CantidadEscaner1ToolStripStatusLabel.Visible = False
        Else
            PanelEscaner.Visible = True
            CantidadEscaner2ToolStripStatusLabel.Visible = True
            CantidadEscaner1ToolStripStatusLabel.Visible = True
            CantidadEscaner2ToolStripStatusLabel.Text = Format(1, FORMATO_CANTIDAD)
            txtEscaner.Focus()
        End If

        TIPO_BENEFICIO_INSCRIPTOS_DCTO_567_2019 = 1


        ' Currency code 1 is the default; its sign comes from SELECT_SIGNO(1), and the rate
        ' displays as 1.0000.
        txtTipo_moneda.Text = "1"
        txtDescripcion_moneda.Text = oTIPOS_MONEDA.SELECT_SIGNO(1)
        txtCotizacion_moneda.Text = Format(1, "0.0000")

    End Sub

End Class
