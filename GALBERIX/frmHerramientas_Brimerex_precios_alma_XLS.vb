' Exports product prices from a folder of dBASE/Visual FoxPro tables to an Excel workbook, limited
' to products whose last-update date falls in a chosen range. The start button handler runs the
' whole flow in order: it validates the list choice and dates, reads PRODUCTO through OLE DB, asks
' for a target file, and fills a worksheet through Excel interop. It then resolves each barcode to
' an item code through oTABLA_ITEMS_VENTA, saves the workbook and opens it. The date pickers only
' copy their value into the text boxes the handler parses.
Imports System.Data
Imports System.Data.SqlClient
Imports Fenix_Datos_GT

Public Class frmHerramientas_Brimerex_precios_alma_XLS

    ''' <summary>
    ''' Rebuilt on every click from the folder typed in txtPathDBFs, so the Data Source is a
    ''' directory whose DBF files act as tables.
    ''' </summary>
    Dim sConnDBF As String

    Private Sub CalculoToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IniciarToolStripButton1.Click

        Dim dFechaA As Date

        ' The list choice decides both the default file name and how the price column is computed.
        If RadioButton1.Checked = False And RadioButton2.Checked = False Then
            MessageBox.Show("Seleccione la lista de precios.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' dFechaA is only a scratch target; both texts are parsed again at the query, so passing
        ' both checks here keeps those later Date.Parse calls from throwing.
        If Date.TryParse(txtFecha_desde.Text, dFechaA) = False Then
            Call Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("Fecha inválida.", "HERRAMIENTAS > EXPORTAR PRECIOS DBF", "", Nothing)
            txtFecha_desde.Focus()
            Exit Sub
        End If

        If Date.TryParse(txtFecha_hasta.Text, dFechaA) = False Then
            Call Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("Fecha inválida.", "HERRAMIENTAS > EXPORTAR PRECIOS DBF", "", Nothing)
            txtFecha_hasta.Focus()
            Exit Sub
        End If


        sConnDBF = "Provider=vfpoledb.1; Data Source = " & txtPathDBFs.Text _
                & ";Persist Security Info=False;Extended Properties = ""dBASE IV"""

        Dim dt As New DataTable

        Try
            Using oConnDBF As New OleDb.OleDbConnection(sConnDBF)

                oConnDBF.Open()
                ' Both bounds are inclusive and are written as Visual FoxPro strict date literals
                ' {^yyyy/MM/dd}, so the filter does not depend on the DBF engine's date settings.
                Using cmdDBF As New OleDb.OleDbDataAdapter("SELECT * FROM PRODUCTO WHERE FECULTIM >= {^" &
                                                           Format(Date.Parse(txtFecha_desde.Text), "yyyy/MM/dd") &
                                                           "} AND FECULTIM <= {^" &
                                                           Format(Date.Parse(txtFecha_hasta.Text), "yyyy/MM/dd") & "}", oConnDBF)
                    cmdDBF.Fill(dt)
                End Using
            End Using


        Catch ex As Exception
            ' Any failure opening the folder or reading PRODUCTO stops here, before a file dialog
            ' or Excel instance exists.
            MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try


        ' An empty range ends the process without creating a workbook.
        If dt.Rows.Count = 0 Then
            Call _
               Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("No se encontraron registros.", "HERRAMIENTAS > EXPORTAR PRECIOS A EXCEL",
                                                          "Puede que en las fechas desde y hasta indicadas no hubieron actualizaciones de precio.",
                                                                Nothing)
            Exit Sub
        Else
            RegistrosToolStripStatusLabel1.Text = "Registros encontrados: " & dt.Rows.Count.ToString
        End If

        ' oListaIDError remembers item codes already written so a later row resolving to the same
        ' code is flagged; ID is the worksheet row, starting on the header row 1.
        Dim oListaIDError As New List(Of String)(),
            ID As Integer,
            sNombreArchivo As String = ""

        If RadioButton1.Checked Then sNombreArchivo = "LISTA 1.XLSX" Else sNombreArchivo = "LISTA 2.XLSX"

        Dim Save_File As New SaveFileDialog()
        Save_File.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        Save_File.DefaultExt = "XLSX"

        Save_File.FileName = sNombreArchivo
        Save_File.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)

        ' Cancelling the dialog skips all Excel work, so no workbook is created.
        If Save_File.ShowDialog <> DialogResult.Cancel Then

            sNombreArchivo = Save_File.FileName

            '--- Excel
            Dim apExcel As Microsoft.Office.Interop.Excel.Application,
                    bookE As Microsoft.Office.Interop.Excel.Workbook,
                    sheetE As Microsoft.Office.Interop.Excel.Worksheet

            ' Excel is started before the Try so the Finally block can always quit it, even when
            ' filling or saving fails.
            apExcel = New Microsoft.Office.Interop.Excel.Application
            Try
            bookE = apExcel.Workbooks.Add
            sheetE = CType(bookE.Worksheets(1), Microsoft.Office.Interop.Excel.Worksheet)
            sheetE.Name = "Hoja1"

            'titulos
            sheetE.Cells(1, 1) = "RUBRO/CODIGO"
            sheetE.Cells(1, 2) = "CODIGO"
            sheetE.Cells(1, 3) = "DESCRIPCION"
            sheetE.Cells(1, 4) = "CODIGO_BARRAS"
            sheetE.Cells(1, 5) = "FECULTIM"
            sheetE.Cells(1, 6) = "PRECIO NETO"
            sheetE.Cells(1, 7) = "ERRORES"

            ID = 1

            'COD_RUB
            Dim sCod As String
            Dim sCod_param As String
            Dim sDescripcion As String
            Dim iva As Decimal
            Dim precio_mayo As Decimal
            Dim precio_minori As Decimal
            Dim sCodigo_barras As String
            Dim dFec_desact As Date

            Dim sMensaje As String = ""


            Me.Cursor = Cursors.WaitCursor


            Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

                cn.Open()

                For Each rMAST As DataRow In dt.Rows

                    sCod = rMAST.Item("NRO_RUBRO").ToString & "/" & rMAST.Item("CODIGO").ToString

                    sCod_param = rMAST.Item("NRO_RUBRO").ToString

                    sDescripcion = rMAST.Item("DESCRIPCIO").ToString.Trim.ToUpper
                    If sDescripcion = "" And rMAST.Item("DESC_TIKET").ToString.Trim.ToUpper <> "" Then
                        sDescripcion = rMAST.Item("DESC_TIKET").ToString.Trim.ToUpper
                    End If

                    iva = If(CBool(rMAST.Item("ES_AGRO")), 10.5D, 21D)

                    If CDec(rMAST.Item("UNIDES")) <> 0 Then precio_mayo = CDec(rMAST.Item("PCIO_COPRA")) / CDec(rMAST.Item("UNIDES")) Else precio_mayo = CDec(rMAST.Item("PCIO_COPRA"))
                    If CDec(rMAST.Item("UNIDES")) <> 0 Then precio_minori = CDec(rMAST.Item("COSTO")) / CDec(rMAST.Item("UNIDES")) Else precio_minori = CDec(rMAST.Item("COSTO"))
                    ' The unit barcode is preferred and the package barcode is the fallback; if
                    ' both are blank the row later gets the blank-barcode message.
                    If rMAST.Item("BARR_UNI").ToString.Trim <> "" Then sCodigo_barras = rMAST.Item("BARR_UNI").ToString.Trim Else sCodigo_barras = rMAST.Item("BARR_BULT").ToString.Trim

                    If rMAST.Item("FECULTIM") IsNot DBNull.Value Then
                        dFec_desact = CDate(rMAST.Item("FECULTIM"))
                    Else
                        ' A null FECULTIM leaves the Date default, which fails the cutoff below,
                        ' so that row is skipped without using a worksheet row.
                        dFec_desact = Nothing
                    End If

                    ' Rows before the cutoff are skipped silently; ID grows only for written rows,
                    ' so the sheet has no gaps.
                    If dFec_desact >= #1/1/2015# Then
                        ID = ID + 1

                        Dim sCodigo As String = ""

                        sMensaje = ""

                        ' Three outcomes: blank barcode, barcode not found, or a found item code;
                        ' the first two leave sCodigo empty and set an error text.
                        If sCodigo_barras <> "" Then
                            If oTABLA_ITEMS_VENTA.EXISTE_CODIGO_BARRAS(mTiposGeneral.TiposCodigoBarraENUM.UNIDADES, sCodigo_barras) Then
                                sCodigo = oTABLA_ITEMS_VENTA.SELECT_CODIGO_POR_CODIGO_BARRAS(sCodigo_barras)
                            Else
                                sMensaje = "codigo de barras inexistente en base de datos de GT. No se realizará la actualización."
                                sCodigo = ""
                            End If
                        Else
                            sMensaje = "codigo de barras en blanco. No se realizará la actualización."
                            sCodigo = ""
                        End If


                        ' Only the first row with a given code is recorded; a later duplicate is
                        ' still written, but with a note in the ERRORES column.
                        If sMensaje = "" AndAlso sCodigo <> "" Then
                            If Not oListaIDError.Contains(sCodigo) Then
                                oListaIDError.Add(sCodigo)
                            Else
                                sMensaje = "codigo de barras repetido."
                            End If
                        End If


                        ' The leading apostrophe makes Excel store the value as text, keeping
                        ' leading zeros in codes and barcodes.
                        sheetE.Cells(ID, 1) = "'" & sCod
                        sheetE.Cells(ID, 2) = "'" & sCodigo
                        sheetE.Cells(ID, 3) = "'" & sDescripcion
                        sheetE.Cells(ID, 4) = "'" & sCodigo_barras
                        sheetE.Cells(ID, 5) = rMAST.Item("FECULTIM")

                        ' List 1 writes NETO_UNIDA unchanged; list 2 adds POR_LSTA1 percent and
                        ' rounds to 4 decimals, e.g. NETO_UNIDA 100 with POR_LSTA1 25 gives 100 ×
                        ' 1.25 = 125.
                        If RadioButton1.Checked Then
                            sheetE.Cells(ID, 6) = rMAST.Item("NETO_UNIDA")
                        Else
                            sheetE.Cells(ID, 6) = Module2.Redondeo(CDec(rMAST.Item("NETO_UNIDA")) * (1D + CDec(rMAST.Item("POR_LSTA1")) / 100D), 4)
                        End If

                        If sMensaje <> "" Then
                            sheetE.Cells(ID, 7) = "'" & sMensaje
                        End If

                    End If


                Next


            End Using

            Me.Cursor = Cursors.Default

            'GUARDO el archivo Excel

            Try
                ' If saving fails the handler exits, and Finally still closes the workbook and
                ' quits Excel, so the file is never opened.
                bookE.SaveAs(sNombreArchivo)

            Catch ex As Exception
                MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End Try

            Finally
                ' Resets the cursor here too, because an exception while filling the sheet would
                ' skip the earlier reset.
                Me.Cursor = Cursors.Default
                'Procesos finales de Excel
                If bookE IsNot Nothing Then bookE.Close(False)
                apExcel.Quit()
                apExcel = Nothing
            End Try

            ' Opens the saved workbook with the program associated with its extension.
            Process.Start(sNombreArchivo)
            MessageBox.Show("Proceso concluido.", "ATENCION")

        End If
    End Sub

    Private Sub dtpFecha_desde_CloseUp(sender As Object, e As EventArgs) Handles dtpFecha_desde.CloseUp
        ' The picker's value is written as dd/MM/yyyy text, which the start handler later reads
        ' back with Date.TryParse and Date.Parse.
        txtFecha_desde.Text = Format(dtpFecha_desde.Value, "dd/MM/yyyy")
        txtFecha_desde.Focus()
        ' Sending TAB moves focus on from the text box, as if the user had typed the date and
        ' pressed Tab.
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub dtpFecha_hasta_CloseUp(sender As Object, e As EventArgs) Handles dtpFecha_hasta.CloseUp
        txtFecha_hasta.Text = Format(dtpFecha_hasta.Value, "dd/MM/yyyy")
        txtFecha_hasta.Focus()
        SendKeys.Send("{TAB}")
    End Sub

    ''' <summary>
    ''' Closes the form; no DBF or Excel resources stay open between clicks.
    ''' </summary>
    Private Sub SalirToolStripButton_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton.Click
        Me.Close()
    End Sub
End Class
