' Exports one cuadrillero's non-annulled báscula tickets for a date range to a new Excel workbook
' and then opens it, alongside the parameter checks and list-selection handlers of the same form.
' Excel_no_agrupado writes a company header, fills a DataTable from SQL Server, copies it cell by
' cell from row 9 down and appends SUM formulas under the weight and amount columns. The
' harvester-type handler and ValidaParametros keep the cuadrillero inputs consistent with the
' chosen harvester type. Excel_no_agrupado and SQL_TIQUES_BASCULA call Date.Parse on the date
' boxes without checking them, so bad text throws unless ValidaParametros has rejected it first.
' The select and deselect buttons act on whichever tab of tc is showing.
Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT.mTablas
Imports Fenix_Datos_GT.Module2
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Datos_GT.oTIQUES_BASCULA
Imports Fenix_Datos_GT.oTABLA_CUADRILLEROS
Imports Fenix_Datos_GT.oTABLA_CONSTANTES
Imports Fenix_Datos_GT.oTABLA_GRUPOS_TIPOS_PRODUCTOS
Imports Fenix_Datos_GT.oTABLA_CUITS
Imports Fenix_Datos_GT.oTABLA_DATOS_SUPERMERCADOS
Imports Fenix_Datos_GT.oTABLA_PRODUCTOS
Imports Fenix_Mensajes_Pantalla

Partial Public Class frmListados_movimientos_compras_tiques_bascula_cuadrillero
    Inherits System.Windows.Forms.Form

#Region "DECLARACIONES"

