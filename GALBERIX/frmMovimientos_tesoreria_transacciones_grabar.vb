' Builds the treasury transaction entry form. The constructor fills two combo boxes from SQL
' Server: one with the distinct voucher names in TRANSACCIONES_TESORERIA, the other with document
' types, and leaves both with no selection. It then binds the grid to the dataset's imputation
' table through a sorted BindingSource.
Imports System.Windows.Forms.Form
Imports Fenix_Datos_GT
Imports System.Data.SqlClient

Partial Public Class frmMovimientos_tesoreria_transacciones_grabar
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starts as True.
    ''' </summary>
    Public CANCELADO As Boolean = True

    '*-------------------------------------------------
    '* DECLARACION DE VARIABLES PUBLICAS AL FORMULARIO
    '*-------------------------------------------------
    Dim dsASIENTOS_TESORERIA As New DataSetASIENTOS_TESORERIA
    ''' <summary>
    ''' Sits between the imputation table and the grid, so the sort shapes only what the grid shows;
    ''' the table's own row order is unchanged.
    ''' </summary>
    Dim bsASIENTOS_TESORERIA_IMPUTACIONES As New BindingSource
    Dim RENGLON_IMPUTACION As Integer = 0
    Dim REGISTRO_ASIENTOS_TESORERIA As Integer = 0

    Public Sub New()
        ' Llamada necesaria para diseñador.
        InitializeComponent()


        '*-------------------------------------------------
        '* NOMBRE COMPROBANTE
        '*-------------------------------------------------
        Using daNOMBRE_COMPROBANTE As New SqlClient.SqlDataAdapter("SELECT NOMBRE_COMPROBANTE FROM TRANSACCIONES_TESORERIA GROUP BY NOMBRE_COMPROBANTE", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            ' GROUP BY gives one row per distinct voucher name. Fill opens and closes the
            ' connection itself.
            Dim dtNOMBRE_COMPROBANTE As New DataTable
            daNOMBRE_COMPROBANTE.Fill(dtNOMBRE_COMPROBANTE)
            Dim bsNOMBRE_COMPROBANTE As New BindingSource
            bsNOMBRE_COMPROBANTE.DataSource = dtNOMBRE_COMPROBANTE
            bsNOMBRE_COMPROBANTE.Sort = "NOMBRE_COMPROBANTE"
            txtNombre_comprobante.DataSource = bsNOMBRE_COMPROBANTE
            txtNombre_comprobante.ValueMember = "NOMBRE_COMPROBANTE"
            txtNombre_comprobante.DisplayMember = "NOMBRE_COMPROBANTE"
            ' Set after binding so the combo starts empty; otherwise it would preselect the first
            ' sorted name.
            txtNombre_comprobante.SelectedIndex = -1
        End Using

        '*-------------------------------------------------
        '* 24/08/2016 - tabla de tipos de documento
        '*-------------------------------------------------
        Using daTIPO_DOCUMENTO As New SqlClient.SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_DOCUMENTO ORDER BY TIPO", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim dtTIPO_DOCUMENTO As New DataTable
            daTIPO_DOCUMENTO.Fill(dtTIPO_DOCUMENTO)
            Dim bsTIPO_DOCUMENTO As New BindingSource
            bsTIPO_DOCUMENTO.DataSource = dtTIPO_DOCUMENTO
            txtTipo_documento.DataSource = bsTIPO_DOCUMENTO
            txtTipo_documento.ValueMember = "TIPO"
            txtTipo_documento.DisplayMember = "DESCRIPCION"
            ' Sorting the BindingSource after binding re-sorts the view by TIPO, matching the
            ' query's ORDER BY.
            bsTIPO_DOCUMENTO.Sort = "TIPO"
            txtTipo_documento.SelectedIndex = -1
        End Using


        '*-------------------------------------------------
        '* VINCULAR CON EL DATASET IMPUTACIONES
        '* 05/08/2021
        '*-------------------------------------------------
        bsASIENTOS_TESORERIA_IMPUTACIONES.DataSource = dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES
        ' Orders imputation lines by RENGLON, whatever order rows were added in.
        bsASIENTOS_TESORERIA_IMPUTACIONES.Sort = "RENGLON"

        '*-------------------------------------------------
        '* CONEXION DE DATAGRIDVIEW CON DATABINDINGSOURCE
        '*-------------------------------------------------
        dg.AutoGenerateColumns = False
        ' With AutoGenerateColumns off, the grid shows only its predefined columns.
        dg.DataSource = bsASIENTOS_TESORERIA_IMPUTACIONES

    End Sub

End Class
