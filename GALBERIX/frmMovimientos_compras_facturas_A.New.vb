' Builds the purchase-invoice entry form: it loads the lookup combo boxes from SQL Server tables,
' sets the item grid's number formats, binds the grid to the ITEMS table of a form-owned typed
' dataset, and resets the totals and a few shared values. InitializeComponent has to run first,
' because every later step touches designer controls. flag_new stays True while the lookup lists
' are bound and is cleared only once all of them are loaded.
#Region " Opciones "
Option Explicit On
Option Strict On
#End Region

Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT.mDatosParaComboBox
Imports Fenix_Datos_GT.mVariablesGlobales
Imports System.Data.SqlClient

Partial Public Class frmMovimientos_compras_facturas_A
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Public so code outside the form can read it; it starts True and nothing in this constructor
    ''' changes it.
    ''' </summary>
    Public CANCELADO As Boolean = True

    Private FE_NUMERO_COMPROBANTE As Int64 = 0
    Private REGISTRO_ENVIADO_FE As Int64 = 0

    Dim flag_new As Boolean = True

#Region " Variables "

    ''' <summary>
    ''' Form-owned typed dataset whose ITEMS table backs the item grid through the binding source
    ''' below.
    ''' </summary>
    Dim dsMovimientos_compras_facturas_A As New DataSetMovimientos_compras_facturas_A
    Dim bsMovimientos_compras_facturas_A As New BindingSource

    Dim RENGLON As Short = 0

    Dim DENOMINACION_CORREDOR As String = ""
    Dim CUIT_CORREDOR As String = ""
    Dim IMPORTE_IVA_COMISION As Decimal = 0

    ''' <summary>
    ''' Built as its own table instance, separate from the dataset above.
    ''' </summary>
    Dim dtImputaciones_recepcion_A As New DataSetMovimientos_compras_facturas_A.IMPUTACIONES_RECEPCIONDataTable

#End Region

#Region " New - agregada para cargar las listas fijas "
    Public Sub New()

        ' El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'grilla items
        dgcPrecio.DefaultCellStyle.Format = "#,###,###,##0.00####"
        ' This format is set again, with right alignment, by the cell style assigned further down.
        dgcCantidad.DefaultCellStyle.Format = FORMATO_CANTIDAD()
        dgcImporte_total.DefaultCellStyle.Format = "###,###,##0.00"

        ' Keeps rows with RIRI equal to 1 and leaves out TIPO 1001. The list is sorted by
        ' DESCRIPCION through the BindingSource, and index -1 leaves nothing selected.
        Using mDA As New SqlClient.SqlDataAdapter("SELECT TIPO, DESCRIPCION AS DESCRIPCION FROM TIPOS_COMPROBANTE WHERE RIRI = 1 AND TIPO <> " & 1001, CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            With mDA
                Dim sdt As New DataTable
                mDA.Fill(sdt)
                Dim sbs As New BindingSource
                sbs.DataSource = sdt

                sbs.Sort = "DESCRIPCION"
                txtTipo_comprobante.ValueMember = "TIPO"
                txtTipo_comprobante.DisplayMember = "DESCRIPCION"
                txtTipo_comprobante.DataSource = sbs
                txtTipo_comprobante.SelectedIndex = -1
            End With
        End Using


        Using mDA As New SqlClient.SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_DOCUMENTO WHERE ADMITE_PROVEEDOR = 1 ORDER BY TIPO", CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            With mDA
                Dim sdt As New DataTable
                .Fill(sdt)
                Me.txtTipo_documento.DataSource = sdt
                Me.txtTipo_documento.ValueMember = "TIPO"
                Me.txtTipo_documento.DisplayMember = "DESCRIPCION"
                Me.txtTipo_documento.SelectedIndex = -1
            End With

        End Using

        ' Only the condition whose TIPO is 1 is offered.
        Using mDA As New SqlClient.SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_CONDICION_IVA_EMPRESA WHERE TIPO = " & CByte(1), CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            With mDA
                Dim sdt As New DataTable
                .Fill(sdt)

                Dim sbs As New BindingSource
                sbs.DataSource = sdt

                sbs.Sort = "TIPO"
                txtCondicion_iva.ValueMember = "TIPO"
                txtCondicion_iva.DisplayMember = "DESCRIPCION"
                txtCondicion_iva.DataSource = sbs
                txtCondicion_iva.SelectedIndex = -1
            End With

        End Using

        Using mDA As New SqlClient.SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_CONDICION_VENTA", CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            With mDA
                Dim sdt As New DataTable
                .Fill(sdt)

                Dim sbs As New BindingSource
                sbs.DataSource = sdt

                ' Unlike the other lists, SelectedIndex is not cleared here, and the sort is
                ' applied after binding.
                txtCondicion_venta.DataSource = sbs
                txtCondicion_venta.ValueMember = "TIPO"
                txtCondicion_venta.DisplayMember = "DESCRIPCION"

                sbs.Sort = "TIPO"
            End With

        End Using

        Using mDA As New SqlClient.SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_ADUANA", CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            With mDA
                Dim sdt As New DataTable
                .Fill(sdt)

                ' Adds a row with an empty DESCRIPCION and TIPO Short.MinValue (-32768). Once
                ' sorted by TIPO it comes first, so SelectedIndex 0 starts the combo on this empty
                ' choice instead of a real customs type.
                sdt.Rows.Add(sdt.NewRow)
                sdt.Rows(sdt.Rows.Count - 1).Item("tipo") = Short.MinValue

                Dim sbs As New BindingSource
                sbs.DataSource = sdt

                txtTipo_aduana.DataSource = sbs
                txtTipo_aduana.ValueMember = "TIPO"
                txtTipo_aduana.DisplayMember = "DESCRIPCION"
                sbs.Sort = "TIPO"
                txtTipo_aduana.SelectedIndex = 0

            End With

        End Using

        ' Sorted by NOMBRE both in the query and in the BindingSource.
        Using mDA As New SqlClient.SqlDataAdapter("SELECT CODIGO, NOMBRE FROM TIPOS_PROVINCIA ORDER BY NOMBRE", CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            With mDA
                Dim sdt As New DataTable
                .Fill(sdt)

                Dim sbs As New BindingSource
                sbs.DataSource = sdt

                sbs.Sort = "NOMBRE"
                txtCodigo_jurisdiccion.DataSource = sbs
                txtCodigo_jurisdiccion.ValueMember = "CODIGO"
                txtCodigo_jurisdiccion.DisplayMember = "NOMBRE"
                txtCodigo_jurisdiccion.SelectedIndex = -1
            End With

        End Using


        ' Cleared only after every lookup combo has its data source.
        Me.flag_new = False

        'DEFINICION DE FORMATOS GLOBALES DE GRILLAS
        With Me

            ' New style objects replace the default cell styles set at the top of the constructor,
            ' so alignment and format are set together here. dgcImporte_total keeps only its
            ' earlier format.
            Dim estiloCantidad As New DataGridViewCellStyle
            estiloCantidad.Alignment = DataGridViewContentAlignment.MiddleRight
            estiloCantidad.Format = FORMATO_CANTIDAD()
            .dgcCantidad.DefaultCellStyle = estiloCantidad

            Dim estiloPrecio As New DataGridViewCellStyle
            estiloPrecio.Alignment = DataGridViewContentAlignment.MiddleRight
            estiloPrecio.Format = "#,###,###,##0.00####"
            .dgcPrecio.DefaultCellStyle = estiloPrecio

        End With

        ' agregada para cargar los objetos con los datos de los renglones

        bsMovimientos_compras_facturas_A.DataSource = dsMovimientos_compras_facturas_A.ITEMS
        ' With this off, the grid shows only its designer columns and does not add one for each
        ' ITEMS column.
        dg.AutoGenerateColumns = False
        dg.DataSource = Me.bsMovimientos_compras_facturas_A

        ' Zero formatted with this mask shows as "0.00".
        txtImporte_pagado.Text = Format(0, "###,###,##0.00")
        txtImporte_saldo_ctacte.Text = Format(0, "###,###,##0.00")

        ' Starts with no due date and with REGISTRO_CENTRO_COSTO at Integer.MinValue.
        FECHA_VENCE = Nothing

        REGISTRO_CENTRO_COSTO = Integer.MinValue

    End Sub

#End Region

End Class
