' Holds the state and the constructor of a manual sales voucher form. The fields keep the item
' table behind the grid, the tax, invoice and treasury datasets, the running totals and several
' numbers whose unset value is a sentinel. The constructor fills each lookup combo box from SQL
' Server, each through its own adapter, then binds the grid to dtITEMS through bsITEMS and sets
' local-currency defaults. flag_new stays True until all combos are loaded, and F12 runs the save
' handler.
Imports System.Data.SqlClient
Imports Newtonsoft.Json
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports System.Web
Imports Fenix_Datos_GT.Module2

Partial Public Class frmMovimientos_ventas_facturas_manual_A
    Inherits System.Windows.Forms.Form

#Region "acciones"
    Public CANCELADO As Boolean = True
    ''' <summary>
    ''' Starts True and is cleared only at the end of the constructor, so code that tests it can
    ''' tell when the combo boxes are still being filled.
    ''' </summary>
    Dim flag_new As Boolean = True
    Dim dsASIENTOS_TESORERIA As New DataSetASIENTOS_TESORERIA
#End Region


    ''' <summary>
    ''' Rows shown in the grid; bsITEMS wraps this table as the grid's data source.
    ''' </summary>
    Dim dtITEMS As New DataSetMovimientos_ventas_facturas_manual_A.ITEMSDataTable
    Dim bsITEMS As New BindingSource
    Dim dsMovimientos_ventas_facturas_impuestos As New DataSetMovimientos_ventas_facturas_impuestos
    Dim dsVENTAS_FACTURAS As New DataSetVENTAS_FACTURAS
    ''' <summary>
    ''' Next line number to assign to a grid item, starting at 0.
    ''' </summary>
    Dim renglon As Short = 0
    Dim NUMERO_CIERRE_CAJA As Integer = 0
    ''' <summary>
    ''' 0 and Integer.MinValue serve as the "no linked invoice" values for these two fields.
    ''' </summary>
    Dim NUMERO_LOCAL_FACTURA_NC As Byte = 0
    Dim REGISTRO_FACTURA_NC As Integer = Integer.MinValue

    Dim REDONDEO_FISCAL As Decimal = 0
    Dim REDONDEO_CONTABLE As Decimal = 0

    Dim SUMA_IMPORTE_GRAVADO As Decimal = 0
    Dim SUMA_IMPORTE_DESCUENTO As Decimal = 0
    Dim SUMA_IMPORTE_EXENTO As Decimal = 0
    Dim SUMA_IMPORTE_NO_GRAVADO As Decimal = 0
    Dim SUMA_IMPORTE_IVA As Decimal = 0
    Dim SUMA_IMPORTE_IMPUESTOS_INTERNOS As Decimal = 0
    Dim SUMA_IMPORTE_PERCEPCION_IVA As Decimal = 0
    Dim SUMA_IMPORTE_PERCEPCION_IIBB As Decimal = 0
    Dim SUMA_IMPORTE_PERCEPCION_MUNICIPAL As Decimal = 0
    Dim SUMA_IMPORTE_SUBTOTAL_CON_REDONDEO As Decimal = 0
    Dim SUMA_IMPORTE_TASA_FORESTAL As Decimal = 0
    Dim SUMA_IMPORTE_OTROS_TRIBUTOS As Decimal = 0
    Dim SUMA_IMPORTE_TOTAL As Decimal = 0
    Dim IMPORTE_OTROS_CREDITOS As Decimal = 0

#Region "interface"
    Public Sub New()
        InitializeComponent()

        dgcPrecio.DefaultCellStyle.Format = mVariablesGlobales.FORMATO_PRECIO
        dgcCantidad.DefaultCellStyle.Format = mVariablesGlobales.FORMATO_CANTIDAD
        dgcPorcentaje_bonificacion.DefaultCellStyle.Format = "###,###,##0.00"
        dgcImporte_total.DefaultCellStyle.Format = "###,###,##0.00"

        ' The BindingSource is sorted before it is bound, so SelectedIndex 0 picks the first type
        ' in DESCRIPCION order.
        Using da As New SqlClient.SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_COMPROBANTE WHERE RIRI = 1", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim dt As New DataTable
            da.Fill(dt)

            Dim bs As New BindingSource
            bs.DataSource = dt
            bs.Sort = "DESCRIPCION"

            Me.txtTipo_comprobante.ValueMember = "TIPO"
            Me.txtTipo_comprobante.DisplayMember = "DESCRIPCION"
            Me.txtTipo_comprobante.DataSource = bs
            Me.txtTipo_comprobante.SelectedIndex = 0
        End Using

        Using da As New SqlClient.SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_REGIMEN_FACTURACION ORDER BY TIPO", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim dt As New DataTable
            da.Fill(dt)

            Me.txtTipo_regimen.DataSource = dt
            Me.txtTipo_regimen.DisplayMember = "DESCRIPCION"
            Me.txtTipo_regimen.ValueMember = "TIPO"
            Me.txtTipo_regimen.SelectedIndex = -1
        End Using

        Using da As New SqlClient.SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_CONCEPTO_FE", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim dt As New DataTable
            da.Fill(dt)

            Dim bs As New BindingSource
            bs.DataSource = dt

            ' Here Sort is applied after binding. SelectedIndex -1 then leaves the combo with no
            ' selection, so the user must choose.
            Me.txtConcepto.DataSource = bs
            Me.txtConcepto.ValueMember = "TIPO"
            Me.txtConcepto.DisplayMember = "DESCRIPCION"
            bs.Sort = "TIPO"
            Me.txtConcepto.SelectedIndex = -1
        End Using

        Using da As New SqlClient.SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_DOCUMENTO ORDER BY TIPO", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim dt As New DataTable
            da.Fill(dt)

            Dim bs As New BindingSource
            bs.DataSource = dt

            Me.txtTipo_documento.DataSource = bs
            Me.txtTipo_documento.ValueMember = "TIPO"
            Me.txtTipo_documento.DisplayMember = "DESCRIPCION"
            bs.Sort = "TIPO"
            Me.txtTipo_documento.SelectedIndex = -1
        End Using

        ' The Bytes are concatenated as text, so the query reads "TIPO = 1 OR TIPO = 2". Only
        ' those two conditions are offered, and after the TIPO sort index 0 selects TIPO 1.
        Using da As New SqlClient.SqlDataAdapter("
      SELECT 
      TIPO, 
      DESCRIPCION 
      FROM TIPOS_CONDICION_IVA_CLIENTES 
      WHERE 
      TIPO = " & CType(1, Byte) & " OR 
      TIPO = " & CType(2, Byte), mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            Dim dt As New DataTable
            da.Fill(dt)

            Dim bs As New BindingSource
            bs.DataSource = dt

            Me.txtTipo_condicion_iva.DataSource = bs
            Me.txtTipo_condicion_iva.ValueMember = "TIPO"
            Me.txtTipo_condicion_iva.DisplayMember = "DESCRIPCION"
            bs.Sort = "TIPO"
            Me.txtTipo_condicion_iva.SelectedIndex = 0
        End Using

        Using da As New SqlClient.SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_CONDICION_VENTA", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim dt As New DataTable
            da.Fill(dt)

            Dim bs As New BindingSource
            bs.DataSource = dt

            Me.txtTipo_condicion_venta.DataSource = bs
            Me.txtTipo_condicion_venta.ValueMember = "TIPO"
            Me.txtTipo_condicion_venta.DisplayMember = "DESCRIPCION"
            bs.Sort = "TIPO"
            Me.txtTipo_condicion_venta.SelectedIndex = -1
        End Using

        Using da As New SqlClient.SqlDataAdapter("SELECT CODIGO, NOMBRE FROM TIPOS_PROVINCIA ORDER BY NOMBRE", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim dt As New DataTable
            da.Fill(dt)
            ' The added row has every column null, which gives an empty province choice. In the
            ' NOMBRE sort a null name comes first.
            Dim row As DataRow
            row = dt.NewRow
            dt.Rows.Add(row)

            Dim bs As New BindingSource
            bs.DataSource = dt
            bs.Sort = "NOMBRE"

            Me.txtCodigo_provincia.DataSource = bs
            Me.txtCodigo_provincia.ValueMember = "CODIGO"
            Me.txtCodigo_provincia.DisplayMember = "NOMBRE"

        End Using

        ' LTRIM removes the padding that STR adds, so vendor 7 shows as "7 - " followed by the
        ' name. Only vendors with the current REGISTRO_CUIT are listed, passed as a parameter.
        Using da As New SqlClient.SqlDataAdapter("SELECT NUMERO, LTRIM(STR(NUMERO)) + ' - ' + NOMBRE AS NOMBRE FROM TABLA_VENDEDORES WHERE REGISTRO_CUIT = @REGISTRO_CUIT", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            Dim dt As New DataTable
            da.Fill(dt)
            ' Blank vendor row with a null NUMERO, so an invoice can have no vendor. Sorting by
            ' NUMERO puts it first.
            Dim row As DataRow
            row = dt.NewRow
            row("numero") = DBNull.Value
            row("nombre") = ""

            dt.Rows.Add(row)

            Dim bs As New BindingSource
            bs.DataSource = dt

            Me.txtNumero_vendedor.DataSource = bs
            Me.txtNumero_vendedor.ValueMember = "NUMERO"
            Me.txtNumero_vendedor.DisplayMember = "NOMBRE"
            bs.Sort = "NUMERO"
        End Using

        flag_new = False

        ' The withholding amount starts at zero until a stored withholding is loaded or entered.
        RetencionIVA.importe = 0

        'ENMASCARANDO GRILLA
        Dim cellStyleDGCCantidad As New DataGridViewCellStyle
        ' Assigning a new DataGridViewCellStyle replaces the whole default style. The format is
        ' therefore given again here together with the right alignment.
        cellStyleDGCCantidad.Alignment = DataGridViewContentAlignment.MiddleRight
        cellStyleDGCCantidad.Format = mVariablesGlobales.FORMATO_CANTIDAD
        dgcCantidad.DefaultCellStyle = cellStyleDGCCantidad

        Dim cellStyleDGCPrecio As New DataGridViewCellStyle
        cellStyleDGCPrecio.Alignment = DataGridViewContentAlignment.MiddleRight
        cellStyleDGCPrecio.Format = mVariablesGlobales.FORMATO_PRECIO
        dgcPrecio.DefaultCellStyle = cellStyleDGCPrecio

        bsITEMS.DataSource = dtITEMS
        ' With auto-generation off, only the designer's columns appear, each bound by its
        ' DataPropertyName.
        dg.AutoGenerateColumns = False
        dg.DataSource = bsITEMS

        ' Short.MinValue marks warehouse, establishment and cash register as not set, the same
        ' values the B form's Load uses for null columns. Business unit 0 plays that role for the
        ' Byte field.
        NUMERO_ALMACEN = Short.MinValue
        NUMERO_UNIDAD_NEGOCIO = 0
        NUMERO_ESTABLECIMIENTO = Short.MinValue
        NUMERO_CAJA = Short.MinValue
        TIPO_BENEFICIO_DCTO_567_2019 = 1
        ' Defaults to currency type 1 with a rate of 1, shown as "1.0000", and the symbol of the
        ' local currency.
        Me.txtTipo_moneda.Text = "1"
        Me.txtSigno_moneda.Text = oTIPOS_MONEDA.SELECT_SIGNO(Fenix_Datos_GT.mVariablesGlobales.MONEDA_LOCAL)
        Me.txtCotizacion_moneda.Text = Format(1, "0.0000")

    End Sub

    ''' <summary>
    ''' F12 saves by calling the same handler as the save button, passing the KeyEventArgs as its e.
    ''' </summary>
    Private Sub frmMovimientos_ventas_facturas_manual_A_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F12 Then
            cmdGrabar_Click(sender, e)
        End If
    End Sub


#End Region

End Class
