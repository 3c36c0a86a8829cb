' Constructor of a Windows form for entering a sales order, with its item rows in a grid. It fills
' five lookup combo boxes from SQL Server over one shared connection and binds the grid to a typed
' items table through a binding source. It formats the numeric grid columns and clears the date
' and concept values it shares with other code. It then shows or hides the scanner controls
' according to the local company configuration and sets the default currency fields.
Imports Fenix_Datos_GT.Module2
Imports Fenix_Generador_Listados.FenixListForm
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient
Imports ZenlaNix.Module1
Imports VALLEVO.PreimpresoGT
Imports Fenix_Datos_GT.Module1
Imports Fenix_Estados
Imports Fenix_Datos_GT
Imports VALLEVO
Imports Fenix_Generador_Listados
Imports ZenlaNix


Partial Public Class frmMovimientos_ventas_pedidos_grabar
    Inherits System.Windows.Forms.Form

#Region "DECLARACIONES"

    Public CANCELADO As Boolean = True
    Public PARAMETRO_NUMERO_LOCAL As Byte = 0
    Public PARAMETRO_REGISTRO As Integer = 0

    ''' <summary>
    ''' Stays True while the constructor fills and binds the combo boxes, and is set False only
    ''' after the connection block ends.
    ''' </summary>
    Dim flag_new As Boolean = True
    ''' <summary>
    ''' Rows of this table reach the grid only through bsITEMS, so the binding source's position and
    ''' sort decide what the grid shows.
    ''' </summary>
    Dim dtITEMS As New DataSetMovimientos_ventas_pedidos.ITEMSDataTable
    Dim bsITEMS As New BindingSource

    Dim dsVENTAS_PEDIDOS As New DataSetVENTAS_PEDIDOS
    Dim dsMovimientos_ventas_facturas_impuestos As New DataSetMovimientos_ventas_facturas_impuestos

    Dim renglon As Short = 0
    Dim NUMERO2 As Integer = 0 'NUMERO2 Se utiliza tanto para EL NRO COMPROBANTE como para EL NRO PREVENTA

    'Influye en el proceso de Facturacion electronica: Se envian encabezado y detalles de impuestos
    Dim REDONDEO_CONTABLE As Decimal = 0D      '<----- Se utiliza para totalizar para obtener el redondeo por milimetro de diferencia

    ''' <summary>
    ''' These three start at their type's minimum value, and nothing in this constructor assigns
    ''' them.
    ''' </summary>
    Private NUMERO_DISPOSITIVO As Integer = Integer.MinValue
    Private NUMERO_PREVENTA As Long = Long.MinValue
    Private NUMERO_LOCAL_REPARTO As Integer = Integer.MinValue

#End Region

