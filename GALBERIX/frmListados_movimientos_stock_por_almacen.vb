' Builds a stock movement report for one warehouse over a date range. The print handler checks
' both dates and the warehouse number, then loads the items held in that warehouse. For each item
' it works out opening stock, inflows, outflows and closing stock into STOCK_ITEMS, and then loads
' the matching movement lines into ASIENTOS_STOCK_ITEMS. Both tables feed a detailed report with a
' subreport, and STOCK_ITEMS alone feeds a summary report; the two are shown together in a modal
' viewer. VISTA_SQL reads the warehouse straight from the text box, so it is only called after
' that text has been checked as a Short.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mProcedimientos
Imports Fenix_Datos_GT.mCONSTANTES
Imports Fenix_Mensajes_Pantalla

Public Class frmListados_movimientos_stock_por_almacen

  ''' <summary>
  ''' In MDI mode the window is pinned to the top-left corner and may be maximized. Otherwise it
  ''' gets a fixed size and opens 110 pixels below the menu's top, aligned to the menu's left edge.
  ''' For example, a menu at Top 50 puts the form at Top 160.
  ''' </summary>
  Sub New()

    ' Llamada necesaria para el diseñador.
    InitializeComponent()

    'Ajusto la ventana al tamaño de la intarfaz deseada.
    If ZenlaNix.oConfiguracionLocal.INTERFAZ_MDI Then
      Me.Top = 0
      Me.Left = 0
      If ZenlaNix.oConfiguracionLocal.FORMS_MAXIMIZED Then Me.WindowState = FormWindowState.Maximized
    Else
      Me.Height = _HEIGHT_VENTANA
      Me.Width = _WIDTH_VENTANA
      Me.Top = frmMenu.Top + 110
      Me.Left = frmMenu.Left
    End If

  End Sub

  ' Barra de herramientas
  Private Sub PantallaToolStripButton_Click(sender As Object, e As EventArgs) Handles PantallaToolStripButton.Click

    Dim oDateDesde As Date

    ' TryParse uses the current culture, while the pickers write dd/MM/yyyy text, so typed and
    ' picked dates are both read through the text box.
    If Not DateTime.TryParse(txtFecha_desde.Text, oDateDesde) Then
      MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
      txtFecha_desde.Focus()
      Exit Sub
    End If

    Dim oDateHasta As Date
    If (Not DateTime.TryParse(txtFecha_hasta.Text, oDateHasta)) Then
      MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
      Exit Sub
    End If

    Dim Numero_almacen As Short
    If Not Short.TryParse(txtNumero_almacen.Text, Numero_almacen) Then
      oMessageBox.MostrarError("Número de almacén inválido.", "LISTADOS > MOVIMIENTOS > LISTADO DE STOCK POR ALMACEN.", "", Nothing)
      txtNumero_almacen.Focus()
      Exit Sub
    End If

  End Sub

  ''' <summary>
  ''' Copies the picked date into the text box, because every handler reads the text and not the
  ''' picker, and then returns focus to that box.
  ''' </summary>
  Private Sub dtpDesde_CloseUp(sender As Object, e As EventArgs) Handles dtpDesde.CloseUp
    txtFecha_desde.Text = Format(dtpDesde.Value, "dd/MM/yyyy")
    txtFecha_desde.Focus()
  End Sub

  Private Sub dtpHasta_CloseUp(sender As Object, e As EventArgs) Handles dtpHasta.CloseUp
    txtFecha_hasta.Text = Format(dtpHasta.Value, "dd/MM/yyyy")
    txtFecha_hasta.Focus()
  End Sub

  ''' <summary>
  ''' The checks must pass before any query runs, because Numero_almacen is a query parameter and
  ''' VISTA_SQL also inserts txtNumero_almacen.Text into the SQL.
  ''' </summary>
  Private Sub ImpresoraToolStripButton_Click(sender As Object, e As EventArgs) Handles ImpresoraToolStripButton.Click

    Dim oDataset As New DataSetListados_movimientos_stock_por_almacen()

    Dim oDateDesde As Date

    If Not DateTime.TryParse(txtFecha_desde.Text, oDateDesde) Then
      MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
      txtFecha_desde.Focus()
      Exit Sub
    End If

    Dim oDateHasta As Date
    If (Not DateTime.TryParse(txtFecha_hasta.Text, oDateHasta)) Then
      MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
      Exit Sub
    End If

    Dim Numero_almacen As Short
    If Not Short.TryParse(txtNumero_almacen.Text, Numero_almacen) Then
      oMessageBox.MostrarError("Número de almacén inválido.", "LISTADOS > MOVIMIENTOS > LISTADO DE STOCK POR ALMACEN.", "", Nothing)
      txtNumero_almacen.Focus()
      Exit Sub
    End If

    Dim oDatasetStockItems As New DataSetListados_movimientos_stock_por_codigo()

    Me.Cursor = Cursors.WaitCursor

    Dim oTableItemsAlmacen As New DataTable

    ' The INNER JOIN drops warehouse rows that have no matching sale item. The LEFT JOIN keeps
    ' items that have no stock type row, and ISNULL turns their TIPO_ITEM_STOCK into an empty
    ' string, which the per-item queries below then match on.
    Using oAdapterItemsAlmacen As New SqlDataAdapter(
      "
      SELECT 
      TABLA_ITEMS_VENTA_ALMACENES.*,
      TABLA_ITEMS_VENTA.DESCRIPCION AS DESCRIPCION_ITEM, 
      ISNULL(TABLA_ITEMS_VENTA_TIPOS_ITEM_STOCK.TIPO, '') AS TIPO_ITEM_STOCK
      FROM TABLA_ITEMS_VENTA_ALMACENES 
      INNER JOIN TABLA_ITEMS_VENTA ON
      TABLA_ITEMS_VENTA.REGISTRO_CUIT = TABLA_ITEMS_VENTA_ALMACENES.REGISTRO_CUIT AND 
      TABLA_ITEMS_VENTA.CODIGO = TABLA_ITEMS_VENTA_ALMACENES.CODIGO  
      LEFT JOIN TABLA_ITEMS_VENTA_TIPOS_ITEM_STOCK ON
      TABLA_ITEMS_VENTA_TIPOS_ITEM_STOCK.REGISTRO_CUIT = TABLA_ITEMS_VENTA_ALMACENES.REGISTRO_CUIT AND 
      TABLA_ITEMS_VENTA_TIPOS_ITEM_STOCK.CODIGO = TABLA_ITEMS_VENTA_ALMACENES.CODIGO  
      WHERE 
      TABLA_ITEMS_VENTA_ALMACENES.REGISTRO_CUIT = @REGISTRO_CUIT AND 
      TABLA_ITEMS_VENTA_ALMACENES.NUMERO_ALMACEN = @NUMERO_ALMACEN",
      mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

      oAdapterItemsAlmacen.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
      oAdapterItemsAlmacen.SelectCommand.Parameters.AddWithValue("@NUMERO_ALMACEN", Numero_almacen)
      oAdapterItemsAlmacen.Fill(oTableItemsAlmacen)

    End Using

    ' Each item needs two round trips to the database, plus one more for its unit of measure, so
    ' the run time grows with the number of items in the warehouse.
    For Each oItemAlmacenRow As DataRow In oTableItemsAlmacen.Rows

      Dim oTableAsientosStockInicial As New DataTable
      Dim oTableAsientosStock As New DataTable

      ' Opening stock is all inflows minus all outflows strictly before FECHA_DESDE. An aggregate
      ' with no GROUP BY always returns exactly one row, and ISNULL turns "no movements" into 0,
      ' so Rows(0) below is always present and never DBNull.
      Dim sSQL As String = "SELECT ISNULL(SUM(CANTIDAD_INGRESO), 0) - ISNULL(SUM(CANTIDAD_EGRESO), 0) AS STOCK_INICIAL FROM (" & VISTA_SQL() & ") AS ASIENTOS_STOCK_ITEMS WHERE FECHA < @FECHA_DESDE AND CODIGO = @CODIGO AND TIPO_ITEM_STOCK = @TIPO_ITEM_STOCK"
      Using oDataAdapter As New SqlDataAdapter(sSQL, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
        oDataAdapter.SelectCommand.Parameters.AddWithValue("@FECHA_DESDE", oDateDesde)
        oDataAdapter.SelectCommand.Parameters.AddWithValue("@CODIGO", oItemAlmacenRow("CODIGO").ToString())
        oDataAdapter.SelectCommand.Parameters.AddWithValue("@TIPO_ITEM_STOCK", oItemAlmacenRow("TIPO_ITEM_STOCK").ToString())
        oDataAdapter.Fill(oTableAsientosStockInicial)
      End Using

      ' Sums inflows and outflows inside the range, with both limits inclusive, using the same
      ' item and stock-type filters as the opening-stock query.
      sSQL = "SELECT ISNULL(SUM(CANTIDAD_INGRESO), 0) As CANTIDAD_INGRESO, ISNULL(SUM(CANTIDAD_EGRESO), 0) As CANTIDAD_EGRESO FROM (" & VISTA_SQL() & ") AS ASIENTOS_STOCK_ITEMS WHERE FECHA >= @FECHA_DESDE AND FECHA <= @FECHA_HASTA AND CODIGO = @CODIGO AND TIPO_ITEM_STOCK = @TIPO_ITEM_STOCK"
      Using oDataAdapter As New SqlDataAdapter(sSQL, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
        oDataAdapter.SelectCommand.Parameters.AddWithValue("@FECHA_DESDE", oDateDesde)
        oDataAdapter.SelectCommand.Parameters.AddWithValue("@FECHA_HASTA", oDateHasta)
        oDataAdapter.SelectCommand.Parameters.AddWithValue("@CODIGO", oItemAlmacenRow("CODIGO").ToString())
        oDataAdapter.SelectCommand.Parameters.AddWithValue("@TIPO_ITEM_STOCK", oItemAlmacenRow("TIPO_ITEM_STOCK").ToString())
        oDataAdapter.Fill(oTableAsientosStock)
      End Using

      Dim oItemListadoRow As DataSetListados_movimientos_stock_por_almacen.STOCK_ITEMSRow = oDataset.STOCK_ITEMS.NewSTOCK_ITEMSRow

      oItemListadoRow.NUMERO_ALMACEN = CType(oItemAlmacenRow("NUMERO_ALMACEN"), Short)
      oItemListadoRow.CODIGO = oItemAlmacenRow("CODIGO").ToString
      oItemListadoRow.DESCRIPCION_ITEM = oItemAlmacenRow("DESCRIPCION_ITEM").ToString
      oItemListadoRow.TIPO_ITEM_STOCK = oItemAlmacenRow("TIPO_ITEM_STOCK").ToString
      oItemListadoRow.UNIDAD_MEDIDA = oTABLA_ITEMS_VENTA.SELECT_UNIDAD_MEDIDA(oItemAlmacenRow("CODIGO").ToString, Nothing)

      ' Closing stock is opening stock plus inflows minus outflows. For example, opening 10,
      ' inflows 5 and outflows 3 give a closing stock of 12.
      oItemListadoRow.STOCK_INICIAL = CType(oTableAsientosStockInicial.Rows(0)("STOCK_INICIAL"), Decimal)
      oItemListadoRow.CANTIDAD_INGRESO = CType(oTableAsientosStock.Rows(0)("CANTIDAD_INGRESO"), Decimal)
      oItemListadoRow.CANTIDAD_EGRESO = CType(oTableAsientosStock.Rows(0)("CANTIDAD_EGRESO"), Decimal)
      oItemListadoRow.STOCK_FINAL = CType(oTableAsientosStockInicial.Rows(0)("STOCK_INICIAL"), Decimal) + CType(oTableAsientosStock.Rows(0)("CANTIDAD_INGRESO"), Decimal) - CType(oTableAsientosStock.Rows(0)("CANTIDAD_EGRESO"), Decimal)

      oDataset.STOCK_ITEMS.AddSTOCK_ITEMSRow(oItemListadoRow)

    Next

    ' Loads the detail lines for every item in the warehouse within the range, ordered by FECHA
    ' and then F_ALTA. Fill maps the columns to the typed table by name, so the view's column
    ' names must match ASIENTOS_STOCK_ITEMS.
    Using oAdapterAsientosStockItems As New SqlDataAdapter("SELECT * FROM (" & VISTA_SQL() & ") AS VISTA WHERE FECHA >= @FECHA_DESDE AND FECHA <= @FECHA_HASTA ORDER BY FECHA, F_ALTA", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
      oAdapterAsientosStockItems.SelectCommand.Parameters.AddWithValue("@FECHA_DESDE", oDateDesde)
      oAdapterAsientosStockItems.SelectCommand.Parameters.AddWithValue("@FECHA_HASTA", oDateHasta)
      oAdapterAsientosStockItems.Fill(oDataset.ASIENTOS_STOCK_ITEMS)
    End Using

    ' The main report binds STOCK_ITEMS, and its ASIENTOS_STOCK_ITEMS subreport binds the detail
    ' table. VerifyDatabase runs after both sources are set. The warehouse parameters come from
    ' the text boxes as shown on screen, and the dates are converted again from their text.
    Dim MiCrystalDocument As New crListados_movimientos_stock_por_almacen
    MiCrystalDocument.Database.Tables("STOCK_ITEMS").SetDataSource(DirectCast(oDataset.STOCK_ITEMS, System.Data.DataTable))
    MiCrystalDocument.Subreports("ASIENTOS_STOCK_ITEMS").Database.Tables("ASIENTOS_STOCK_ITEMS").SetDataSource(DirectCast(oDataset.ASIENTOS_STOCK_ITEMS, System.Data.DataTable))
    MiCrystalDocument.VerifyDatabase()
    MiCrystalDocument.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT))
    MiCrystalDocument.SetParameterValue("CUIT_EMPRESA", oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT))
    MiCrystalDocument.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(mDB.REGISTRO_CUIT))
    MiCrystalDocument.SetParameterValue("NUMERO_ALMACEN", txtNumero_almacen.Text)
    MiCrystalDocument.SetParameterValue("DESCRIPCION_ALMACEN", txtDescripcion_almacen.Text)
    MiCrystalDocument.SetParameterValue("FECHA_DESDE", CDate(txtFecha_desde.Text))
    MiCrystalDocument.SetParameterValue("FECHA_HASTA", CDate(txtFecha_hasta.Text))
    MiCrystalDocument.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

    ' The summary report binds only STOCK_ITEMS and takes the same parameters, so both tabs of the
    ' viewer describe the same run.
    Dim MiCrystalDocumentResumido As New crListados_movimientos_stock_por_almacen_resumido
    MiCrystalDocumentResumido.Database.Tables("STOCK_ITEMS").SetDataSource(DirectCast(oDataset.STOCK_ITEMS, System.Data.DataTable))
    MiCrystalDocumentResumido.VerifyDatabase()
    MiCrystalDocumentResumido.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT))
    MiCrystalDocumentResumido.SetParameterValue("CUIT_EMPRESA", oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT))
    MiCrystalDocumentResumido.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(mDB.REGISTRO_CUIT))
    MiCrystalDocumentResumido.SetParameterValue("NUMERO_ALMACEN", txtNumero_almacen.Text)
    MiCrystalDocumentResumido.SetParameterValue("DESCRIPCION_ALMACEN", txtDescripcion_almacen.Text)
    MiCrystalDocumentResumido.SetParameterValue("FECHA_DESDE", CDate(txtFecha_desde.Text))
    MiCrystalDocumentResumido.SetParameterValue("FECHA_HASTA", CDate(txtFecha_hasta.Text))
    MiCrystalDocumentResumido.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

    ' ShowDialog blocks until the viewer is closed. The viewer is then disposed, and only after
    ' that is the wait cursor restored.
    frmReportesViewerConResumen.crv1.ReportSource = MiCrystalDocument
    frmReportesViewerConResumen.crv2.ReportSource = MiCrystalDocumentResumido
    frmReportesViewerConResumen.Text = Me.Text
    frmReportesViewerConResumen.ShowDialog()
    frmReportesViewerConResumen.Dispose()

    Me.Cursor = Cursors.Default

  End Sub

  Private Sub SalirToolStripButton_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton.Click
    Me.Close()
  End Sub
  ''' <summary>
  ''' Adds a WHERE clause to the base movement query, so that query must end where a WHERE can
  ''' follow. It keeps rows for the current REGISTRO_CUIT, with ANULADO = 0, in the warehouse typed
  ''' in the text box. Callers wrap the result as a derived table and add their own date and item
  ''' filters.
  ''' </summary>
  Private Function VISTA_SQL() As String
    Return oASIENTOS_STOCK_ITEMS.SQL & " WHERE ASIENTOS_STOCK.REGISTRO_CUIT = " & CStr(mDB.REGISTRO_CUIT) & " AND ASIENTOS_STOCK.ANULADO = 0 AND ASIENTOS_STOCK_ITEMS.NUMERO_ALMACEN = " & txtNumero_almacen.Text
  End Function

  ''' <summary>
  ''' A result of 0 means nothing was chosen, and the field is left as it was. Otherwise the number
  ''' is written, and the sent TAB moves focus out of the box, which fires LostFocus and fills in
  ''' the description.
  ''' </summary>
  Private Sub cmdBuscarNumeroAlmacen_Click(sender As Object, e As EventArgs) Handles cmdBuscarNumeroAlmacen.Click
    Dim Numero_almacen = oBuscar_numero_almacen.Buscar(0)
    If Numero_almacen <> 0 Then
      txtNumero_almacen.Text = Numero_almacen.ToString
      txtNumero_almacen.Focus()
      SendKeys.Send("{TAB}")
    End If
  End Sub

  ''' <summary>
  ''' The description is cleared only when the text parses as a Short, and it is filled only if that
  ''' warehouse exists. Text that does not parse leaves the previous description in place.
  ''' </summary>
  Private Sub txtNumero_LostFocus(sender As Object, e As EventArgs) Handles txtNumero_almacen.LostFocus
    Dim Numero_almacen As Short
    If Short.TryParse(txtNumero_almacen.Text, Numero_almacen) Then
      txtDescripcion_almacen.Text = ""
      If oTABLA_ALMACENES.EXISTE(Numero_almacen) Then
        txtDescripcion_almacen.Text = oTABLA_ALMACENES.SELECT_DESCRIPCION(Numero_almacen)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Escape goes through the same path as the exit button, which closes the form.
  ''' </summary>
  Private Sub frmListados_movimientos_stock_por_almacen_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
    If e.KeyCode = Keys.Escape Then
      SalirToolStripButton_Click(sender, e)
    End If
  End Sub

End Class
