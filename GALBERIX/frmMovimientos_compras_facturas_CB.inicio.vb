' Sets up the purchase invoice entry form. The constructor fills each lookup combo box from SQL
' Server tables, picks the allowed comprobante types by the company's IVA condition, and binds the
' item grid to the ITEMS table of the form's dataset. When PARAMETRO_REGISTRO is non-zero, the
' Load handler reads that invoice's header, items, taxes, purchase order links and reception
' imputations, and applies the comprobante type's sign to quantities and amounts before totalling.
' Header values go into controls and public fields, and detail rows go into
' dsMovimientos_compras_facturas_CB and dtImputaciones_recepcion_CB. Blank rows and the -32768
' value let combos and labels show "no value".
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Datos_GT.DataSetCOMPRAS_FACTURAS
Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT.mVariablesGlobales

Partial Public Class frmMovimientos_compras_facturas_CB
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starts as True, so the form counts as cancelled unless other code sets it to False.
    ''' </summary>
    Public CANCELADO As Boolean = True

    Public FE_NUMERO_COMPROBANTE As Long = 0

    Public REGISTRO_ENVIANDO_FE As Integer = 0

    ''' <summary>
    ''' Form-level shortcuts. Without Ctrl, Escape runs the cancel button's handler and F12 runs the
    ''' save handler. With Ctrl, only Insert is handled, so Ctrl+Escape and Ctrl+F12 do nothing
    ''' here. Setting Handled keeps the key from going on to the focused control.
    ''' </summary>
    Private Sub frmMovimientos_compras_facturas_CB_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown


        If e.Control = False Then
            Select Case e.KeyCode
                Case Keys.Escape
                    cmdCancelar_Click(sender, e)
                    e.Handled = True
                Case Keys.F12
                    cmdGrabar_Click(sender, e)
                    e.Handled = True
            End Select
        Else
            Select Case e.KeyCode
                Case Keys.Insert
                    CodigoItemProveedorToolStripButton1_Click(sender, e)
                    e.Handled = True
            End Select
        End If

    End Sub


    '+++++++++++++
    ' CONSTRUCTOR
    '+++++++++++++

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        dgcPrecio.DefaultCellStyle.Format = "#,###,###,##0.00####"

        dgcCantidad.DefaultCellStyle.Format = FORMATO_CANTIDAD()
        dgcImporte_total.DefaultCellStyle.Format = "###,###,##0.00"

        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

        Using ADAPTER_COMPROBANTE As New SqlClient.SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_DOCUMENTO WHERE ADMITE_PROVEEDOR = 1 OR TIPO = " & mTiposGeneral.TiposDocumentoENUM.CuitDNI & " ORDER BY TIPO", CADENA_CONEXION_SQLSERVER())

            ' The document types offered are those that admit suppliers, plus the CuitDNI type,
            ' whose enum value is concatenated into the SQL text.
            Dim DATATABLE_COMPROBANTE As New DataTable
            ADAPTER_COMPROBANTE.Fill(DATATABLE_COMPROBANTE)

            Dim binding_source As New BindingSource

            binding_source.DataSource = DATATABLE_COMPROBANTE

            ' Sorting the BindingSource overrides the query's ORDER BY TIPO, so the list shows in
            ' DESCRIPCION order while SelectedValue still returns TIPO.
            binding_source.Sort = "DESCRIPCION"

            Me.txtTipo_documento.DataSource = binding_source
            Me.txtTipo_documento.ValueMember = "TIPO"
            Me.txtTipo_documento.DisplayMember = "DESCRIPCION"
            ' Index -1 leaves the combo empty until Load or the user picks a type.
            Me.txtTipo_documento.SelectedIndex = -1

        End Using

        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++


        If oTABLA_CUITS.SELECT_CONDICION_IVA(mDB.REGISTRO_CUIT) = mTiposGeneral.TiposCondicionIvaEmpresasENUM.InscriptoRespInscPrimera Then

            ' Companies in the InscriptoRespInscPrimera condition also get comprobante types
            ' flagged OTRI. Every other company, in the Else branch, only sees types flagged RIOT
            ' or OTOT.
            Using ADAPTER_TIPOS_COMPROBANTE As New SqlClient.SqlDataAdapter("SELECT TIPO, DESCRIPCION AS DESCRIPCION FROM TIPOS_COMPROBANTE WHERE RIOT = 1 OR OTRI = 1 OR OTOT = 1", mDB.CADENA_CONEXION_SQLSERVER())

                Dim DATATABLE_TIPOS_COMPROBANTE As New DataTable
                ADAPTER_TIPOS_COMPROBANTE.Fill(DATATABLE_TIPOS_COMPROBANTE)

                Dim BINDING_SOURCE_TIPOS_COMPROBANTE As New BindingSource

                BINDING_SOURCE_TIPOS_COMPROBANTE.DataSource = DATATABLE_TIPOS_COMPROBANTE

                BINDING_SOURCE_TIPOS_COMPROBANTE.Sort = "DESCRIPCION"

                Me.txtTipo_comprobante.ValueMember = "TIPO"
                Me.txtTipo_comprobante.DisplayMember = "DESCRIPCION"
                Me.txtTipo_comprobante.DataSource = BINDING_SOURCE_TIPOS_COMPROBANTE

                Me.txtTipo_comprobante.SelectedIndex = -1

            End Using

            Using ADAPTER_COIVA As New SqlClient.SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_CONDICION_IVA_EMPRESA", mDB.CADENA_CONEXION_SQLSERVER())

                Dim DATATABLE_COIVA As New DataTable
                ADAPTER_COIVA.Fill(DATATABLE_COIVA)

                ' An all-DBNull row is appended so the combo can show no IVA condition, and
                ' setting SelectedValue to DBNull.Value below selects that row.
                DATATABLE_COIVA.Rows.Add(DATATABLE_COIVA.NewRow)

                Dim BINDING_SOURCE_COIVA As New BindingSource

                BINDING_SOURCE_COIVA.DataSource = DATATABLE_COIVA
                Me.txtCondicion_iva.DataSource = BINDING_SOURCE_COIVA
                Me.txtCondicion_iva.ValueMember = "TIPO"
                Me.txtCondicion_iva.DisplayMember = "DESCRIPCION"

                BINDING_SOURCE_COIVA.Sort = "TIPO"

                Me.txtCondicion_iva.SelectedValue = DBNull.Value

            End Using

        Else

            Using ADAPTER_TIPOS_COMPROBANTE As New SqlClient.SqlDataAdapter("SELECT TIPO, DESCRIPCION AS DESCRIPCION FROM TIPOS_COMPROBANTE WHERE RIOT = 1 OR OTOT = 1", mDB.CADENA_CONEXION_SQLSERVER())

                Dim DATATABLE_TIPOS_COMPROBANTE As New DataTable
                ADAPTER_TIPOS_COMPROBANTE.Fill(DATATABLE_TIPOS_COMPROBANTE)

                Dim BINDING_SOURCE_TIPOS_COMPROBANTE As New BindingSource

                BINDING_SOURCE_TIPOS_COMPROBANTE.DataSource = DATATABLE_TIPOS_COMPROBANTE

                BINDING_SOURCE_TIPOS_COMPROBANTE.Sort = "DESCRIPCION"

                Me.txtTipo_comprobante.ValueMember = "TIPO"
                Me.txtTipo_comprobante.DisplayMember = "DESCRIPCION"
                Me.txtTipo_comprobante.DataSource = BINDING_SOURCE_TIPOS_COMPROBANTE

                Me.txtTipo_comprobante.SelectedIndex = -1

            End Using

            Using ADAPTER_COIVA As New SqlClient.SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_CONDICION_IVA_EMPRESA", mDB.CADENA_CONEXION_SQLSERVER())

                Dim DATATABLE_COIVA As New DataTable
                ADAPTER_COIVA.Fill(DATATABLE_COIVA)

                DATATABLE_COIVA.Rows.Add(DATATABLE_COIVA.NewRow)

                Dim BINDING_SOURCE_COIVA As New BindingSource

                BINDING_SOURCE_COIVA.DataSource = DATATABLE_COIVA

                BINDING_SOURCE_COIVA.Sort = "TIPO"

                Me.txtCondicion_iva.DataSource = BINDING_SOURCE_COIVA
                Me.txtCondicion_iva.ValueMember = "TIPO"
                Me.txtCondicion_iva.DisplayMember = "DESCRIPCION"

                Me.txtCondicion_iva.SelectedValue = DBNull.Value

            End Using

        End If

        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

        Using ADAPTER_ADU As New SqlClient.SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_ADUANA", mDB.CADENA_CONEXION_SQLSERVER())

            Dim DATATABLE_ADU As New DataTable
            ADAPTER_ADU.Fill(DATATABLE_ADU)

            DATATABLE_ADU.Rows.Add(DATATABLE_ADU.NewRow)
            ' The extra row carries TIPO -32768, the smallest Short, so sorting by TIPO puts it at
            ' index 0, where SelectedIndex 0 picks it. Load selects the same value when
            ' codigo_aduana is null, so -32768 means "no aduana" both ways.
            DATATABLE_ADU.Rows(DATATABLE_ADU.Rows.Count - 1)("tipo") = CShort(-32768)

            Dim BINDING_SOURCE_ADU As New BindingSource

            BINDING_SOURCE_ADU.DataSource = DATATABLE_ADU

            BINDING_SOURCE_ADU.Sort = "TIPO"

            Me.txtTipo_aduana.DataSource = BINDING_SOURCE_ADU
            Me.txtTipo_aduana.ValueMember = "TIPO"
            Me.txtTipo_aduana.DisplayMember = "DESCRIPCION"

            Me.txtTipo_aduana.SelectedIndex = 0

        End Using

        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

        Using ADAPTER_PROVINCIA As New SqlClient.SqlDataAdapter("SELECT CODIGO, NOMBRE FROM TIPOS_PROVINCIA ORDER BY NOMBRE", mDB.CADENA_CONEXION_SQLSERVER())

            Dim DATATABLE_PROVINCIA As New DataTable
            ADAPTER_PROVINCIA.Fill(DATATABLE_PROVINCIA)

            '+++++++++++++++++++++++++++++++++
            'INICIO

            Dim DATAROW_PROVINCIA As DataRow

            ' This blank province row has null CODIGO and NOMBRE. DataView sorting places DBNull
            ' ahead of any name, so SelectedIndex 0 below starts the combo on this empty entry.
            DATAROW_PROVINCIA = DATATABLE_PROVINCIA.NewRow()
            DATATABLE_PROVINCIA.Rows.Add(DATAROW_PROVINCIA)

            Dim BINDING_SOURCE_PROVINCIA As New BindingSource

            BINDING_SOURCE_PROVINCIA.DataSource = DATATABLE_PROVINCIA

            BINDING_SOURCE_PROVINCIA.Sort = "NOMBRE"

            Me.txtCodigo_jurisdiccion.DataSource = BINDING_SOURCE_PROVINCIA
            Me.txtCodigo_jurisdiccion.ValueMember = "CODIGO"
            Me.txtCodigo_jurisdiccion.DisplayMember = "NOMBRE"

            Me.txtCodigo_jurisdiccion.SelectedIndex = 0

        End Using

        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

        Using ADAPTER_COVE As New SqlClient.SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_CONDICION_VENTA", mDB.CADENA_CONEXION_SQLSERVER())

            Dim DATATABLE_COVE As New DataTable
            ADAPTER_COVE.Fill(DATATABLE_COVE)

            Dim BINDING_SOURCE_COVE As New BindingSource

            BINDING_SOURCE_COVE.DataSource = DATATABLE_COVE

            BINDING_SOURCE_COVE.Sort = "TIPO"

            ' No blank row is added here and no index is reset, so the combo starts on the first
            ' condition in TIPO order.
            Me.txtCondicion_venta.DataSource = BINDING_SOURCE_COVE
            Me.txtCondicion_venta.ValueMember = "TIPO"
            Me.txtCondicion_venta.DisplayMember = "DESCRIPCION"

        End Using

        '+++++++++++++++++++++++++++++++++++
        flag_new = False
        ' These new style objects replace the DefaultCellStyle set at the top of the constructor,
        ' so the formats are repeated here along with right alignment. A format changed only in
        ' the earlier lines would be lost.
        Dim El_estilo As New DataGridViewCellStyle
        El_estilo.Alignment = DataGridViewContentAlignment.MiddleRight
        El_estilo.Format = FORMATO_CANTIDAD()
        dgcCantidad.DefaultCellStyle = El_estilo

        Dim El_estilo2 As New DataGridViewCellStyle

        El_estilo2.Alignment = DataGridViewContentAlignment.MiddleRight

        El_estilo2.Format = "#,###,###,##0.00####"
        dgcPrecio.DefaultCellStyle = El_estilo2

        bsDataGrid.DataSource = dsMovimientos_compras_facturas_CB.ITEMS

        ' Column generation is turned off before DataSource is assigned, so only the designer's
        ' columns appear and ITEMS columns without one stay hidden.
        dg.AutoGenerateColumns = False

        dg.DataSource = bsDataGrid

        ' Paid amount and account balance keep this zero for new invoices and for eventual
        ' suppliers.
        txtImporte_pagado.Text = Format(0, "###,###,##0.00")
        txtImporte_saldo_ctacte.Text = Format(0, "###,###,##0.00")

        ' FECHA_VENCE is cleared here and reloaded in Load only when the stored invoice has a due
        ' date.
        FECHA_VENCE = Nothing
        REGISTRO_CENTRO_COSTO = Integer.MinValue

        '+++++++++++++++++++++++++++++++++++

    End Sub

    ''' <summary>
    ''' Runs after the constructor has filled the combos, which the SelectedValue assignments below
    ''' depend on. A non-zero PARAMETRO_REGISTRO opens that invoice of the current REGISTRO_CUIT:
    ''' header, items, taxes, purchase orders and receptions are loaded in that order, and then
    ''' TOTALIZA runs. With zero, only the button, almacen label and cancel settings at the end
    ''' apply.
    ''' </summary>
    Private Sub frmIVAMomimientosVentasFacturas_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        txtImporte_subtotal.Text = Format(0, "###,###,##0.00")
        txtImporte_percepcion_iibb.Text = Format(0, "###,###,##0.00")
        txtImporte_percepcion_municipal.Text = Format(0, "###,###,##0.00")
        txtImporte_otros_tributos.Text = Format(0, "###,###,##0.00")
        txtImporte_total.Text = Format(0, "###,###,##0.00")

        If PARAMETRO_REGISTRO <> 0 Then

            ' Filled from the header, then multiplied into item quantities and totals and into
            ' every tax amount. For example, with SIGNO -1 a stored CANTIDAD of 5 shows as -5 in
            ' the grid.
            Dim SIGNO As Integer

            Using CONEXION_SQL As New SqlConnection(CADENA_CONEXION_SQLSERVER)

                CONEXION_SQL.Open()

                Using COMMAND As New SqlClient.SqlCommand("SELECT * FROM COMPRAS_FACTURAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", CONEXION_SQL)

                    With COMMAND.Parameters
                        .AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                        .AddWithValue("@REGISTRO", PARAMETRO_REGISTRO)
                    End With

                    Dim l_LECTOR As SqlClient.SqlDataReader

                    l_LECTOR = COMMAND.ExecuteReader

                    ' The result of Read is not tested, so the record must exist; with no row, the
                    ' first column access below throws.
                    l_LECTOR.Read()

                    PARAMETRO_TIPO_CONTROL_ENTREGA = CType(l_LECTOR("tipo_control_entrega"), mTiposGeneral.TiposControlEntregaFacturaCompraENUM)

                    Me.txtTipo_comprobante.SelectedValue = CType(l_LECTOR("tipo_comprobante"), Short)
                    Me.txtFecha.Text = Format(l_LECTOR("FECHA"), "dd/MM/yyyy")

                    Me.txtFecha_contable.Text = Format(l_LECTOR("fecha_contable"), "dd/MM/yyyy")

                    ' Point of sale is padded to 5 digits and the number to 8. For example,
                    ' NUMERO1 3 and NUMERO2 123 show as "00003" and "00000123".
                    Me.txtNumero1.Text = Format(l_LECTOR("NUMERO1"), "00000")
                    Me.txtNumero2.Text = Format(l_LECTOR("NUMERO2"), "00000000")

                    ' A null numero_proveedor marks an eventual supplier, and any value selects
                    ' the registered-supplier option. The txtNumero_proveedor check near the end
                    ' of Load repeats that choice.
                    If l_LECTOR("numero_proveedor") IsNot DBNull.Value Then
                        Me.txtNumero_proveedor.Text = l_LECTOR("numero_proveedor").ToString
                        Me.opProveedor_registrado.Checked = True
                    Else
                        Me.txtNumero_proveedor.Text = ""
                        Me.opProveedorEventual.Checked = True
                    End If

                    Me.txtTipo_documento.SelectedValue = l_LECTOR("TIPO_DOCUMENTO")
                    Me.txtNumero_documento.Text = l_LECTOR("numero_documento").ToString

                    Me.txtNombre.Text = l_LECTOR("NOMBRE").ToString

                    Me.txtCondicion_iva.SelectedValue = l_LECTOR("condicion_iva")

                    Me.txtCodigo_jurisdiccion.SelectedValue = l_LECTOR("codigo_jurisdiccion")
                    Me.txtNumero_insciibb.Text = l_LECTOR("numero_insciibb").ToString
                    Me.txtCondicion_venta.SelectedValue = l_LECTOR("condicion_venta")

                    Me.txtDescripcion.Text = l_LECTOR("descripcion").ToString

                    ' A null aduana maps back to the -32768 row that the constructor added to the
                    ' combo.
                    If Not IsDBNull(l_LECTOR("codigo_aduana")) Then
                        Me.txtTipo_aduana.SelectedValue = l_LECTOR("codigo_aduana")
                    Else
                        Me.txtTipo_aduana.SelectedValue = CShort(-32768)
                    End If

                    Me.txtCodigo_destinacion.Text = l_LECTOR("codigo_destinacion").ToString
                    Me.txtNumero_despacho.Text = l_LECTOR("numero_despacho").ToString

                    DENOMINACION_CORREDOR = l_LECTOR("DENOMINACION_CORREDOR").ToString
                    CUIT_CORREDOR = l_LECTOR("CUIT_CORREDOR").ToString
                    IMPORTE_IVA_COMISION = l_LECTOR("IMPORTE_IVA_COMISION")

                    ' The raw tipo_comprobante column value is passed to get the sign used for
                    ' every detail amount below.
                    SIGNO = oTIPOS_COMPROBANTE.SELECT_SIGNO(l_LECTOR("tipo_comprobante"))

                    txtImporte_percepcion_iibb.Text = Format(CType(l_LECTOR("importe_percepcion_iibb"), Decimal), "###,###,##0.00")

                    txtImporte_otros_tributos.Text = Format(CType(l_LECTOR("importe_otros_tributos"), Decimal), "###,###,##0.00")


                    If l_LECTOR("FECHA_VENCE") IsNot DBNull.Value Then
                        FECHA_VENCE = l_LECTOR("FECHA_VENCE")
                    Else
                        FECHA_VENCE = Nothing
                    End If

                    ' Only registered suppliers get the stored paid amount and their current
                    ' account balance; eventual suppliers show zero.
                    If Not opProveedorEventual.Checked Then
                        txtImporte_pagado.Text = Format(CType(l_LECTOR("IMPORTE_PAGADO"), Decimal), "###,###,##0.00")
                        txtImporte_saldo_ctacte.Text = Format(oTABLA_PROVEEDORES.SELECT_SALDO_CTACTE(l_LECTOR("NUMERO_PROVEEDOR")), "###,###,##0.00")
                    Else
                        txtImporte_pagado.Text = Format(0, "###,###,##0.00")
                        txtImporte_saldo_ctacte.Text = Format(0, "###,###,##0.00")
                    End If

                    ' A null almacen becomes -32768, which the end of Load turns into an empty
                    ' status label.
                    If l_LECTOR("NUMERO_ALMACEN") IsNot DBNull.Value Then
                        PARAMETRO_NUMERO_ALMACEN = CType(l_LECTOR("NUMERO_ALMACEN"), Short)
                    Else
                        PARAMETRO_NUMERO_ALMACEN = -32768
                    End If

                    ' Closing the reader frees CONEXION_SQL for the items adapter below, which
                    ' shares the connection. A SqlConnection cannot run another command while a
                    ' reader is open unless multiple active result sets are enabled.
                    l_LECTOR.Close()

                    l_LECTOR = Nothing

                End Using

                Using DATAADAPTER As New SqlClient.SqlDataAdapter("SELECT * FROM COMPRAS_FACTURAS_ITEMS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO ORDER BY RENGLON", CONEXION_SQL)

                    With DATAADAPTER.SelectCommand.Parameters
                        .AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                        .AddWithValue("@REGISTRO", PARAMETRO_REGISTRO)
                    End With

                    Dim colITEMS_COMPRAS As New COMPRAS_FACTURAS_ITEMSDataTable

                    DATAADAPTER.Fill(colITEMS_COMPRAS)

                    Dim l_Fila As COMPRAS_FACTURAS_ITEMSRow

                    ' Items are copied one at a time rather than filled directly, so that each
                    ' grid row gets the one-letter concept code and the signed quantity and total.
                    ' PRECIO and IMPORTE_BONIFICACION keep their stored sign.
                    For Fila = 0 To colITEMS_COMPRAS.Rows.Count - 1

                        Dim dr As DataSetMovimientos_compras_facturas_CB.ITEMSRow

                        l_Fila = colITEMS_COMPRAS.Rows(Fila)

                        dr = dsMovimientos_compras_facturas_CB.ITEMS.NewITEMSRow

                        dr.TIPO_CONCEPTO = l_Fila.TIPO_CONCEPTO

                        ' Takes the first character of the concept's description; an empty
                        ' description makes Substring throw.
                        dr.DESCRIPCION_TIPO_CONCEPTO = oTIPOS_CONCEPTO_COMPRA.SELECT_DESCRIPCION(l_Fila.TIPO_CONCEPTO).Substring(0, 1)

                        dr.CODIGO = l_Fila.CODIGO
                        dr.DESCRIPCION = l_Fila.DESCRIPCION

                        dr.UNIDAD_MEDIDA = l_Fila.UNIDAD_MEDIDA
                        dr.UNIDAD_MEDIDA_COMPRA = l_Fila.UNIDAD_MEDIDA_COMPRA
                        dr.COEFICIENTE_UNIDAD_MEDIDA = l_Fila.COEFICIENTE_UNIDAD_MEDIDA
                        dr.CODIGO_ITEM_PROVEEDOR = l_Fila.CODIGO_ITEM_PROVEEDOR

                        dr.CANTIDAD = l_Fila.CANTIDAD * SIGNO
                        dr.PRECIO = l_Fila.PRECIO
                        dr.IMPORTE_BONIFICACION = l_Fila.IMPORTE_BONIFICACION
                        dr.IMPORTE_TOTAL = l_Fila.IMPORTE_TOTAL * SIGNO
                        dr.TIPO_IMPUTACION = l_Fila.TIPO_IMPUTACION

                        ' When the stored value is null, the new row keeps its default for this
                        ' column.
                        If Not l_Fila.IsREGISTRO_ASIENTOS_COSTOS_CONCEPTOSNull Then
                            dr.REGISTRO_ASIENTOS_COSTOS_CONCEPTOS = l_Fila.REGISTRO_ASIENTOS_COSTOS_CONCEPTOS
                        End If

                        dr.CANTIDAD_ANULADO = l_Fila.CANTIDAD_ANULADO
                        dr.CANTIDAD_REMITIDO = l_Fila.CANTIDAD_REMITIDO
                        dr.TIPO_ITEM_STOCK = l_Fila.TIPO_ITEM_STOCK

                        dr.RENGLON = l_Fila.RENGLON

                        dsMovimientos_compras_facturas_CB.ITEMS.AddITEMSRow(dr)

                        ' The class-level RENGLON ends as the last line read, which is the
                        ' highest, because the query orders by RENGLON.
                        RENGLON = dr.RENGLON

                    Next

                End Using


            End Using

            '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

            Using DATAADAPTER As New SqlDataAdapter("SELECT * FROM COMPRAS_FACTURAS_IMPUESTOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", CADENA_CONEXION_SQLSERVER())

                With DATAADAPTER.SelectCommand.Parameters
                    .AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    .AddWithValue("@REGISTRO", PARAMETRO_REGISTRO)
                End With

                DATAADAPTER.Fill(Me.dsMovimientos_compras_facturas_CB.COMPRAS_FACTURAS_IMPUESTOS)

            End Using

            ' Fill leaves these rows unchanged; multiplying IMPORTE by the sign here marks each
            ' row as Modified in the dataset.
            For Each l_Fila As DataSetMovimientos_compras_facturas_CB.COMPRAS_FACTURAS_IMPUESTOSRow In dsMovimientos_compras_facturas_CB.COMPRAS_FACTURAS_IMPUESTOS

                l_Fila.IMPORTE = l_Fila.IMPORTE * SIGNO

            Next

            '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

            Using DATAADAPTER As New SqlClient.SqlDataAdapter("SELECT * FROM COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", CADENA_CONEXION_SQLSERVER)

                With DATAADAPTER.SelectCommand.Parameters
                    .AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    .AddWithValue("@REGISTRO", PARAMETRO_REGISTRO)
                End With

                ' Purchase order link rows are kept as stored, with no sign applied.
                DATAADAPTER.Fill(dsMovimientos_compras_facturas_CB.COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMS)

            End Using

            Using DATAADAPTER As New SqlClient.SqlDataAdapter("SELECT * FROM COMPRAS_FACTURAS_ORDENES_COMPRA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", CADENA_CONEXION_SQLSERVER)

                With DATAADAPTER.SelectCommand.Parameters
                    .AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    .AddWithValue("@REGISTRO", PARAMETRO_REGISTRO)
                End With

                DATAADAPTER.Fill(dsMovimientos_compras_facturas_CB.COMPRAS_FACTURAS_ORDENES_COMPRA)

            End Using

            '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
            'INSERTO RECEPCIONES

            Using DATAADAPTER As New SqlDataAdapter("SELECT * FROM COMPRAS_FACTURAS_RECEPCION WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", CADENA_CONEXION_SQLSERVER)

                With DATAADAPTER.SelectCommand.Parameters
                    .AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    .AddWithValue("@REGISTRO", PARAMETRO_REGISTRO)
                End With

                Dim DATATABLE As New DataTable

                DATAADAPTER.Fill(DATATABLE)

                For Fila = 0 To DATATABLE.Rows.Count - 1

                    ' This local RENGLON shadows the class-level field, so the value left by the
                    ' item loop is not touched here.
                    Dim RENGLON As Short = DATATABLE.Rows(Fila)("RENGLON")
                    Dim REGISTRO_RECEPCION As Integer = DATATABLE.Rows(Fila)("REGISTRO_RECEPCION")
                    Dim RENGLON_RECEPCION As Short = DATATABLE.Rows(Fila)("RENGLON_RECEPCION")
                    Dim CANTIDAD As Decimal = DATATABLE.Rows(Fila)("CANTIDAD")
                    Dim PRECIO As Decimal
                    ' The price comes from the ITEMS row found by its RENGLON key, so items must
                    ' be loaded before receptions. A reception line whose RENGLON has no item
                    ' returns Nothing, and reading PRECIO then throws.
                    PRECIO = CType(Me.dsMovimientos_compras_facturas_CB.ITEMS.FindByRENGLON(RENGLON), DataSetMovimientos_compras_facturas_CB.ITEMSRow).PRECIO

                    Dim dr As DataSetMovimientos_compras_facturas_CB.IMPUTACIONES_RECEPCIONRow

                    dr = Me.dtImputaciones_recepcion_CB.NewIMPUTACIONES_RECEPCIONRow

                    dr.RENGLON = RENGLON
                    dr.REGISTRO_RECEPCION = REGISTRO_RECEPCION
                    dr.RENGLON_RECEPCION = RENGLON_RECEPCION
                    dr.CANTIDAD = CANTIDAD
                    dr.PRECIO = PRECIO

                    Me.dtImputaciones_recepcion_CB.AddIMPUTACIONES_RECEPCIONRow(dr)

                Next


            End Using

            '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

            If txtNumero_proveedor.Text <> "" Then
                Me.opProveedor_registrado.Checked = True
            End If

            ' TOTALIZA runs only after all items and taxes carry their sign.
            TOTALIZA()

        End If

        ' The purchase order imputation button is hidden for independent purchases and shown for
        ' every other control type. This also applies to new invoices, using whatever
        ' PARAMETRO_TIPO_CONTROL_ENTREGA already holds.
        If PARAMETRO_TIPO_CONTROL_ENTREGA = mTiposGeneral.TiposControlEntregaFacturaCompraENUM.CompraIndependiente Then
            Me.ImputarOrdenesCompraToolStripButton1.Visible = False
        Else
            Me.ImputarOrdenesCompraToolStripButton1.Visible = True
        End If

        ' -32768 means no almacen. Otherwise the number is padded to 4 digits, for example 7 shows
        ' as "0007".
        If PARAMETRO_NUMERO_ALMACEN <> -32768 Then
            Me.AlmacenToolStripStatusLabel6.Text = Format(PARAMETRO_NUMERO_ALMACEN, "0000")
        Else
            Me.AlmacenToolStripStatusLabel6.Text = ""

        End If

        ' With DialogResult None, clicking Cancel no longer closes a modal form by itself; closing
        ' is left to cmdCancelar_Click, which Escape also calls.
        cmdCancelar.DialogResult = DialogResult.None

    End Sub


    Private Sub txtCondicion_iva_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCondicion_iva.KeyPress

        ' Keystrokes in the IVA condition combo go through the shared numeric filter.
        KeyPressed(e, KeyPressedENUM.Numerico)

    End Sub


    Private Sub txtNombre_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNombre.KeyPress

        KeyPressed(e, KeyPressedENUM.Alfanumerico)

    End Sub

    Private Sub txtNombre_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNombre.GotFocus
        ' Selecting all the text on focus lets typing replace the whole name.
        Me.txtNombre.SelectAll()
    End Sub

    Private Sub txtNumero_documento_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNumero_documento.GotFocus
        Me.txtNumero_documento.SelectAll()
    End Sub

    Private Sub txtNumero_documento_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_documento.KeyPress
        KeyPressed(e, KeyPressedENUM.Numerico)

    End Sub

    ''' <summary>
    ''' Broker name and CUIT, and the IVA on commission, are read from the stored invoice in Load
    ''' and kept in these fields rather than in controls.
    ''' </summary>
    Public DENOMINACION_CORREDOR As String = ""
    Public CUIT_CORREDOR As String = ""

    Public IMPORTE_IVA_COMISION As Decimal = 0

    ''' <summary>
    ''' The initializer says True, but the constructor sets it to False, so it reads False once New
    ''' has finished.
    ''' </summary>
    Public flag_new As Boolean = True

    ''' <summary>
    ''' Holds the ITEMS rows behind the grid, plus the tax and purchase order tables that Load
    ''' fills.
    ''' </summary>
    Public WithEvents dsMovimientos_compras_facturas_CB As New DataSetMovimientos_compras_facturas_CB
    Public WithEvents bsDataGrid As New System.Windows.Forms.BindingSource

    Public WithEvents dsMovimientos_compras_facturas_ordenes_compra As New DataSetMovimientos_compras_facturas_ordenes_compra

    ''' <summary>
    ''' A standalone table with one row per COMPRAS_FACTURAS_RECEPCION line of the loaded invoice,
    ''' each carrying the price copied from its matching item.
    ''' </summary>
    Public WithEvents dtImputaciones_recepcion_CB As New DataSetMovimientos_compras_facturas_CB.IMPUTACIONES_RECEPCIONDataTable

End Class
