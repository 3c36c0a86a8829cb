' For one raw-material code and date range, lists the suppliers whose non-voided scale tickets
' still have net weight left to invoice, then outputs those tickets by screen, printed report or
' Excel. SQL_TIQUES_BASCULA builds the one shared ticket query from the form's text boxes,
' registro_cuit and the search filter. PoblarLlProductores groups that query by supplier to fill
' lvProveedores, and each output path reruns it for every checked supplier. ValidaParametros has
' to pass before any of these, because building the query calls Date.Parse on both date boxes.
Imports Fenix_Datos_GT
Imports ZenlaNix
Imports Fenix_Mensajes_Pantalla

Public Class frmListados_movimientos_compras_tiques_bascula_para_imputacion

    ''' <summary>
    ''' Extra WHERE fragment that SQL_TIQUES_BASCULA appends after " AND ". "1 = 1" keeps the query
    ''' valid before any search is made. Only a search dialog that is not cancelled replaces it, and
    ''' nothing in this form resets it.
    ''' </summary>
    Dim SQL_PARAMETROS_BUSCAR As String = "1 = 1"

    Dim nombre_modulo As String = "Listado de tiques de báscula - para liquidación"

    ''' <summary>
    ''' Escape closes the form through the same handler as the exit button.
    ''' </summary>
    Private Sub frmListados_movimientos_compras_tiques_bascula_para_liquidacion_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Call SalirToolStripButton_Click(sender, e)
        End If
    End Sub


    Private Sub frmListados_movimientos_compras_tiques_bascula_para_liquidacion_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' In MDI mode the form docks at the top-left and may maximize. Otherwise it takes the
        ' fixed window size and sits 110 pixels below the menu form's top edge.
        If oConfiguracionLocal.INTERFAZ_MDI Then
            Me.Top = 0
            Me.Left = 0
            If oConfiguracionLocal.FORMS_MAXIMIZED Then Me.WindowState = FormWindowState.Maximized
        Else
            Me.Height = _HEIGHT_VENTANA
            Me.Width = _WIDTH_VENTANA

            Me.Top = frmMenu.Top + 110
            Me.Left = frmMenu.Left
        End If

        ' The default range is the whole current calendar year, e.g. year Y gives 01/01/Y to
        ' 31/12/Y. This dd/MM/yyyy text is later read back with Date.Parse and TryParse.
        txtFecha_desde.Text = Format(DateSerial(Date.Today.Year, 1, 1), "dd/MM/yyyy")
        txtFecha_hasta.Text = Format(DateSerial(Date.Today.Year, 12, 31), "dd/MM/yyyy")

        ' The code box gets focus first because ValidaParametros rejects an empty code.
        txtCodigo_materia_prima.Focus()

    End Sub

    Private Sub CLEAR_LISTVIEWS()
        lvProveedores.Items.Clear()
    End Sub

    Private Sub tc_SelectedIndexChanged(sender As Object, e As EventArgs)
        Call ActualizarToolStripButton1_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Wraps the ticket query as a derived table and groups it by number and name, so a supplier
    ''' with many tickets appears once, ordered by name. SubItems(0) holds the empty text passed to
    ''' Add, so the supplier number is SubItems(1) and the name is SubItems(2). Every output method
    ''' reads those indexes.
    ''' </summary>
    Private Sub PoblarLlProductores()

        lvProveedores.Items.Clear()

        Dim sSQL As String = "SELECT NUMERO_PROVEEDOR, NOMBRE_PROVEEDOR FROM (" & SQL_TIQUES_BASCULA() & ") AS TIQUES_BASCULA GROUP BY NUMERO_PROVEEDOR, NOMBRE_PROVEEDOR ORDER BY NOMBRE_PROVEEDOR"

        ' The adapter opens and closes the connection itself during Fill.
        Using oDA As New SqlClient.SqlDataAdapter(sSQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim oDT As New DataTable
            oDA.Fill(oDT)

            For i As Integer = 0 To oDT.Rows.Count - 1
                With lvProveedores.Items.Add("")
                    .SubItems.Add(oDT.Rows(i)("NUMERO_PROVEEDOR").ToString)
                    .SubItems.Add(oDT.Rows(i)("NOMBRE_PROVEEDOR").ToString)
                    ' New rows start checked, so after each refresh every supplier is included
                    ' until the user unchecks it.
                    .Checked = True
                End With
            Next
        End Using

    End Sub

    Private Sub PantallaToolStripButton_Click(sender As Object, e As EventArgs) Handles PantallaToolStripButton.Click
        If ValidaParametros() Then

            ' Validation alone does not cover the supplier selection, so an empty check list is
            ' rejected here before the screen form is built.
            If lvProveedores.CheckedItems.Count = 0 Then
                oMessageBox.MostrarError("Seleccione al menos un grupo.",
                                         "LISTADOS > TIQUES DE BASCUALA PARA LIQUIDACION DE COMPRA > POR PANTALLA",
                                         "", Nothing)
                Exit Sub
            End If

            ' Uses the default instance of the screen form. Dispose after ShowDialog discards it,
            ' so the next opening starts with a fresh form and no leftover data.
            With frmListados_movimientos_compras_tiques_bascula_para_imputacion_pantalla

                Dim objds As DataSetListados_movimientos_compras_tiques_para_imputar = New DataSetListados_movimientos_compras_tiques_para_imputar

                For Each lvi As ListViewItem In lvProveedores.CheckedItems
                    Dim rowPROVEEDORES As DataSetListados_movimientos_compras_tiques_para_imputar.PROVEEDORESRow = objds.PROVEEDORES.NewPROVEEDORESRow
                    ' The number text came from NUMERO_PROVEEDOR.ToString in PoblarLlProductores,
                    ' so Integer.Parse expects that integer text.
                    rowPROVEEDORES.NUMERO = Integer.Parse(lvi.SubItems(1).Text)
                    rowPROVEEDORES.NOMBRE = lvi.SubItems(2).Text
                    ' Each checked supplier is copied with its document number looked up from the
                    ' supplier table.
                    rowPROVEEDORES.NUMERO_DOCUMENTO = oTABLA_PROVEEDORES.SELECT_NUMERO_DOCUMENTO(rowPROVEEDORES.NUMERO)
                    objds.PROVEEDORES.AddPROVEEDORESRow(rowPROVEEDORES)
                Next

                .ds = objds

                ' The screen form receives the query text rather than data, so it runs the query
                ' under the current filters itself.
                .SQL_TIQUES_BASCULA = SQL_TIQUES_BASCULA()

                .ShowDialog()
                .Dispose()

            End With

        End If
    End Sub

    Private Sub BuscarToolStripDropDownButton_Click(sender As Object, e As EventArgs) Handles BuscarToolStripDropDownButton.Click

        ' The search dialog receives this form's dates locked, so its WHERE fragment only narrows
        ' tickets within the same range.
        With frmBuscar_tiquets_bascula1
            .txtFecha_desde.Text = txtFecha_desde.Text
            .txtFecha_hasta.Text = txtFecha_hasta.Text
            .txtFecha_desde.Enabled = False
            .txtFecha_hasta.Enabled = False
            .ShowDialog()
            If Not .CANCELADO Then
                ' An accepted search replaces the filter and reloads the supplier list, which
                ' checks every supplier again.
                SQL_PARAMETROS_BUSCAR = .SQL_WHERE
                Call ActualizarToolStripButton1_Click(sender, e)
            End If
            .Dispose()
        End With

    End Sub

    ''' <summary>
    ''' Builds both reports and shows them in the two viewers of one form. This path does not check
    ''' the supplier selection, so with nothing checked both reports get an empty record table.
    ''' </summary>
    Private Sub ImpresoraToolStripButton_Click(sender As Object, e As EventArgs) Handles ImpresoraToolStripButton.Click
        If ValidaParametros() Then
            frmReportesViewerConResumen.crv1.ReportSource = CrearReporteDetallado()
            frmReportesViewerConResumen.crv2.ReportSource = CrearReporteResumido()
            frmReportesViewerConResumen.Text = Me.Text
            frmReportesViewerConResumen.ShowDialog()
            frmReportesViewerConResumen.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Points the report's connection at the configured database. It then binds its
    ''' IMPRIMIR_REGISTROS table to the REGISTRO values of matching tickets for the checked
    ''' suppliers, and passes the date range and company data for registro_cuit as parameters.
    ''' </summary>
    Private Function CrearReporteDetallado() As cListados_movimientos_compras_tiques_bascula_para_imputacion_detallado
        Dim rs As New cListados_movimientos_compras_tiques_bascula_para_imputacion_detallado

        rs.DataSourceConnections.Item(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        rs.DataSourceConnections.Item(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)

        Dim ds_listados_movimientos_compras_tiques_para_imputar As New DataSetListados_movimientos_compras_tiques_para_liquidacion

        For Each lvi As ListViewItem In lvProveedores.CheckedItems
            ' Runs one query per checked supplier, with the supplier number taken from the list
            ' text.
            Dim sSQL As String = "SELECT REGISTRO FROM (" & SQL_TIQUES_BASCULA() & ") AS TIQUES_BASCULA WHERE TIQUES_BASCULA.NUMERO_PROVEEDOR = " & lvi.SubItems(1).Text
            Using oDA As New SqlClient.SqlDataAdapter(sSQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                ' Every Fill targets the same table, so the rows of all suppliers accumulate in
                ' it.
                oDA.Fill(ds_listados_movimientos_compras_tiques_para_imputar.IMPRIMIR_REGISTROS)
            End Using
        Next

        rs.Database.Tables("IMPRIMIR_REGISTROS").SetDataSource(ds_listados_movimientos_compras_tiques_para_imputar.IMPRIMIR_REGISTROS)
        ' VerifyDatabase runs after the table is bound, so the report checks its structure against
        ' the data actually supplied.
        rs.VerifyDatabase()

        rs.SetParameterValue("REGISTRO_CUIT", registro_cuit)
        rs.SetParameterValue("FECHA_DESDE", Date.Parse(txtFecha_desde.Text))
        rs.SetParameterValue("FECHA_HASTA", Date.Parse(txtFecha_hasta.Text))
        rs.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(registro_cuit))
        rs.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(registro_cuit))
        rs.SetParameterValue("CUIT_EMPRESA", oTABLA_CUITS.SELECT_CUIT(registro_cuit))
        rs.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        Return rs
    End Function

    ''' <summary>
    ''' Collects records exactly as the detailed report does. Only the report class and the order
    ''' the parameters are set differ.
    ''' </summary>
    Private Function CrearReporteResumido() As cListados_movimientos_compras_tiques_bascula_para_imputacion_resumido

        Dim rs As New cListados_movimientos_compras_tiques_bascula_para_imputacion_resumido

        rs.DataSourceConnections.Item(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        rs.DataSourceConnections.Item(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)

        Dim ds_listados_movimientos_compras_tiques_para_imputar As New DataSetListados_movimientos_compras_tiques_para_liquidacion

        For Each lvi As ListViewItem In lvProveedores.CheckedItems
            Dim sSQL As String = "SELECT REGISTRO FROM (" & SQL_TIQUES_BASCULA() & ") AS TIQUES_BASCULA WHERE TIQUES_BASCULA.NUMERO_PROVEEDOR = " & lvi.SubItems(1).Text
            Using oDA As New SqlClient.SqlDataAdapter(sSQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                oDA.Fill(ds_listados_movimientos_compras_tiques_para_imputar.IMPRIMIR_REGISTROS)
            End Using
        Next
        rs.Database.Tables("IMPRIMIR_REGISTROS").SetDataSource(ds_listados_movimientos_compras_tiques_para_imputar.IMPRIMIR_REGISTROS)
        rs.VerifyDatabase()

        rs.SetParameterValue("FECHA_DESDE", Date.Parse(txtFecha_desde.Text))
        rs.SetParameterValue("FECHA_HASTA", Date.Parse(txtFecha_hasta.Text))
        rs.SetParameterValue("REGISTRO_CUIT", registro_cuit)


        rs.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(registro_cuit))
        rs.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(registro_cuit))
        rs.SetParameterValue("CUIT_EMPRESA", oTABLA_CUITS.SELECT_CUIT(registro_cuit))
        rs.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        Return rs
    End Function

    Private Sub SalirToolStripButton_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton.Click
        Me.Close()
    End Sub

    Private Sub cmdBuscarMateriaPrima_Click(sender As Object, e As EventArgs) Handles cmdBuscarMateriaPrima.Click

        ' Opens the item search. An empty string means nothing was chosen.
        Dim codigo_seleccionado As String = oBuscar_items_venta_sin_precio.Facil(True, True, True, True, True, False, True, True, True, Nothing)

        If codigo_seleccionado <> "" Then
            txtCodigo_materia_prima.Text = codigo_seleccionado
            txtDescripcion.Text = oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION(codigo_seleccionado, Nothing)
            txtCodigo_materia_prima.Focus()
            ' After refocusing the code box, sending TAB moves focus on, which fires LostFocus
            ' again and re-checks the code.
            SendKeys.Send("{TAB}")
        End If

    End Sub

    Private Sub txtCodigo_materia_prima_GotFocus(sender As Object, e As EventArgs) Handles txtCodigo_materia_prima.GotFocus
        txtCodigo_materia_prima.SelectAll()
    End Sub

    Private Sub txtCodigo_materia_prima_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigo_materia_prima.KeyPress
        ' Restricts typed characters through the shared KeyPressed filter.
        KeyPressed(e, mTiposGeneral.KeyPressedENUM._Num_EntNeg)
    End Sub

    Private Sub txtCodigo_materia_prima_LostFocus(sender As Object, e As EventArgs) Handles txtCodigo_materia_prima.LostFocus
        ' An unknown code clears the description, and a known one reloads it. The supplier list is
        ' not refreshed here; that needs the refresh button.
        If Not oTABLA_ITEMS_VENTA.EXISTE(txtCodigo_materia_prima.Text) Then
            txtDescripcion.Text = ""
            Exit Sub
        Else
            txtDescripcion.Text = oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION(txtCodigo_materia_prima.Text, Nothing)
        End If

    End Sub

    Private Sub ActualizarToolStripButton1_Click(sender As Object, e As EventArgs) Handles ActualizarToolStripButton1.Click
        ' The supplier query runs only after validation, because building it parses both dates.
        If ValidaParametros() Then
            Call PoblarLlProductores()
        End If
    End Sub


    Private Sub ExcelToolStripButton_Click(sender As Object, e As EventArgs) Handles ExcelToolStripButton.Click
        If ValidaParametros() Then
            Call Excel_por_proveedor()
        End If
    End Sub
    ''' <summary>
    ''' Writes one worksheet per checked supplier, named 1, 2, 3 and so on. Each sheet has a header
    ''' block, every column of the ticket query, and SUM totals for PESO_NETO2 and IMPORTE_TOTAL.
    ''' The workbook is then saved and opened.
    ''' </summary>
    Private Sub Excel_por_proveedor()

        Dim archivo As New SaveFileDialog
        If lvProveedores.CheckedItems.Count = 0 Then
            MessageBox.Show("Seleccione los proveedores.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' Left True unless SaveAs throws, and it decides whether the saved file is opened
        ' afterwards.
        Dim oEscritura As Boolean = True

        Dim sFile As String = ""

        sFile = "TIQUES BASCULA POR PROVEEDOR"

        archivo.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        archivo.DefaultExt = "XLSX"
        archivo.FileName = sFile
        archivo.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)

        ' Cancelling the save dialog leaves before Excel is started.
        If archivo.ShowDialog() <> DialogResult.Cancel Then

            sFile = archivo.FileName

            ProcesandoToolStripStatusLabel.Text = "Procesando..."
            Cursor = Cursors.WaitCursor

            Dim objApp As Microsoft.Office.Interop.Excel.Application

            objApp = New Microsoft.Office.Interop.Excel.Application()
            Dim objLibro As Microsoft.Office.Interop.Excel.Workbook = objApp.Workbooks.Add()

            ' With alerts off, SaveAs overwrites an existing file of the same name without asking,
            ' and Close does not prompt.
            objApp.DisplayAlerts = False

            Dim objHoja_de_trabajo As Microsoft.Office.Interop.Excel.Worksheet
            For i As Integer = 0 To lvProveedores.CheckedItems.Count - 1

                Dim lvi As ListViewItem = lvProveedores.CheckedItems(i)

                ' Agrego la planilla que utilizaremos para trabajar :
                ' .............................................................................................................

                If objLibro.Worksheets.Count >= i + 1 Then
                    ' Excel collections are 1-based, so checked item i uses sheet i+1 when the new
                    ' workbook already has it. Otherwise a sheet is added after sheet i. Example:
                    ' with one starting sheet, i=1 adds a new sheet after sheet 1.
                    objHoja_de_trabajo = objLibro.Worksheets(i + 1)
                Else
                    objHoja_de_trabajo = objLibro.Worksheets.Add(, objLibro.Worksheets(i), , )
                End If

                ' Cabecera y formato :
                ' .............................................................................................................

                With objHoja_de_trabajo

                    ' Fixed layout: rows 1-3 hold company data, 5-6 the title and range, 7 the
                    ' active filter caption if there is one, 8 the supplier, and 9 the column
                    ' titles.
                    .Name = (i + 1).ToString

                    .Cells(1, 1) = oTABLA_CUITS.SELECT_NOMBRE(registro_cuit)
                    .Cells(2, 1) = oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(registro_cuit)
                    .Cells(3, 1) = "'CUIT: " & oTABLA_CUITS.SELECT_CUIT(registro_cuit)

                    .Cells(5, 1) = "LISTADO DE TIQUES DE BASCULA POR MATERIA PRIMA (POR PROVEEDOR)"
                    .Range(.Cells(5, 1), .Cells(5, 1)).Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle

                    .Cells(6, 1) = "DESDE: " & txtFecha_desde.Text & " - HASTA: " & txtFecha_hasta.Text
                    .Range(.Cells(6, 1), .Cells(6, 1)).Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle

                    If TituloFiltroToolStripStatusLabel.Text.Trim <> "" Then
                        .Cells(7, 1) = TituloFiltroToolStripStatusLabel.Text
                    End If

                    .Cells(8, 1) = "PROVEEDOR : " & lvi.SubItems(2).Text

                    ' Cabecera con el nombre de las columnas :
                    ' .............................................................................................................

                    Dim iRow As Integer = 9

                    Dim oDT As New DataTable

                    Using oCN As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                        ' SELECT * makes each column of the ticket query a sheet column in the
                        ' same order, so the column titles below match the data.
                        Dim sSQL As String = "SELECT * 
                       FROM (" & SQL_TIQUES_BASCULA() & ") AS TIQUES_BASCULA
                       WHERE
                       TIQUES_BASCULA.NUMERO_PROVEEDOR = " & lvi.SubItems(1).Text
                        Using oDA As New SqlClient.SqlDataAdapter(sSQL, oCN)
                            oDA.Fill(oDT)
                        End Using
                    End Using

                    ' Títulos de las columnas del DataTable :
                    ' ..................................................................................................................

                    With .Range(.Cells(iRow, 1), .Cells(iRow, oDT.Columns.Count))
                        .Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeTop).LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                        .Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeTop).ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
                        .Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom).LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                        .Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom).ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
                        .VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignTop
                    End With

                    For x As Integer = 0 To oDT.Columns.Count - 1
                        .Cells(iRow, x + 1) = oDT.Columns(x).ColumnName
                    Next


                    ' Detalle :
                    ' .....................................................................................................

                    For f As Integer = 0 To oDT.Rows.Count - 1
                        For c As Integer = 0 To oDT.Columns.Count - 1
                            ' Data row f goes to sheet row iRow+1+f, so the first ticket lands on
                            ' row 10.
                            .Cells(iRow + 1 + f, c + 1) = oDT.Rows(f)(c)
                        Next
                    Next

                    ' Formato numérico para los totales finales.
                    .Range(.Cells(iRow + oDT.Rows.Count + 1, oDT.Columns("PESO_NETO2").Ordinal + 1), .Cells(iRow + oDT.Rows.Count + 1, oDT.Columns("PESO_NETO2").Ordinal + 1)).FormulaR1C1 = "=SUM(R[-" & oDT.Rows.Count & "]C:R[-1]C)"
                    .Range(.Cells(iRow + oDT.Rows.Count + 1, oDT.Columns("PESO_NETO2").Ordinal + 1), .Cells(iRow + oDT.Rows.Count + 1, oDT.Columns("PESO_NETO2").Ordinal + 1)).NumberFormat = "###,###,##0.00"
                    .Range(.Cells(iRow + oDT.Rows.Count + 1, oDT.Columns("IMPORTE_TOTAL").Ordinal + 1), .Cells(iRow + oDT.Rows.Count + 1, oDT.Columns("IMPORTE_TOTAL").Ordinal + 1)).FormulaR1C1 = "=SUM(R[-" & oDT.Rows.Count & "]C:R[-1]C)"
                    .Range(.Cells(iRow + oDT.Rows.Count + 1, oDT.Columns("IMPORTE_TOTAL").Ordinal + 1), .Cells(iRow + oDT.Rows.Count + 1, oDT.Columns("IMPORTE_TOTAL").Ordinal + 1)).NumberFormat = "###,###,##0.00"

                    ' Borde superior .....................................................................................................
                    With .Range(.Cells(iRow + oDT.Rows.Count, 1), .Cells(iRow + oDT.Rows.Count, oDT.Columns.Count)).Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)
                        .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                        .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
                    End With

                    ' Autofits the columns across the whole block from the title row to the totals
                    ' row.
                    .Range(.Cells(iRow, 1), .Cells(iRow + oDT.Rows.Count + 1, .Columns.Count)).Columns.AutoFit()

                End With

            Next

            Cursor = Cursors.Default

            ' A save failure only shows its message. The workbook is still closed and Excel still
            ' quits.
            Try
                objLibro.SaveAs(sFile)
                oEscritura = True
            Catch ex As Exception
                oEscritura = False
                MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            objLibro.Close()
            objApp.Quit()
            objApp = Nothing

            If oEscritura Then
                ' The saved file opens in whatever application is associated with its extension.
                Process.Start(sFile)
            End If

            ProcesandoToolStripStatusLabel.Text = ""

        End If

    End Sub

    Private Sub txtFecha_desde_GotFocus(sender As Object, e As EventArgs) Handles txtFecha_desde.GotFocus
        txtFecha_desde.SelectAll()
    End Sub

    Private Sub txtFecha_desde_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFecha_desde.KeyPress
        ' The date boxes accept only characters allowed by the shared filter's _Num mode.
        KeyPressed(e, mTiposGeneral.KeyPressedENUM._Num)
    End Sub


    Private Sub txtFecha_hasta_GotFocus(sender As Object, e As EventArgs) Handles txtFecha_hasta.GotFocus
        txtFecha_hasta.SelectAll()
    End Sub

    Private Sub txtFecha_hasta_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFecha_hasta.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM._Num)
    End Sub


    Private Sub dtpHasta_CloseUp(sender As Object, e As EventArgs) Handles dtpHasta.CloseUp
        ' The picker writes its date only when its drop-down closes, in the same dd/MM/yyyy format
        ' the load step uses.
        txtFecha_hasta.Text = Format(dtpHasta.Value, "dd/MM/yyyy")
    End Sub

    Private Sub dtpDesde_CloseUp(sender As Object, e As EventArgs) Handles dtpDesde.CloseUp
        txtFecha_desde.Text = Format(dtpDesde.Value, "dd/MM/yyyy")
    End Sub

    ''' <summary>
    ''' Checks that the code is filled in and exists, and that both date boxes parse. When
    ''' desactivar_messagebox is True, the two code checks are skipped entirely, while bad dates
    ''' still return False without a message. A start date after the end date passes and simply
    ''' matches no tickets.
    ''' </summary>
    Private Function ValidaParametros(Optional ByVal desactivar_messagebox As Boolean = False) As Boolean

        If txtCodigo_materia_prima.Text = "" AndAlso Not desactivar_messagebox Then
            MessageBox.Show("Código de materia prima inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If

        If Not oTABLA_ITEMS_VENTA.EXISTE(txtCodigo_materia_prima.Text) AndAlso Not desactivar_messagebox Then
            MessageBox.Show("Código de materia inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If

        Dim fecha_desde As DateTime

        If Not Date.TryParse(txtFecha_desde.Text, fecha_desde) Then
            If Not desactivar_messagebox Then MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If

        Dim fecha_hasta As DateTime

        If Not Date.TryParse(txtFecha_hasta.Text, fecha_hasta) Then
            If Not desactivar_messagebox Then MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Appends to the base ticket SQL a WHERE clause for registro_cuit, non-voided tickets, the
    ''' chosen material with single quotes doubled, both type flags equal to 1, the date range as
    ''' yyyyMMdd text and the search filter. It keeps only tickets whose net weight differs from the
    ''' invoiced weight. Example: 1000 net and 600 invoiced is kept, while 1000 and 1000 is dropped.
    ''' </summary>
    Private Function SQL_TIQUES_BASCULA() As String

        Return oTIQUES_BASCULA.SQL & " WHERE " &
         "TIQUES_BASCULA.REGISTRO_CUIT = " & registro_cuit &
         " AND TIQUES_BASCULA.ANULADO = 0" &
         " AND TIQUES_BASCULA.CODIGO_MATERIA_PRIMA = '" & txtCodigo_materia_prima.Text.Replace("'", "''") & "'" &
         " AND TIQUES_BASCULA.TIPO_CONTROL_FACTURACION = 1" &
         " AND TIQUES_BASCULA.TIPO_PRODUCTOR = 1" &
         " AND TIQUES_BASCULA.FECHA >= ' " & Format(Date.Parse(txtFecha_desde.Text), "yyyyMMdd") & "'" &
         " AND TIQUES_BASCULA.FECHA <= ' " & Format(Date.Parse(txtFecha_hasta.Text), "yyyyMMdd") & "'" &
         " AND " & SQL_PARAMETROS_BUSCAR &
         " AND TIQUES_BASCULA.PESO_NETO2 - TIQUES_BASCULA.PESO_FACTURADO <> 0"

    End Function


    ''' <summary>
    ''' The check state set here is what every output path reads.
    ''' </summary>
    Private Sub SeleccionarTodoToolStripButton_Click(sender As Object, e As EventArgs) Handles SeleccionarTodoToolStripButton.Click
        For Each lvi As ListViewItem In lvProveedores.Items
            lvi.Checked = True
        Next
    End Sub

    Private Sub DeseleccionarTodoToolStripButton_Click(sender As Object, e As EventArgs) Handles DeseleccionarTodoToolStripButton.Click
        For Each lvi As ListViewItem In lvProveedores.Items
            lvi.Checked = False
        Next
    End Sub

End Class
