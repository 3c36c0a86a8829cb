' Windows form that gives the raw-material-by-producer listing in two ways: as a printed Crystal
' report, or as an on-screen form fed with the providers that have sale items. Both output buttons
' first ask oSeguridad.IMPRIMIR whether the current USUARIO may print from this menu and module,
' and do nothing else if it refuses. The constructor fills dtEncabezadoXLSX with column
' descriptions. The Escape key and the Salir button both end in cmdSalir_Click, which closes the
' form.
Imports GALBERIX.UTILIDADES
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mDB
Imports ZenlaNix
Imports Fenix_Seguridad_SQLServer_GT
Imports System.Data.SqlClient
Imports GALBERIX.DataSetLISTADOS_ENCABEZADOS
Imports GALBERIX.UTILIDADES_PRINT_GT
Imports GALBERIX.DataSetLISTADOS_ENCABEZADOS_XLSX

Public Class frmListados_archivos_materia_prima_por_productor

    ''' <summary>
    ''' NOMBRE_MENU and NOMBRE_MODULO are the menu and module names sent to oSeguridad.IMPRIMIR, so
    ''' changing either changes which permission the buttons check.
    ''' </summary>
    Public NOMBRE_MENU As String = "LISTADOS"
    Public NOMBRE_MODULO As String = "LISTADO DE MATERIA PRIMA POR PRODUCTOR"

    Private dtConceptosGastos As New DataTable

    Private bsConceptosGastos As New BindingSource
    ''' <summary>
    ''' One row per column. CAMPO names the source field and must match it character for character.
    ''' LEYENDA is the caption, ALINEADO is IZQUIERDA or DERECHA, TOTALIZA says whether to total the
    ''' column, and FORMATO is a .NET format string.
    ''' </summary>
    Private dtEncabezadoXLSX As New DataSetLISTADOS_ENCABEZADOS_XLSX.ENCABEZADODataTable

    Public Sub New()
        InitializeComponent()

        ' The order in which rows are added here is the order of the columns in the table.
        Dim oRow As DataSetLISTADOS_ENCABEZADOS_XLSX.ENCABEZADORow = dtEncabezadoXLSX.NewENCABEZADORow()
        oRow.CAMPO = "CODIGO"
        oRow.LEYENDA = "CODIGO"
        oRow.ALINEADO = "IZQUIERDA"
        oRow.TOTALIZA = False
        dtEncabezadoXLSX.Rows.Add(oRow)

        oRow = dtEncabezadoXLSX.NewENCABEZADORow()
        oRow.CAMPO = "DESCRIPCION"
        oRow.LEYENDA = "DESCRIPCION"
        oRow.ALINEADO = "IZQUIERDA"
        oRow.TOTALIZA = False
        dtEncabezadoXLSX.Rows.Add(oRow)

        oRow = dtEncabezadoXLSX.NewENCABEZADORow()
        oRow.CAMPO = "UNIDAD_MEDIDA"
        oRow.LEYENDA = "UNIDAD DE MEDIDA"
        oRow.ALINEADO = "IZQUIERDA"
        oRow.TOTALIZA = False
        dtEncabezadoXLSX.Rows.Add(oRow)

        oRow = dtEncabezadoXLSX.NewENCABEZADORow()
        oRow.CAMPO = "DESCRIPCION_TIPO_PORCENTAJE_IVA"
        oRow.LEYENDA = "IVA"
        oRow.ALINEADO = "IZQUIERDA"
        oRow.TOTALIZA = False
        dtEncabezadoXLSX.Rows.Add(oRow)

        oRow = dtEncabezadoXLSX.NewENCABEZADORow()
        oRow.CAMPO = "DESCRIPCION_TIPO_CREDITO_FISCAL"
        oRow.LEYENDA = "CREDITO FISCAL"
        oRow.ALINEADO = "IZQUIERDA"
        oRow.TOTALIZA = False
        dtEncabezadoXLSX.Rows.Add(oRow)

        oRow = dtEncabezadoXLSX.NewENCABEZADORow()
        oRow.CAMPO = "FECHA_PRECIO"
        oRow.LEYENDA = "FECHA PRECIO"
        oRow.ALINEADO = "IZQUIERDA"
        oRow.TOTALIZA = False
        ' FORMATO is set only on the date and numeric columns; the text columns leave it unset.
        oRow.FORMATO = "dd/MM/yyyy"
        dtEncabezadoXLSX.Rows.Add(oRow)

        oRow = dtEncabezadoXLSX.NewENCABEZADORow()
        oRow.CAMPO = "PRECIO"
        oRow.LEYENDA = "PRECIO"
        oRow.ALINEADO = "DERECHA"
        oRow.TOTALIZA = False
        ' Always four decimals with at least one integer digit: 1234.5 gives 1,234.5000 and 0.5
        ' gives 0.5000 in a culture that groups with commas.
        oRow.FORMATO = "###,###,##0.0000"
        dtEncabezadoXLSX.Rows.Add(oRow)

        oRow = dtEncabezadoXLSX.NewENCABEZADORow()
        oRow.CAMPO = "MANTENER_CTACTE_CUADRILLERO"
        oRow.LEYENDA = "MANTENER CTACTE DE CUADRILLEROS"
        oRow.ALINEADO = "IZQUIERDA"
        oRow.TOTALIZA = False
        dtEncabezadoXLSX.Rows.Add(oRow)

        oRow = dtEncabezadoXLSX.NewENCABEZADORow()
        oRow.CAMPO = "FECHA_COSTO"
        oRow.LEYENDA = "FECHA COSTO CUADRILLERO"
        oRow.ALINEADO = "IZQUIERDA"
        oRow.TOTALIZA = False
        oRow.FORMATO = "dd/MM/yyyy"
        dtEncabezadoXLSX.Rows.Add(oRow)

        oRow = dtEncabezadoXLSX.NewENCABEZADORow()
        oRow.CAMPO = "COSTO_CUARDILLERO"
        oRow.LEYENDA = "COSTO CUADRILLERO"
        oRow.ALINEADO = "DERECHA"
        oRow.TOTALIZA = False
        oRow.FORMATO = "###,###,##0.0000"
        dtEncabezadoXLSX.Rows.Add(oRow)

        oRow = dtEncabezadoXLSX.NewENCABEZADORow()
        oRow.CAMPO = "CODIGO_IMPUTACION"
        oRow.LEYENDA = "IMPUTACION CONTABLE"
        oRow.ALINEADO = "IZQUIERDA"
        oRow.TOTALIZA = False
        dtEncabezadoXLSX.Rows.Add(oRow)
    End Sub

    ''' <summary>
    ''' Escape goes through SalirToolStripButton_Click, so it closes the form exactly as the toolbar
    ''' button does.
    ''' </summary>
    Private Sub frmListados_archivos_materia_prima_por_productor_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            SalirToolStripButton_Click(sender, e)
        End If
    End Sub
    ''' <summary>
    ''' In MDI mode the form sits at the parent's top-left and is maximized if FORMS_MAXIMIZED is
    ''' set. Otherwise it takes the standard window size and opens 110 pixels below frmMenu's top
    ''' edge, lined up with its left edge.
    ''' </summary>
    Private Sub frmListadosArchivosConceptosGastos_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        If oConfiguracionLocal.INTERFAZ_MDI = True Then
            Me.Top = 0
            Me.Left = 0

            If ZenlaNix.oConfiguracionLocal.FORMS_MAXIMIZED = True Then
                WindowState = FormWindowState.Maximized
            End If
        Else
            Me.Height = _HEIGHT_VENTANA
            Me.Width = _WIDTH_VENTANA
            Me.Top = frmMenu.Top + 110
            Me.Left = frmMenu.Left
        End If

    End Sub

    Private Sub cmdSalir_Click(sender As System.Object, e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' The company parameters are looked up by REGISTRO_CUIT, so the report header shows the
    ''' company currently selected.
    ''' </summary>
    Private Sub ImpresoraToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImpresoraToolStripButton.Click
        If oSeguridad.IMPRIMIR(USUARIO, "GESTION", Me.NOMBRE_MENU, Me.NOMBRE_MODULO) = True Then
        Dim crArchivosMateriaPrimaPorProductor As New crListados_archivos_materia_prima_por_productor()

        ' The connection and logon are set before VerifyDatabase, so the report is checked against
        ' this server and database.
        crArchivosMateriaPrimaPorProductor.DataSourceConnections.Item(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
        crArchivosMateriaPrimaPorProductor.DataSourceConnections.Item(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)
        crArchivosMateriaPrimaPorProductor.VerifyDatabase()
        crArchivosMateriaPrimaPorProductor.SetParameterValue("REGISTRO_CUIT", REGISTRO_CUIT)
        crArchivosMateriaPrimaPorProductor.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(REGISTRO_CUIT))
        crArchivosMateriaPrimaPorProductor.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(REGISTRO_CUIT))
        crArchivosMateriaPrimaPorProductor.SetParameterValue("CUIT_EMPRESA", oTABLA_CUITS.SELECT_CUIT(REGISTRO_CUIT))

        crArchivosMateriaPrimaPorProductor.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        frmReportesViewer.crv.ReportSource = crArchivosMateriaPrimaPorProductor
        frmReportesViewer.Text = Me.Text

        ' The viewer is shown modally. Disposing it afterwards, together with the report, means
        ' the next print starts from fresh instances.
        frmReportesViewer.ShowDialog()
        frmReportesViewer.Dispose()
        crArchivosMateriaPrimaPorProductor.Dispose()
        End If

        ' The cursor is reset whether or not permission was granted.
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub SalirToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripButton.Click
        Call cmdSalir_Click(sender, e)
    End Sub

    Private Sub PantallaToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PantallaToolStripButton.Click
        If oSeguridad.IMPRIMIR(USUARIO, "GESTION", Me.NOMBRE_MENU, Me.NOMBRE_MODULO) = True Then
            Using oConn As New SqlConnection(CADENA_CONEXION_SQLSERVER())
                oConn.Open()

                Dim dtProveedores As New DataTable

                ' Only providers of the current REGISTRO_CUIT with at least one row in
                ' TABLA_ITEMS_VENTA_PROVEEDORES, matched on the same CUIT and provider number, are
                ' returned. A provider with no items is left out.
                Dim SQL As String = "SELECT NUMERO, NOMBRE FROM TABLA_PROVEEDORES WHERE TABLA_PROVEEDORES.REGISTRO_CUIT = @REGISTRO_CUIT AND EXISTS (SELECT TOP 1 * FROM TABLA_ITEMS_VENTA_PROVEEDORES WHERE REGISTRO_CUIT = TABLA_PROVEEDORES.REGISTRO_CUIT AND NUMERO_PROVEEDOR = TABLA_PROVEEDORES.NUMERO)"

                Using da As New SqlClient.SqlDataAdapter(SQL, CADENA_CONEXION_SQLSERVER())
                    da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    ' Fill opens and closes the adapter's own connection.
                    da.Fill(dtProveedores)
                End Using

                Dim frm As frmListados_archivos_materia_prima_por_productor_pantalla = My.Forms.frmListados_archivos_materia_prima_por_productor_pantalla

                ' dt1 is assigned before ShowDialog so the screen form already has the provider
                ' list when it loads. Disposing it after it closes makes the next call use a new
                ' default instance.
                frm.dt1 = dtProveedores
                frm.ShowDialog()
                frm.Dispose()
            End Using
        End If
    End Sub

End Class