#Region "CARGA"


    Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()
        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Me.dgcPrecio_neto.DefaultCellStyle.Format = FORMATO_PRECIO()
        ' The quantity and price formats set here are replaced later in the constructor, when both
        ' columns get new cell styles with the same formats plus right alignment.
        Me.dgcCantidad.DefaultCellStyle.Format = FORMATO_CANTIDAD()
        Me.dgcPorcentaje_bonificacion.DefaultCellStyle.Format = "###,###,##0.00"
        Me.dgcImporte_bonificacion.DefaultCellStyle.Format = "###,###,##0.00"
        Me.dgcImporte_total.DefaultCellStyle.Format = "###,###,##0.00"

        ' One connection is opened once and reused by all five adapters; the outer Using closes it
        ' after the last lookup is filled.
        Using oConn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            oConn.Open()

            ' Only price lists whose REGISTRO_CUIT matches the current value are loaded, passed as
            ' a query parameter rather than joined into the SQL text.
            Using oDACListasPrecios = New SqlDataAdapter("SELECT CODIGO, DESCRIPCION FROM TABLA_LISTAS_PRECIOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT", oConn)
                oDACListasPrecios.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                Dim oTableListasPrecios = New DataTable
                oDACListasPrecios.Fill(oTableListasPrecios)
                Dim bsListasPrecios = New BindingSource
                bsListasPrecios.DataSource = oTableListasPrecios
                txtCodigo_lista_precios.DataSource = bsListasPrecios
                txtCodigo_lista_precios.ValueMember = "CODIGO"
                txtCodigo_lista_precios.DisplayMember = "DESCRIPCION"
                ' Sorting after binding reorders the list by description, and SelectedIndex -1
                ' then leaves the combo with no selection so the user must pick one.
                bsListasPrecios.Sort = "DESCRIPCION"
                txtCodigo_lista_precios.SelectedIndex = -1
            End Using

            Using oDACtiposdocumentos = New SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_DOCUMENTO ORDER BY TIPO", oConn)
                Dim oTableTiposdocumentos = New DataTable
                oDACtiposdocumentos.Fill(oTableTiposdocumentos)
                Dim bsTiposdocumentos = New BindingSource
                bsTiposdocumentos.DataSource = oTableTiposdocumentos
                txtTipo_documento.DataSource = bsTiposdocumentos
                txtTipo_documento.ValueMember = "TIPO"
                txtTipo_documento.DisplayMember = "DESCRIPCION"
                bsTiposdocumentos.Sort = "TIPO"
                txtTipo_documento.SelectedIndex = -1
            End Using

            Using oDACtiposCondicionIvaClientes = New SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_CONDICION_IVA_CLIENTES", oConn)
                Dim oTableCondicionIvaClientes = New DataTable
                oDACtiposCondicionIvaClientes.Fill(oTableCondicionIvaClientes)
                Dim bsTableCondicionIvaClientes = New BindingSource
                bsTableCondicionIvaClientes.DataSource = oTableCondicionIvaClientes
                txtTipo_condicion_iva.DataSource = bsTableCondicionIvaClientes
                txtTipo_condicion_iva.ValueMember = "TIPO"
                txtTipo_condicion_iva.DisplayMember = "DESCRIPCION"
                bsTableCondicionIvaClientes.Sort = "TIPO"
                ' Unlike the other lookups, this combo selects its first row by TIPO order, so the
                ' table needs at least one row: selecting index 0 of an empty list throws.
                txtTipo_condicion_iva.SelectedIndex = 0

            End Using

            Using oDACTipoCondicionPago = New SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_CONDICION_VENTA", oConn)
                Dim oTableCondicionPago = New DataTable
                oDACTipoCondicionPago.Fill(oTableCondicionPago)
                Dim bsTipoCondicionPago = New BindingSource
                bsTipoCondicionPago.DataSource = oTableCondicionPago
                txtCondicion_venta.DataSource = bsTipoCondicionPago
                txtCondicion_venta.ValueMember = "TIPO"
                txtCondicion_venta.DisplayMember = "DESCRIPCION"
                bsTipoCondicionPago.Sort = "TIPO"
                txtCondicion_venta.SelectedIndex = -1
            End Using

            Using oDACTiposProvincia = New SqlDataAdapter("SELECT CODIGO, NOMBRE FROM TIPOS_PROVINCIA ORDER BY NOMBRE", oConn)
                Dim oTableTiposProvincia = New DataTable
                oDACTiposProvincia.Fill(oTableTiposProvincia)
                Dim bsTiposProvincia = New BindingSource
                bsTiposProvincia.DataSource = oTableTiposProvincia
                ' The query already orders by NOMBRE, and the binding source sort keeps that
                ' order; here the sort is set before the combo is bound.
                bsTiposProvincia.Sort = "NOMBRE"
                txtCodigo_provincia.DataSource = bsTiposProvincia
                txtCodigo_provincia.ValueMember = "CODIGO"
                txtCodigo_provincia.DisplayMember = "NOMBRE"
                txtCodigo_provincia.SelectedIndex = -1
            End Using
        End Using

        flag_new = False

        ' A new style object replaces the column's whole default style, so any earlier settings on
        ' it are lost except those copied here.
        Dim oDataGridViewCellStyle1 As New DataGridViewCellStyle()
        oDataGridViewCellStyle1.Alignment = DataGridViewContentAlignment.MiddleRight
        oDataGridViewCellStyle1.Format = FORMATO_CANTIDAD()
        dgcCantidad.DefaultCellStyle = oDataGridViewCellStyle1


        Dim oDataSridViewCellStye2 As New DataGridViewCellStyle()
        oDataSridViewCellStye2.Alignment = DataGridViewContentAlignment.MiddleRight
        oDataSridViewCellStye2.Format = FORMATO_PRECIO()
        Me.dgcPrecio_neto.DefaultCellStyle = oDataSridViewCellStye2

    
        bsITEMS.DataSource = dtITEMS
        ' With automatic column creation off, only the columns defined on the grid appear, each
        ' filled from its own bound property.
        dg.AutoGenerateColumns = False
        dg.DataSource = bsITEMS
        ' These dates and TIPO_CONCEPTO are not fields of this form, so creating the form resets
        ' values that other code shares.
        FECHA_DESDE = Nothing
        FECHA_HASTA = Nothing
        FECHA_VENCE = Nothing

        TIPO_CONCEPTO = 0

        'Indica si debo guardarlos numeros de serie que vienen por escaner cuando se confirma el comprobante
        If oConfiguracionLocalEmpresa.VENDER_CON_ESCANER = False Then
            PanelEscaner.Visible = False
            Me.CantidadEscaner2ToolStripStatusLabel.Visible = False
            CantidadEscaner1ToolStripStatusLabel.Visible = False
        Else
            PanelEscaner.Visible = True
            Me.CantidadEscaner2ToolStripStatusLabel.Visible = True
            CantidadEscaner1ToolStripStatusLabel.Visible = True

            CantidadEscaner2ToolStripStatusLabel.Text = Format(1, FORMATO_CANTIDAD())
            txtEscaner.Focus()
        End If

        ' Stores the enum member whose underlying value is 1.
        TIPO_BENEFICIO_INSCRIPTOS_DCTO_567_2019 = CType(1, Fenix_Datos_GT.Module2.TiposBeneficioInscriptosIVADto5672019)

        ' Default currency: code "1", its sign looked up for PESOS, and a rate of 1 shown with
        ' four decimals, for example 1.0000 with the culture's decimal separator.
        txtTipo_moneda.Text = "1"
        txtDescripcion_moneda.Text = oTIPOS_MONEDA.SELECT_SIGNO(TiposMonedaENUM.PESOS)
        txtCotizacion_moneda.Text = Format(1, "0.0000")

    End Sub

#End Region

End Class
