' Lists the sale items of the current company (REGISTRO_CUIT) that have at least one supplier row,
' either as a Crystal report or in a grid form. Both the print path and the screen path first call
' oSeguridad.IMPRIMIR and end quietly when permission is refused. The print path sets the report's
' connection and parameters, then opens the shared viewer form. The screen path runs its own query
' and passes the resulting DataTable to a second form. The constructor fills a table of column
' descriptions for the listing.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mCONSTANTES
Imports Fenix_Datos_GT.mDB
Imports Fenix_Seguridad_SQLServer_GT

Public Class frmListados_archivos_proveedores_por_materia_prima

  Dim dtConceptosGastos As New DataTable
  Dim bsConceptosGastos As New BindingSource
  ''' <summary>
  ''' Each row describes one output column. CAMPO is the source field, LEYENDA the caption, ALINEADO
  ''' left or right, TOTALIZA whether to total it, and FORMATO an optional display format.
  ''' </summary>
  Dim dtEncabezadoXLSX As New DataSetLISTADOS_ENCABEZADOS_XLSX.ENCABEZADODataTable

  Sub New()

    ' Llamada necesaria para el diseñador.
    InitializeComponent()

    Dim oRow As DataSetLISTADOS_ENCABEZADOS_XLSX.ENCABEZADORow

    oRow = dtEncabezadoXLSX.NewENCABEZADORow
    oRow.CAMPO = "CODIGO"
    oRow.LEYENDA = "CODIGO"
    oRow.ALINEADO = "IZQUIERDA"
    oRow.TOTALIZA = False
    dtEncabezadoXLSX.Rows.Add(oRow)

    oRow = dtEncabezadoXLSX.NewENCABEZADORow
    oRow.CAMPO = "DESCRIPCION"
    oRow.LEYENDA = "DESCRIPCION"
    oRow.ALINEADO = "IZQUIERDA"
    oRow.TOTALIZA = False
    dtEncabezadoXLSX.Rows.Add(oRow)

    oRow = dtEncabezadoXLSX.NewENCABEZADORow
    oRow.CAMPO = "UNIDAD_MEDIDA"
    oRow.LEYENDA = "UNIDAD DE MEDIDA"
    oRow.ALINEADO = "IZQUIERDA"
    oRow.TOTALIZA = False
    dtEncabezadoXLSX.Rows.Add(oRow)

    oRow = dtEncabezadoXLSX.NewENCABEZADORow
    oRow.CAMPO = "DESCRIPCION_TIPO_PORCENTAJE_IVA"
    oRow.LEYENDA = "IVA"
    oRow.ALINEADO = "IZQUIERDA"
    oRow.TOTALIZA = False
    dtEncabezadoXLSX.Rows.Add(oRow)

    oRow = dtEncabezadoXLSX.NewENCABEZADORow
    oRow.CAMPO = "DESCRIPCION_TIPO_CREDITO_FISCAL"
    oRow.LEYENDA = "CREDITO FISCAL"
    oRow.ALINEADO = "IZQUIERDA"
    oRow.TOTALIZA = False
    dtEncabezadoXLSX.Rows.Add(oRow)

    ' Date columns get the dd/MM/yyyy format. Text columns leave FORMATO unset.
    oRow = dtEncabezadoXLSX.NewENCABEZADORow
    oRow.CAMPO = "FECHA_PRECIO"
    oRow.LEYENDA = "FECHA PRECIO"
    oRow.ALINEADO = "IZQUIERDA"
    oRow.TOTALIZA = False
    oRow.FORMATO = "dd/MM/yyyy"
    dtEncabezadoXLSX.Rows.Add(oRow)

    oRow = dtEncabezadoXLSX.NewENCABEZADORow
    oRow.CAMPO = "PRECIO"
    oRow.LEYENDA = "PRECIO"
    oRow.ALINEADO = "DERECHA"
    oRow.TOTALIZA = False
    ' Amounts use four decimals with thousands grouping, so 1234.5 shows as 1,234.5000.
    oRow.FORMATO = "###,###,##0.0000"
    dtEncabezadoXLSX.Rows.Add(oRow)

    oRow = dtEncabezadoXLSX.NewENCABEZADORow
    oRow.CAMPO = "MANTENER_CTACTE_CUADRILLERO"
    oRow.LEYENDA = "MANTENER CTACTE DE CUADRILLEROS"
    oRow.ALINEADO = "IZQUIERDA"
    oRow.TOTALIZA = False
    dtEncabezadoXLSX.Rows.Add(oRow)

    oRow = dtEncabezadoXLSX.NewENCABEZADORow
    oRow.CAMPO = "FECHA_COSTO"
    oRow.LEYENDA = "FECHA COSTO CUADRILLERO"
    oRow.ALINEADO = "IZQUIERDA"
    oRow.TOTALIZA = False
    oRow.FORMATO = "dd/MM/yyyy"
    dtEncabezadoXLSX.Rows.Add(oRow)

    oRow = dtEncabezadoXLSX.NewENCABEZADORow
    oRow.CAMPO = "COSTO_CUARDILLERO"
    oRow.LEYENDA = "COSTO CUADRILLERO"
    oRow.ALINEADO = "DERECHA"
    oRow.TOTALIZA = False
    oRow.FORMATO = "###,###,##0.0000"
    dtEncabezadoXLSX.Rows.Add(oRow)

    oRow = dtEncabezadoXLSX.NewENCABEZADORow
    oRow.CAMPO = "CODIGO_IMPUTACION"
    oRow.LEYENDA = "IMPUTACION CONTABLE"
    oRow.ALINEADO = "IZQUIERDA"
    oRow.TOTALIZA = False
    dtEncabezadoXLSX.Rows.Add(oRow)
  End Sub

  Private Sub frmListados_archivos_proveedores_por_materia_prima_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
    ' Escape goes through the exit button handler, so pressing it closes the form the same way the
    ' button does.
    If e.KeyCode = Keys.Escape Then SalirToolStripButton_Click(sender, e)
  End Sub

  Private Sub frmListadosArchivosConceptosGastos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    ' In MDI mode the form is pinned to the top-left and maximized if configured. Otherwise it
    ' gets the fixed window size and sits 110 pixels below the menu form's top edge, aligned with
    ' its left edge.
    If oConfiguracionLocal.INTERFAZ_MDI = True Then
      Me.Top = 0
      Me.Left = 0
      If oConfiguracionLocal.FORMS_MAXIMIZED Then Me.WindowState = FormWindowState.Maximized
    Else
      Me.Height = _HEIGHT_VENTANA
      Me.Width = _WIDTH_VENTANA
      Me.Top = frmMenu.Top + 110
      Me.Left = frmMenu.Left
    End If
  End Sub

  Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
    Me.Close()
  End Sub

  Private Sub ImpresoraToolStripButton_Click(sender As Object, e As EventArgs) Handles ImpresoraToolStripButton.Click
    If oSeguridad.IMPRIMIR(USUARIO, "GESTION", "LISTADOS", "LISTADO DE PRODUCTORES POR MATERIA PRIMA") = False Then Exit Sub
    Dim rpt As New crListados_archivos_proveedores_por_materia_prima
    ' The report's first data source is pointed at the configured server and database before
    ' logon. VerifyDatabase checks the report against that database before any parameters are set.
    rpt.DataSourceConnections.Item(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
    rpt.DataSourceConnections.Item(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)
    rpt.VerifyDatabase()
    rpt.SetParameterValue("REGISTRO_CUIT", REGISTRO_CUIT)
    ' The company name, address and CUIT are looked up from the same REGISTRO_CUIT that filters
    ' the report.
    rpt.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(REGISTRO_CUIT))
    rpt.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(REGISTRO_CUIT))
    rpt.SetParameterValue("CUIT_EMPRESA", oTABLA_CUITS.SELECT_CUIT(REGISTRO_CUIT))
    rpt.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

    frmReportesViewer.crv.ReportSource = rpt
    frmReportesViewer.Text = Me.Text

    ' ShowDialog blocks until the viewer closes. The viewer and report are then disposed. Because
    ' frmReportesViewer is used as the default instance, its next use creates a fresh form.
    frmReportesViewer.ShowDialog()
    frmReportesViewer.Dispose()
    rpt.Dispose()
    Me.Cursor = Windows.Forms.Cursors.Default
  End Sub

  Private Sub SalirToolStripButton_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton.Click
    cmdSalir_Click(sender, e)
  End Sub

  Private Sub PantallaToolStripButton_Click(sender As Object, e As EventArgs) Handles PantallaToolStripButton.Click
    If oSeguridad.IMPRIMIR(USUARIO, "GESTION", "LISTADOS", "LISTADO DE PRODUCTORES POR MATERIA PRIMA") = False Then Exit Sub
    Using cnn As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
      cnn.Open()

      Dim dt As New DataTable, cQue As String

      ' EXISTS keeps each item to a single row however many supplier rows it has. For example, an
      ' item with three suppliers appears once, and an item with none is left out.
      cQue = "SELECT CODIGO, DESCRIPCION, UNIDAD_MEDIDA FROM TABLA_ITEMS_VENTA WHERE TABLA_ITEMS_VENTA.REGISTRO_CUIT = @REGISTRO_CUIT AND EXISTS (SELECT TOP 1 * FROM TABLA_ITEMS_VENTA_PROVEEDORES WHERE REGISTRO_CUIT = TABLA_ITEMS_VENTA.REGISTRO_CUIT AND CODIGO = TABLA_ITEMS_VENTA.CODIGO)"
      Using da As New SqlDataAdapter(cQue, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
        ' The company is passed as a parameter rather than concatenated into the SQL text.
        da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
        da.Fill(dt)
      End Using
      With frmListados_archivos_proveedores_por_materia_prima_pantalla
        ' The grid form reads its data from dt1, so dt1 must be assigned before ShowDialog. The
        ' form is disposed once the user closes it.
        .dt1 = dt
        .ShowDialog()
        .Dispose()
      End With
    End Using
  End Sub
End Class
