' Builds Excel workbooks of weighbridge tickets for the form, either one worksheet per checked
' month or a single sheet with every ticket. Both export routines follow the same path. They ask
' for a target .XLSX path, start an Excel instance through Office Interop, write a company header
' from oTABLA_CUITS for REGISTRO_CUIT, and fill the rows from a SQL Server query wrapped around
' SQL_TIQUES_BASCULA. They then add SUM totals, save, close Excel and open the saved file. The
' query text reads the date text boxes directly, so those dates must parse before either export
' runs.
Imports Fenix_Datos_GT.mDB
Imports System.Data.SqlClient
Imports Fenix_Datos_GT

Partial Public Class frmListados_movimientos_compras_tiques_bascula
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes one worksheet per checked item in lvMeses, using the item's second column as the
    ''' month key. It returns early with a message if nothing is checked or if the save dialog is
    ''' cancelled, and in both cases no Excel instance is created.
    ''' </summary>
    Private Sub Excel_por_mes()
        Dim oXSave As New SaveFileDialog
        If lvMeses.CheckedItems.Count = 0 Then
            MessageBox.Show("Seleccione los proveedores.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If


        Dim RESULTADO As Boolean = True
        Dim RUTA As String = ""

        'Mostramos el dialogo.
        RUTA = "TIQUES BASCULA POR MES"
        ' The filter and default extension make the dialog offer only .XLSX names; the chosen path
        ' is later passed unchanged to SaveAs and Process.Start.
        oXSave.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        oXSave.DefaultExt = "XLSX"
        oXSave.FileName = RUTA
        ' SpecialFolder.Personal resolves to the user's Documents folder.
        oXSave.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)

        'Si no se presiono Cancel
        If oXSave.ShowDialog() <> DialogResult.Cancel Then
            RUTA = oXSave.FileName
        Else
            Exit Sub
        End If

        ProcesandoToolStripStatusLabel.Text = "Procesando..."
        Me.Cursor = Cursors.WaitCursor


        Dim app As Microsoft.Office.Interop.Excel.Application 'Creamos libro de Excel
        app = New Microsoft.Office.Interop.Excel.Application 'Guardar en nuestro libro
        Dim libro As Microsoft.Office.Interop.Excel.Workbook 'Creamos libro de Trabajo
        Dim hoja As Microsoft.Office.Interop.Excel.Worksheet 'Creamos hoja de Trabajo

        libro = app.Workbooks.Add


        ' With alerts off, SaveAs overwrites an existing file and Close discards the workbook,
        ' both without Excel prompts.
        app.DisplayAlerts = False ' Desactivamos las alertas


        For y As Integer = 0 To lvMeses.CheckedItems.Count - 1
            Dim LI As ListViewItem = lvMeses.CheckedItems(y)
            ' A new workbook already contains some sheets, so the first months reuse them by
            ' 1-based index. Later months add a sheet after the previous one, e.g. y = 3 with only
            ' three sheets adds a sheet after Worksheets(3).
            If libro.Worksheets.Count >= y + 1 Then
                hoja = libro.Worksheets(y + 1)
            Else
                hoja = libro.Worksheets.Add(, libro.Worksheets(y))
            End If

            ' Sheets are named by position ("1", "2", ...), not by month; the month text goes in
            ' A8 instead.
            hoja.Name = (y + 1).ToString
            hoja.Cells(1, 1) = oTABLA_CUITS.SELECT_NOMBRE(REGISTRO_CUIT)
            hoja.Cells(2, 1) = oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(REGISTRO_CUIT)
            ' The leading apostrophe makes Excel store the CUIT as text, so it is not converted to
            ' a number.
            hoja.Cells(3, 1) = "'CUIT: " & oTABLA_CUITS.SELECT_CUIT(REGISTRO_CUIT)
            hoja.Cells(5, 1) = "LISTADO DE TIQUES DE BASCULA POR MATERIA PRIMA (POR MES)"
            CType(hoja, Microsoft.Office.Interop.Excel._Worksheet).Range(hoja.Cells(5, 1), hoja.Cells(5, 1)).Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle

            hoja.Cells(6, 1) = "DESDE: " & txtFecha_desde.Text & " - HASTA: " & txtFecha_hasta.Text
            CType(hoja, Microsoft.Office.Interop.Excel._Worksheet).Range(hoja.Cells(6, 1), hoja.Cells(6, 1)).Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle
            ' Row 7 is filled only when a filter title is shown, otherwise it stays blank; the
            ' data always starts at row 9 regardless.
            If TituloFiltroToolStripStatusLabel.Text.Trim <> "" Then
                hoja.Cells(7, 1) = TituloFiltroToolStripStatusLabel.Text
            End If

            hoja.Cells(8, 1) = "MES : " & LI.SubItems(1).Text


            Dim fila As Integer = 9
            Dim dtCOMPRAS As New DataTable

            ' A connection and query are opened per month, so N checked months run N queries, each
            ' rebuilding SQL_TIQUES_BASCULA from the current text boxes.
            Using cn As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                Dim SQLQUERY As String

                ' The WHERE clause turns each ticket date into zero-padded month, slash and year
                ' text. Month 3 gives '03/' followed by the four-digit year, so the ListView
                ' subitem must use exactly that MM/YYYY text to match.
                SQLQUERY = "SELECT * FROM (" & SQL_TIQUES_BASCULA() & ") AS TIQUES_BASCULA WHERE RIGHT('00' + LTRIM(STR(MONTH(TIQUES_BASCULA.FECHA))), 2) + '/' + LTRIM(STR(YEAR(TIQUES_BASCULA.FECHA))) = @MES ORDER BY TIQUES_BASCULA.FECHA, TIQUES_BASCULA.NUMERO_BASCULA, TIQUES_BASCULA.NUMERO_TIQUE"

                Using da As New SqlDataAdapter(SQLQUERY, cn)
                    ' The month key is sent as a parameter, while the rest of the query is
                    ' concatenated text from SQL_TIQUES_BASCULA.
                    da.SelectCommand.Parameters.AddWithValue("@MES", LI.SubItems(1).Text)
                    da.Fill(dtCOMPRAS)
                End Using
            End Using


            'Estilos de CUERPO
            Dim ERangoCUERPO As Microsoft.Office.Interop.Excel.Range = CType(hoja, Microsoft.Office.Interop.Excel._Worksheet).Range(hoja.Cells(fila, 1), hoja.Cells(fila, dtCOMPRAS.Columns.Count))
            ' The styled range is only the header row (row 9) across as many columns as the query
            ' returned; it gets top alignment and top and bottom borders.
            ERangoCUERPO.VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignTop

            With ERangoCUERPO.Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeTop)
                .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
            End With


            With ERangoCUERPO.Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)
                .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
            End With


            ' Column names from the result become the header texts in row 9, so renaming a column
            ' in the query changes the sheet heading.
            For i As Integer = 0 To dtCOMPRAS.Columns.Count - 1
                hoja.Cells(fila, i + 1) = dtCOMPRAS.Columns(i).ColumnName
            Next

            'Movimientos_compras
            For Register As Integer = 0 To dtCOMPRAS.Rows.Count - 1
                For i As Integer = 0 To dtCOMPRAS.Columns.Count - 1
                    ' Data rows start at row 10, so row 9 + 1 + Register; cells are written one by
                    ' one through Interop.
                    hoja.Cells(fila + 1 + Register, i + 1) = dtCOMPRAS.Rows(Register).Item(i)
                Next
            Next

            'Totales
            CType(hoja, Microsoft.Office.Interop.Excel._Worksheet).Range(hoja.Cells(fila + dtCOMPRAS.Rows.Count + 1, dtCOMPRAS.Columns("PESO_NETO2").Ordinal + 1), hoja.Cells(fila + dtCOMPRAS.Rows.Count + 1, dtCOMPRAS.Columns("PESO_NETO2").Ordinal + 1)).FormulaR1C1 = "=SUM(R[-" & CStr(Math.Max(dtCOMPRAS.Rows.Count, 1)) & "]C:R[-1]C)"
            CType(hoja, Microsoft.Office.Interop.Excel._Worksheet).Range(hoja.Cells(fila + dtCOMPRAS.Rows.Count + 1, dtCOMPRAS.Columns("PESO_NETO2").Ordinal + 1), hoja.Cells(fila + dtCOMPRAS.Rows.Count + 1, dtCOMPRAS.Columns("PESO_NETO2").Ordinal + 1)).NumberFormat = "###,###,##0.00"

            ' The total row is 9 + Rows.Count + 1, and R1C1 relative references make each column
            ' sum its own data. With 5 rows the total sits in row 15 as =SUM(R[-5]C:R[-1]C),
            ' covering rows 10-14. Math.Max keeps the offset at least 1, so with no rows the
            ' formula points at the header row. Setting it on the IMPORTE_TOTAL..IMPORTE_TOTAL2
            ' range gives every column in between its own sum. The PESO_NETO2, IMPORTE_TOTAL and
            ' IMPORTE_TOTAL2 columns must exist, or Columns(...) returns Nothing and .Ordinal
            ' throws.
            CType(hoja, Microsoft.Office.Interop.Excel._Worksheet).Range(hoja.Cells(fila + dtCOMPRAS.Rows.Count + 1, dtCOMPRAS.Columns("IMPORTE_TOTAL").Ordinal + 1), hoja.Cells(fila + dtCOMPRAS.Rows.Count + 1, dtCOMPRAS.Columns("IMPORTE_TOTAL2").Ordinal + 1)).FormulaR1C1 = "=SUM(R[-" & CStr(Math.Max(dtCOMPRAS.Rows.Count, 1)) & "]C:R[-1]C)"
            CType(hoja, Microsoft.Office.Interop.Excel._Worksheet).Range(hoja.Cells(fila + dtCOMPRAS.Rows.Count + 1, dtCOMPRAS.Columns("IMPORTE_TOTAL").Ordinal + 1), hoja.Cells(fila + dtCOMPRAS.Rows.Count + 1, dtCOMPRAS.Columns("IMPORTE_TOTAL2").Ordinal + 1)).NumberFormat = "###,###,##0.00"


            'Borde superior
            With CType(hoja, Microsoft.Office.Interop.Excel._Worksheet).Range(hoja.Cells(fila + dtCOMPRAS.Rows.Count, 1), hoja.Cells(fila + dtCOMPRAS.Rows.Count, dtCOMPRAS.Columns.Count)).Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)
                ' Row 9 + Rows.Count is the last data row (or the header row when empty), and its
                ' bottom edge draws the line just above the totals.
                .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
            End With

            ' AutoFit is measured over the header, data and total rows across every sheet column,
            ' so the title lines in rows 1-8 do not widen column A.
            CType(hoja, Microsoft.Office.Interop.Excel._Worksheet).Range(hoja.Cells(fila, 1), hoja.Cells(fila + dtCOMPRAS.Rows.Count + 1, hoja.Columns.Count)).Columns.AutoFit()

        Next y


        Me.Cursor = Cursors.Default

        ' A failed save, e.g. a file locked by another program, is reported and clears RESULTADO
        ' so the file is not opened afterwards.
        Try
            libro.SaveAs(RUTA)
            RESULTADO = True
        Catch ex As Exception
            RESULTADO = False
            MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


        ' The workbook is closed and Excel is quit whether or not the save worked.
        libro.Close()
        app.Quit()
        app = Nothing


        'Abrimos el archivo 
        If RESULTADO Then Process.Start(RUTA)
        ' Process.Start opens the saved file through its shell association, normally in Excel; the
        ' status text is then cleared on both outcomes.
        ProcesandoToolStripStatusLabel.Text = ""
    End Sub

    ''' <summary>
    ''' Exports every ticket returned by SQL_TIQUES_BASCULA to one sheet with no month split. The
    ''' layout, totals, save and open steps are the same as in Excel_por_mes, but the early exit
    ''' depends on lvChacra having a checked item.
    ''' </summary>
    Private Sub Excel_no_agrupado()
        Dim oXSave As New SaveFileDialog
        If lvChacra.CheckedItems.Count = 0 Then
            MessageBox.Show("Seleccione los proveedores.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If


        Dim RESULTADO As Boolean = True
        Dim RUTA As String = ""

        'Mostramos el dialogo.
        RUTA = "TIQUES BASCULA"
        oXSave.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        oXSave.DefaultExt = "XLSX"
        oXSave.FileName = RUTA
        oXSave.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)

        'Si no se presiono Cancel
        If oXSave.ShowDialog() <> DialogResult.Cancel Then
            RUTA = oXSave.FileName
        Else
            Exit Sub
        End If

        ProcesandoToolStripStatusLabel.Text = "Procesando..."
        Me.Cursor = Cursors.WaitCursor

        Dim app As Microsoft.Office.Interop.Excel.Application 'Creamos libro de Excel
        app = New Microsoft.Office.Interop.Excel.Application 'Guardar en nuestro libro
        Dim libro As Microsoft.Office.Interop.Excel.Workbook 'Creamos libro de Trabajo
        Dim hoja As Microsoft.Office.Interop.Excel.Worksheet 'Creamos hoja de Trabajo
        libro = app.Workbooks.Add
        app.DisplayAlerts = False ' Desactivamos las alertas

        ' Only the first worksheet is used; any other default sheets stay empty in the saved file.
        hoja = libro.Worksheets(1)


        hoja.Cells(1, 1) = oTABLA_CUITS.SELECT_NOMBRE(REGISTRO_CUIT)
        hoja.Cells(2, 1) = oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(REGISTRO_CUIT)
        hoja.Cells(3, 1) = "'CUIT: " & oTABLA_CUITS.SELECT_CUIT(REGISTRO_CUIT)
        hoja.Cells(5, 1) = "LISTADO DE TIQUES DE BASCULA POR MATERIA PRIMA"
        CType(hoja, Microsoft.Office.Interop.Excel._Worksheet).Range(hoja.Cells(5, 1), hoja.Cells(5, 1)).Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle

        hoja.Cells(6, 1) = "DESDE: " & txtFecha_desde.Text & " - HASTA: " & txtFecha_hasta.Text
        CType(hoja, Microsoft.Office.Interop.Excel._Worksheet).Range(hoja.Cells(6, 1), hoja.Cells(6, 1)).Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle

        If TituloFiltroToolStripStatusLabel.Text.Trim <> "" Then
            hoja.Cells(7, 1) = TituloFiltroToolStripStatusLabel.Text
        End If


        Dim fila As Integer = 9
        Dim dtCOMPRAS As New DataTable

        Using cn As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim SQLQUERY As String

            ' Unlike the monthly export there is no month condition, so one query returns the
            ' whole range, ordered by date, weighbridge number and ticket number.
            SQLQUERY = "SELECT * FROM (" & SQL_TIQUES_BASCULA() & ") AS TIQUES_BASCULA ORDER BY TIQUES_BASCULA.FECHA, TIQUES_BASCULA.NUMERO_BASCULA, TIQUES_BASCULA.NUMERO_TIQUE"

            Using da As New SqlDataAdapter(SQLQUERY, cn)
                ' Fill opens and closes the connection itself when it is not already open.
                da.Fill(dtCOMPRAS)
            End Using
        End Using

        'Estilos de CUERPO
        Dim ERangoCUERPO As Microsoft.Office.Interop.Excel.Range = CType(hoja, Microsoft.Office.Interop.Excel._Worksheet).Range(hoja.Cells(fila, 1), hoja.Cells(fila, dtCOMPRAS.Columns.Count))
        ERangoCUERPO.VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignTop

        With ERangoCUERPO.Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeTop)
            .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
            .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
        End With


        With ERangoCUERPO.Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)
            .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
            .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
        End With


        For i As Integer = 0 To dtCOMPRAS.Columns.Count - 1
            hoja.Cells(fila, i + 1) = dtCOMPRAS.Columns(i).ColumnName
        Next

        'Movimientos_compras
        For Register As Integer = 0 To dtCOMPRAS.Rows.Count - 1
            For i As Integer = 0 To dtCOMPRAS.Columns.Count - 1
                hoja.Cells(fila + 1 + Register, i + 1) = dtCOMPRAS.Rows(Register).Item(i)
            Next
        Next

        'Totales
        CType(hoja, Microsoft.Office.Interop.Excel._Worksheet).Range(hoja.Cells(fila + dtCOMPRAS.Rows.Count + 1, dtCOMPRAS.Columns("PESO_NETO2").Ordinal + 1), hoja.Cells(fila + dtCOMPRAS.Rows.Count + 1, dtCOMPRAS.Columns("PESO_NETO2").Ordinal + 1)).FormulaR1C1 = "=SUM(R[-" & CStr(Math.Max(dtCOMPRAS.Rows.Count, 1)) & "]C:R[-1]C)"
        CType(hoja, Microsoft.Office.Interop.Excel._Worksheet).Range(hoja.Cells(fila + dtCOMPRAS.Rows.Count + 1, dtCOMPRAS.Columns("PESO_NETO2").Ordinal + 1), hoja.Cells(fila + dtCOMPRAS.Rows.Count + 1, dtCOMPRAS.Columns("PESO_NETO2").Ordinal + 1)).NumberFormat = "###,###,##0.00"

        ' Same total layout as the monthly sheets: for 5 data rows in rows 10-14, row 15 gets
        ' =SUM(R[-5]C:R[-1]C) under PESO_NETO2 and under each column from IMPORTE_TOTAL to
        ' IMPORTE_TOTAL2.
        CType(hoja, Microsoft.Office.Interop.Excel._Worksheet).Range(hoja.Cells(fila + dtCOMPRAS.Rows.Count + 1, dtCOMPRAS.Columns("IMPORTE_TOTAL").Ordinal + 1), hoja.Cells(fila + dtCOMPRAS.Rows.Count + 1, dtCOMPRAS.Columns("IMPORTE_TOTAL2").Ordinal + 1)).FormulaR1C1 = "=SUM(R[-" & CStr(Math.Max(dtCOMPRAS.Rows.Count, 1)) & "]C:R[-1]C)"
        CType(hoja, Microsoft.Office.Interop.Excel._Worksheet).Range(hoja.Cells(fila + dtCOMPRAS.Rows.Count + 1, dtCOMPRAS.Columns("IMPORTE_TOTAL").Ordinal + 1), hoja.Cells(fila + dtCOMPRAS.Rows.Count + 1, dtCOMPRAS.Columns("IMPORTE_TOTAL2").Ordinal + 1)).NumberFormat = "###,###,##0.00"

        'Borde superior
        With CType(hoja, Microsoft.Office.Interop.Excel._Worksheet).Range(hoja.Cells(fila + dtCOMPRAS.Rows.Count, 1), hoja.Cells(fila + dtCOMPRAS.Rows.Count, dtCOMPRAS.Columns.Count)).Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)
            .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
            .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
        End With

        ' AutoFit covers rows 9 through the total row only, so the long header texts above do not
        ' drive the column widths.
        CType(hoja, Microsoft.Office.Interop.Excel._Worksheet).Range(hoja.Cells(fila, 1), hoja.Cells(fila + dtCOMPRAS.Rows.Count + 1, hoja.Columns.Count)).Columns.AutoFit()

        Me.Cursor = Cursors.Default
        Try
            libro.SaveAs(RUTA)
            RESULTADO = True
        Catch ex As Exception
            RESULTADO = False
            MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


        ' Excel is shut down before the file is opened by the shell, so the new window is
        ' independent of this instance.
        libro.Close()
        app.Quit()
        app = Nothing


        'Abrimos el archivo 
        If RESULTADO Then Process.Start(RUTA)
        ProcesandoToolStripStatusLabel.Text = ""
    End Sub
    ''' <summary>
    ''' Checks that both date boxes parse with the current culture and returns False at the first
    ''' one that does not. Passing True suppresses the message boxes for silent checks.
    ''' SQL_TIQUES_BASCULA calls Date.Parse on the same boxes, which throws on text this function
    ''' rejects.
    ''' </summary>
    Private Function ValidaParametros(Optional desactivar_messagebox As Boolean = False) As Boolean
        Dim fecha As DateTime
        If DateTime.TryParse(Me.txtFecha_desde.Text, fecha) = False Then
            If Not desactivar_messagebox Then MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If
        If DateTime.TryParse(Me.txtFecha_hasta.Text, fecha) = False Then
            If Not desactivar_messagebox Then MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Appends the filters to oTIQUES_BASCULA.SQL: this CUIT, not cancelled, and dates from desde
    ''' to hasta formatted as yyyyMMdd literals. It then adds SQL_PARAMETROS_BUSCAR after a final
    ''' AND, so the base SQL must have no WHERE of its own and SQL_PARAMETROS_BUSCAR must be a
    ''' complete predicate.
    ''' </summary>
    Private Function SQL_TIQUES_BASCULA() As String
        Return oTIQUES_BASCULA.SQL & _
                " WHERE TIQUES_BASCULA.REGISTRO_CUIT = " & REGISTRO_CUIT & _
                " AND TIQUES_BASCULA.ANULADO = 0" & _
                " AND TIQUES_BASCULA.FECHA >= ' " & Format(Date.Parse(txtFecha_desde.Text), "yyyyMMdd") & "'" & _
                " AND TIQUES_BASCULA.FECHA <= ' " & Format(Date.Parse(txtFecha_hasta.Text), "yyyyMMdd") & "'" & _
                " AND " & SQL_PARAMETROS_BUSCAR
    End Function


    ''' <summary>
    ''' Checks every item in the list on the current tab: 0 proveedores, 1 materia prima, 2
    ''' cuadrilleros, 3 chacra, 4 meses. Any other tab index leaves all lists unchanged.
    ''' </summary>
    Private Sub SeleccionarTodoToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles SeleccionarTodoToolStripButton.Click
        Select Case Me.tc.SelectedIndex
            Case 0
                For Each Item As ListViewItem In Me.lvProveedores.Items
                    Item.Checked = True
                Next
            Case 1
                For Each Item As ListViewItem In Me.lvMateriaPrima.Items
                    Item.Checked = True
                Next

            Case 2
                For Each Item As ListViewItem In Me.lvCuadrilleros.Items
                    Item.Checked = True
                Next
            Case 3
                For Each Item As ListViewItem In Me.lvChacra.Items
                    Item.Checked = True
                Next
            Case 4
                For Each Item As ListViewItem In Me.lvMeses.Items
                    Item.Checked = True
                Next

        End Select
    End Sub


End Class
