' Lets the user pick a date range, a price list and a warehouse, then builds a valued stock
' summary for every item stocked in that warehouse. The screen button and the printer button run
' the same four input checks before calling GetDataSet, which reads the text boxes again rather
' than taking the checked values. The screen path hands the dataset to a display form. The printer
' path binds it to a detailed report with a movements subreport and to a summarized report, shown
' together in a two-pane viewer. The lookup buttons and focus handlers fill the description boxes,
' and the printed reports reuse the warehouse description as a parameter.
Imports ZenlaNix
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmListados_archivos_stock_valorizado_por_almacen

  Sub New()

    ' This call is required by the Windows Form Designer.
    InitializeComponent()
    ' In MDI mode the form is pinned to the top-left corner and maximized only if the local
    ' setting asks for it. Otherwise it takes a fixed size from the constants module and sits 110
    ' pixels below the menu form's top edge, aligned with its left edge.
    If oConfiguracionLocal.INTERFAZ_MDI = True Then
      Me.Top = 0
      Me.Left = 0
      If oConfiguracionLocal.FORMS_MAXIMIZED Then
        Me.WindowState = FormWindowState.Maximized
      End If
    Else
      Me.Height = mCONSTANTES._HEIGHT_VENTANA
      Me.Width = mCONSTANTES._WIDTH_VENTANA
      Me.Top = frmMenu.Top + 110
      Me.Left = frmMenu.Left
    End If

    ' Add any initialization after the InitializeComponent() call.

  End Sub

  ''' <summary>
  ''' Checks the inputs, builds the dataset and shows it on screen. Nothing is printed on this path.
  ''' </summary>
  Private Sub PantallaToolStripButton_Click(sender As Object, e As EventArgs) Handles PantallaToolStripButton.Click
    Dim FECHA_DESDE As Date
    Dim FECHA_HASTA As Date

    ' TryParse uses the current culture, as Date.Parse does in GetDataSet, so any text accepted
    ' here also parses there.
    If Date.TryParse(Me.txtFecha_desde.Text, FECHA_DESDE) = False Then
      MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
      Me.txtFecha_desde.Focus()
      Exit Sub
    End If

    ' The range order is not compared. If the from date is after the to date, the period queries
    ' match no rows, so both totals are 0 and final stock equals opening stock.
    If Date.TryParse(Me.txtFecha_hasta.Text, FECHA_HASTA) = False Then
      MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
      Exit Sub
    End If

    ' Only the success of the parse matters here. GetDataSet and the display form parse the text
    ' box again, and this variable is not used afterwards.
    Dim CODIGO_LISTA_PRECIOS As Integer
    If Integer.TryParse(Me.txtCodigo_lista_precios.Text, CODIGO_LISTA_PRECIOS) = False Then
      Call oMessageBox.MostrarError("Código de lista de precios.", "LISTADOS", "LISTADO DE STOCK VALORIZADO", Nothing)
      Me.txtCodigo_lista_precios.Focus()
      Exit Sub
    End If

    Dim NUMERO_ALMACEN As Int16
    ' Int16 limits the warehouse to -32768..32767. For example, 40000 is rejected here and so
    ' never reaches Int16.Parse in GetDataSet.
    If Int16.TryParse(Me.txtNumero_almacen.Text, NUMERO_ALMACEN) = False Then
      Call oMessageBox.MostrarError("Número de almacén inválido.", "LISTADOS", "LISTADO DE STOCK VALORIZADO", Nothing)
      Me.txtNumero_almacen.Focus()
      Exit Sub
    End If


    ' GetDataSet runs all its queries on the UI thread, so the wait cursor is the only sign of
    ' progress.
    Me.Cursor = Cursors.WaitCursor
    Dim ds As DataSetListados_movimientos_stock_valorizado = GetDataSet()
    Me.Cursor = Cursors.Default

    ' Uses the display form's default instance. Once it is disposed, the next access to the
    ' default instance creates a new form, so each click starts fresh.
    With frmListados_archivos_stock_valorizado_por_almacen_pantalla
      ' The price list code is passed separately because the dataset holds prices but not the list
      ' they came from.
      .PARAMETRO_CODIGO_LISTA_PRECIOS = Integer.Parse(txtCodigo_lista_precios.Text)
      .ds = ds
      .ShowDialog()
      .Dispose()
    End With

  End Sub

  ''' <summary>
  ''' Runs the same checks as the screen path, then fills a detailed report and a summarized report
  ''' from one dataset.
  ''' </summary>
  Private Sub ImpresoraToolStripButton_Click(sender As Object, e As EventArgs) Handles ImpresoraToolStripButton.Click
    Dim FECHA_DESDE As Date
    If Date.TryParse(Me.txtFecha_desde.Text, FECHA_DESDE) = False Then
      MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
      Me.txtFecha_desde.Focus()
      Exit Sub
    End If

    Dim FECHA_HASTA As Date
    If Date.TryParse(Me.txtFecha_hasta.Text, FECHA_HASTA) = False Then
      MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
      Exit Sub
    End If


    Dim CODIGO_LISTA_PRECIOS As Integer
    If Integer.TryParse(Me.txtCodigo_lista_precios.Text, CODIGO_LISTA_PRECIOS) = False Then
      Call oMessageBox.MostrarError("Código de lista de precios.", "LISTADOS", "LISTADO DE STOCK VALORIZADO", Nothing)
      Me.txtCodigo_lista_precios.Focus()
      Exit Sub
    End If

    Dim NUMERO_ALMACEN As Int16
    If Int16.TryParse(Me.txtNumero_almacen.Text, NUMERO_ALMACEN) = False Then
      Call oMessageBox.MostrarError("Número de almacén inválido.", "LISTADOS", "LISTADO DE STOCK VALORIZADO", Nothing)
      Me.txtNumero_almacen.Focus()
      Exit Sub
    End If

    Me.Cursor = Cursors.WaitCursor
    Dim ds As DataSetListados_movimientos_stock_valorizado = GetDataSet()

    ' The table and subreport names given here must match those defined in the report. The
    ' subreport receives the movement lines, and the main report receives one summary row per
    ' item.
    Dim oReporte As New crListados_movimientos_stock_valorizado
    oReporte.Database.Tables("STOCK_ITEMS").SetDataSource(ds.STOCK_ITEMS)
    oReporte.Subreports.Item("ASIENTOS_STOCK_ITEMS").Database.Tables("ASIENTOS_STOCK_ITEMS").SetDataSource(ds.ASIENTOS_STOCK_ITEMS)
    ' VerifyDatabase is called after both data sources are bound and before any parameter is set.
    oReporte.VerifyDatabase()
    ' Company name, CUIT and address come from the current REGISTRO_CUIT. The same three lookups
    ' run again for the summarized report.
    oReporte.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT))
    oReporte.SetParameterValue("CUIT_EMPRESA", oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT))
    oReporte.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(mDB.REGISTRO_CUIT))
    ' The warehouse number and description are taken as text straight from the boxes. The
    ' description is whatever the LostFocus handler or the user last left there.
    oReporte.SetParameterValue("NUMERO_ALMACEN", Me.txtNumero_almacen.Text)
    oReporte.SetParameterValue("DESCRIPCION_ALMACEN", Me.txtDescripcion_almacen.Text)
    ' CDate parses with the current culture, so it accepts the same text the TryParse checks
    ' accepted.
    oReporte.SetParameterValue("FECHA_DESDE", CDate(Me.txtFecha_desde.Text))
    oReporte.SetParameterValue("FECHA_HASTA", CDate(Me.txtFecha_hasta.Text))
    oReporte.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)


    ' The summarized report is bound only to STOCK_ITEMS, so it shows totals without movement
    ' lines.
    Dim oReporteResumido As New crListados_movimientos_stock_valorizado_resumido
    oReporteResumido.Database.Tables("STOCK_ITEMS").SetDataSource(ds.STOCK_ITEMS)
    oReporteResumido.VerifyDatabase()
    oReporteResumido.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT))
    oReporteResumido.SetParameterValue("CUIT_EMPRESA", oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT))
    oReporteResumido.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(mDB.REGISTRO_CUIT))
    oReporteResumido.SetParameterValue("NUMERO_ALMACEN", Me.txtNumero_almacen.Text)
    oReporteResumido.SetParameterValue("DESCRIPCION_ALMACEN", Me.txtDescripcion_almacen.Text)
    oReporteResumido.SetParameterValue("FECHA_DESDE", CDate(Me.txtFecha_desde.Text))
    oReporteResumido.SetParameterValue("FECHA_HASTA", CDate(Me.txtFecha_hasta.Text))
    oReporteResumido.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

    ' Both reports go into one viewer form's default instance. The viewer is disposed after its
    ' dialog closes, and only then are the two reports closed and disposed.
    frmReportesViewerConResumen.crv1.ReportSource = oReporte
    frmReportesViewerConResumen.crv2.ReportSource = oReporteResumido
    frmReportesViewerConResumen.Text = Me.Text
    frmReportesViewerConResumen.ShowDialog()
    frmReportesViewerConResumen.Dispose()
    oReporte.Close()
    oReporte.Dispose()
    oReporteResumido.Close()
    oReporteResumido.Dispose()
    ' Unlike the screen path, the cursor is restored only after the viewer closes, so this form
    ' keeps the wait cursor while the reports are open.
    Me.Cursor = Cursors.Default
  End Sub
  ''' <summary>
  ''' Builds both tables the reports read. For every item row of the chosen warehouse of the current REGISTRO_CUIT
  ''' it runs three queries (opening stock, period totals, period movements), so N rows cost 3N
  ''' round trips. Callers must have validated the date, price-list and warehouse text first, because the Parse
  ''' calls here do not handle bad input.
  ''' </summary>
  Private Function GetDataSet() As DataSetListados_movimientos_stock_valorizado
    ' ds is the typed result returned to the caller. ITEMS is an untyped table holding one row per
    ' item and warehouse pair to process.
    Dim ds As New DataSetListados_movimientos_stock_valorizado
    Dim ITEMS As New Data.DataTable

    Dim SELECT_ASIENTOS As String
    ' Base movement query that every per-item query wraps as a derived table and filters. It has
    ' no WHERE clause of its own and adds the sale price from the chosen list, or 0 when the list
    ' has none. The list code is joined in as text, but it comes from Integer.Parse, so only an
    ' integer's digits and sign can appear.
    SELECT_ASIENTOS = "SELECT ASIENTOS_STOCK_ITEMS.*, ASIENTOS_STOCK.ANULADO, ASIENTOS_STOCK.DESCRIPCION AS DESCRIPCION_ASIENTO_STOCK, ASIENTOS_STOCK.FECHA, ASIENTOS_STOCK.NOMBRE_COMPROBANTE, ASIENTOS_STOCK.COMPROBANTE_LETRA, ASIENTOS_STOCK.COMPROBANTE_NUMERO1, ASIENTOS_STOCK.COMPROBANTE_NUMERO2, ASIENTOS_STOCK.NOMBRE, ASIENTOS_STOCK.F_ALTA, TIPOS_MOVIMIENTO_STOCK.DESCRIPCION AS DESCRIPCION_TIPO_MOVIMIENTO, TABLA_ALMACENES.DESCRIPCION AS DESCRIPCION_ALMACEN, ISNULL((SELECT TOP 1 PRECIO FROM TABLA_ITEMS_VENTA_PRECIOS WHERE REGISTRO_CUIT = ASIENTOS_STOCK.REGISTRO_CUIT AND CODIGO = ASIENTOS_STOCK_ITEMS.CODIGO AND CODIGO_LISTA_PRECIOS = " & Integer.Parse(Me.txtCodigo_lista_precios.Text) & "), 0) AS PRECIO_NETO_VENTA FROM ASIENTOS_STOCK_ITEMS INNER JOIN ASIENTOS_STOCK ON ASIENTOS_STOCK.REGISTRO_CUIT = ASIENTOS_STOCK_ITEMS.REGISTRO_CUIT AND ASIENTOS_STOCK.NUMERO_LOCAL = ASIENTOS_STOCK_ITEMS.NUMERO_LOCAL AND ASIENTOS_STOCK.REGISTRO = ASIENTOS_STOCK_ITEMS.REGISTRO INNER JOIN TABLA_ALMACENES ON TABLA_ALMACENES.REGISTRO_CUIT = ASIENTOS_STOCK_ITEMS.REGISTRO_CUIT AND TABLA_ALMACENES.NUMERO = ASIENTOS_STOCK_ITEMS.NUMERO_ALMACEN INNER JOIN TIPOS_MOVIMIENTO_STOCK ON TIPOS_MOVIMIENTO_STOCK.TIPO = ASIENTOS_STOCK.TIPO_MOVIMIENTO"

    ' Inner joins keep only items that have both an item master row and a warehouse row. The left
    ' join keeps items with no stock-type row and gives them '' as the type. An item with several
    ' type rows yields one row per type.
    Using da As New SqlClient.SqlDataAdapter("
      SELECT 
      TABLA_ITEMS_VENTA_ALMACENES.*,
      TABLA_ITEMS_VENTA.DESCRIPCION AS DESCRIPCION_ITEM, 
      ISNULL(TABLA_ITEMS_VENTA_TIPOS_ITEM_STOCK.TIPO, '') AS TIPO_ITEM_STOCK,
      TABLA_ALMACENES.DESCRIPCION AS DESCRIPCION_ALMACEN
      FROM TABLA_ITEMS_VENTA_ALMACENES 
      INNER JOIN TABLA_ITEMS_VENTA ON
      TABLA_ITEMS_VENTA.REGISTRO_CUIT = TABLA_ITEMS_VENTA_ALMACENES.REGISTRO_CUIT AND 
      TABLA_ITEMS_VENTA.CODIGO = TABLA_ITEMS_VENTA_ALMACENES.CODIGO  
      LEFT JOIN TABLA_ITEMS_VENTA_TIPOS_ITEM_STOCK ON
      TABLA_ITEMS_VENTA_TIPOS_ITEM_STOCK.REGISTRO_CUIT = TABLA_ITEMS_VENTA_ALMACENES.REGISTRO_CUIT AND 
      TABLA_ITEMS_VENTA_TIPOS_ITEM_STOCK.CODIGO = TABLA_ITEMS_VENTA_ALMACENES.CODIGO  
      INNER JOIN TABLA_ALMACENES ON 
      TABLA_ALMACENES.REGISTRO_CUIT = TABLA_ITEMS_VENTA_ALMACENES.REGISTRO_CUIT AND 
      TABLA_ALMACENES.NUMERO = TABLA_ITEMS_VENTA_ALMACENES.NUMERO_ALMACEN  
      WHERE 
      TABLA_ITEMS_VENTA_ALMACENES.REGISTRO_CUIT = @REGISTRO_CUIT AND
      TABLA_ITEMS_VENTA_ALMACENES.NUMERO_ALMACEN = @NUMERO_ALMACEN", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
      da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
      da.SelectCommand.Parameters.AddWithValue("@NUMERO_ALMACEN", Int16.Parse(Me.txtNumero_almacen.Text))
      da.Fill(ITEMS)
    End Using

    ' Each pass runs the opening, period-total and movement queries for one item and type, and
    ' adds one summary row.
    For i = 0 To ITEMS.Rows.Count - 1
      Dim row As Data.DataRow = ITEMS.Rows(i)

      ' New tables are created on each pass, so Rows(0) below always reads this item's result.
      Dim STOCK_INICIAL As New Data.DataTable
      Dim ENTRADAS_Y_SALIDAS As New Data.DataTable

      ' Opening stock is total inflow minus total outflow strictly before the from date. An
      ' aggregate without GROUP BY always returns one row, and ISNULL turns an item with no
      ' movements into 0 rather than NULL.
      Dim SELECT_STOCK_INICIAL As String = "
            SELECT 
            ISNULL(SUM(CANTIDAD_INGRESO), 0) - ISNULL(SUM(CANTIDAD_EGRESO), 0) AS STOCK_INICIAL 
            FROM(" & SELECT_ASIENTOS & ") As ASIENTOS_STOCK_ITEMS 
            WHERE 
            REGISTRO_CUIT = @REGISTRO_CUIT AND 
            CODIGO = @CODIGO AND 
            TIPO_ITEM_STOCK = @TIPO_ITEM_STOCK AND
            NUMERO_ALMACEN = @NUMERO_ALMACEN AND
            FECHA < @FECHA_DESDE
            "
      Using da As New SqlClient.SqlDataAdapter(SELECT_STOCK_INICIAL, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
        da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
        da.SelectCommand.Parameters.AddWithValue("@CODIGO", row("CODIGO").ToString)
        ' Type matching is by string equality with the item row, so an item with no type row is
        ' compared against ''.
        da.SelectCommand.Parameters.AddWithValue("@TIPO_ITEM_STOCK", row("TIPO_ITEM_STOCK").ToString)
        ' Date.Parse yields a date with no time of day. Movements on the from date itself
        ' therefore count in the period, not in the opening stock.
        da.SelectCommand.Parameters.AddWithValue("@FECHA_DESDE", Date.Parse(Me.txtFecha_desde.Text))
        ' Takes the warehouse from the item row, which equals the parsed warehouse because the
        ' items query filtered on it.
        da.SelectCommand.Parameters.AddWithValue("@NUMERO_ALMACEN", CShort(row("NUMERO_ALMACEN")))
        da.Fill(STOCK_INICIAL)
      End Using
      ' Sums inflow and outflow within the period, with both bounds inclusive. It uses the same
      ' single-row, zero-default shape as the opening query.
      Dim SELECT_ENTRADAS_Y_SALIDAS As String = "
            SELECT   
            ISNULL(SUM(CANTIDAD_INGRESO), 0) As CANTIDAD_INGRESO,  
            ISNULL(SUM(CANTIDAD_EGRESO), 0) As CANTIDAD_EGRESO  
            FROM (" & SELECT_ASIENTOS & ") AS ASIENTOS_STOCK_ITEMS  
            WHERE  
            REGISTRO_CUIT = @REGISTRO_CUIT AND 
            CODIGO = @CODIGO AND 
            TIPO_ITEM_STOCK = @TIPO_ITEM_STOCK AND
            FECHA >= @FECHA_DESDE AND  
            FECHA <= @FECHA_HASTA AND
            NUMERO_ALMACEN = @NUMERO_ALMACEN
            "
      Using da As New SqlClient.SqlDataAdapter(SELECT_ENTRADAS_Y_SALIDAS, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
        da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
        da.SelectCommand.Parameters.AddWithValue("@CODIGO", row("CODIGO").ToString)
        da.SelectCommand.Parameters.AddWithValue("@TIPO_ITEM_STOCK", row("TIPO_ITEM_STOCK").ToString)
        da.SelectCommand.Parameters.AddWithValue("@FECHA_DESDE", Date.Parse(Me.txtFecha_desde.Text))
        da.SelectCommand.Parameters.AddWithValue("@FECHA_HASTA", Date.Parse(Me.txtFecha_hasta.Text))
        da.SelectCommand.Parameters.AddWithValue("@NUMERO_ALMACEN", CShort(row("NUMERO_ALMACEN")))
        da.Fill(ENTRADAS_Y_SALIDAS)
      End Using
      Dim ROW_NEW As DataSetListados_movimientos_stock_valorizado.STOCK_ITEMSRow = ds.STOCK_ITEMS.NewSTOCK_ITEMSRow
      ROW_NEW.NUMERO_ALMACEN = CShort(row("NUMERO_ALMACEN"))
      ROW_NEW.DESCRIPCION_ALMACEN = row("DESCRIPCION_ALMACEN").ToString
      ROW_NEW.CODIGO = row("CODIGO").ToString
      ROW_NEW.DESCRIPCION_ITEM = row("DESCRIPCION_ITEM").ToString
      ROW_NEW.TIPO_ITEM_STOCK = row("TIPO_ITEM_STOCK").ToString
      ' The unit of measure is looked up separately for each item rather than joined into the
      ' items query.
      ROW_NEW.UNIDAD_MEDIDA = oTABLA_ITEMS_VENTA.SELECT_UNIDAD_MEDIDA(row("CODIGO").ToString, Nothing)
      ROW_NEW.STOCK_INICIAL = CDec(STOCK_INICIAL.Rows(0)("STOCK_INICIAL"))
      ROW_NEW.CANTIDAD_INGRESO = CDec(ENTRADAS_Y_SALIDAS.Rows(0)("CANTIDAD_INGRESO"))
      ROW_NEW.CANTIDAD_EGRESO = CDec(ENTRADAS_Y_SALIDAS.Rows(0)("CANTIDAD_EGRESO"))
      ' Final stock is opening plus inflow minus outflow. For example, opening 10, in 5, out 3
      ' gives 12.
      ROW_NEW.STOCK_FINAL = CDec(STOCK_INICIAL.Rows(0)("STOCK_INICIAL")) + CDec(ENTRADAS_Y_SALIDAS.Rows(0)("CANTIDAD_INGRESO")) - CDec(ENTRADAS_Y_SALIDAS.Rows(0)("CANTIDAD_EGRESO"))
      ' The price comes from a separate lookup, not from the PRECIO_NETO_VENTA column that the
      ' base query computes for movement rows.
      ROW_NEW.PRECIO_NETO_VENTA = oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO(row("CODIGO").ToString, Integer.Parse(Me.txtCodigo_lista_precios.Text))
      ' Both amounts use the same current list price. For example, at 2.50, opening 10 gives 25
      ' and final 12 gives 30.
      ROW_NEW.IMPORTE_INICIAL = ROW_NEW.STOCK_INICIAL * ROW_NEW.PRECIO_NETO_VENTA
      ROW_NEW.IMPORTE_FINAL = ROW_NEW.STOCK_FINAL * ROW_NEW.PRECIO_NETO_VENTA
      ds.STOCK_ITEMS.AddSTOCK_ITEMSRow(ROW_NEW)

      ' Lists this item's movements in the period, ordered by FECHA and then F_ALTA as a
      ' tie-breaker for movements on the same date.
      Dim SELECT_ASIENTOS_DEL_PERIODO As String = "SELECT * FROM (" & SELECT_ASIENTOS & ") AS STOCK_ACUMULADO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO AND TIPO_ITEM_STOCK = @TIPO_ITEM_STOCK AND NUMERO_ALMACEN = @NUMERO_ALMACEN AND FECHA >= @FECHA_DESDE AND FECHA <= @FECHA_HASTA ORDER BY FECHA, F_ALTA"

      Using da As New SqlClient.SqlDataAdapter(SELECT_ASIENTOS_DEL_PERIODO, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
        da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
        da.SelectCommand.Parameters.AddWithValue("@CODIGO", row("CODIGO").ToString)
        da.SelectCommand.Parameters.AddWithValue("@TIPO_ITEM_STOCK", row("TIPO_ITEM_STOCK").ToString)
        da.SelectCommand.Parameters.AddWithValue("@FECHA_DESDE", Date.Parse(Me.txtFecha_desde.Text))
        da.SelectCommand.Parameters.AddWithValue("@FECHA_HASTA", Date.Parse(Me.txtFecha_hasta.Text))
        da.SelectCommand.Parameters.AddWithValue("@NUMERO_ALMACEN", CShort(row("NUMERO_ALMACEN")))
        ' Fill adds to the same dataset table on every pass, so the table ends up holding the
        ' movements of all items.
        da.Fill(ds.ASIENTOS_STOCK_ITEMS)
      End Using
    Next
    Return ds
  End Function

  Private Sub SalirToolStripButton_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton.Click
    Me.Close()
  End Sub

  ''' <summary>
  ''' The search dialog starts from 0, and a result of 0 is treated as no choice, leaving the box
  ''' unchanged.
  ''' </summary>
  Private Sub cmdBuscarNumeroAlmacen_Click(sender As Object, e As EventArgs) Handles cmdBuscarNumeroAlmacen.Click
    Dim NUMERO_ALMACEN As Int16

    NUMERO_ALMACEN = oBuscar_numero_almacen.Buscar(0)

    If NUMERO_ALMACEN <> 0 Then
      Me.txtNumero_almacen.Text = NUMERO_ALMACEN.ToString
      Me.txtNumero_almacen.Focus()

      ' Sending TAB moves focus off the warehouse box, which fires its LostFocus handler and fills
      ' the description.
      SendKeys.Send("{TAB}")
    End If
  End Sub

  ''' <summary>
  ''' The description is cleared before the lookup so a number that does not exist leaves it blank.
  ''' Non-numeric text leaves the description untouched.
  ''' </summary>
  Private Sub txtNumero_LostFocus(sender As Object, e As EventArgs) Handles txtNumero_almacen.LostFocus
    Dim NUMERO_ALMACEN As Int16
    If Int16.TryParse(Me.txtNumero_almacen.Text, NUMERO_ALMACEN) = True Then
      Me.txtDescripcion_almacen.Text = ""

      If oTABLA_ALMACENES.EXISTE(NUMERO_ALMACEN) Then
        Me.txtDescripcion_almacen.Text = oTABLA_ALMACENES.SELECT_DESCRIPCION(NUMERO_ALMACEN)
      End If
    End If
  End Sub


  ''' <summary>
  ''' Escape goes through the same handler as the exit button.
  ''' </summary>
  Private Sub frmListados_movimientos_stock_por_almacen_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
    If e.KeyCode = System.Windows.Forms.Keys.Escape Then
      SalirToolStripButton_Click(sender, e)
    End If
  End Sub

  ''' <summary>
  ''' As with the warehouse search, a result of 0 means nothing was picked, and the box and
  ''' description are then left as they were.
  ''' </summary>
  Private Sub cmdBuscarListaPrecios_Click(sender As Object, e As EventArgs) Handles cmdBuscarListaPrecios.Click
    Dim ID_LISTA As Integer = oBuscar_listas_precio.Buscar(Integer.MinValue)

    If ID_LISTA <> 0 Then
      Me.txtCodigo_lista_precios.Text = ID_LISTA.ToString
      Me.txtDescripcion_lista_precios.Text = oTABLA_LISTAS_PRECIOS.SELECT_DESCRIPCION(ID_LISTA)

    End If
  End Sub

  ''' <summary>
  ''' Selecting all on focus lets the user type a new code that replaces the old one.
  ''' </summary>
  Private Sub txtodigo_lista_precios_GotFocus(sender As Object, e As EventArgs) Handles txtCodigo_lista_precios.GotFocus
    Me.txtCodigo_lista_precios.SelectAll()
  End Sub

  ''' <summary>
  ''' On valid numeric text the description is overwritten with the lookup result. On non-numeric
  ''' text it is left as it was.
  ''' </summary>
  Private Sub txtCodigo_lista_precios_LostFocus(sender As Object, e As EventArgs) Handles txtCodigo_lista_precios.LostFocus
    Dim ID_LISTA As Integer
    If Integer.TryParse(Me.txtCodigo_lista_precios.Text, ID_LISTA) = True Then
      Me.txtDescripcion_lista_precios.Text = oTABLA_LISTAS_PRECIOS.SELECT_DESCRIPCION(ID_LISTA)
    End If
  End Sub

  ''' <summary>
  ''' The picker writes the date as day/month/year. The validation and GetDataSet parse that text
  ''' with the current culture.
  ''' </summary>
  Private Sub dtpDesde_CloseUp(sender As Object, e As EventArgs) Handles dtpDesde.CloseUp
    Me.txtFecha_desde.Text = Format(dtpDesde.Value, "dd/MM/yyyy")
    txtFecha_desde.Focus()
  End Sub

  Private Sub dtpHasta_CloseUp(sender As Object, e As EventArgs) Handles dtpHasta.CloseUp
    Me.txtFecha_hasta.Text = Format(dtpHasta.Value, "dd/MM/yyyy")
    txtFecha_hasta.Focus()
  End Sub


End Class
