' Sets up a data-entry form with an item grid: it holds the form-wide state and, in the
' constructor, fills its lookup combo boxes from SQL Server tables. Most lookups bind through a
' BindingSource so the list can be sorted in memory. The item grid is then bound to dtITEMS
' through bsITEMS, and currency and location fields get their starting values. The SUMA_ totals,
' counters and datasets are fields shared by every routine of the partial class. F12 on the form
' is routed to cmdGrabar_Click.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports Newtonsoft.Json

Partial Public Class frmMovimientos_ventas_facturas_manual_B
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starts True, so a caller reading it after the form closes sees it as cancelled unless
    ''' another routine sets it False.
    ''' </summary>
    Public CANCELADO As Boolean = True

    ''' <summary>
    ''' Public so a caller can set it before showing the form; otherwise it stays 0.
    ''' </summary>
    Public PARAMETRO_CODIGO_LISTA_PRECIOS As Integer = 0

    ''' <summary>
    ''' Initialised True, but the constructor sets it to False once the lookups are loaded.
    ''' </summary>
    Dim flag_new As Boolean = True

    Dim dsVENTAS_FACTURAS As New DataSetVENTAS_FACTURAS

    Dim dsASIENTOS_TESORERIA As New DataSetASIENTOS_TESORERIA

    Dim dtITEMS As New DataSetMovimientos_ventas_facturas_manual_B.ITEMSDataTable

    Dim bsITEMS As New BindingSource

    Dim dsMovimientos_ventas_facturas_impuestos As New DataSetMovimientos_ventas_facturas_impuestos

    Dim NUMERO1 As Integer = 0
    Dim NUMERO2 As Integer = 0
    Dim NUMERO_CIERRE_CAJA As Integer = 0
    Dim NUMERO_LOCAL_FACTURA_NC As Byte = 0
    ''' <summary>
    ''' Integer.MinValue marks that no record is held yet.
    ''' </summary>
    Dim REGISTRO_FACTURA_NC As Integer = Integer.MinValue
    Dim REDONDEO_CONTABLE As Decimal = 0, REDONDEO_FISCAL As Decimal = 0

    ''' <summary>
    ''' Form-level running totals start at 0 and keep their values between uses unless a routine
    ''' resets them.
    ''' </summary>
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
    Dim IMPORTE_OTROS_CREDITOS As Decimal = 0
    Dim renglon As Short = 0

    Public Sub New()

        InitializeComponent()

        ' Only rows with RIOT = 1 are listed, sorted by DESCRIPCION; SelectedIndex = 0 picks the
        ' first in sorted order and throws if the query returns no rows.
        Using dp As New SqlDataAdapter("SELECT TIPO, DESCRIPCION AS DESCRIPCION FROM TIPOS_COMPROBANTE WHERE RIOT = 1", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim dt As New DataTable : dp.Fill(dt)
            Dim bs As New BindingSource : bs.DataSource = dt : bs.Sort = "DESCRIPCION"
            txtTipo_comprobante.ValueMember = "TIPO" : txtTipo_comprobante.DisplayMember = "DESCRIPCION" : txtTipo_comprobante.DataSource = bs
            txtTipo_comprobante.SelectedIndex = 0
        End Using

        Using dp As New SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_REGIMEN_FACTURACION ORDER BY TIPO", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim dt As New DataTable : dp.Fill(dt)

            ' Bound straight to the DataTable, so the order comes from the ORDER BY; -1 leaves the
            ' box blank.
            txtTipo_regimen.DataSource = dt : txtTipo_regimen.DisplayMember = "DESCRIPCION" : txtTipo_regimen.ValueMember = "TIPO" : txtTipo_regimen.SelectedIndex = -1 ' LIMPIAMOS EL CUADRO DE COMBINACION

        End Using

        Using dp As New SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_CONCEPTO_FE", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim dt As New DataTable : dp.Fill(dt)
            Dim bs As New BindingSource

            bs.DataSource = dt : txtConcepto.DataSource = bs : txtConcepto.ValueMember = "TIPO" : txtConcepto.DisplayMember = "DESCRIPCION"
            ' Binding a DataSource selects the first item, so SelectedIndex = -1 must come after
            ' the binding and the sort to leave nothing chosen.
            bs.Sort = "TIPO" : txtConcepto.SelectedIndex = -1
        End Using

        Using dp As New SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_DOCUMENTO ORDER BY TIPO", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim dt As New DataTable : dp.Fill(dt)
            Dim bs As New BindingSource

            bs.DataSource = dt : txtTipo_documento.DataSource = bs : txtTipo_documento.ValueMember = "TIPO" : txtTipo_documento.DisplayMember = "DESCRIPCION"
            bs.Sort = "TIPO" : txtTipo_documento.SelectedIndex = -1
        End Using

        Using dp As New SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_CONDICION_IVA_CLIENTES", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim dt As New DataTable : dp.Fill(dt)
            Dim bs As New BindingSource

            bs.DataSource = dt : txtTipo_condicion_iva.DataSource = bs : txtTipo_condicion_iva.ValueMember = "TIPO" : txtTipo_condicion_iva.DisplayMember = "DESCRIPCION"
            bs.Sort = "TIPO" : txtTipo_condicion_iva.SelectedIndex = -1
        End Using

        Using dp As New SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_CONDICION_VENTA", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim dt As New DataTable : dp.Fill(dt)
            Dim bs As New BindingSource

            bs.DataSource = dt : txtTipo_condicion_venta.DataSource = bs : txtTipo_condicion_venta.ValueMember = "TIPO" : txtTipo_condicion_venta.DisplayMember = "DESCRIPCION"
            bs.Sort = "TIPO" : txtTipo_condicion_venta.SelectedIndex = -1
        End Using

        Using dp As New SqlDataAdapter("SELECT CODIGO, NOMBRE FROM TIPOS_PROVINCIA ORDER BY NOMBRE", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim dt As New DataTable : dp.Fill(dt)
            ' An empty row lets the user pick no province; with the NOMBRE sort its null name
            ' comes first, and no SelectedIndex = -1 follows, so it is not cleared the way the
            ' other lookups are.
            Dim nr As DataRow = dt.NewRow : dt.Rows.Add(nr)
            Dim bs As New BindingSource : bs.DataSource = dt : bs.Sort = "NOMBRE" : txtCodigo_provincia.DataSource = bs

            txtCodigo_provincia.ValueMember = "CODIGO" : txtCodigo_provincia.DisplayMember = "NOMBRE"

        End Using

        Using dp As New SqlDataAdapter("SELECT NUMERO, LTRIM(STR(NUMERO)) + ' - ' + NOMBRE AS NOMBRE FROM TABLA_VENDEDORES WHERE REGISTRO_CUIT = @REGISTRO_CUIT", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            dp.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", CStr(mDB.REGISTRO_CUIT))
            Dim dt As New DataTable : dp.Fill(dt)
            ' The blank entry has a null NUMERO and sorts first, e.g. vendors 3 and 7 show as
            ' blank, "3 - ...", "7 - ...".
            Dim NewROW As DataRow = dt.NewRow() : NewROW("numero") = DBNull.Value : NewROW("nombre") = "" : dt.Rows.Add(NewROW)
            Dim bs As New BindingSource : bs.DataSource = dt : txtNumero_vendedor.DataSource = bs : txtNumero_vendedor.ValueMember = "NUMERO" : txtNumero_vendedor.DisplayMember = "NOMBRE"
            bs.Sort = "NUMERO"
        End Using

        flag_new = False
        dsASIENTOS_TESORERIA = New DataSetASIENTOS_TESORERIA
        RetencionIVA.importe = 0

        ' Set on the grid's DefaultCellStyle, so every column without its own format uses the
        ' price format; the next three lines override it for their columns.
        dgcPrecio.DataGridView.DefaultCellStyle.Format = mVariablesGlobales.FORMATO_PRECIO()
        dgcCantidad.DefaultCellStyle.Format = mVariablesGlobales.FORMATO_CANTIDAD()
        dgcPorcentaje_bonificacion.DefaultCellStyle.Format = "###,###,##0.00"
        dgcImporte_total.DefaultCellStyle.Format = "###,###,##0.00"

        ' AutoGenerateColumns is turned off before binding so that only the designer columns
        ' appear.
        bsITEMS.DataSource = dtITEMS : dg.AutoGenerateColumns = False : dg.DataSource = bsITEMS

        NUMERO_ALMACEN = -32768
        NUMERO_UNIDAD_NEGOCIO = 0
        NUMERO_ESTABLECIMIENTO = -32768
        NUMERO_CAJA = -32768
        ' Currency defaults to type 1 with its sign looked up and a rate of 1 shown as "1.0000".
        txtTipo_moneda.Text = "1" : txtSigno_moneda.Text = oTIPOS_MONEDA.SELECT_SIGNO(1) : txtCotizacion_moneda.Text = Format(1, "0.0000")

    End Sub

    Private Sub frmMovimientos_ventas_facturas_manual_B_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        ' A form-level KeyDown sees keys typed in child controls only when KeyPreview is on; the
        ' KeyEventArgs is passed on as the click's EventArgs.
        If e.KeyCode = Keys.F12 Then cmdGrabar_Click(sender, e)

    End Sub

End Class
