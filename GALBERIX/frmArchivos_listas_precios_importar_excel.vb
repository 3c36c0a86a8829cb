' Imports net prices for one price list from an Excel workbook named "LISTA <list code>.xlsx",
' checks each row and stores the valid ones in that list in one SQL transaction. The caller sets
' PARAMETRO_CODIGO_LISTA_PRECIOS, and Load shows that code and the list's description. The open
' button finds the file, and QueLibro picks the worksheet through Excel automation. OLE DB then
' reads that sheet into a DataTable, whose rows are checked and copied into dt2, which is bound to
' the grid. The save button inserts or updates each row that has FLAG_OK set, then hides the form,
' leaving CANCELADO for the caller to read.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.IO
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmArchivos_listas_precios_importar_excel

    ''' <summary>
    ''' Starts True and is set to False only at the end of the save handler; Escape and the cancel
    ''' button set it back to True.
    ''' </summary>
    Public CANCELADO As Boolean = True
    ''' <summary>
    ''' Load copies this value into txtCodigo_lista, and the save handler parses the list code back
    ''' from that text box, not from this field.
    ''' </summary>
    Public PARAMETRO_CODIGO_LISTA_PRECIOS As Integer

    ''' <summary>
    ''' Shared by the read and save handlers. FindByCODIGO means CODIGO is its key, so each code can
    ''' appear at most once. Every new read clears it, and so does every aborted read.
    ''' </summary>
    Dim dt2 As New DataSetArchivos_precios_desde_excel.TABLA_EXCELDataTable


    Private Sub frmArchivos_listas_precios_importar_excel_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Escape behaves exactly like the cancel button.
        If e.KeyCode = Keys.Escape Then
            CancelarToolStripButton_Click(sender, e)
        End If
    End Sub

    Private Sub frmArchivos_listas_precios_importar_excel_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        txtCodigo_lista.Text = PARAMETRO_CODIGO_LISTA_PRECIOS.ToString
        txtDescripcion_lista.Text = Fenix_Datos_GT.oTABLA_LISTAS_PRECIOS.SELECT_DESCRIPCION(PARAMETRO_CODIGO_LISTA_PRECIOS)

    End Sub

    Private Sub AbToolStripButton_Click(sender As Object, e As EventArgs) Handles AbrirToolStripButton.Click


        Dim oFileDialog As New FolderBrowserDialog
        oFileDialog.ShowDialog()

        ' An empty path, as left when the folder dialog is cancelled, does nothing. For folder
        ' C:\P and list 3 the file looked for is C:\P\LISTA 3.xlsx.
        If oFileDialog.SelectedPath <> "" Then
            Dim ArchivoPrecios As String = oFileDialog.SelectedPath & "\" & "LISTA " & txtCodigo_lista.Text & ".xlsx"

            If System.IO.File.Exists(ArchivoPrecios) = False Then
                oMessageBox.MostrarError("Archivo " & ArchivoPrecios & " inexistente.", "ARCHIVOS > LISTAS PRECIOS > IMPORTAR", "", Nothing)
                Exit Sub
            End If

            'Recorremos los libros
            Dim WorkSheet As String = QueLibro(ArchivoPrecios)
            Dim Archivo As String = ArchivoPrecios

            ' An empty name means the sheet chooser was closed without a choice, so nothing is
            ' read and dt2 keeps its previous rows.
            If WorkSheet <> "" Then
                Dim sb As New OleDbConnectionStringBuilder
                sb.DataSource = Archivo

                ' HDR=YES turns the first sheet row into column names, so the sheet must have
                ' header cells CODIGO and PRECIO NETO; COMENTARIOS is optional.
                If UCase(System.IO.Path.GetExtension(Archivo)) = ".XLS" Then
                    sb.Provider = "Microsoft.Jet.OLEDB.4.0"
                    sb.Add("Extended Properties", "Excel 8.0;HDR=YES;IMEX=0;")
                Else
                    sb.Provider = "Microsoft.ACE.OLEDB.12.0"
                    sb.Add("Extended Properties", "Excel 12.0 Xml;HDR=YES;IMEX=0;")
                End If

                Dim Ds As New DataTable
                Using Cnx As New OleDbConnection(sb.ConnectionString)
                    Try
                        Cnx.Open()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End Try

                    ' The trailing $ in the bracketed name is how these OLE DB providers address a
                    ' whole worksheet.
                    Using Da As New OleDbDataAdapter("SELECT * FROM [" & UCase(WorkSheet) & "$]", Cnx)
                        Try
                            Da.Fill(Ds)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End Try
                    End Using
                End Using

                PBToolStripProgressBar1.Visible = True
                PBToolStripProgressBar1.Minimum = 0
                ' The maximum is the data row count, and the value is set to i + 1 after each row,
                ' so it reaches the maximum on the last row.
                PBToolStripProgressBar1.Maximum = Ds.Rows.Count

                Dim RegistrosOK As Boolean = True
                Dim NumeroErrores As Integer = 0

                dt2.Rows.Clear()

                For i = 0 To Ds.Rows.Count - 1

                    Dim CODIGO As String = ""
                    Dim PRECIO_NETO As Decimal = 0
                    Dim COMENTARIOS As String = ""

                    RegistrosOK = True

                    ' Any failed read aborts the whole import, for example an empty PRECIO NETO
                    ' cell that CDec cannot convert. The row number shown is i + 1 and counts data
                    ' rows only, so the first data row, which is sheet row 2, is reported as row
                    ' 1.
                    Try
                        CODIGO = Ds.Rows(i).Item("CODIGO").ToString
                        PRECIO_NETO = CDec(Ds.Rows(i).Item("PRECIO NETO"))
                        If Ds.Columns.Contains("COMENTARIOS") Then
                            COMENTARIOS = Ds.Rows(i).Item("COMENTARIOS").ToString
                        Else
                            COMENTARIOS = ""
                        End If
                    Catch EX As Exception
                        RegistrosOK = False
                        MessageBox.Show(EX.Message & vbCrLf & vbCrLf & "EN LA FILA Nº " & (i + 1).ToString & vbCrLf & vbCrLf &
                                        "Se cancela la lectura.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        dt2.Rows.Clear()
                        Exit Sub
                    End Try

                    ' A row with a blank code is skipped silently. It is not counted as an error
                    ' and is not added to dt2.
                    If CODIGO = "" Then
                        RegistrosOK = False
                    End If

                    If RegistrosOK Then
                        ' A repeated code stops the read at that row; rows added before it are
                        ' removed from dt2.
                        If dt2.FindByCODIGO(CODIGO) IsNot Nothing Then
                            RegistrosOK = False
                            MessageBox.Show("Código " & CODIGO & " está duplicado." & vbCrLf & vbCrLf &
                                            "Se cancela la lectura.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            dt2.Rows.Clear()
                            Exit Sub
                        End If
                    End If

                    ' A code missing from the sales items is still added, with FLAG_OK False and a
                    ' note, and it is counted in NumeroErrores. The save handler skips such rows.
                    If RegistrosOK Then
                        Dim oRowNew As DataSetArchivos_precios_desde_excel.TABLA_EXCELRow = dt2.NewTABLA_EXCELRow
                        oRowNew.CODIGO = CODIGO
                        oRowNew.DESCRIPCION = oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION(CODIGO, Nothing)
                        oRowNew.PRECIO_NETO = PRECIO_NETO
                        oRowNew.COMENTARIOS = COMENTARIOS
                        oRowNew.FLAG_OK = True
                        oRowNew.OBSERVACIONES = ""
                        If oTABLA_ITEMS_VENTA.EXISTE(CODIGO) = False Then
                            oRowNew.FLAG_OK = False
                            oRowNew.OBSERVACIONES = "Código inexistente."
                            NumeroErrores += 1
                        End If

                        dt2.Rows.Add(oRowNew)
                    End If

                    PBToolStripProgressBar1.Value = i + 1
                Next

                PBToolStripProgressBar1.Visible = False
                ' With AutoGenerateColumns off, the grid shows only the columns defined in its
                ' designer, not every column of dt2.
                dg.AutoGenerateColumns = False
                dg.DataSource = dt2
                RegistrosToolStripStatusLabel.Text = "REGISTROS: " & dt2.Rows.Count.ToString

                ' NumeroErrores counts only unknown codes, because conversion errors and
                ' duplicates end the read before this point.
                If NumeroErrores = 0 Then
                    MessageBox.Show("Lectrua concluida sin errores.", "ATENCINO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    MessageBox.Show("Lectrua concluida. " & vbCrLf & vbCrLf &
                                     NumeroErrores.ToString & " errores encontrados. Si graba los registros incorrectos serán ingnorados.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If

            End If
        End If

    End Sub


    ''' <summary>
    ''' Opens the workbook in a new Excel instance. If it has more than one sheet, the sheet names
    ''' are listed in frmBuscarLibroExcel and the user's choice is returned; an empty choice returns
    ''' "". With a single sheet, that sheet's name is returned. The workbook is closed and Excel
    ''' quit before returning, ahead of the OLE DB read of the same file.
    ''' </summary>
    Private Function QueLibro(ArchivoXLS As String) As String
        Dim Libro As String = ""

        Dim oExcel As New Microsoft.Office.Interop.Excel.Application
        Dim oBook As Microsoft.Office.Interop.Excel.Workbook = oExcel.Workbooks.Open(ArchivoXLS)

        'Recorremos los libros
        If oBook.Sheets.Count > 1 Then
            Dim oSheet As Microsoft.Office.Interop.Excel.Worksheet
            For Each oSheet In oBook.Sheets
                frmBuscarLibroExcel.lb.Items.Add(oSheet.Name)
            Next

            With frmBuscarLibroExcel
                .ShowDialog()
                If .Libro <> "" Then
                    Libro = .Libro
                End If
                ' Disposing the default instance means the next call gets a new form, so sheet
                ' names from an earlier workbook do not build up in the list.
                .Dispose()
            End With

        Else
            Libro = CType(oBook.Worksheets(1), Microsoft.Office.Interop.Excel.Worksheet).Name
        End If


        oBook.Close()
        oExcel.Quit()


        Return Libro
    End Function

    Private Sub GrabarToolStripButton1_Click(sender As Object, e As EventArgs) Handles GrabarToolStripButton1.Click

        Dim RegistroOK As Boolean = True
        ' Integer.Parse throws if the text box does not hold a whole number. It holds the value
        ' Load wrote, unless that value has been edited since.
        Dim CODIGO_LISTA_PRECIOS As Integer = Integer.Parse(txtCodigo_lista.Text)
        Dim ActualizadosOK As Integer = 0

        ' The log file written after a commit holds whatever this shared builder contains once the
        ' loop ends.
        mVariablesGlobales.LOG_STRING_BUILDER_GT.Clear()

        Cursor = Cursors.WaitCursor

        Using Cnx As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Cnx.Open()

            Dim Trans As SqlTransaction = Cnx.BeginTransaction

            For fila As Integer = 0 To dt2.Count - 1
                Dim oFila As DataSetArchivos_precios_desde_excel.TABLA_EXCELRow = dt2.Item(fila)

                ' Rows flagged during the read, meaning unknown codes, are never written.
                If oFila.FLAG_OK Then

                    'Grabación
                    'Buscamos si el precio para esa lista existe
                    'Si existe actualizamos, si no existe insertamos
                    Try
                        ' Acts as an upsert per item and list. A new price is inserted with
                        ' today's date and the Excel import update type, while an existing one is
                        ' updated with the current date and time.
                        If oTABLA_ITEMS_VENTA_PRECIOS.EXISTE(oFila.CODIGO, CODIGO_LISTA_PRECIOS) = False Then
                            oTABLA_ITEMS_VENTA_PRECIOS.INSERT(Trans,
                                                              oFila.CODIGO,
                                                              CODIGO_LISTA_PRECIOS,
                                                              oFila.PRECIO_NETO,
                                                              Date.Today,
                                                              mTiposGeneral.TiposActualizacionPrecioVentaENUM.ExcelImportacionLista,
                                                              0.0F,
                                                              0.0F,
                                                              0D)
                        Else
                            oTABLA_ITEMS_VENTA_PRECIOS.UPDATE_PRECIO_VENTA(Trans,
                                                                           oFila.CODIGO,
                                                                           CODIGO_LISTA_PRECIOS,
                                                                           oFila.PRECIO_NETO,
                                                                           Date.Now)
                        End If
                        ActualizadosOK += 1
                    Catch ex As Exception
                        MessageBox.Show(ex.Message & vbCrLf & vbCrLf &
                                        "Las actualizaciones han sido descartadas.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        RegistroOK = False
                        Exit For
                    End Try

                End If
            Next

            If RegistroOK Then
                Trans.Commit()
                ' The log overwrites any earlier file of the same name in the user's temp folder
                ' and is written as ASCII text.
                Dim NombreArchivoLog As String = My.Computer.FileSystem.SpecialDirectories.Temp.ToString & "\Importar listas desde excel (gt.exe).LOG"
                Dim sw As New StreamWriter(NombreArchivoLog, False, System.Text.Encoding.ASCII)
                sw.Write(mVariablesGlobales.LOG_STRING_BUILDER_GT.ToString)
                sw.Close()
                ' ActualizadosOK equals the number of rows in dt2 with FLAG_OK set, because the
                ' loop only finishes without an exception.
                MessageBox.Show(ActualizadosOK & " registros han sido grabados." & vbCrLf & vbCrLf &
                                "En la ruta " & NombreArchivoLog & " encontrará un log del proceso.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                Trans.Rollback()
            End If

        End Using

        Cursor = Cursors.Default

        ' Hide rather than Close keeps the instance alive, so the caller can still read CANCELADO
        ' afterwards.
        CANCELADO = False
        Hide()
    End Sub

    Private Sub CancelarToolStripButton_Click(sender As Object, e As EventArgs) Handles CancelarToolStripButton.Click
        CANCELADO = True
        Hide()
    End Sub

    Private Sub FormatoToolStripButton1_Click(sender As Object, e As EventArgs) Handles FormatoToolStripButton1.Click
        ' Shows the sheet layout form modally and disposes it, so each click opens a fresh
        ' instance.
        With frmArchvios_listas_precios_importar_excel_formato
            .ShowDialog()
            .Dispose()
        End With
    End Sub

End Class