#End Region

    ''' <summary>
    ''' Builds the report in a hidden Excel instance, saves it to the path picked in the save dialog
    ''' and opens the saved file only if the save succeeded.
    ''' </summary>
    Private Sub Excel_no_agrupado()
        Dim ofd As New SaveFileDialog()
        Dim continuar_impresion As Boolean = True
        Dim RUTA_GUARDAR_EXCEL As String = ""

        ' At least one lvChacra item must be checked, otherwise the method returns before any
        ' dialog or Excel instance is created.
        If lvChacra.CheckedItems.Count = 0 Then
            MessageBox.Show("Seleccione los proveedores.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If

        RUTA_GUARDAR_EXCEL = "TIQUES BASCULA"
        ofd.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        ofd.DefaultExt = "XLSX"
        ofd.FileName = RUTA_GUARDAR_EXCEL
        ofd.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        ' Any dialog result other than Cancel proceeds, and the chosen path replaces the default
        ' file name.
        If ofd.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            RUTA_GUARDAR_EXCEL = ofd.FileName


            'comienza proceso
            ProcesandoToolStripStatusLabel.Text = "Procesando..."
            Cursor = Cursors.WaitCursor

            'creamos las variables
            Dim oExcel As New Microsoft.Office.Interop.Excel.Application
            ' Starts as Nothing so the Finally block closes a workbook only if Workbooks.Add ran.
            Dim oBooks As Microsoft.Office.Interop.Excel.Workbook = Nothing
            Dim oSheet As Microsoft.Office.Interop.Excel.Worksheet
            Try

            'abrimos el libro
            oBooks = oExcel.Workbooks.Add

            'le decimos que no nos muestre alertas
            oExcel.DisplayAlerts = False

            'seleccionamos la hoja del libro de Excel
            oSheet = oBooks.Worksheets.Item(1)
            With oSheet
                ' Rows 1 to 3 hold the name, address and CUIT of the company record selected by
                ' the current REGISTRO_CUIT.
                .Cells(1, 1) = oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT)
                .Cells(2, 1) = oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(mDB.REGISTRO_CUIT)
                ' The leading apostrophe makes Excel keep the CUIT line as literal text.
                .Cells(3, 1) = "'" & "CUIT: " & oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT)
                .Cells(5, 1) = "LISTADO DE TIQUES DE BASCULA POR CUADRILLERO: " & txtNombre.Text
                .Range(.Cells(5, 1), .Cells(5, 1)).Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle
                .Cells(6, 1) = "DESDE: " & txtFecha_desde.Text & " - HASTA: " & txtFecha_hasta.Text
                .Range(.Cells(6, 1), .Cells(6, 1)).Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle
                ' Row 7 is written only when a filter title is shown, and row 8 stays blank, so
                ' the table always starts at row 9.
                If TituloFiltroToolStripStatusLabel.Text.Trim <> "" Then
                    .Cells(7, 1) = TituloFiltroToolStripStatusLabel.Text
                End If
            End With

            'configuramos la hoja de excel
            Dim numero_fila_comienzo As Integer = 9
            Dim dt As New DataTable
            Using DBCon As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                ' Only the cuadrillero number is a parameter. The dates are inserted as yyyyMMdd
                ' text literals, and rows are ordered by date and then by REGISTRO.
                Dim SQL As String = oTIQUES_BASCULA.SQL & " WHERE TIQUES_BASCULA.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND TIQUES_BASCULA.ANULADO = 0 AND TIQUES_BASCULA.NUMERO_CUADRILLERO = @NUMERO_CUADRILLERO AND TIQUES_BASCULA.FECHA >= '" & Format(Date.Parse(txtFecha_desde.Text), "yyyyMMdd") & "' AND TIQUES_BASCULA.FECHA <= '" & Format(Date.Parse(txtFecha_hasta.Text), "yyyyMMdd") & "' ORDER BY TIQUES_BASCULA.FECHA, TIQUES_BASCULA.REGISTRO"

                Using Adaptador As New SqlClient.SqlDataAdapter(SQL, DBCon)
                    Adaptador.SelectCommand.Parameters.AddWithValue("@NUMERO_CUADRILLERO", txtNumero_cuadrillero.Text)
                    Adaptador.Fill(dt)
                End Using
            End Using
            With oSheet
                ' The header band spans as many columns as the query returned, so adding columns
                ' to oTIQUES_BASCULA.SQL widens it automatically.
                With .Range(.Cells(numero_fila_comienzo, 1), .Cells(numero_fila_comienzo, dt.Columns.Count)) 'cabeceras de la tabla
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
                For i = 0 To dt.Columns.Count - 1
                    .Cells(numero_fila_comienzo, i + 1) = dt.Columns(i).ColumnName
                Next
                ' Data row fila goes to sheet row numero_fila_comienzo + 1 + fila, so the first
                ' ticket lands on row 10.
                For fila = 0 To dt.Rows.Count - 1
                    For columna = 0 To dt.Columns.Count - 1
                        .Cells(numero_fila_comienzo + 1 + fila, columna + 1) = dt.Rows(fila)(columna)
                    Next
                Next
                ' The total goes one row below the data, in the PESO_NETO2 column, which must
                ' exist in the result. With 3 rows the data fill rows 10 to 12, and row 13 gets
                ' =SUM(R[-3]C:R[-1]C), covering rows 10 to 12. With no rows, Math.Max keeps the
                ' offset at 1, so the formula points at the header row directly above.
                .Range(.Cells(numero_fila_comienzo + dt.Rows.Count + 1, dt.Columns("PESO_NETO2").Ordinal + 1), .Cells(numero_fila_comienzo + dt.Rows.Count + 1, dt.Columns("PESO_NETO2").Ordinal + 1)).FormulaR1C1 = "=SUM(R[-" & Math.Max(dt.Rows.Count, 1) & "]C:R[-1]C)"
                .Range(.Cells(numero_fila_comienzo + dt.Rows.Count + 1, dt.Columns("PESO_NETO2").Ordinal + 1), .Cells(numero_fila_comienzo + dt.Rows.Count + 1, dt.Columns("PESO_NETO2").Ordinal + 1)).NumberFormat = "###,###,##0.00"
                ' The range runs from IMPORTE_TOTAL to IMPORTE_TOTAL2 by column position, so every
                ' column lying between them in the query also gets the relative SUM and number
                ' format.
                .Range(.Cells(numero_fila_comienzo + dt.Rows.Count + 1, dt.Columns("IMPORTE_TOTAL").Ordinal + 1), .Cells(numero_fila_comienzo + dt.Rows.Count + 1, dt.Columns("IMPORTE_TOTAL2").Ordinal + 1)).FormulaR1C1 = "=SUM(R[-" & Math.Max(dt.Rows.Count, 1) & "]C:R[-1]C)"
                .Range(.Cells(numero_fila_comienzo + dt.Rows.Count + 1, dt.Columns("IMPORTE_TOTAL").Ordinal + 1), .Cells(numero_fila_comienzo + dt.Rows.Count + 1, dt.Columns("IMPORTE_TOTAL2").Ordinal + 1)).NumberFormat = "###,###,##0.00"
                ' Draws a bottom border under the last data row, which is the header row itself
                ' when the query returns nothing.
                With .Range(.Cells(numero_fila_comienzo + dt.Rows.Count, 1), .Cells(numero_fila_comienzo + dt.Rows.Count, dt.Columns.Count)).Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)
                    .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                    .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
                End With
                ' .Columns.Count here is the worksheet's full column count, so AutoFit covers
                ' every sheet column from the header row to the totals row.
                .Range(.Cells(numero_fila_comienzo, 1), .Cells(numero_fila_comienzo + dt.Rows.Count + 1, .Columns.Count)).Columns.AutoFit()
            End With

            Cursor = Cursors.Default
            ' A failed save only shows the error and clears continuar_impresion, so the missing
            ' file is not opened. Other exceptions in the outer Try have no Catch and propagate
            ' after the Finally cleanup.
            Try
                oBooks.SaveAs(RUTA_GUARDAR_EXCEL)
                continuar_impresion = True
            Catch ex As Exception
                continuar_impresion = False
                MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            Finally
                ' Runs whether or not the export threw, resetting the cursor and status and
                ' shutting Excel so no instance is left running.
                Cursor = Cursors.Default
                ProcesandoToolStripStatusLabel.Text = ""
                'cerramos el libro
                If oBooks IsNot Nothing Then oBooks.Close()

                'cerramos el libro de Excel
                oExcel.Quit()
                ' Drops the reference after Quit, so the Excel object is not reused after
                ' shutdown.
                oExcel = Nothing
            End Try
            If continuar_impresion Then
                ' Opens the saved workbook through the shell, with whatever program is associated
                ' with .XLSX files.
                Process.Start(RUTA_GUARDAR_EXCEL)
            End If

            ProcesandoToolStripStatusLabel.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Enables the cuadrillero number box and its search button only for the Cuadrillero type.
    ''' SelectedValue is Nothing while the combo is being bound, so the handler exits early then.
    ''' </summary>
    Private Sub txtTipo_cosechador_SelectedIndexChanged(sender As Object, e As EventArgs) Handles txtTipo_cosechador.SelectedIndexChanged
        If txtTipo_cosechador.SelectedValue Is Nothing Then
            Exit Sub
        End If

        ' Types other than Cuadrillero and Maquinas match no Case and leave the controls as they
        ' were.
        Select Case CByte(txtTipo_cosechador.SelectedValue)
            Case TiposCosechadorENUM.Cuadrillero
                txtNumero_cuadrillero.Enabled = True
                cmdBuscarCuadrillero.Enabled = True
            Case TiposCosechadorENUM.Maquinas
                txtNumero_cuadrillero.Enabled = False
                cmdBuscarCuadrillero.Enabled = False
        End Select

    End Sub

    ''' <summary>
    ''' Checks the inputs in order and returns False at the first failure. Passing True skips the
    ''' message and the focus change, for silent checks.
    ''' </summary>
    Private Function ValidaParametros(Optional ByVal desactivar_messagebox As Boolean = False) As Boolean
        If txtTipo_cosechador.SelectedValue Is Nothing Then
            If desactivar_messagebox = False Then
                oMessageBox.MostrarError("Tipo de cosechador inválido.", nombre_modulo, "", Nothing)
                txtTipo_cosechador.Focus()
            End If
            Return False
        End If
        Dim numero_cuadrillero As Integer
        ' And evaluates both operands, so TryParse always runs, but the result can only fail the
        ' check when the type is Cuadrillero.
        If CByte(txtTipo_cosechador.SelectedValue) = TiposCosechadorENUM.Cuadrillero And
            Not Integer.TryParse(txtNumero_cuadrillero.Text, numero_cuadrillero) Then
            If desactivar_messagebox = False Then
                oMessageBox.MostrarError("Número de cuadrillero inválido.", nombre_modulo, "", Nothing)
                txtNumero_cuadrillero.Focus()
            End If
            Return False
        End If

        ' Reuses the number parsed by the previous check. Because And is not short-circuiting,
        ' EXISTE is queried even when the type is Maquinas, though its result only matters for
        ' Cuadrillero.
        If CByte(txtTipo_cosechador.SelectedValue) = TiposCosechadorENUM.Cuadrillero And
            Not oTABLA_CUADRILLEROS.EXISTE(numero_cuadrillero) Then
            If desactivar_messagebox = False Then
                oMessageBox.MostrarError("Número de cuadrillero inexistente.", nombre_modulo, "", Nothing)
                txtNumero_cuadrillero.Focus()
            End If
            Return False
        End If

        Dim fecha_desde As Date
        Dim fecha_hasta As Date

        ' The date checks leave focus where it is and do not compare desde with hasta, so an
        ' inverted range passes validation.
        If Date.TryParse(txtFecha_desde.Text, fecha_desde) = False Then
            If desactivar_messagebox = False Then
                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            Return False
        End If
        If Date.TryParse(txtFecha_hasta.Text, fecha_hasta) = False Then
            If desactivar_messagebox = False Then
                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Selecting all the text on focus lets a new date overwrite the old one as it is typed.
    ''' </summary>
    Private Sub txtFecha_desde_GotFocus(sender As Object, e As EventArgs) Handles txtFecha_desde.GotFocus
        txtFecha_desde.SelectAll()
    End Sub

    Private Sub txtFecha_desde_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFecha_desde.KeyPress
        ' Keystroke filtering is delegated to the shared KeyPressed routine in date mode, and both
        ' date boxes use the same rule.
        KeyPressed(e, KeyPressedENUM.Fecha)
    End Sub

    Private Sub txtFecha_hasta_GotFocus(sender As Object, e As EventArgs) Handles txtFecha_hasta.GotFocus
        txtFecha_hasta.SelectAll()
    End Sub

    Private Sub txtFecha_hasta_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFecha_hasta.KeyPress
        KeyPressed(e, KeyPressedENUM.Fecha)
    End Sub

    ''' <summary>
    ''' Unlike the query in Excel_no_agrupado, this one also fixes TIPO_COSECHADOR to Cuadrillero
    ''' and inlines the number. It ends with " AND ", so SQL_PARAMETROS_BUSCAR must supply a
    ''' complete condition. Integer.Parse and Date.Parse throw on invalid text.
    ''' </summary>
    Private Function SQL_TIQUES_BASCULA() As String
        Return oTIQUES_BASCULA.SQL & " WHERE TIQUES_BASCULA.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT _
               & " AND TIQUES_BASCULA.ANULADO = 0" _
               & " AND TIQUES_BASCULA.TIPO_COSECHADOR = " & TiposCosechadorENUM.Cuadrillero _
               & " AND TIQUES_BASCULA.NUMERO_CUADRILLERO = " & Integer.Parse(txtNumero_cuadrillero.Text) &
               " AND TIQUES_BASCULA.FECHA >= ' " & Format(Date.Parse(txtFecha_desde.Text), "yyyyMMdd") &
               "' AND TIQUES_BASCULA.FECHA <= ' " & Format(Date.Parse(txtFecha_hasta.Text), "yyyyMMdd") & "' AND " _
               & SQL_PARAMETROS_BUSCAR
    End Function

    ''' <summary>
    ''' The tab index chooses the list to check: 0 is proveedores, 1 materia prima, 2 chacras and 3
    ''' meses. Any other tab does nothing.
    ''' </summary>
    Private Sub SeleccionarTodoToolStripButton_Click(sender As Object, e As EventArgs) Handles SeleccionarTodoToolStripButton.Click
        Select Case tc.SelectedIndex
            Case 0
                For Each item As ListViewItem In lvProveedores.Items
                    item.Checked = True
                Next
            Case 1
                For Each item As ListViewItem In lvMateriaPrima.Items
                    item.Checked = True
                Next
            Case 2
                For Each item As ListViewItem In lvChacra.Items
                    item.Checked = True
                Next
            Case 3
                For Each item As ListViewItem In lvMeses.Items
                    item.Checked = True
                Next
            Case Else
                Return
        End Select
    End Sub

    ''' <summary>
    ''' Mirrors the select-all handler with the same tab-to-list mapping, unchecking every item
    ''' instead.
    ''' </summary>
    Private Sub DeseleccionarTodoToolStripButton_Click(sender As Object, e As EventArgs) Handles DeseleccionarTodoToolStripButton.Click
        Select Case tc.SelectedIndex
            Case 0
                For Each item As ListViewItem In lvProveedores.Items
                    item.Checked = False
                Next
            Case 1
                For Each item As ListViewItem In lvMateriaPrima.Items
                    item.Checked = False
                Next
            Case 2
                For Each item As ListViewItem In lvChacra.Items
                    item.Checked = False
                Next
            Case 3
                For Each item As ListViewItem In lvMeses.Items
                    item.Checked = False
                Next
            Case Else
                Return
        End Select
    End Sub

End Class
