' Sets up the receipt-saving form. The constructor loads the document-type and province lists from
' the database and binds four grids to tables of one receipt dataset: invoices, purchase vouchers,
' other concepts and on-account payments. It also fills in default currency values. Keyboard
' shortcuts call the save and cancel button handlers.
Imports Fenix_Datos_GT

Partial Public Class frmMovimientos_recibos_grabar
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Public flag the caller can read after the form closes; it starts True.
    ''' </summary>
    Public CANCELADO As Boolean = True

    Private dsASIENTOS_TESORERIA As New DataSetASIENTOS_TESORERIA

    ' -----------------------------------------------------
    Private dsMovimientos_recibos As New DataSetMovimientos_ventas_recibos

    ''' <summary>
    ''' Each binding source sits between a grid and one table of dsMovimientos_recibos, so grid
    ''' edits land in that shared dataset.
    ''' </summary>
    Private bsRECIBOS_FACTURAS As New BindingSource
    Private bsRECIBOS_VALES_COMPRA As New BindingSource
    Private bsOTROS_CONCEPTOS As New BindingSource
    Private bsDATAGRID_IMPUTACION_PAGOS_A_CUENTA As New BindingSource

    Private renglon_ventas_facturas As Short = 0
    Private renglon_otros_conceptos As Short = 0
    Private renglon_imputaciones_pagos_a_cuenta As Short = 0

    '-------------------------------------------------------
    Private dsRECIBOS As New DataSetVENTAS_RECIBOS


    Public Sub New()

        ' Llamada necesaria para el Diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Using Cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            ' Opened once so both adapters below reuse the same open connection.
            Cn.Open()
            Using da As New SqlClient.SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_DOCUMENTO ORDER BY TIPO", Cn)
                Dim dt As New DataTable
                da.Fill(dt)
                Dim bs As New BindingSource
                bs.DataSource = dt
                Me.txtTipo_documento.DataSource = bs
                Me.txtTipo_documento.ValueMember = "TIPO"
                Me.txtTipo_documento.DisplayMember = "DESCRIPCION"
                ' The sort is applied after binding, and the next line then clears the selection
                ' so no document type is preselected.
                bs.Sort = "TIPO"
                Me.txtTipo_documento.SelectedIndex = -1
            End Using

            Using da As New SqlClient.SqlDataAdapter("SELECT CODIGO, NOMBRE FROM TIPOS_PROVINCIA ORDER BY NOMBRE", Cn)
                Dim dt As New DataTable
                da.Fill(dt)

                ' The added row has null CODIGO and NOMBRE, so sorting by NOMBRE puts it first and
                ' index 0 below shows an empty province.
                Dim dr As DataRow = dt.NewRow() ' ESTO ES PARA CREAR UN VACIO AL INICIO ESTO ES LO NUEVO
                dt.Rows.Add(dr)

                Dim bs As New BindingSource
                bs.DataSource = dt
                bs.Sort = "NOMBRE"
                Me.txtCodigo_provincia.DataSource = bs
                Me.txtCodigo_provincia.ValueMember = "CODIGO"
                Me.txtCodigo_provincia.DisplayMember = "NOMBRE"
                Me.txtCodigo_provincia.SelectedIndex = 0
            End Using
        End Using

        ' -----------------------------------------------
        '  VENTAS
        ' -----------------------------------------------

        Me.bsRECIBOS_FACTURAS.DataSource = Me.dsMovimientos_recibos.RECIBOS_FACTURAS
        ' Auto-generation is off, so each grid shows only its designer-defined columns, not one
        ' column per table column.
        Me.dgFACTURAS.AutoGenerateColumns = False
        Me.dgFACTURAS.DataSource = Me.bsRECIBOS_FACTURAS

        Me.bsRECIBOS_VALES_COMPRA.DataSource = Me.dsMovimientos_recibos.RECIBOS_VALES_COMPRA
        Me.dgVALES_COMPRA.AutoGenerateColumns = False
        Me.dgVALES_COMPRA.DataSource = Me.bsRECIBOS_VALES_COMPRA

        Me.bsOTROS_CONCEPTOS.DataSource = Me.dsMovimientos_recibos.RECIBOS_OTROS_CONCEPTOS
        Me.dgOTROS_CONCEPTOS.AutoGenerateColumns = False
        Me.dgOTROS_CONCEPTOS.DataSource = Me.bsOTROS_CONCEPTOS

        ' FONDO DE EVENTUALES -----------------
        Me.bsDATAGRID_IMPUTACION_PAGOS_A_CUENTA.DataSource = Me.dsMovimientos_recibos.RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA
        Me.dgIMPUTACION_PAGOS_A_CUENTA.AutoGenerateColumns = False
        Me.dgIMPUTACION_PAGOS_A_CUENTA.DataSource = Me.bsDATAGRID_IMPUTACION_PAGOS_A_CUENTA
        '--------------------------------------

        Me.txtTipo_moneda.Text = "1"
        Me.txtSigno_moneda.Text = oTIPOS_MONEDA.SELECT_SIGNO(1)

        Me.txtCotizacion_moneda.Text = Format(1, "0.0000")
    End Sub

    ''' <summary>
    ''' F12 saves and Escape cancels by calling the button click handlers directly.
    ''' </summary>
    Private Sub frmMovimientos_recibos_edita_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F12 Then
            cmdGrabar_Click(sender, e)
        ElseIf e.KeyCode = Keys.Escape Then
            cmdCancelar_Click(sender, e)
        End If
    End Sub

End Class
