' Builds a per-supplier debt summary from purchase invoices and payment orders, optionally limited
' by the two date boxes. ActualizarLv fills lvProveedores with every supplier found in either
' source, all checked. Editing a date empties that list, and leaving a date box reloads it. The
' print and Excel paths read the checked suppliers and the dates, then run CONSULTA_FACTURAS and
' CONSULTA_ORDENES_PAGO once per supplier, adding payment orders to the same COMPROBANTES table as
' negative rows. Printing feeds that table to two reports, while Excel writes one sheet per
' supplier with sorted detail rows and SUM totals.
Imports Fenix_Datos_GT.mTiposGeneral
Imports Microsoft.Office.Interop.Excel
Imports Fenix_Datos_GT

Public Class frmListados_movimientos_compras_resumen_deuda
    Private CONSULTA_SQL As String = "SELECT COMPRAS_FACTURAS.*, 
                                 TIPOS_DOCUMENTO.DESCRIPCION AS DESCRIPCION_TIPO_DOCUMENTO, 
                                 TIPOS_COMPROBANTE.DESCRIPCION AS DESCRIPCION_TIPO_COMPROBANTE, 
                                 TIPOS_CONDICION_IVA_EMPRESA.DESCRIPCION AS DESCRIPCION_CONDICION_IVA, 
                                 TIPOS_PROVINCIA.NOMBRE AS NOMBRE_PROVINCIA, 
                                 TIPOS_CONDICION_VENTA.DESCRIPCION AS DESCRIPCION_CONDICION_VENTA, 
                                 TIPOS_CONCEPTO_FE.DESCRIPCION AS DESCRIPCION_TIPO_CONCEPTO, 
                                 CASE WHEN ANULADO = 0 THEN IMPORTE_TOTAL ELSE 0 END AS IMPORTE_TOTAL, 
                                 IIF(ANULADO = 0, COMPRAS_FACTURAS.IMPORTE_TOTAL - COMPRAS_FACTURAS.IMPORTE_PAGADO, 0) AS IMPORTE_SALDO 
                                 FROM COMPRAS_FACTURAS 
                                 LEFT JOIN TIPOS_COMPROBANTE ON TIPOS_COMPROBANTE.TIPO = COMPRAS_FACTURAS.TIPO_COMPROBANTE 
                                 LEFT JOIN TIPOS_CONDICION_IVA_EMPRESA ON TIPOS_CONDICION_IVA_EMPRESA.TIPO = COMPRAS_FACTURAS.CONDICION_IVA 
                                 LEFT JOIN TIPOS_PROVINCIA ON TIPOS_PROVINCIA.CODIGO = COMPRAS_FACTURAS.CODIGO_PROVINCIA 
                                 LEFT JOIN TIPOS_CONDICION_VENTA ON TIPOS_CONDICION_VENTA.TIPO = COMPRAS_FACTURAS.CONDICION_VENTA 
                                 LEFT JOIN TIPOS_DOCUMENTO ON TIPOS_DOCUMENTO.TIPO = COMPRAS_FACTURAS.TIPO_DOCUMENTO 
                                 LEFT JOIN TIPOS_CONCEPTO_FE ON TIPOS_CONCEPTO_FE.TIPO = COMPRAS_FACTURAS.TIPO_CONCEPTO_FE"

    Private lvActualizados As Boolean = False

    Private Sub frmListadosMovimientosComprasResumenDeuda_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' In MDI mode the form is pinned to the top-left corner and may be maximized. Otherwise it
        ' takes the fixed window size and is placed 110 pixels below the menu form.
        If ZenlaNix.oConfiguracionLocal.INTERFAZ_MDI Then
            Me.Top = 0
            Me.Left = 0
            If ZenlaNix.oConfiguracionLocal.FORMS_MAXIMIZED Then Me.WindowState = FormWindowState.Maximized
        Else
            Me.Height = mCONSTANTES._HEIGHT_VENTANA
            Me.Width = mCONSTANTES._WIDTH_VENTANA
            Me.Top = frmMenu.Top + 110
            Me.Left = frmMenu.Left
        End If

        ' The supplier list is loaded with whatever the date boxes hold at load time. A blank mask
        ' means no date limit.
        ActualizarLv()
    End Sub

    Public Sub New()

        ' Esta llamada es exigida por el Diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

    End Sub

    Private Sub PantallaToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles PantallaToolStripButton.Click
        ' The screen form works from the list view itself, so at least one checked supplier is
        ' required before it opens.
        If lvProveedores.CheckedItems.Count = 0 Then
            MessageBox.Show("Marque uno o más proveedores.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' The exact text "  /  /" is treated as an empty date and becomes Nothing, which is Date's
        ' default value. Any other text is parsed with Date.Parse, so text that is not a valid
        ' date throws here.
        Dim fecha_desde_controles As Date = If(txtFecha_desde.Text <> "  /  /", Date.Parse(txtFecha_desde.Text), Nothing)
        Dim fecha_hasta_controles As Date = If(txtFecha_hasta.Text <> "  /  /", Date.Parse(txtFecha_hasta.Text), Nothing)

        ' This uses the form's default instance. Calling Dispose after ShowDialog means the next
        ' click gets a fresh instance.
        With frmListados_movimientos_compras_resumen_deuda_pantalla_por_proveedor
            ' The list view is passed by reference, so the screen form sees the user's current
            ' check marks.
            .lv = lvProveedores
            .PARAMETRO_FECHA_DESDE = fecha_desde_controles

            .PARAMETRO_FECHA_HASTA = fecha_hasta_controles

            .ShowDialog()
            .Dispose()
        End With
    End Sub

    Private Sub ImpresoraToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles ImpresoraToolStripButton.Click
        ImprimirPorProveedor()
    End Sub

    Private Sub ImprimirPorProveedor()
        ' This path uses the same checked-supplier rule as the other outputs, but shows its own
        ' warning text.
        If lvProveedores.CheckedItems.Count = 0 Then
            MessageBox.Show("Seleccione los grupos.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim fecha_desde_controles As Date = If(txtFecha_desde.Text <> "  /  /", Date.Parse(txtFecha_desde.Text), Nothing)
        Dim fecha_hasta_controles As Date = If(txtFecha_hasta.Text <> "  /  /", Date.Parse(txtFecha_hasta.Text), Nothing)

        Cursor = Cursors.WaitCursor

        ' FACTURAS
        Dim COMPROBANTES As New DataSetListados_movimientos_compras_resumen_deuda.COMPROBANTESDataTable

        ' Each checked supplier adds its invoices and then its payment orders to one shared
        ' COMPROBANTES table. Both reports therefore show every selected supplier together.
        For Each item As ListViewItem In lvProveedores.CheckedItems
            Dim consulta_reportes_sql As String = "SELECT * 
                              FROM (" & oListados_movimientos_compras_resumen_deuda.CONSULTA_FACTURAS(fecha_desde_controles,
                                                          fecha_hasta_controles) & ") AS COMPRAS_FACTURAS 
                              WHERE 
                              ISNULL(NUMERO_PROVEEDOR, 0) = @NUMERO_PROVEEDOR"

            ' REINICIA DATOS
            Using da As New SqlClient.SqlDataAdapter(consulta_reportes_sql, CADENA_CONEXION_SQLSERVER())
                ' SubItems(1) holds the supplier number written by ActualizarLv. Suppliers with a
                ' NULL number were listed as 0, and the ISNULL in the query matches them.
                da.SelectCommand.Parameters.AddWithValue("@NUMERO_PROVEEDOR", CInt(item.SubItems.Item(1).Text))
                ' The table is shared across suppliers, so the first row index is recorded before
                ' Fill. Only this supplier's new invoice rows get IMPORTE_PAGO_A_CUENTA_IMPUTADO
                ' set to 0. Zeroing the whole table would also wipe the imputed amounts already
                ' copied into earlier suppliers' payment-order rows.
                Dim primeraFilaProveedor As Integer = COMPROBANTES.Count
                da.Fill(COMPROBANTES)
                For indiceFila As Integer = primeraFilaProveedor To COMPROBANTES.Count - 1
                    COMPROBANTES(indiceFila).IMPORTE_PAGO_A_CUENTA_IMPUTADO = 0
                Next
            End Using

            ' ORDENES DE PAGO
            Using daOrden As New SqlClient.SqlDataAdapter("SELECT * 
                                         FROM (" & oListados_movimientos_compras_resumen_deuda.CONSULTA_ORDENES_PAGO(fecha_desde_controles,
                                                                         fecha_hasta_controles) & ") AS ORDENES_PAGO
                                         WHERE 
                                         ISNULL(NUMERO_PROVEEDOR, 0) = @NUMERO_PROVEEDOR", CADENA_CONEXION_SQLSERVER())
                daOrden.SelectCommand.Parameters.AddWithValue("@NUMERO_PROVEEDOR", CInt(item.SubItems.Item(1).Text))
                Dim DT_ORDENES_PAGO As New System.Data.DataTable
                daOrden.Fill(DT_ORDENES_PAGO)
                For Each rowOrdenes As DataRow In DT_ORDENES_PAGO.Rows
                    ' Each payment order becomes a COMPROBANTES row of type "OP" with letter "X".
                    Dim newRowComprobantes As DataSetListados_movimientos_compras_resumen_deuda.COMPROBANTESRow = COMPROBANTES.NewCOMPROBANTESRow
                    newRowComprobantes.REGISTRO_CUIT = rowOrdenes.Item("REGISTRO_CUIT")
                    newRowComprobantes.FECHA_CONTABLE = rowOrdenes.Item("FECHA")
                    newRowComprobantes.F_ALTA = rowOrdenes.Item("F_ALTA")
                    newRowComprobantes.DESCRIPCION_CORTA_TIPO_COMPROBANTE = "OP"
                    newRowComprobantes.LETRA = "X"
                    newRowComprobantes.NUMERO1 = rowOrdenes.Item("NUMERO1")
                    newRowComprobantes.NUMERO2 = rowOrdenes.Item("NUMERO2")
                    If Not IsDBNull(rowOrdenes.Item("NUMERO_PROVEEDOR")) Then newRowComprobantes.NUMERO_PROVEEDOR = rowOrdenes.Item("NUMERO_PROVEEDOR")
                    newRowComprobantes.NOMBRE = rowOrdenes.Item("NOMBRE").ToString
                    newRowComprobantes.DESCRIPCION_TIPO_DOCUMENTO = oTIPOS_DOCUMENTO.SELECT_DESCRIPCION(CShort(rowOrdenes.Item("tipo_documento")))
                    newRowComprobantes.NUMERO_DOCUMENTO = rowOrdenes.Item("NUMERO_DOCUMENTO").ToString
                    ' Its amounts are negated so they reduce the debt. For example, an order with
                    ' IMPORTE_PAGO_A_CUENTA 1000 and IMPORTE_PAGO_A_CUENTA_IMPUTADO 400 gets
                    ' IMPORTE_TOTAL -1000 and IMPORTE_SALDO -1000 + 400 = -600.
                    newRowComprobantes.IMPORTE_TOTAL = -CDec(rowOrdenes.Item("IMPORTE_PAGO_A_CUENTA"))
                    ' Paid and other-credit amounts are fixed at 0 for payment orders. Only the
                    ' total, the imputed amount and the balance carry the order's figures.
                    newRowComprobantes.IMPORTE_PAGADO = 0
                    newRowComprobantes.IMPORTE_OTROS_CREDITOS = 0
                    newRowComprobantes.IMPORTE_PAGO_A_CUENTA_IMPUTADO = rowOrdenes.Item("IMPORTE_PAGO_A_CUENTA_IMPUTADO")
                    newRowComprobantes.IMPORTE_SALDO = -CDec(rowOrdenes.Item("IMPORTE_PAGO_A_CUENTA")) + CDec(rowOrdenes.Item("IMPORTE_PAGO_A_CUENTA_IMPUTADO"))
                    COMPROBANTES.AddCOMPROBANTESRow(newRowComprobantes)
                Next
            End Using
        Next

        ' LISTADO
        Dim rpt_D As New crListados_movimientos_compras_resumen_deuda_por_proveedor_detallado
        Dim rpt_R As New crListados_movimientos_compras_resumen_deuda_por_proveedor_resumido
        '-------------------------------------------------
        ' DETALLADO
        '-------------------------------------------------
        rpt_D.DataSourceConnections.Item(1).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
        rpt_D.DataSourceConnections.Item(1).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)
        ' SetDataSource binds the in-memory table, so the reports show the merged invoice and
        ' payment-order rows rather than querying the database themselves.
        rpt_D.Database.Tables("COMPROBANTES").SetDataSource(COMPROBANTES)
        rpt_D.VerifyDatabase()
        ' parametros
        rpt_D.SetParameterValue("TITULO", TituloToolStripStatusLabel.Text)
        rpt_D.SetParameterValue("NOMBRE_SOFTWARE", System.Windows.Forms.Application.ProductName)
        '-------------------------------------------------
        ' RESUMIDO
        '-------------------------------------------------
        rpt_R.DataSourceConnections.Item(1).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
        rpt_R.DataSourceConnections.Item(1).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)
        rpt_R.Database.Tables("COMPROBANTES").SetDataSource(COMPROBANTES)
        rpt_R.VerifyDatabase()
        ' parametros
        rpt_R.SetParameterValue("TITULO", TituloToolStripStatusLabel.Text)
        rpt_R.SetParameterValue("NOMBRE_SOFTWARE", System.Windows.Forms.Application.ProductName)

        '-------------------------------------------------
        With frmReportesViewerConResumen
            .crv1.ReportSource = rpt_D
            .crv2.ReportSource = rpt_R
            .Text = Text
            .ShowDialog()
            .Dispose()
        End With
        rpt_D.Close()
        rpt_D.Dispose()
        rpt_R.Close()
        rpt_R.Dispose()

        Cursor = Cursors.Default
    End Sub

    Private Sub SeleccionarTodoToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles SeleccionarTodoToolStripButton.Click
        ' Select-all and deselect-all act only while the first tab is active. On any other tab
        ' index nothing changes.
        Dim indice As Integer = tc.SelectedIndex

        Select Case indice
            Case 0
                For Each i As ListViewItem In lvProveedores.Items
                    i.Checked = True
                Next
        End Select
    End Sub

    Private Sub DeseleccionarTodoToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles DeseleccionarTodoToolStripButton.Click
        Dim indice As Integer = tc.SelectedIndex

        Select Case indice
            Case 0
                For Each i As ListViewItem In lvProveedores.Items
                    i.Checked = False
                Next
        End Select
    End Sub

    Private Sub ExcelToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles ExcelToolStripButton.Click
        ExcelPorProveedor()
    End Sub

    Private Sub ExcelPorProveedor()
        If lvProveedores.CheckedItems.Count = 0 Then
            MessageBox.Show("Seleccione los proveedores.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim fecha_desde_controles As Date = If(txtFecha_desde.Text <> "  /  /", Date.Parse(txtFecha_desde.Text), Nothing)
        Dim fecha_hasta_controles As Date = If(txtFecha_hasta.Text <> "  /  /", Date.Parse(txtFecha_hasta.Text), Nothing)

        ' crearArchivo starts as True and is cleared only when SaveAs fails. It decides whether
        ' the saved file is opened at the end.
        Dim crearArchivo As Boolean = True
        Dim nombreArchivo As String = ""
        nombreArchivo = "RESUMEN DE DEUDA POR PROVEEDOR"

        SaveDlg.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        SaveDlg.DefaultExt = "XLSX"
        SaveDlg.FileName = nombreArchivo
        SaveDlg.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)

        ' Any result other than Cancel continues, using the path the user picked.
        If SaveDlg.ShowDialog() <> DialogResult.Cancel Then
            nombreArchivo = SaveDlg.FileName

            ProcesandoToolStripStatusLabel.Text = "Procesando..."

            ' EXCEL
            Cursor = Cursors.WaitCursor
            Dim appXL As New Application
            ' Create a new instance of Excel and start using it. 

            Dim IBook As Workbook = Nothing
            Try
            IBook = appXL.Workbooks.Add
            ' With alerts off, SaveAs can overwrite an existing file and Close can discard the
            ' workbook without Excel prompting the user.
            appXL.DisplayAlerts = False

            Dim ISheet As Worksheet

            ' Each checked supplier gets its own worksheet, in the order of CheckedItems.
            For f As Integer = 0 To lvProveedores.CheckedItems.Count - 1
                Dim itemActual As ListViewItem = lvProveedores.CheckedItems(f)

                ' Sheets that already exist in the new workbook are reused by 1-based position.
                ' When there are fewer, a new sheet is added after sheet f, which is the previous
                ' supplier's sheet. For example, with one default sheet, f = 0 reuses sheet 1, and
                ' f = 1 adds a sheet after sheet 1.
                If IBook.Worksheets.Count >= f + 1 Then
                    ISheet = IBook.Worksheets.Item(f + 1)
                Else
                    ISheet = CType(IBook.Worksheets.Add(Type.Missing,
                                                        IBook.Worksheets.Item(f),
                                                        Type.Missing,
                                                        Type.Missing),
                                   Worksheet)
                End If

                ' detalle registro FACTURAS
                With ISheet
                    ' Sheets are named by position ("1", "2", ...), not by supplier, so names
                    ' never collide.
                    .Name = CStr(f + 1)
                    ' Rows 1 to 3 hold the company header, looked up through oTABLA_CUITS with
                    ' REGISTRO_CUIT.
                    .Cells(1, 1) = oTABLA_CUITS.SELECT_NOMBRE(REGISTRO_CUIT)
                    .Cells(2, 1) = oTABLA_CUITS.SELECT_CALLE(REGISTRO_CUIT) & " - " & oTABLA_CUITS.SELECT_LOCALIDAD(REGISTRO_CUIT) & " -  " & oTIPOS_PROVINCIA.SELECT_NOMBRE(oTABLA_CUITS.SELECT_CODIGO_PROVINCIA(REGISTRO_CUIT))
                    ' The leading apostrophe makes Excel store the cell as text.
                    .Cells(3, 1) = "'CUIT " & oTABLA_CUITS.SELECT_CUIT(REGISTRO_CUIT)

                    .Cells(5, 1) = "RESUMEN DE DEUDA (POR PROVEEDOR)"
                    .Range(.Cells(5, 1), .Cells(5, 1)).Font.Underline = XlUnderlineStyle.xlUnderlineStyleSingle

                    ' The group line in row 7 is written only when the title label has non-blank
                    ' text.
                    If TituloToolStripStatusLabel.Text.Trim <> "" Then
                        .Cells(7, 1) = "GRUPO : " & TituloToolStripStatusLabel.Text
                    End If

                    .Cells(8, 1) = "PROVEEDOR: " & itemActual.SubItems.Item(1).Text & " - " & itemActual.SubItems.Item(2).Text

                    ' Row 9 holds the column headers and the data starts on row 10. With N rows,
                    ' the data fills rows 10 to 9+N and the totals go on row 10+N. For example,
                    ' with N = 3 the data is on rows 10–12 and the totals on row 13.
                    Dim filaInicio As Integer = 9

                    ' Unlike the print path, each sheet gets a fresh table, so this supplier's
                    ' rows are never mixed with another's.
                    Dim COMPROBANTES As New DataSetListados_movimientos_compras_resumen_deuda.COMPROBANTESDataTable
                    Dim numeroProveedorActual As Integer = Integer.Parse(itemActual.SubItems.Item(1).Text)
                    Dim consulta_reportes_sql As String = "SELECT * 
                              FROM (" & oListados_movimientos_compras_resumen_deuda.CONSULTA_FACTURAS(fecha_desde_controles,
                                                          fecha_hasta_controles) & ") AS COMPRAS_FACTURAS 
                              WHERE ISNULL(NUMERO_PROVEEDOR, 0) = @NUMERO_PROVEEDOR"

                    ' REINICIA DATOS
                    Using da As New SqlClient.SqlDataAdapter(consulta_reportes_sql, CADENA_CONEXION_SQLSERVER())
                        da.SelectCommand.Parameters.AddWithValue("@NUMERO_PROVEEDOR", numeroProveedorActual)
                        ' All rows are zeroed right after Fill, while the table holds only
                        ' invoices. The payment-order rows added below keep their imputed amounts
                        ' because they are appended later.
                        da.Fill(COMPROBANTES)
                        For Each rowT As DataSetListados_movimientos_compras_resumen_deuda.COMPROBANTESRow In COMPROBANTES
                            rowT.IMPORTE_PAGO_A_CUENTA_IMPUTADO = 0
                        Next
                    End Using

                    ' ORDENES DE PAGO
                    consulta_reportes_sql = "SELECT * FROM (" & oListados_movimientos_compras_resumen_deuda.CONSULTA_ORDENES_PAGO(fecha_desde_controles,
                                                                                      fecha_hasta_controles) & ") AS ORDENES_PAGO WHERE ISNULL(NUMERO_PROVEEDOR, 0) = " & numeroProveedorActual.ToString & " ORDER BY ORDENES_PAGO.FECHA, ORDENES_PAGO.REGISTRO"
                    Using daOrden As New SqlClient.SqlDataAdapter(consulta_reportes_sql, CADENA_CONEXION_SQLSERVER())
                        Dim DT_ORDENES_PAGO As New System.Data.DataTable
                        daOrden.Fill(DT_ORDENES_PAGO)
                        For Each rowOrdenes As DataRow In DT_ORDENES_PAGO.Rows
                            ' This builds the same negative "OP" row as the print path, with one
                            ' difference: it copies DESCRIPCION but not REGISTRO_CUIT or F_ALTA.
                            Dim newRowComprobantes As DataSetListados_movimientos_compras_resumen_deuda.COMPROBANTESRow = COMPROBANTES.NewCOMPROBANTESRow
                            newRowComprobantes.FECHA_CONTABLE = rowOrdenes.Item("FECHA")
                            newRowComprobantes.DESCRIPCION_CORTA_TIPO_COMPROBANTE = "OP"
                            newRowComprobantes.LETRA = "X"
                            newRowComprobantes.NUMERO1 = rowOrdenes.Item("NUMERO1")
                            newRowComprobantes.NUMERO2 = rowOrdenes.Item("NUMERO2")
                            newRowComprobantes.DESCRIPCION = rowOrdenes.Item("DESCRIPCION").ToString
                            If Not IsDBNull(rowOrdenes.Item("NUMERO_PROVEEDOR")) Then newRowComprobantes.NUMERO_PROVEEDOR = rowOrdenes.Item("NUMERO_PROVEEDOR")
                            newRowComprobantes.NOMBRE = rowOrdenes.Item("NOMBRE").ToString
                            newRowComprobantes.DESCRIPCION_TIPO_DOCUMENTO = oTIPOS_DOCUMENTO.SELECT_DESCRIPCION(CShort(rowOrdenes.Item("TIPO_DOCUMENTO")))
                            newRowComprobantes.NUMERO_DOCUMENTO = rowOrdenes.Item("NUMERO_DOCUMENTO").ToString
                            newRowComprobantes.IMPORTE_TOTAL = -CDec(rowOrdenes.Item("IMPORTE_PAGO_A_CUENTA"))
                            newRowComprobantes.IMPORTE_PAGADO = 0
                            newRowComprobantes.IMPORTE_OTROS_CREDITOS = 0
                            newRowComprobantes.IMPORTE_PAGO_A_CUENTA_IMPUTADO = rowOrdenes.Item("IMPORTE_PAGO_A_CUENTA_IMPUTADO")
                            newRowComprobantes.IMPORTE_SALDO = -CDec(rowOrdenes.Item("IMPORTE_PAGO_A_CUENTA")) + CDec(rowOrdenes.Item("IMPORTE_PAGO_A_CUENTA_IMPUTADO"))
                            COMPROBANTES.AddCOMPROBANTESRow(newRowComprobantes)
                        Next
                    End Using

                    ' CABECERAS
                    For colHeader As Integer = 0 To COMPROBANTES.Columns.Count - 1
                        .Cells(filaInicio, colHeader + 1) = COMPROBANTES.Columns.Item(colHeader).Caption
                    Next colHeader

                    With .Range(.Cells(filaInicio, 1), .Cells(filaInicio, COMPROBANTES.Columns.Count))
                        .VerticalAlignment = XlVAlign.xlVAlignTop
                        With .Borders(XlBordersIndex.xlEdgeTop)
                            .LineStyle = XlLineStyle.xlContinuous
                            .ColorIndex = XlColorIndex.xlColorIndexAutomatic
                        End With
                        With .Borders(XlBordersIndex.xlEdgeBottom)
                            .LineStyle = XlLineStyle.xlContinuous
                            .ColorIndex = XlColorIndex.xlColorIndexAutomatic
                        End With
                    End With

                    ' ORDENACION PARA EXCEL
                    Dim filasOrdenadas As DataRow() = COMPROBANTES.Select("1 = 1", "FECHA_CONTABLE, DESCRIPCION_CORTA_TIPO_COMPROBANTE, NUMERO1, LETRA, NUMERO2")

                    ' DETALLE
                    For filaRow As Integer = 0 To COMPROBANTES.Rows.Count - 1
                        For colRow As Integer = 0 To COMPROBANTES.Columns.Count - 1
                            .Cells(filaInicio + 1 + filaRow, colRow + 1) = filasOrdenadas(filaRow).Item(colRow)
                        Next colRow
                    Next filaRow

                    ' NUMEROS
                    For colFormatNum As Integer = 0 To COMPROBANTES.Columns.Count - 1
                        ' Only Decimal columns get the thousands number format and right alignment
                        ' on the detail rows.
                        If COMPROBANTES.Columns.Item(colFormatNum).DataType Is GetType(Decimal) _
                            Then
                            With .Range(.Cells(filaInicio + 1, colFormatNum + 1), .Cells(filaInicio + COMPROBANTES.Rows.Count, colFormatNum + 1))
                                .NumberFormat = "#,###,###,##0.00"
                                .HorizontalAlignment = XlHAlign.xlHAlignRight
                            End With
                        End If
                    Next colFormatNum

                    ' TOTALES
                    For colSum As Integer = 0 To COMPROBANTES.Columns.Count - 1
                        ' Totals are written for Decimal and Double columns, so a Double column
                        ' gets a total but no detail formatting. The R1C1 formula counts back N
                        ' rows: with N = 3, =SUM(R[-3]C:R[-1]C) on row 13 sums rows 10–12.
                        If COMPROBANTES.Columns.Item(colSum).DataType Is GetType(Decimal) _
                            Or COMPROBANTES.Columns.Item(colSum).DataType Is GetType(Double) _
                            Then
                            .Range(.Cells(filaInicio + COMPROBANTES.Rows.Count + 1, colSum + 1), .Cells(filaInicio + COMPROBANTES.Rows.Count + 1,
                                                                                                        colSum + 1)).FormulaR1C1 =
                                                                                                        "=SUM(R[-" & COMPROBANTES.Rows.Count &
                                                                                                        "]C:R[-1]C)"
                            .Range(.Cells(filaInicio + COMPROBANTES.Rows.Count + 1, colSum + 1), .Cells(filaInicio + COMPROBANTES.Rows.Count + 1,
                                                                                                        colSum + 1)).NumberFormat = "#,###,###,##0.00"
                        End If
                    Next colSum

                    ' BORDE FINAL GRILLA
                    With .Range(.Cells(filaInicio + COMPROBANTES.Rows.Count, 1), .Cells(filaInicio + COMPROBANTES.Rows.Count, COMPROBANTES.Columns.Count)) _
                    .Borders(XlBordersIndex.xlEdgeBottom)
                        .LineStyle = XlLineStyle.xlContinuous
                        .ColorIndex = XlColorIndex.xlColorIndexAutomatic
                    End With

                    ' BORDE FINAL GRILLA SI hay totales
                    With .Range(.Cells(filaInicio + COMPROBANTES.Rows.Count + 1, 1), .Cells(filaInicio + COMPROBANTES.Rows.Count + 1, COMPROBANTES.Columns.Count)) _
                    .Borders(XlBordersIndex.xlEdgeBottom)
                        .LineStyle = XlLineStyle.xlContinuous
                        .ColorIndex = XlColorIndex.xlColorIndexAutomatic
                    End With

                    ' AUTOFIT
                    .Range(.Cells(filaInicio, 1), .Cells(filaInicio + COMPROBANTES.Rows.Count + 1, .Columns.Count)).Columns.AutoFit()
                End With
            Next

            Cursor = Cursors.Default

            Try
                IBook.SaveAs(FileName:=nombreArchivo)
                crearArchivo = True
            Catch ex As Exception
                crearArchivo = False
                MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try


            Finally
                ' The Finally always resets the cursor and status text, closes the workbook if one
                ' was created, quits Excel and releases the COM object. Without it, a failure
                ' could leave an Excel process running.
                Cursor = Cursors.Default
                ProcesandoToolStripStatusLabel.Text = ""
                If IBook IsNot Nothing Then IBook.Close()
                appXL.Quit()
                If System.Runtime.InteropServices.Marshal.IsComObject(appXL) Then System.Runtime.InteropServices.Marshal.FinalReleaseComObject(appXL)
                appXL = Nothing
            End Try

            ' The saved file is opened with its associated application only when SaveAs succeeded.
            If crearArchivo Then Process.Start(nombreArchivo)
        End If
    End Sub

    Private Sub tc_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tc.SelectedIndexChanged
        ' Changing tab reloads the supplier list, which re-checks every supplier.
        ActualizarLv()
    End Sub

    Private Sub SalirToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles SalirToolStripButton.Click
        Me.Close()
    End Sub

    Private Sub cmdSalir_Click(sender As System.Object, e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    Private Sub dtpHasta_CloseUp(sender As Object, e As EventArgs) Handles dtpHasta.CloseUp
        ' Writing dd/MM/yyyy into the text box fires TextChanged, which empties the list. Focusing
        ' the box means the later LostFocus reloads it.
        txtFecha_hasta.Text = Format(dtpHasta.Value, "dd/MM/yyyy")
        txtFecha_hasta.Focus()
    End Sub

    Private Sub dtpDesde_CloseUp(sender As Object, e As EventArgs) Handles dtpDesde.CloseUp
        txtFecha_desde.Text = Format(dtpDesde.Value, "dd/MM/yyyy")
        txtFecha_desde.Focus()
    End Sub

    Private Sub ActualizarLv()
        ' This method is called from load, tab change and date-box LostFocus, and each call
        ' rebuilds the list from scratch.
        Dim fecha_desde_controles As Date = If(txtFecha_desde.Text <> "  /  /", Date.Parse(txtFecha_desde.Text), Nothing)
        Dim fecha_hasta_controles As Date = If(txtFecha_hasta.Text <> "  /  /", Date.Parse(txtFecha_hasta.Text), Nothing)

        Dim proveedores_DT As New DataSetListados_movimientos_compras_resumen_deuda.PROVEEDORESDataTable
        Dim proveedores_facturas_DT As New DataSetListados_movimientos_compras_resumen_deuda.PROVEEDORESDataTable
        Dim proveedores_ordenes_pago_DT As New DataSetListados_movimientos_compras_resumen_deuda.PROVEEDORESDataTable

        ' Both supplier queries share one open connection. Each groups by number and name, with
        ' NULL numbers mapped to 0.
        Using dbCon = New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER())
            dbCon.Open()

            ' PROVEEDORES FACTURAS
            Dim consultaProveedoresFacturasSql As String = "SELECT " &
                "ISNULL(NUMERO_PROVEEDOR, 0) AS NUMERO, " & _
                "NOMBRE_PROVEEDOR AS NOMBRE " & _
                "FROM (" & _
                oListados_movimientos_compras_resumen_deuda.CONSULTA_FACTURAS(fecha_desde_controles,
                                  fecha_hasta_controles) & _
                ") AS COMPRAS_FACTURAS " & _
                "GROUP BY ISNULL(NUMERO_PROVEEDOR, 0), NOMBRE_PROVEEDOR"
            Using da_proveedores_facturas As New SqlClient.SqlDataAdapter(consultaProveedoresFacturasSql, dbCon)
                proveedores_facturas_DT.Rows.Clear()
                da_proveedores_facturas.Fill(proveedores_facturas_DT)
            End Using

            ' PROVEEDORES ORDENES DE PAGO
            Dim consultaProveedoresOrdenesPagoSql As String = "SELECT " & _
                "ISNULL(NUMERO_PROVEEDOR, 0) AS NUMERO, " & _
                "NOMBRE_PROVEEDOR AS NOMBRE " & _
                "FROM (" & _
                oListados_movimientos_compras_resumen_deuda.CONSULTA_ORDENES_PAGO(fecha_desde_controles,
                                      fecha_hasta_controles) & _
                ") AS ORDENES_PAGO " & _
                "GROUP BY ISNULL(NUMERO_PROVEEDOR, 0), NOMBRE_PROVEEDOR"
            Using da_proveedores_ordenes_pago As New SqlClient.SqlDataAdapter(consultaProveedoresOrdenesPagoSql, dbCon)
                da_proveedores_ordenes_pago.Fill(proveedores_ordenes_pago_DT)
            End Using
        End Using

        ' Suppliers with invoices are imported first. FindByNUMERO then adds only payment-order
        ' suppliers whose number is not already present, so a supplier found in both sources
        ' appears once, with the name from the invoice query.
        For Each rowProveedoresFacturas As DataSetListados_movimientos_compras_resumen_deuda.PROVEEDORESRow In proveedores_facturas_DT
            proveedores_DT.ImportRow(rowProveedoresFacturas)
        Next

        For Each rowProveedoresOrdenesPago As DataSetListados_movimientos_compras_resumen_deuda.PROVEEDORESRow In proveedores_ordenes_pago_DT
            If proveedores_DT.FindByNUMERO(rowProveedoresOrdenesPago.NUMERO) Is Nothing Then
                proveedores_DT.ImportRow(rowProveedoresOrdenesPago)
            End If
        Next

        '-----------------------------------------------
        ' LVPROVEEDORES
        Dim ArrRowsProveedores As DataRow() = proveedores_DT.Select("1 = 1", "NOMBRE")

        lvProveedores.Items.Clear()

        For Each rowProveedor As DataRow In ArrRowsProveedores
            Dim lvi As ListViewItem
            ' The first column is left empty for the checkbox. SubItems(1) holds the number and
            ' SubItems(2) the name, and the print and Excel paths read them by these positions.
            lvi = lvProveedores.Items.Add("")
            lvi.SubItems.Add(rowProveedor.Item("NUMERO").ToString)
            lvi.SubItems.Add(rowProveedor.Item("NOMBRE").ToString)

            ' Every supplier starts checked, so a fresh load selects all of them.
            lvi.Checked = True
        Next

        lvActualizados = True
    End Sub

    Private Sub txtFecha_desde_LostFocus(sender As Object, e As EventArgs) Handles txtFecha_desde.LostFocus
        ' The list is reloaded only when it is empty, which is the state TextChanged leaves it in.
        ' Leaving a box without editing it therefore triggers no query.
        If lvProveedores.Items.Count <= 0 Then
            Dim fechaTry As Date

            ' Both boxes must be either the blank mask or parseable, or the reload is skipped.
            ' This keeps Date.Parse in ActualizarLv from throwing. fechaTry is used only for this
            ' check.
            If (txtFecha_desde.Text = "  /  /" OrElse Date.TryParse(txtFecha_desde.Text, fechaTry)) Then
                If (txtFecha_hasta.Text = "  /  /" OrElse Date.TryParse(txtFecha_hasta.Text, fechaTry)) Then
                    ActualizarLv()
                End If
            End If
        End If
    End Sub

    Private Sub txtFecha_hasta_LostFocus(sender As Object, e As EventArgs) Handles txtFecha_hasta.LostFocus
        If lvProveedores.Items.Count <= 0 Then
            Dim fechaTry As Date

            ' This is the same guard as for the from-date box: the reload runs only once both
            ' dates are blank or valid.
            If (txtFecha_desde.Text = "  /  /" OrElse Date.TryParse(txtFecha_desde.Text, fechaTry)) Then
                If (txtFecha_hasta.Text = "  /  /" OrElse Date.TryParse(txtFecha_hasta.Text, fechaTry)) Then
                    ActualizarLv()
                End If
            End If
        End If
    End Sub

    Private Sub txtFecha_desde_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFecha_desde.KeyPress
        KeyPressed(e, KeyPressedENUM.FECHA)
    End Sub

    Private Sub txtFecha_hasta_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFecha_hasta.KeyPress
        KeyPressed(e, KeyPressedENUM.FECHA)
    End Sub

    Private Sub txtFecha_desde_TextChanged(sender As Object, e As EventArgs) Handles txtFecha_desde.TextChanged
        ' Any edit empties the list, so no output can be built from suppliers loaded for an
        ' earlier date range until LostFocus reloads it.
        lvProveedores.Items.Clear()
    End Sub

    Private Sub txtFecha_hasta_TextChanged(sender As Object, e As EventArgs) Handles txtFecha_hasta.TextChanged
        lvProveedores.Items.Clear()
    End Sub

    Private Sub ComoToolStripButton1_Click(sender As Object, e As EventArgs) Handles ComoToolStripButton1.Click
        ComoTrabaja("http://ayuda.example/ayudas/gt/como trabaja/frmListados_movimientos_compras_resumen_deuda.txt")
    End Sub

End Class
