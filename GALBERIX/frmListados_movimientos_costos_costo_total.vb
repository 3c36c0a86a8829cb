' Builds a total-cost report for one company (REGISTRO_CUIT), shows it on screen and exports it to
' an Excel workbook. The constructor finds the depth of the account and cost-center hierarchies to
' fill the two level combos. Loading the form selects a cost type, which fills the checkable list
' of cost centers. The Calculo button passes the dates, levels and checked centers to
' cProcesoCostos.CalculaCostoTotal, which fills a new dataset in ds. The Pantalla and Excel
' buttons read ds, and any change to an input disables them until the calculation runs again.
' Progress and cancellation pass through the DescripcionProceso and Avance events, and the Cancel
' button's visibility is the cancel flag.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT.mTiposGeneral
Imports System.Data.SqlClient
Public Class frmListados_movimientos_costos_costo_total

    ''' <summary>
    ''' Result of the last calculation, replaced on every Calculo click. The screen form and the
    ''' Excel export both read it, so they are only enabled after a run that was not cancelled.
    ''' </summary>
    Private ds As DataSetListados_movimientos_costos_costo_total
    ''' <summary>
    ''' Deepest account level found by NivelesCuentas, where root accounts are level 0. It sets the
    ''' upper bound of the txtNivel_cuenta items.
    ''' </summary>
    Private NIVELES_CUENTAS As Integer
    ''' <summary>
    ''' Deepest cost-center level found by NivelesCentrosCosto, across all cost-center types. It
    ''' sets the upper bound of the txtNivel_centro_costo items.
    ''' </summary>
    Private NIVEL_CENTROS_COSTOS As Integer
    Public Sub New()
        InitializeComponent()
        ' Passing 0 starts the walk at the root rows (REGISTRO_CODIGO_SUPERIOR IS NULL). Both
        ' walks must finish before the loops below, which read the maximum levels they store.
        NivelesCuentas(0)
        NivelesCentrosCosto(0)

        ' Items run from 0 to the maximum level inclusive. For example, a deepest account at level
        ' 2 gives the items 0, 1 and 2.
        For i As Integer = 0 To NIVELES_CUENTAS
            txtNivel_cuenta.Items.Add(i)
        Next

        For j As Integer = 0 To NIVEL_CENTROS_COSTOS
            txtNivel_centro_costo.Items.Add(j)
        Next

        ' Both combos default to their deepest level. Changing this combo's selection raises its
        ' SelectedIndexChanged handler, which rebuilds the cost-center list, but that only clears
        ' the list while no cost type is selected.
        txtNivel_centro_costo.SelectedIndex = txtNivel_centro_costo.Items.Count - 1
        txtNivel_cuenta.SelectedIndex = txtNivel_cuenta.Items.Count - 1

    End Sub
    Private Sub frmListados_movimientos_costos_bidimensional_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        ' In MDI mode the form is pinned to the top-left corner and may be maximized. Otherwise it
        ' gets the shared window size and sits 110 pixels below the menu form.
        If ZenlaNix.oConfiguracionLocal.INTERFAZ_MDI = True Then
            With Me
                .Top = 0
                .Left = 0
            End With
            If ZenlaNix.oConfiguracionLocal.FORMS_MAXIMIZED = True Then
                Me.WindowState = FormWindowState.Maximized
            End If
        Else
            With Me
                .Height = Fenix_Datos_GT.mCONSTANTES._HEIGHT_VENTANA
                .Width = Fenix_Datos_GT.mCONSTANTES._WIDTH_VENTANA
                .Top = frmMenu.Top + 110
                .Left = frmMenu.Left
            End With
        End If
        ' Index 0 is rejected by the calculation, so index 1 is the first usable cost type.
        ' Setting it raises txtTipo_costo_SelectedIndexChanged, which fills the list. The explicit
        ' call below still fills it when the index was already 1 and no change event fires.
        txtTipo_costo.SelectedIndex = 1

        PoblarArbolCentrosCostos()
    End Sub

    ''' <summary>
    ''' Runs the calculation on the calling thread. The toolbar switches into a running state, with
    ''' the Calculo button hidden and the Cancel button and progress bar shown. It switches back
    ''' once CalculaCostoTotal returns.
    ''' </summary>
    Private Sub CalculoToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalculoToolStripButton1.Click

        ' SelectedIndex -1 (nothing selected) and 0 both fail this check.
        If txtTipo_costo.SelectedIndex < 1 Then
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("Seleccione el tipo de centro costo.", "LISTADOS > COSTOS > COSTO TOTAL > Cálculo", "", Nothing)
            txtTipo_costo.Focus()
            Exit Sub
        End If

        Dim fDesde, fHasta As Date
        ' Both dates are checked here so that the Date.Parse calls below, which read the same
        ' text, cannot throw.
        If Not (DateTime.TryParse(txtFecha_desde.Text, fDesde)) Then
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("Fecha inválida.", "LISTADOS > MOVIMIENTOS > COSTOS > Informe de costos totales", "", Nothing)
            txtFecha_desde.Focus()
            Exit Sub
        End If

        If Not (DateTime.TryParse(txtFecha_hasta.Text, fHasta)) Then
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("Fecha inválida.", "LISTADOS > MOVIMIENTOS > COSTOS > Informe de costos totales", "", Nothing)
            txtFecha_hasta.Focus()
            Exit Sub
        End If

        Dim registro_centro_costo As List(Of Integer) = New List(Of Integer)
        ' Sub-item 3 holds the cost-center REGISTRO written by PoblarArbolCentrosCostos2, since
        ' index 0 is the empty item text. When no item is checked, an empty list is passed on.
        For Each ch As ListViewItem In lvFiltroCentrosCosto.CheckedItems
            registro_centro_costo.Add(Integer.Parse(ch.SubItems(3).Text))
        Next

        ' A new dataset keeps rows from an earlier run out of this result.
        Me.ds = New DataSetListados_movimientos_costos_costo_total

        ' Showing the Cancel button also arms cancellation: Avance reports cancel as soon as the
        ' button is hidden again.
        CalculoToolStripButton1.Visible = False
        CancelarProcesoToolStripButton1.Visible = True
        PBToolStripProgressBar1.Visible = True

        ' Byte.Parse requires each level's text to be a whole number from 0 to 255. The cost type
        ' is passed as its combo index.
        cProcesoCostos.CalculaCostoTotal(ds,
                                         txtTipo_costo.SelectedIndex,
                                         Date.Parse(txtFecha_desde.Text),
                                         Date.Parse(txtFecha_hasta.Text),
                                         Byte.Parse(txtNivel_cuenta.Text),
                                         Byte.Parse(txtNivel_centro_costo.Text),
                                         chkExcluir_cuentas_sin_movimientos.Checked,
                                         registro_centro_costo)


        ProcesandoToolStripStatusLabel.Text = ""

        PBToolStripProgressBar1.Visible = False

        ' The Cancel button is still visible only if the user did not cancel. In that case the
        ' results are enabled; after a cancel they stay disabled.
        If CancelarProcesoToolStripButton1.Visible = True Then
            PantallaToolStripButton.Enabled = True
            ExcelToolStripButton.Enabled = True
        Else
            PantallaToolStripButton.Enabled = False
            ExcelToolStripButton.Enabled = False
        End If

        CalculoToolStripButton1.Visible = True
        CancelarProcesoToolStripButton1.Visible = False

        ' This message appears whether the run finished or was cancelled.
        MessageBox.Show("El proceso ha concluido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Works through the form's default instance. The flag and ds are handed over before the modal
    ''' ShowDialog. Dispose makes the next click build a fresh default instance.
    ''' </summary>
    Private Sub PantallaToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PantallaToolStripButton.Click
        With frmListados_movimientos_costos_costo_total_pantalla

            .PARAMETRO_FLAG_EXCLUIR_CENTRO_COSTO_SIN_MOVIMIENTOS = Me.chkExluir_centro_costo_sin_movimiento.Checked

            .PARAMETRO_DATASET_LISTADOS_MOVIMIENTOS_COSTOS_TOTAL = Me.ds
            .ShowDialog()
            .Dispose()
        End With
    End Sub
    ''' <summary>
    ''' Depth-first walk of TABLA_CUENTAS_COSTOS for the current company, with one query per node. A
    ''' registro of 0 means "start at the roots", and each root is walked at level 0. Each child is
    ''' one level deeper than its parent. For example, root A with child B and grandchild C gives
    ''' calls (A,0), (B,1) and (C,2), so NIVELES_CUENTAS ends at 2. The hierarchy must contain no
    ''' cycles, because the recursion has no depth limit.
    ''' </summary>
    Private Sub NivelesCuentas(ByVal registro_cuenta As Integer, Optional ByVal nivel As Integer = 0)
        Dim tabla As DataTable = New DataTable

        If registro_cuenta = 0 Then
            Using adapter = New SqlDataAdapter("SELECT * FROM TABLA_CUENTAS_COSTOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO_CODIGO_SUPERIOR IS NULL", CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                adapter.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                adapter.Fill(tabla)
            End Using
            For Each rw As DataRow In tabla.Rows
                ' Roots keep level 0 instead of nivel + 1, because the call with registro 0 stands
                ' for no account at all.
                NivelesCuentas(rw("REGISTRO"), 0)
            Next
        Else
            Using adapter = New SqlDataAdapter("SELECT * FROM TABLA_CUENTAS_COSTOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO_CODIGO_SUPERIOR = @REGISTRO_CODIGO_SUPERIOR", CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                adapter.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                adapter.SelectCommand.Parameters.AddWithValue("@REGISTRO_CODIGO_SUPERIOR", registro_cuenta)
                adapter.Fill(tabla)
            End Using

            For Each rw As DataRow In tabla.Rows
                NivelesCuentas(rw("REGISTRO"), nivel + 1)
            Next

        End If

        ' The maximum is updated after the children are visited. Only the largest level reached
        ' matters, so the order of visits has no effect.
        If nivel > NIVELES_CUENTAS Then
            NIVELES_CUENTAS = nivel
        End If
    End Sub
    ''' <summary>
    ''' Same walk as NivelesCuentas, over TABLA_CENTROS_COSTO. There is no TIPO filter, so the level
    ''' combo covers the deepest center of any type, not only the selected one.
    ''' </summary>
    Private Sub NivelesCentrosCosto(ByVal registro_centro_costos As Integer, Optional ByVal nivel As Integer = 0)
        Dim tabla As DataTable = New DataTable

        If registro_centro_costos = 0 Then
            Using adapter = New SqlDataAdapter("SELECT * FROM TABLA_CENTROS_COSTO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO_CODIGO_SUPERIOR IS NULL", CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                adapter.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                adapter.Fill(tabla)
            End Using
            For Each rw As DataRow In tabla.Rows
                NivelesCentrosCosto(rw("REGISTRO"), 0)
            Next
        Else
            Using adapter = New SqlDataAdapter("SELECT * FROM TABLA_CENTROS_COSTO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO_CODIGO_SUPERIOR = @REGISTRO_CODIGO_SUPERIOR", CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                adapter.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                adapter.SelectCommand.Parameters.AddWithValue("@REGISTRO_CODIGO_SUPERIOR", registro_centro_costos)
                adapter.Fill(tabla)
            End Using

            For Each rw As DataRow In tabla.Rows
                NivelesCentrosCosto(rw("REGISTRO"), nivel + 1)
            Next

        End If

        If nivel > NIVEL_CENTROS_COSTOS Then
            NIVEL_CENTROS_COSTOS = nivel
        End If
    End Sub

    Private Sub SalirToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripButton.Click
        Me.Close()
    End Sub

    Private Sub dtpHasta_CloseUp(sender As Object, e As System.EventArgs) Handles dtpHasta.CloseUp
        ' Closing a date picker writes its value as dd/MM/yyyy into the text box. The TextChanged
        ' handler then disables the stale results.
        txtFecha_hasta.Text = Format(dtpHasta.Value, "dd/MM/yyyy")
    End Sub

    Private Sub dtpDesde_CloseUp(sender As Object, e As System.EventArgs) Handles dtpDesde.CloseUp
        txtFecha_desde.Text = Format(dtpDesde.Value, "dd/MM/yyyy")
    End Sub

    Private Sub txtFecha_desde_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_desde.KeyPress
        ' Both date boxes use the library key filter in its FECHA_set0000tabfocus mode. The level
        ' combos below use its ENTERO mode.
        KeyPressed(e, KeyPressedENUM.FECHA_set0000tabfocus)
    End Sub

    Private Sub txtFecha_hasta_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_hasta.KeyPress
        KeyPressed(e, KeyPressedENUM.FECHA_set0000tabfocus)
    End Sub


    Private Sub txtFecha_desde_GotFocus(sender As Object, e As System.EventArgs) Handles txtFecha_desde.GotFocus
        ' Selecting the whole text on focus lets a typed date replace the old one.
        txtFecha_desde.SelectAll()
    End Sub

    Private Sub txtFecha_hasta_GotFocus(sender As Object, e As System.EventArgs) Handles txtFecha_hasta.GotFocus
        txtFecha_hasta.SelectAll()
    End Sub


    Private Sub txtNivel_centro_costo_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtNivel_centro_costo.KeyPress
        KeyPressed(e, KeyPressedENUM.ENTERO)
    End Sub

    Private Sub txtNivel_cuenta_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtNivel_cuenta.KeyPress
        KeyPressed(e, KeyPressedENUM.ENTERO)
    End Sub

    ''' <summary>
    ''' Exports ds through Excel automation. Sheet "1" holds the summary of the accounts at the
    ''' chosen level, with one column per cost center. Each account with movements then gets its own
    ''' sheet of movements. The workbook is saved, Excel is closed, and the saved file is opened.
    ''' </summary>
    Private Sub ExcelToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExcelToolStripButton.Click


        Dim SaveFileDialog As New SaveFileDialog
        Dim NombreArchivo As String = "LISTADO DE COSTOS TOTALES"

        SaveFileDialog.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        SaveFileDialog.DefaultExt = "XLSX"

        SaveFileDialog.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)


        ' Any dialog result other than Cancel counts as a confirmed file name.
        If SaveFileDialog.ShowDialog() <> DialogResult.Cancel Then
            NombreArchivo = SaveFileDialog.FileName

            ProcesandoToolStripStatusLabel.Text = "Procesando..."
            Me.Cursor = Cursors.WaitCursor

            Dim oExcel As Microsoft.Office.Interop.Excel.Application
            Dim oLibro As Microsoft.Office.Interop.Excel.Workbook
            Dim oHoja As Microsoft.Office.Interop.Excel.Worksheet

            oExcel = New Microsoft.Office.Interop.Excel.Application
            oLibro = oExcel.Workbooks.Add
            ' With alerts off, SaveAs can overwrite an existing file without asking.
            oExcel.DisplayAlerts = False

            '===============================================================================================================================
            Dim arrCuentas As DataSetListados_movimientos_costos_costo_total.CUENTASRow()
            ' Both branches keep only the accounts at the chosen level, sorted by CAMPO_SORT. The
            ' level text is pasted into the filter expression, so it must be numeric.
            If chkExcluir_cuentas_sin_movimientos.Checked = False Then
                arrCuentas = ds.CUENTAS.Select("NIVEL = " & txtNivel_cuenta.Text & " AND CANTIDAD_REGISTROS_ASIENTOS_COSTOS_CONCEPTOS <> 0", "CAMPO_SORT")
            Else
                arrCuentas = ds.CUENTAS.Select("NIVEL = " & txtNivel_cuenta.Text, "CAMPO_SORT")
            End If
            PBToolStripProgressBar1.Value = 0
            PBToolStripProgressBar1.Visible = True
            ' The bar advances one step for each summary row.
            PBToolStripProgressBar1.Maximum = arrCuentas.Count


            '=====================================================================================================================
            '               HOJA RESUMEN
            '=====================================================================================================================

            ProcesandoToolStripStatusLabel.Text = "Generando el archivo Microsoft Excel (Hoja resumen) ..."

            ' The summary reuses the workbook's first sheet and names it 1. The detail sheets are
            ' named 2, 3 and so on, by position.
            oHoja = oLibro.Worksheets(1)
            oHoja.Name = 1
            ' Rows 1 to 3 hold the company name, the address line and the CUIT. The leading
            ' apostrophe makes Excel keep the CUIT as text. Row 5 holds the form caption,
            ' underlined, and row 7 holds the section title.
            oHoja.Cells(1, 1) = oTABLA_CUITS.SELECT_NOMBRE(REGISTRO_CUIT)
            oHoja.Cells(2, 1) = oTABLA_CUITS.SELECT_CALLE(REGISTRO_CUIT) & " - " &
                                oTABLA_CUITS.SELECT_LOCALIDAD(REGISTRO_CUIT) & " - " &
                                oTIPOS_PROVINCIA.SELECT_NOMBRE(oTABLA_CUITS.SELECT_CODIGO_PROVINCIA(REGISTRO_CUIT))
            oHoja.Cells(3, 1) = "'CUIT: " & oTABLA_CUITS.SELECT_CUIT(REGISTRO_CUIT)

            oHoja.Cells(5, 1) = Me.Text
            oHoja.Range(oHoja.Cells(5, 1), oHoja.Cells(5, 1)).Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle

            oHoja.Cells(7, 1) = "RESUMEN"
            ' Row 9 is the header row on the summary and every detail sheet. Data starts on row
            ' 10.
            Dim fila As Integer = 9

            oHoja.Cells(fila, 1) = "CODIGO"
            oHoja.Cells(fila, 2) = "DESCRIPCION"
            oHoja.Cells(fila, 3) = "TOTAL GASTO"
            oHoja.Cells(fila, 4) = "TOTAL COSTO"

            ' Cost-center columns start at column 5, after code, description and the two totals.
            ' For example, three centers fill columns 5 to 7, and the header range ends at 4 + 3 =
            ' 7.
            For i As Integer = 0 To ds.CENTROS_COSTO.Count - 1
                oHoja.Cells(fila, i + 5) = oTABLA_CENTROS_COSTO.SELECT_CODIGO(ds.CENTROS_COSTO(i).REGISTRO) & " - " & oTABLA_CENTROS_COSTO.SELECT_DESCRIPCION(ds.CENTROS_COSTO(i).REGISTRO)
            Next
            With oHoja.Range(oHoja.Cells(fila, 1), oHoja.Cells(fila, 4 + ds.CENTROS_COSTO.Count))
                .VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignTop
                With .Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeTop)
                    .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                    .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
                End With
                With .Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)
                    .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                    .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
                End With
            End With
            ' Account i goes on row fila + 1 + i, so the first account is on row 10.
            For i As Integer = 0 To arrCuentas.Count - 1
                Dim rw As DataSetListados_movimientos_costos_costo_total.CUENTASRow = arrCuentas(i)
                oHoja.Cells(fila + 1 + i, 1) = rw.CODIGO
                oHoja.Cells(fila + 1 + i, 2) = rw.DESCRIPCION
                oHoja.Cells(fila + 1 + i, 3) = rw.TOTAL_GASTO
                oHoja.Cells(fila + 1 + i, 4) = rw.TOTAL_COSTO


                For j As Integer = 0 To ds.CENTROS_COSTO.Count - 1
                    ' Each CUENTAS row must have a D_<REGISTRO> column for every cost center in
                    ' ds, or the indexer throws. A DBNull amount leaves the cell empty.
                    If Not rw("D_" & ds.CENTROS_COSTO(j).REGISTRO.ToString) Is System.DBNull.Value Then
                        oHoja.Cells(fila + 1 + i, j + 5) = rw("D_" & ds.CENTROS_COSTO(j).REGISTRO.ToString)
                    End If
                Next
                PBToolStripProgressBar1.Value = PBToolStripProgressBar1.Value + 1
            Next

            ' The totals row sits right under the data. For example, 5 accounts put the totals on
            ' row 15 with =SUM(R[-5]C:R[-1]C), which adds rows 10 to 14 in every column from 3 to
            ' 4 + the center count.
            oHoja.Range(oHoja.Cells(fila + arrCuentas.Count + 1, 3), oHoja.Cells(fila + arrCuentas.Count + 1, 4 + ds.CENTROS_COSTO.Count)).FormulaR1C1 = "=SUM(R[-" & arrCuentas.Count & "]C:R[-1]C)"
            oHoja.Range(oHoja.Cells(fila + arrCuentas.Count + 1, 3), oHoja.Cells(fila + arrCuentas.Count + 1, 4 + ds.CENTROS_COSTO.Count)).NumberFormat = "#,###,###,##0.00"

            '# Formateo columnas detalladas
            For j As Integer = 1 To ds.CENTROS_COSTO.Count + 2
                ' j + 2 covers columns 3 through 4 + the center count, meaning both totals and
                ' every center. For example, three centers format columns 3 to 7.
                oHoja.Range(oHoja.Cells(fila + 1, j + 2), oHoja.Cells(fila + arrCuentas.Count, j + 2)).NumberFormat = "#,###,###,##0.00"
            Next

            With oHoja.Range(oHoja.Cells(fila + arrCuentas.Count + 1, 1), oHoja.Cells(fila + arrCuentas.Count + 1, 4 + ds.CENTROS_COSTO.Count))
                .VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignTop
                With .Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeTop)
                    .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                    .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
                End With
                With .Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)
                    .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                    .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
                End With
            End With

            ' Widths are fitted to the header, data and totals rows only, so the company header
            ' text does not widen column 1.
            oHoja.Range(oHoja.Cells(fila, 1), oHoja.Cells(fila + arrCuentas.Count + 1, oHoja.Columns.Count)).Columns.AutoFit()


            '===============================================================================================================================
            arrCuentas = ds.CUENTAS.Select("NIVEL = " & txtNivel_cuenta.Text & " AND CANTIDAD_REGISTROS_ASIENTOS_COSTOS_CONCEPTOS <> 0", "CAMPO_SORT")
            ' The detail sheets always use the CANTIDAD_REGISTROS_ASIENTOS_COSTOS_CONCEPTOS <> 0
            ' filter, whatever the checkbox says. Accounts without movements therefore never get a
            ' sheet. The bar restarts for one step per detail sheet.
            PBToolStripProgressBar1.Value = arrCuentas.Count
            PBToolStripProgressBar1.Value = 0
            PBToolStripProgressBar1.Visible = True
            PBToolStripProgressBar1.Maximum = arrCuentas.Count

            ProcesandoToolStripStatusLabel.Text = "Generando el archivo Microsoft Excel (Hojas detalle) ..."


            ' Account i1 goes on sheet i1 + 2. Any extra default sheets the new workbook has are
            ' reused. After that, each new sheet is added right after the previous one, so the
            ' order follows CAMPO_SORT.
            For i1 As Integer = 0 To arrCuentas.Count - 1
                Dim rwCUENTA As DataSetListados_movimientos_costos_costo_total.CUENTASRow = arrCuentas(i1)

                If oLibro.Worksheets.Count >= i1 + 2 Then
                    oHoja = oLibro.Worksheets(i1 + 2)
                Else
                    oHoja = oLibro.Worksheets.Add(Type.Missing, oLibro.Worksheets(i1 + 1), Type.Missing, Type.Missing)
                End If
                oHoja.Name = (i1 + 2).ToString
                oHoja.Cells(1, 1) = oTABLA_CUITS.SELECT_NOMBRE(REGISTRO_CUIT)
                oHoja.Cells(2, 1) = oTABLA_CUITS.SELECT_CALLE(REGISTRO_CUIT) & " - " &
                                    oTABLA_CUITS.SELECT_LOCALIDAD(REGISTRO_CUIT) & " - " &
                                    oTIPOS_PROVINCIA.SELECT_NOMBRE(oTABLA_CUITS.SELECT_CODIGO_PROVINCIA(REGISTRO_CUIT))
                oHoja.Cells(3, 1) = "'CUIT: " & oTABLA_CUITS.SELECT_CUIT(REGISTRO_CUIT)

                oHoja.Cells(5, 1) = Me.Text
                oHoja.Range(oHoja.Cells(5, 1), oHoja.Cells(5, 1)).Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle

                ' Row 7 identifies the account whose movements fill this sheet.
                oHoja.Cells(7, 1) = "CUENTA: : " & rwCUENTA.CODIGO & " - " & rwCUENTA.DESCRIPCION

                ' Columns 1 to 11 are fixed, and amounts per cost center start at column 12.
                oHoja.Cells(fila, 1) = "FECHA"
                oHoja.Cells(fila, 2) = "NUMERO COMPROBANTE"
                oHoja.Cells(fila, 3) = "DESCRIPCION"
                oHoja.Cells(fila, 4) = "FECHA GASTO"
                oHoja.Cells(fila, 5) = "Nº COMPROBANTE DE GASTO"
                oHoja.Cells(fila, 6) = "NOMBRE"
                oHoja.Cells(fila, 7) = "CODIGO CONCEPTO"
                oHoja.Cells(fila, 8) = "DESCRIPCION CONCEPTO"
                oHoja.Cells(fila, 9) = "UNIDAD MEDIDA"
                oHoja.Cells(fila, 10) = "CANTIDAD"
                oHoja.Cells(fila, 11) = "IMPORTE"

                ' n counts the center columns actually written. With the exclude checkbox on,
                ' centers whose CANTIDAD_REGISTROS is 0 are skipped so the columns stay
                ' contiguous. For example, counts 4, 0 and 2 give columns 12 and 13 with the box
                ' checked, and 12 to 14 without it.
                Dim n As Integer = 0
                For i As Integer = 0 To ds.CENTROS_COSTO.Count - 1
                    If chkExluir_centro_costo_sin_movimiento.Checked = False Or ds.CENTROS_COSTO(i).CANTIDAD_REGISTROS > 0 Then
                        oHoja.Cells(fila, n + 12) = oTABLA_CENTROS_COSTO.SELECT_CODIGO(ds.CENTROS_COSTO(i).REGISTRO) & " - " & oTABLA_CENTROS_COSTO.SELECT_DESCRIPCION(ds.CENTROS_COSTO(i).REGISTRO)
                        n += 1
                    End If
                Next
                With oHoja.Range(oHoja.Cells(fila, 1), oHoja.Cells(fila, 11 + n))
                    .VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignTop
                    With .Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeTop)
                        .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                        .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
                    End With

                    With .Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)
                        .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                        .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
                    End With
                End With
                ' Picks the movements whose REGISTRO_CUENTA_ANSESTRO equals this account's
                ' REGISTRO, in order of FECHA_DESTINO and then REGISTRO.
                Dim arrInforme_detallado As DataSetListados_movimientos_costos_costo_total.INFORME_DETALLADORow() = ds.INFORME_DETALLADO.Select("REGISTRO_CUENTA_ANSESTRO = " & rwCUENTA.REGISTRO, "FECHA_DESTINO, REGISTRO")
                For i1_1 As Integer = 0 To arrInforme_detallado.Count - 1
                    Dim rw As DataSetListados_movimientos_costos_costo_total.INFORME_DETALLADORow = arrInforme_detallado(i1_1)

                    oHoja.Cells(fila + 1 + i1_1, 1) = rw.FECHA_DESTINO
                    oHoja.Cells(fila + 1 + i1_1, 2) = rw.NUMERO_COMPROBANTE_DESTINO
                    oHoja.Cells(fila + 1 + i1_1, 3) = rw.DESCRIPCION_COMPROBANTE_DESTINO
                    oHoja.Cells(fila + 1 + i1_1, 4) = rw.FECHA_GASTO
                    oHoja.Cells(fila + 1 + i1_1, 5) = rw.NUMERO_COMPROBANTE_GASTO
                    oHoja.Cells(fila + 1 + i1_1, 6) = rw.NOMBRE_PROVEEDOR
                    oHoja.Cells(fila + 1 + i1_1, 7) = rw.CODIGO_CONCEPTO
                    oHoja.Cells(fila + 1 + i1_1, 8) = rw.DESCRIPCION_CONCEPTO
                    oHoja.Cells(fila + 1 + i1_1, 9) = rw.UNIDAD_MEDIDA
                    oHoja.Cells(fila + 1 + i1_1, 10) = rw.CANTIDAD
                    oHoja.Cells(fila + 1 + i1_1, 11) = rw.IMPORTE

                    ' n is counted again for every row with the same test as the header, so each
                    ' amount lands under its own center heading.
                    n = 0
                    For j As Integer = 0 To ds.CENTROS_COSTO.Count - 1
                        If chkExluir_centro_costo_sin_movimiento.Checked = False Or ds.CENTROS_COSTO(j).CANTIDAD_REGISTROS > 0 Then
                            If Not rw("D_" & ds.CENTROS_COSTO(j).REGISTRO.ToString) Is System.DBNull.Value Then
                                oHoja.Cells(fila + 1 + i1_1, n + 12) = rw("D_" & ds.CENTROS_COSTO(j).REGISTRO.ToString)
                            End If
                            ' n advances even when the amount is DBNull, so later centers keep
                            ' their columns.
                            n += 1
                        End If
                    Next

                Next
                ' Totals cover CANTIDAD, IMPORTE and each shown center, which is columns 10 to 11
                ' + n. After the loops n equals the number of shown centers, even when the account
                ' has no movements. For example, 8 movements put the totals on row 18 with
                ' =SUM(R[-8]C:R[-1]C).
                oHoja.Range(oHoja.Cells(fila + arrInforme_detallado.Count + 1, 10), _
                            oHoja.Cells(fila + arrInforme_detallado.Count + 1, 11 + n)).FormulaR1C1 = "=SUM(R[-" & arrInforme_detallado.Count & "]C:R[-1]C)"
                oHoja.Range(oHoja.Cells(fila + arrInforme_detallado.Count + 1, 10), oHoja.Cells(fila + arrInforme_detallado.Count + 1, 11 + n)).NumberFormat = "#,###,###,##0.00"

                '# Formateo columnas detalladas
                For j1 As Integer = 0 To ds.CENTROS_COSTO.Count
                    ' The formatted height is the row count of the whole INFORME_DETALLADO table,
                    ' not just this account's rows, so it always reaches this sheet's last
                    ' movement.
                    oHoja.Range(oHoja.Cells(fila + 1, j1 + 10), oHoja.Cells(fila + ds.INFORME_DETALLADO.Rows.Count, j1 + 10)).NumberFormat = "#,###,###,##0.00"
                Next

                With oHoja.Range(oHoja.Cells(fila + arrInforme_detallado.Count + 1, 1), oHoja.Cells(fila + arrInforme_detallado.Count + 1, 11 + n))
                    .VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignTop
                    With .Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeTop)
                        .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                        .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
                    End With
                    With .Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)
                        .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                        .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
                    End With
                End With
                oHoja.Range(oHoja.Cells(fila, 1), oHoja.Cells(fila + arrInforme_detallado.Count + 1, oHoja.Columns.Count)).Columns.AutoFit()

                PBToolStripProgressBar1.Value = PBToolStripProgressBar1.Value + 1
            Next

            ' The wait cursor is cleared before SaveAs, so an error message shows the normal
            ' cursor.
            Me.Cursor = Cursors.Default

            Dim bGuardo As Boolean = True

            ' A failed save is reported, and the code still goes on to close the workbook and
            ' Excel.
            Try
                oLibro.SaveAs(NombreArchivo)
                bGuardo = True
            Catch Ex As Exception
                bGuardo = False
                MessageBox.Show(Ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            PBToolStripProgressBar1.Visible = False

            ' The workbook and the Excel instance are closed whether or not the save worked.
            oLibro.Close()
            oExcel.Quit()
            oExcel = Nothing

            If bGuardo = True Then
                ' Opens the saved file with the program associated with .xlsx, but only after a
                ' successful save.
                System.Diagnostics.Process.Start(NombreArchivo)
            End If

            ProcesandoToolStripStatusLabel.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Hiding the button is the cancel signal. Avance reads it at the next progress report and
    ''' returns it through its ByRef argument.
    ''' </summary>
    Private Sub CancelarProcesoToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelarProcesoToolStripButton1.Click
        CancelarProcesoToolStripButton1.Visible = False
        ProcesandoToolStripStatusLabel.Visible = True

    End Sub

    ''' <summary>
    ''' Declared WithEvents so that the Handles clauses below receive its DescripcionProceso and
    ''' Avance events.
    ''' </summary>
    Private WithEvents cProcesoCostos As ClassProcesoCostos = New ClassProcesoCostos

    ''' <summary>
    ''' Each step of the calculation names itself and sets the bar's range to n. Refresh repaints
    ''' the status strip right away rather than at the next paint message.
    ''' </summary>
    Public Sub cProcesoCostos_DescripcionProceso(ByVal Procedimiento As String, ByVal n As Integer) Handles cProcesoCostos.DescripcionProceso
        Me.PBToolStripProgressBar1.Maximum = n
        Me.ProcesandoToolStripStatusLabel.Text = Procedimiento
        Me.StatusStrip1.Refresh()
    End Sub
    ''' <summary>
    ''' progreso must not exceed the Maximum set by the last DescripcionProceso, or the ProgressBar
    ''' rejects the value. cancelar becomes True once the Cancel button is hidden.
    ''' </summary>
    Public Sub cProcesoCostos_Avance(ByVal progreso As Integer, ByRef cancelar As Boolean) Handles cProcesoCostos.Avance
        Me.PBToolStripProgressBar1.Value = progreso
        cancelar = Not Me.CancelarProcesoToolStripButton1.Visible
    End Sub

    ''' <summary>
    ''' Rebuilds the cost-center list for the selected type. It starts from that type's root
    ''' centers, ordered by CODIGO, and expands each one down to the chosen level. The combo index
    ''' is cast to TiposCentroCostoENUM, so the combo's order must match the enum values. With no
    ''' selection the list is only cleared.
    ''' </summary>
    Private Sub PoblarArbolCentrosCostos()
        Dim sql As String
        lvFiltroCentrosCosto.Items.Clear()

        If txtTipo_costo.SelectedIndex <> -1 Then
            sql = "SELECT * FROM TABLA_CENTROS_COSTO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND TIPO = @TIPO AND REGISTRO_CODIGO_SUPERIOR IS NULL ORDER BY CODIGO"
            Using cmd As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter(sql, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                cmd.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                cmd.SelectCommand.Parameters.AddWithValue("@TIPO", CType(txtTipo_costo.SelectedIndex, TiposCentroCostoENUM))

                Dim tbl As DataTable

                tbl = New DataTable
                cmd.Fill(tbl)

                For Each rw As DataRow In tbl.Rows
                    PoblarArbolCentrosCostos2(rw("REGISTRO"))
                Next
            End Using

        End If
    End Sub
    ''' <summary>
    ''' Adds a center to the list when it sits at the chosen level or has no children of the same
    ''' type. Otherwise it recurses into its children, which are ordered by CODIGO. For example,
    ''' with level 1 chosen, root R with children C1 and C2 adds C1 and C2, and a childless root is
    ''' added at level 0. Integer.MinValue skips the query, which leaves subtbl empty, so the item
    ''' is added directly.
    ''' </summary>
    Private Sub PoblarArbolCentrosCostos2(ByVal registro_centro_costo As Integer, Optional ByVal nivel As Integer = 0)
        Dim subtbl As DataTable = New DataTable
        Dim sql2 As String
        If Not registro_centro_costo = Integer.MinValue Then
            sql2 = "SELECT * 
                              FROM TABLA_CENTROS_COSTO 
                              WHERE 
                              REGISTRO_CUIT = @REGISTRO_CUIT AND 
                              TIPO = @TIPO AND 
                              REGISTRO_CODIGO_SUPERIOR = @REGISTRO_CODIGO_SUPERIOR 
                              ORDER BY CODIGO"
            Using cmd2 As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter(sql2, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                cmd2.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                cmd2.SelectCommand.Parameters.AddWithValue("@TIPO", CType(txtTipo_costo.SelectedIndex, TiposCentroCostoENUM))
                cmd2.SelectCommand.Parameters.AddWithValue("@REGISTRO_CODIGO_SUPERIOR", registro_centro_costo)
                cmd2.Fill(subtbl)
            End Using
        End If

        ' CInt requires the level combo to hold a number whenever a cost type is selected.
        If nivel = CInt(txtNivel_centro_costo.Text) Or subtbl.Rows.Count = 0 Then

            Dim lvi As ListViewItem
            ' The sub-item order is empty text, code, description, REGISTRO. The calculation reads
            ' REGISTRO back from index 3.
            lvi = lvFiltroCentrosCosto.Items.Add("")
            lvi.SubItems.Add(oTABLA_CENTROS_COSTO.SELECT_CODIGO(registro_centro_costo))
            lvi.SubItems.Add(oTABLA_CENTROS_COSTO.SELECT_DESCRIPCION(registro_centro_costo))
            lvi.SubItems.Add(registro_centro_costo.ToString)
            ' New items start checked, so by default every listed center is included.
            lvi.Checked = True

        Else

            For Each rw As DataRow In subtbl.Rows
                PoblarArbolCentrosCostos2(rw("REGISTRO"), nivel + 1)
            Next

        End If
    End Sub

    ''' <summary>
    ''' A new depth changes which centers are listed, so the list is rebuilt and the old results are
    ''' disabled.
    ''' </summary>
    Private Sub txtNivel_centro_costo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles txtNivel_centro_costo.SelectedIndexChanged
        PoblarArbolCentrosCostos()
        PantallaToolStripButton.Enabled = False
        ExcelToolStripButton.Enabled = False
    End Sub

    ''' <summary>
    ''' Each change of Checked raises ItemCheck, which disables the results.
    ''' </summary>
    Private Sub CentrosCostoTodoToolStripButton1_Click(sender As Object, e As EventArgs) Handles CentrosCostoTodoToolStripButton1.Click
        For Each lvi As ListViewItem In lvFiltroCentrosCosto.Items
            lvi.Checked = True
        Next
    End Sub

    Private Sub CentrosCostoNingunoToolStripButton2_Click(sender As Object, e As EventArgs) Handles CentrosCostoNingunoToolStripButton2.Click
        For Each lvi As ListViewItem In lvFiltroCentrosCosto.Items
            lvi.Checked = False
        Next
    End Sub
    ''' <summary>
    ''' This handler and the ones below disable Pantalla and Excel whenever a filter changes. That
    ''' way ds can only be viewed or exported for the inputs it was calculated with.
    ''' </summary>
    Private Sub lvFiltroCentrosCosto_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles lvFiltroCentrosCosto.ItemCheck
        PantallaToolStripButton.Enabled = False
        ExcelToolStripButton.Enabled = False
    End Sub
    Private Sub txtFecha_desde_TextChanged(sender As Object, e As EventArgs) Handles txtFecha_desde.TextChanged
        PantallaToolStripButton.Enabled = False
        ExcelToolStripButton.Enabled = False
    End Sub

    Private Sub txtFecha_hasta_TextChanged(sender As Object, e As EventArgs) Handles txtFecha_hasta.TextChanged
        PantallaToolStripButton.Enabled = False
        ExcelToolStripButton.Enabled = False
    End Sub

    Private Sub txtNivel_cuenta_SelectedIndexChanged(sender As Object, e As EventArgs) Handles txtNivel_cuenta.SelectedIndexChanged
        PantallaToolStripButton.Enabled = False
        ExcelToolStripButton.Enabled = False
    End Sub

    Private Sub chkExluir_centro_costo_sin_movimiento_CheckedChanged(sender As Object, e As EventArgs) Handles chkExluir_centro_costo_sin_movimiento.CheckedChanged
        PantallaToolStripButton.Enabled = False
        ExcelToolStripButton.Enabled = False
    End Sub

    Private Sub chkExcluir_cuentas_sin_movimientos_CheckedChanged(sender As Object, e As EventArgs) Handles chkExcluir_cuentas_sin_movimientos.CheckedChanged
        PantallaToolStripButton.Enabled = False
        ExcelToolStripButton.Enabled = False
    End Sub

    ''' <summary>
    ''' The type is both a query filter and the value that CalculaCostoTotal receives, so the list
    ''' is rebuilt to show only centers of the new type.
    ''' </summary>
    Private Sub txtTipo_costo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles txtTipo_costo.SelectedIndexChanged
        PoblarArbolCentrosCostos()
        PantallaToolStripButton.Enabled = False
        ExcelToolStripButton.Enabled = False
    End Sub

    Private Sub dtpDesde_ValueChanged(sender As Object, e As EventArgs) Handles dtpDesde.ValueChanged

    End Sub
End Class
