' Builds a form for entering and saving a sales remito (delivery note). The constructor opens one
' SqlConnection and fills each lookup combo (recipient type, document type, IVA condition, sale
' condition, province, carrier) from its own query through a DataTable wrapped in a sorted
' BindingSource. It then sets up cell formats, scanner controls driven by local company
' configuration, and binds the item grid to dtITEMS. Fields hold caller-supplied parameters and
' transport details, with extreme minimum values as their starting defaults.
Imports ZenlaNix.oConfiguracionLocalEmpresa
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.DataSetVENTAS_FACTURAS
Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT.mSQL
Imports Fenix_Datos_GT.mStrings
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Datos_GT.mVariablesGlobales
Imports Fenix_Datos_GT.mVentas_factura
Imports Fenix_Generador_Listados.mDocumentos
Imports System.Data.SqlClient
Imports Fenix_Seriales_GT.mMensajes_AVISOS

Partial Public Class frmMovimientos_ventas_remitos_grabar
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starts True, so the form reads as cancelled unless code later sets it to False.
    ''' </summary>
    Public CANCELADO As Boolean = True

    Public PARAMETRO_NUMERO_LOCAL As Byte = 0
    Public PARAMETRO_REGISTRO As Integer = 0
    ''' <summary>
    ''' Equals Integer.MinValue, the lowest Integer.
    ''' </summary>
    Public PARAMETRO_NUMERO_VENDEDOR As Integer = -2147483648
    Public PARAMETRO_NUMERO_UNIDAD_NEGOCIO As Byte = 0
    ''' <summary>
    ''' ^ binds tighter than unary minus, so this is -(2^15) = -32768, which is Short.MinValue.
    ''' </summary>
    Public PARAMETRO_NUMERO_ESTABLECIMIENTO As Short = -2 ^ 15

    Private dsVENTAS_REMITOS As New DataSetVENTAS_REMITOS
    Private dtITEMS As New DataSetMovimientos_ventas_remitos_R_items.ITEMSDataTable

    Private bsITEMS As New BindingSource

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        'agrego formato de cantidad al campo cantidad comprobante
        dgcCantidad.DefaultCellStyle.Format = FORMATO_CANTIDAD()

        ' A single open connection serves every lookup query below, and Using closes it once all
        ' the combos are filled.
        Using cn As New SqlConnection(CADENA_CONEXION_SQLSERVER)
            cn.Open()

            Using da As New SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_DESTINATARIO_REMITO ORDER BY TIPO", cn)

                Dim dt As New DataTable
                da.Fill(dt)

                Dim bs As New BindingSource
                bs.DataSource = dt

                ' The value and display members are set before the data source here, so the
                ' SelectedValue assignment below is matched against TIPO.
                txtTipo_destinatario.ValueMember = "TIPO"
                txtTipo_destinatario.DisplayMember = "DESCRIPCION"

                bs.Sort = "TIPO"
                txtTipo_destinatario.DataSource = bs
                'PRESELECCIONO CLIENTE
                txtTipo_destinatario.SelectedValue = TiposDestinatarioRemitosVentaENUM.CLIENTE

            End Using

            Using da As New SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_DOCUMENTO ORDER BY TIPO", cn)

                Dim dt As New DataTable
                da.Fill(dt)

                Dim bs As New BindingSource
                bs.DataSource = dt

                txtTipo_documento.DataSource = bs
                txtTipo_documento.ValueMember = "TIPO"
                txtTipo_documento.DisplayMember = "DESCRIPCION"

                bs.Sort = "TIPO"
                ' Clears the selection so the combo starts empty instead of on the first sorted
                ' row.
                txtTipo_documento.SelectedIndex = -1

            End Using

            Using da As New SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_CONDICION_IVA_CLIENTES", cn)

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

            Using da As New SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_CONDICION_VENTA", cn)

                Dim dt As New DataTable
                da.Fill(dt)

                ' The blank row is added before the table is bound, so it travels with the data
                ' source as an empty choice.
                dt.Rows.Add(dt.NewRow) 'agrego un renglon en blanco para que no se pierda cuando se recargen los datos 

                Dim bs As New BindingSource
                bs.DataSource = dt

                txtCondicion_venta.DataSource = bs
                txtCondicion_venta.ValueMember = "TIPO"
                txtCondicion_venta.DisplayMember = "DESCRIPCION"

                bs.Sort = "TIPO"
                txtCondicion_venta.SelectedIndex = -1

            End Using


            Using da As New SqlDataAdapter("SELECT CODIGO, NOMBRE FROM TIPOS_PROVINCIA ORDER BY NOMBRE", cn)

                Dim dt As New DataTable
                da.Fill(dt)

                ' Adds an empty row so the province list offers a blank choice.
                Dim dr As DataRow = dt.NewRow
                dt.Rows.Add(dr)

                Dim bs As New BindingSource
                bs.DataSource = dt
                bs.Sort = "NOMBRE"

                txtCodigo_provincia.DataSource = bs
                txtCodigo_provincia.ValueMember = "CODIGO"
                txtCodigo_provincia.DisplayMember = "NOMBRE"

            End Using

            Using da As New SqlDataAdapter("SELECT NUMERO, NOMBRE FROM TABLA_TRANSPORTISTAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT", cn)
                ' Only carriers whose REGISTRO_CUIT matches mDB.REGISTRO_CUIT are loaded; the
                ' value is passed as a parameter, not concatenated into the SQL.
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)

                Dim dt As New DataTable
                da.Fill(dt)

                Dim dr As DataRow = dt.NewRow
                ' Adds a row with number 0 and an empty name, giving the list an entry that is not
                ' one of the loaded carriers.
                dr.Item("numero") = 0
                dr.Item("nombre") = ""
                dt.Rows.Add(dr)

                Dim bs As New BindingSource
                bs.DataSource = dt

                bs.Sort = "NOMBRE"

                txtNumero_Transportista.DataSource = bs
                txtNumero_Transportista.ValueMember = "NUMERO"
                txtNumero_Transportista.DisplayMember = "NOMBRE"

            End Using

        End Using


        'agrego formato de cantidad al campo cantidad comprobante
        Dim estilo_dato As New DataGridViewCellStyle
        With estilo_dato
            .Alignment = DataGridViewContentAlignment.MiddleRight
            .Format = FORMATO_CANTIDAD()
        End With
        ' Replaces the style set earlier in the constructor, keeping the quantity format and
        ' adding right alignment.
        dgcCantidad.DefaultCellStyle = estilo_dato

        'agrego formato de precio a las columnas precio
        Dim estilo_dato0 As New DataGridViewCellStyle
        With estilo_dato0
            .Alignment = DataGridViewContentAlignment.MiddleRight
            .Format = FORMATO_PRECIO()
        End With


        ' Scanner controls are shown or hidden together according to VENDER_CON_ESCANER.
        If ZenlaNix.oConfiguracionLocalEmpresa.VENDER_CON_ESCANER = False Then
            Me.PanelEscaner.Visible = False
            Me.CantidadEscaner2ToolStripStatusLabel.Visible = False
            Me.CantidadEscaner1ToolStripStatusLabel.Visible = False
        Else
            Me.PanelEscaner.Visible = True
            Me.CantidadEscaner2ToolStripStatusLabel.Visible = True
            Me.CantidadEscaner1ToolStripStatusLabel.Visible = True
            ' Shows a quantity of 1 in the quantity format.
            Me.CantidadEscaner2ToolStripStatusLabel.Text = Format(1, FORMATO_CANTIDAD)
            Me.txtEscaner.Focus()
        End If

        dtComprobantes_asociados = New VENTAS_FACTURAS_COMPROBANTES_ASOCIADOSDataTable

        bsITEMS.DataSource = dtITEMS
        ' Turned off before binding, so the grid shows only its designer-defined columns and no
        ' column is created per dtITEMS field.
        dg.AutoGenerateColumns = False
        dg.DataSource = bsITEMS

    End Sub

    ''' <summary>
    ''' Transport and observation details start as empty strings or minimum values.
    ''' </summary>
    Private NOMBRE_CONDUCTOR As String = ""
    ''' <summary>
    ''' The same -(2^15) = -32768 default, converted to TiposDocumentoENUM.
    ''' </summary>
    Private TIPO_DOCUMENTO_CONDUCTOR As TiposDocumentoENUM = -2 ^ 15
    Private NUMERO_DOCUMENTO_CONDUCTOR As String = ""
    Private PATENTE_CAMION As String = ""
    Private PATENTE_ACOPLADO As String = ""
    Private PROVINCIA_CAMION As Short = -2 ^ 15
    Private PROVINCIA_ACOPLADO As Short = -2 ^ 15
    ''' <summary>
    ''' Decimal.MinValue is the starting default for both weights.
    ''' </summary>
    Private PESO_BRUTO As Decimal = Decimal.MinValue
    Private PESO_TARA As Decimal = Decimal.MinValue
    Private TIPO_PRODUCTO_INYM As String = ""
    Private OBSERVACIONES1 As String = ""
    Private OBSERVACIONES2 As String = ""
    Private OBSERVACIONES3 As String = ""


    Private RENGLON As Short = 0
    ''' <summary>
    ''' -(2^31) = -2147483648, which is Integer.MinValue.
    ''' </summary>
    Private REGISTRO_CENTRO_COSTO As Integer = -2 ^ 31

End Class
