' Sets up the sale-item editing form when it is constructed: each lookup combo box is filled from
' its own SQL Server table, given a default, and then the form adapts to the current company and
' to the enabled modules. Lookup data is read once here through short-lived data adapters, and the
' combos hold their own tables afterwards. The package grid is bound to the form's own dataset, so
' its rows live in that dataset. Tabs for disabled modules are detached from their tab control, so
' the user never sees them.
Imports System.Data.SqlClient
Imports System.Text.RegularExpressions
Imports System.Windows.Forms.Integration
Imports Fenix_Datos_GT.ModuleTABLAS
Imports Fenix_Generador_Listados.Modulo
Imports Gma.QrCodeNet.Encoding
Imports GALBERIX.frmArchivos_items_venta_grabar
Imports System.ServiceModel
Imports Fenix_Generacion_Factuas_Borrador_GT
Imports System.Data.Common
Imports System.Data.SqlTypes

Imports Newtonsoft
Imports System.Web

Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.ReportSource
Imports System.Web.UI.WebControls
Imports Fenix_Datos_GT
Imports Fenix_Generacion_Factuas_Borrador_GT.Module_FACTURAS_BORRADOR
Imports Fenix_Encripta_Lib.Module1
Partial Public Class frmArchivos_items_venta_grabar
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starts True, so the form reads as cancelled until some other code sets it False.
    ''' </summary>
    Public CANCELADO As Boolean = True
    ''' <summary>
    ''' Starts empty, and nothing in the constructor reads it.
    ''' </summary>
    Public PARAMETRO_CODIGO As String = ""

    ''' <summary>
    ''' One dataset per form instance; the package grid below binds to its TABLA_ITEMS_VENTA_BULTOS
    ''' table.
    ''' </summary>
    Dim dstArchivos_items_venta As New DataSetArchivos_items_venta

    ''' <summary>
    ''' InitializeComponent must run first, because every control touched below is created there.
    ''' </summary>
    Sub New()

        ' Llamada necesaria para el Diseñador.
        InitializeComponent()
        '----------------------------------------------------------------------------------
        If oGT_META_DATOS.SELECT_NUMERO_LOCAL <> 0 Then
            ' When a non-zero local number is set, the save button starts disabled, but the
            ' lookups still load so the data can be viewed.
            cmdGrabar.Enabled = False
        End If


        '--------------------------------------------------------------------------------
        ' Cargo Iva
        Using mDataAdapter = New SqlDataAdapter("SELECT * FROM TIPOS_PORCENTAJE_IVA ORDER BY TIPO", mDB.CADENA_CONEXION_SQLSERVER)
            Dim mDt = New DataTable
            mDataAdapter.Fill(mDt)
            ' Display and value members are set before DataSource, so the combo binds once to the
            ' right columns.
            txtTipo_porcentaje_iva.DisplayMember = "DESCRIPCION"
            txtTipo_porcentaje_iva.ValueMember = "TIPO"
            txtTipo_porcentaje_iva.DataSource = mDt
            ' Index -1 leaves no VAT rate selected until the user or a later rule picks one.
            txtTipo_porcentaje_iva.SelectedIndex = -1
        End Using
        ' Cargo Iva 
        Using mDataAdapter = New SqlDataAdapter("SELECT * FROM TIPOS_PORCENTAJE_IVA ORDER BY TIPO", mDB.CADENA_CONEXION_SQLSERVER)
            ' A separate table for the second VAT combo gives it its own currency manager, so
            ' choosing in one combo does not move the other.
            Dim mDt2 = New DataTable
            mDataAdapter.Fill(mDt2)
            txtTipo_porcentaje_iva_cf.DisplayMember = "DESCRIPCION"
            txtTipo_porcentaje_iva_cf.ValueMember = "TIPO"
            txtTipo_porcentaje_iva_cf.DataSource = mDt2
            txtTipo_porcentaje_iva_cf.SelectedIndex = -1
        End Using

        ' Cargo tipos de item de venta
        Using mDataAdapter = New SqlDataAdapter("SELECT * FROM TIPOS_ITEM_VENTA ORDER BY TIPO", mDB.CADENA_CONEXION_SQLSERVER)
            Dim mDt = New DataTable
            mDataAdapter.Fill(mDt)
            txtTipo_item_venta.DisplayMember = "DESCRIPCION"
            txtTipo_item_venta.ValueMember = "TIPO"
            txtTipo_item_venta.DataSource = mDt
            txtTipo_item_venta.SelectedIndex = -1
        End Using

        ' Cargo Tipo de impresion del item en el tique
        Using mDataAdapter = New SqlDataAdapter("SELECT * FROM TIPOS_IMPRESION_TIQUE_ITEM_VENTA ORDER BY TIPO", mDB.CADENA_CONEXION_SQLSERVER)
            Dim mDt = New DataTable
            mDataAdapter.Fill(mDt)
            ' A BindingSource is used so the list can be sorted by TIPO regardless of query order.
            Dim bs = New BindingSource
            bs.DataSource = mDt
            bs.Sort = "TIPO"
            txtTipo_impresion_item.DisplayMember = "DESCRIPCION"
            txtTipo_impresion_item.ValueMember = "TIPO"
            txtTipo_impresion_item.DataSource = bs
            ' SelectedValue is set after DataSource, because the value can only be matched once
            ' the list is bound.
            txtTipo_impresion_item.SelectedValue = mTiposGeneral.TiposImpresionTiqueItemVentaENUM.TIQUE_NORMAL_CODIGO
        End Using

        '-------------------------------------------------------------------------------------
        ' Cargo marcas
        Using mDataAdapter = New SqlDataAdapter("SELECT MARCA FROM TABLA_ITEMS_VENTA WHERE REGISTRO_CUIT = @REGISTRO_CUIT GROUP BY MARCA", mDB.CADENA_CONEXION_SQLSERVER)
            ' Only brands of the current company are listed; GROUP BY yields one row per distinct
            ' brand.
            mDataAdapter.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            Dim mDt = New DataTable
            mDataAdapter.Fill(mDt)
            Dim bs = New BindingSource
            bs.DataSource = mDt
            bs.Sort = "MARCA"
            txtMarca.DisplayMember = "MARCA"
            txtMarca.ValueMember = "MARCA"
            ' No selection is forced here, so the combo keeps whatever item binding selects.
            txtMarca.DataSource = bs
        End Using
        '-------------------------------------------------------------------------------------
        ' Cargo tipos de codigo de barras
        Using mDataAdapter = New SqlDataAdapter("SELECT * FROM TIPOS_CODIGO_BARRA ORDER BY TIPO", mDB.CADENA_CONEXION_SQLSERVER)
            Dim mDt = New DataTable
            mDataAdapter.Fill(mDt)
            Dim bs = New BindingSource
            bs.DataSource = mDt
            bs.Sort = "TIPO"
            txtTipo_codigo_barra.DisplayMember = "DESCRIPCION"
            txtTipo_codigo_barra.ValueMember = "TIPO"
            txtTipo_codigo_barra.DataSource = bs
            txtTipo_codigo_barra.SelectedValue = mTiposGeneral.TiposCodigoBarraENUM.CODIGO_EAN13
        End Using

        '-------------------------------------------------------------------------------------
        ' Cargo tipos de credito fiscal
        Using mDataAdapter = New SqlDataAdapter("SELECT TIPO, LTRIM(STR(TIPO)) + ' - ' + DESCRIPCION AS DESCRIPCION FROM TIPOS_CREDITO_FISCAL_IVA", mDB.CADENA_CONEXION_SQLSERVER)
            ' The query builds the label from code and text; for TIPO 3 STR pads to "         3",
            ' LTRIM gives "3", and the label becomes "3 - " plus the description.
            Dim mDt = New DataTable
            mDataAdapter.Fill(mDt)
            Dim bs = New BindingSource
            bs.DataSource = mDt
            bs.Sort = "TIPO"
            txtTipo_credito_fiscal_iva.DisplayMember = "DESCRIPCION"
            txtTipo_credito_fiscal_iva.ValueMember = "TIPO"
            txtTipo_credito_fiscal_iva.DataSource = bs
            ' Index 0 is the lowest TIPO in the sorted view; setting it needs at least one row in
            ' the table.
            txtTipo_credito_fiscal_iva.SelectedIndex = 0
        End Using
        '---------------------------------------------------------------------------------
        ' Cargo tipos de liquidacion lechera
        Using mDataAdapter = New SqlDataAdapter("SELECT TIPO, LTRIM(STR(TIPO)) + ' - ' + DESCRIPCION AS DESCRIPCION FROM TIPOS_LIQUIDACION_MATERIA_PRIMA", mDB.CADENA_CONEXION_SQLSERVER)
            Dim mDt = New DataTable
            mDataAdapter.Fill(mDt)
            ' A blank row with null columns is added; it sorts ahead of the numbered types and
            ' gives an empty choice, while the default is still PAGO_SIN_CUENTA.
            mDt.Rows.Add(mDt.NewRow)
            Dim bs = New BindingSource
            bs.DataSource = mDt
            bs.Sort = "TIPO"
            txtTipo_liquidacion.DisplayMember = "DESCRIPCION"
            txtTipo_liquidacion.ValueMember = "TIPO"
            txtTipo_liquidacion.DataSource = bs
            txtTipo_liquidacion.SelectedValue = TiposLiquidacionMateriaPrimaENUM.PAGO_SIN_CUENTA
        End Using

        '---------------------------------------------------------------------------------
        ' Cargo tipos de actualizacion de precios de compra
        Using mDataAdapter = New SqlDataAdapter("SELECT * FROM TIPOS_ACTUALIZACION_PRECIOS_COMPRA", mDB.CADENA_CONEXION_SQLSERVER)
            Dim mDt = New DataTable
            mDataAdapter.Fill(mDt)
            Dim bs = New BindingSource
            bs.DataSource = mDt
            bs.Sort = "TIPO"
            txtTipo_actualizacion_precio_compra.DisplayMember = "DESCRIPCION"
            txtTipo_actualizacion_precio_compra.ValueMember = "TIPO"
            txtTipo_actualizacion_precio_compra.DataSource = bs
            ' Default update rule for purchase prices is to copy the cost.
            txtTipo_actualizacion_precio_compra.SelectedValue = mTiposGeneral.TiposActualizacionPrecioCompraENUM.COPIAR_COSTO
        End Using
        '--------------------------------------------------------------------------------------------------
        ' Pongo invisible el panel de aviso de la lista de precios
        pnlMensajeRojoListaPrecios.Visible = False
        '------------------------------------------------------------
        ' codigo de barras bultos   
        bsDATAGRID_ITEMS_VENTA_BULTOS = New BindingSource
        bsDATAGRID_ITEMS_VENTA_BULTOS.DataSource = dstArchivos_items_venta.TABLA_ITEMS_VENTA_BULTOS
        bsDATAGRID_ITEMS_VENTA_BULTOS.Sort = "DESCRIPCION"
        ' AutoGenerateColumns is off, so only designer columns show and extra dataset columns stay
        ' hidden.
        dgBulto.AutoGenerateColumns = False
        dgBulto.DataSource = bsDATAGRID_ITEMS_VENTA_BULTOS

        ' New items default to being sale items and not raw material.
        chkItem_venta.Checked = True
        chkItem_materia_prima.Checked = False

        ' Longitud del descripcion de item
        txtDescripcion.MaxLength = oTABLA_CUITS.SELECT_LONGITUD_DESCRIPCION_ITEM(mDB.REGISTRO_CUIT)
        ' Formato de impuesto interno
        txtPorcentaje_impuesto_interno.Text = Format(0, "###,###,##0.0000")
        '---------------------------------------------------------------------------------------------------------
        ' Verifico si la empresa es inscripta o no inscripta
        If oTABLA_CUITS.SELECT_CONDICION_IVA(mDB.REGISTRO_CUIT) <> mTiposGeneral.TiposCondicionIvaEmpresasENUM.INSCRIPTO Then
            ' For companies that are not registered VAT payers, the rate defaults to 0 and the
            ' internal tax shows two decimals, "0.00".
            txtTipo_porcentaje_iva.SelectedValue = mTiposGeneral.TiposPorcentajeIvaENUM.IVA_0
            txtPorcentaje_impuesto_interno.Text = Format(0, "###,###,##0.00")
        End If
        '---------------------------------------------------------------------------------------------------------
        ' Longitud de los codigos de item que son numericos
        If oTABLA_CUITS.SELECT_CODIGO_ITEM_NUMERICO(mDB.REGISTRO_CUIT) = True Then
            ' The code length limit applies only when the company uses numeric item codes;
            ' otherwise the designer limit stays.
            txtCodigo.MaxLength = oTABLA_CUITS.SELECT_LONGITUD_CODIGO_ITEM_NUMERICO(mDB.REGISTRO_CUIT)
        End If

        '-----------------------------------------------------------------

        If oGT_MODULOS_HABILITADOS.STOCK = False Then
            ' Clearing Parent detaches the tab page from its tab control, which hides it without
            ' disposing it.
            TabPageStock.Parent = Nothing
        End If

        If oGT_MODULOS_HABILITADOS.TIQUEADORA = False Then
            TabPageSupermercados.Parent = Nothing

        End If

        If oGT_MODULOS_HABILITADOS.COSTOS = False Then
            TabPageCostos.Parent = Nothing
            ' The raw-material checkbox leaves with the costs tab, so an item cannot be marked as
            ' raw material without that module.
            chkItem_materia_prima.Parent = Nothing
        End If

        If oGT_MODULOS_HABILITADOS.CONTABILIDAD = False Then
            TabPageContabilidad.Parent = Nothing
        End If

        ' Both the yerba mate tab and the production tab depend on the YERBA_MATE flag.
        If oGT_MODULOS_HABILITADOS.YERBA_MATE = False Then
            TabPageYerbaMate.Parent = Nothing
        End If

        If oGT_MODULOS_HABILITADOS.YERBA_MATE = False Then
            TabPageProduccion.Parent = Nothing
        End If

    End Sub


End Class
