' Imports a supplier's price spreadsheet into one price list. Opening a workbook first lets the
' user pick a sheet through Excel automation (QueLibro). It then reads that sheet through OLE DB
' into dt1, and Leer copies each row into the typed dt2 table. Along the way Leer resolves the
' supplier code to an internal item code and flags rows it cannot match. dt2 is bound to the grid
' for review. Saving asks for a date, then inserts or updates a price for each flagged-OK row
' inside one SQL transaction, which is committed only if every row succeeds.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmArchivos_listas_precios_importar_excel_proveedor
    ''' <summary>
    ''' Escape or Cancel sets this True. The save path sets it False once it gets past the
    ''' transaction, whether that commit or rollback happened. The caller reads it after the form
    ''' hides.
    ''' </summary>
    Public CANCELADO As Boolean = True
    ''' <summary>
    ''' Must be set before the form loads, because Load shows it and Leer and the save path read it.
    ''' </summary>
    Public PARAMETRO_NUMERO_PROVEEDOR As Integer
    Public PARAMETRO_CODIGO_LISTA_PRECIOS As Integer


    ''' <summary>
    ''' Set by Leer, and includes codes that are kept but not linked to the supplier. Any non-zero
    ''' value selects the error message after reading.
    ''' </summary>
    Private cuenta_errores As Integer = 0
    ''' <summary>
    ''' Raw rows of the chosen sheet, replaced on each open.
    ''' </summary>
    Private dt1 As New DataTable
    ''' <summary>
    ''' Typed table shown in the grid and walked by the save path. Its FindByCODIGO lookup is what
    ''' detects duplicate codes.
    ''' </summary>
    Private dt2 As New DataSetArchivos_precios_desde_excel_proveedor.TABLA_EXCELDataTable

    Private Sub frmArchivos_listas_precios_importar_excel_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        txtProveedor.Text = PARAMETRO_NUMERO_PROVEEDOR.ToString.Trim + " - " + oTABLA_PROVEEDORES.SELECT_NOMBRE(PARAMETRO_NUMERO_PROVEEDOR)
        txtCodigo_lista.Text = PARAMETRO_CODIGO_LISTA_PRECIOS.ToString + " -  " + oTABLA_LISTAS_PRECIOS.SELECT_DESCRIPCION(PARAMETRO_CODIGO_LISTA_PRECIOS)

    End Sub


    ''' <summary>
    ''' Escape behaves exactly like the Cancel button.
    ''' </summary>
    Private Sub frmArchivos_listas_precios_importar_excel_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            CancelarToolStripButton_Click(sender, e)
        End If
    End Sub

    Private Sub AbToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles AbrirToolStripButton.Click

        Dim ofd As New OpenFileDialog
        ofd.Filter = "|*.xlsx"
        ofd.ShowDialog()

        ' Closing the dialog without choosing leaves FileName empty, so nothing happens.
        If Not ofd.FileName = "" Then

            Dim ArchivoXLSX As String = ofd.FileName

            If Not System.IO.File.Exists(ArchivoXLSX) Then
                oMessageBox.MostrarError("Archivo " + ArchivoXLSX + " inexistente.", "ARCHIVOS > LISTAS PRECIOS > IMPORTAR", "", Nothing)
                Exit Sub
            End If

            ' An empty result means the sheet picker was dismissed without a choice, so the import
            ' stops silently.
            Dim HojasExcel As String = QueLibro(ArchivoXLSX)

            If Not HojasExcel = "" Then

                ProcesoToolStripStatusLabel3.Text = "Abriendo xlsx..."
                Me.Refresh()

                Dim connectionString As New OleDbConnectionStringBuilder()


                connectionString.DataSource = ArchivoXLSX

                ' Only .xls goes to the Jet provider; any other extension uses ACE. HDR=YES turns
                ' the first sheet row into the column names Leer looks up: CODIGO, DESCRIPCION,
                ' PRECIO NETO and the optional COMENTARIOS.
                If UCase(System.IO.Path.GetExtension(ArchivoXLSX)) = ".XLS" Then
                    connectionString.Provider = "Microsoft.Jet.OLEDB.4.0"
                    connectionString.Add("Extended Properties", "Excel 8.0;HDR=YES;IMEX=0;")
                Else
                    connectionString.Provider = "Microsoft.ACE.OLEDB.12.0"
                    connectionString.Add("Extended Properties", "Excel 12.0 Xml;HDR=YES;IMEX=0;")
                End If

                ' A fresh table keeps columns from a previously opened workbook from mixing in.
                dt1 = New DataTable

                Using olecon As New OleDbConnection(connectionString.ConnectionString)
                    Try
                        olecon.Open()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End Try

                    ' The OLE DB Excel providers expose a worksheet as a table named after the
                    ' sheet with a trailing $.
                    Using oleDa As New OleDbDataAdapter("SELECT * FROM [" + UCase(HojasExcel) + "$]", olecon)

                        Try
                            oleDa.Fill(dt1)
                            ' The jump leaves both Using blocks, disposing the adapter and
                            ' connection before reading continues. If the fill fails, the sub
                            ' exits and dt2 keeps its earlier contents.
                            GoTo VIENE_DESPUES
                        Catch ex As Exception
                            MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End Try

                    End Using
                End Using
VIENE_DESPUES:


                PBToolStripProgressBar1.Visible = True
                PBToolStripProgressBar1.Minimum = 0
                ' Leer sets Value to i + 1 per row, so the bar is full after the last row.
                PBToolStripProgressBar1.Maximum = dt1.Rows.Count

                Me.Cursor = Cursors.WaitCursor

                ProcesoToolStripStatusLabel3.Text = "Leyendo ..."
                ' Leer runs on the UI thread. Disabling the toolbar blocks another open or a save
                ' until it ends.
                ToolStrip1.Enabled = False
                Me.Refresh()

                Leer()

                ProcesoToolStripStatusLabel3.Text = ""
                ToolStrip1.Enabled = True
                Me.Cursor = Cursors.Default

                PBToolStripProgressBar1.Visible = False

                dg.AutoGenerateColumns = False
                ' AutoGenerateColumns is False, so the grid shows only its designed columns bound
                ' to dt2.
                dg.DataSource = dt2

                RegistrosToolStripStatusLabel.Text = dt2.Rows.Count.ToString

                If cuenta_errores = 0 Then
                    MessageBox.Show("Lectrua concluida sin errores.", "ATENCINO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    MessageBox.Show("Lectrua concluida. " + vbCrLf + vbCrLf + cuenta_errores.ToString + " errores encontrados. Si graba los registros incorrectos serán ingnorados.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If

            End If
        End If

    End Sub

    ''' <summary>
    ''' Fills dt2 from dt1 one row at a time and counts problems. A read error, an empty code or a
    ''' duplicate code stops the loop, but rows added before that stay in dt2. An unlinked code only
    ''' flags its row.
    ''' </summary>
    Private Sub Leer()

        cuenta_errores = 0

        Dim flag_excluido As Boolean = True

        dt2.Rows.Clear()

        For i As Integer = 0 To dt1.Rows.Count - 1

            Dim dr As DataRow = dt1.Rows(i)

            Dim CODIGO As String = ""
            Dim DESCRIPCION As String = ""
            Dim PRECIO_NETO As Decimal = 0
            Dim COMENTARIOS As String = ""

            flag_excluido = False

            Try


                CODIGO = dr("CODIGO").ToString
                DESCRIPCION = dr("DESCRIPCION").ToString
                ' The cell is assigned straight to a Decimal, so a blank or non-numeric price
                ' throws here. The reported row number counts data rows after the header; for
                ' example, i = 0 is reported as row 1, which is sheet row 2.
                PRECIO_NETO = dr("PRECIO NETO")

                If dt1.Columns.Contains("COMENTARIOS") Then
                    COMENTARIOS = dr("COMENTARIOS").ToString
                Else
                    COMENTARIOS = ""
                End If
            Catch ex As Exception
                oMessageBox.MostrarError(ex.Message + vbCrLf + vbCrLf + "EN LA FILA Nº " + (i + 1).ToString + vbCrLf + vbCrLf + "Se cancela la lectura.", "", "", Nothing)
                cuenta_errores += 1
                Exit For
            End Try


            ' Both an empty code and a duplicate leave Leer immediately. The caller still binds
            ' whatever dt2 holds and shows the counted errors.
            If CODIGO = "" Then
                oMessageBox.MostrarError("El código está vacío.", "ARCHIVOS > VENTAS > ITEMS DE VENTA > Establecer precios desde Excel del proveedor.", "", Nothing)
                cuenta_errores += 1
                Exit Sub
            Else
                If dt2.FindByCODIGO(CODIGO) IsNot Nothing Then
                    oMessageBox.MostrarError("Código " + CODIGO + " está duplicado." + vbCrLf + vbCrLf + "Se cancela la lectura.", "ARCHIVOS > VENTAS > ITEMS DE VENTA > Establecer precios desde Excel del proveedor.", "", Nothing)
                    cuenta_errores += 1
                    Exit Sub
                End If

                ' An unlinked code does not stop reading. The row is kept with FLAG_OK False, and
                ' this message replaces any COMENTARIOS text from the sheet.
                If Not oTABLA_ITEMS_VENTA_CODIGO_PROVEEDOR.EXISTE(PARAMETRO_NUMERO_PROVEEDOR, CODIGO) Then
                    flag_excluido = True
                    cuenta_errores += 1
                    COMENTARIOS = "El código de producto del proveedor no se encuentra asociado."
                End If

            End If

            Dim CODIGO_INTERNO As String

            ' Example: if supplier code A-100 is linked to internal item X55, CODIGO_INTERNO
            ' becomes X55. If it is not linked, it stays empty and the internal columns of the row
            ' are left unset.
            If oTABLA_ITEMS_VENTA_CODIGO_PROVEEDOR.EXISTE(PARAMETRO_NUMERO_PROVEEDOR, CODIGO) Then
                CODIGO_INTERNO = oTABLA_ITEMS_VENTA_CODIGO_PROVEEDOR.SELECT_CODIGO_POR_PROVEEDOR_Y_CODIGO_ITEM_PROVEEDOR(PARAMETRO_NUMERO_PROVEEDOR, CODIGO)
            Else
                CODIGO_INTERNO = ""
            End If

            Dim dr2 As DataSetArchivos_precios_desde_excel_proveedor.TABLA_EXCELRow = dt2.NewTABLA_EXCELRow
            dr2.CODIGO = CODIGO
            dr2.DESCRIPCION = dr("DESCRIPCION").ToString
            dr2.PRECIO_NETO = PRECIO_NETO

            If Not CODIGO_INTERNO = "" Then
                dr2.CODIGO_INTERNO = CODIGO_INTERNO
                dr2.DESCRIPCION_INTERNO = oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION(CODIGO_INTERNO, Nothing)
            End If

            ' FLAG_OK is the only filter the save path applies, so excluded rows are never
            ' written.
            dr2.FLAG_OK = Not flag_excluido
            dr2.OBSERVACIONES = COMENTARIOS

            dt2.AddTABLA_EXCELRow(dr2)

            PBToolStripProgressBar1.Value = i + 1

        Next

    End Sub

    ''' <summary>
    ''' Opens the workbook in an Excel instance only to learn its sheet names. With more than one
    ''' sheet, the names go into the picker's list box and its Libro choice is returned; a single
    ''' sheet's name is returned directly. The Finally block closes the workbook, quits Excel and
    ''' releases both COM objects even when opening fails.
    ''' </summary>
    Private Function QueLibro(ByVal ArchivoXLS As String) As String

        Dim nombreHoja As String = ""

        Dim objetoExcel As New Microsoft.Office.Interop.Excel.Application()
        Dim libro As Microsoft.Office.Interop.Excel.Workbook = Nothing
        Try
        libro = objetoExcel.Workbooks.Open(ArchivoXLS)

        Dim hoja As Microsoft.Office.Interop.Excel.Worksheet

        If libro.Sheets.Count > 1 Then

            For Each hoja In libro.Sheets
                frmBuscarLibroExcel.lb.Items.Add(hoja.Name)
            Next

            With frmBuscarLibroExcel
                .ShowDialog()

                If Not .Libro = "" Then
                    nombreHoja = .Libro
                End If
                .Dispose()
            End With

        Else
            nombreHoja = CType(libro.Worksheets(1), Microsoft.Office.Interop.Excel.Worksheet).Name
        End If

        Finally
            If libro IsNot Nothing Then
                libro.Close()
                If System.Runtime.InteropServices.Marshal.IsComObject(libro) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(libro)
            End If
            objetoExcel.Quit()
            If System.Runtime.InteropServices.Marshal.IsComObject(objetoExcel) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(objetoExcel)
        End Try

        Return nombreHoja

    End Function

    ''' <summary>
    ''' Nothing is written and the form stays open when the date dialog is cancelled. Otherwise
    ''' every flagged row is saved in one transaction, and the first exception rolls back all of
    ''' them.
    ''' </summary>
    Private Sub GrabarToolStripButton1_Click(sender As System.Object, e As System.EventArgs) Handles GrabarToolStripButton1.Click

        Dim FECHA As DateTime
        Dim ret As Boolean
        Dim cuenta As Integer
        Dim i As Integer


        With frmArchivos_listas_precios_importar_excel_proveedor_fecha
            .ShowDialog()
            If Not .CANCELADO Then
                FECHA = DateTime.Parse(.txtFecha.Text)
            Else
                FECHA = Nothing
            End If
            .Dispose()
        End With


        ' Comparing with Nothing tests against DateTime.MinValue, the value FECHA keeps when the
        ' dialog was cancelled.
        If Not FECHA = Nothing Then

            ret = True
            cuenta = 0

            ' Clearing the log here means the file written after commit holds only what is
            ' appended during this run.
            LOG_STRING_BUILDER_GT.Clear()

            ProcesoToolStripStatusLabel3.Text = "Grabando..."
            Me.Cursor = Cursors.WaitCursor
            Me.StatusStrip1.Refresh()

            ' All rows share this one connection and transaction, so they are committed or rolled
            ' back together.
            Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                cn.Open()
                Dim tr As SqlClient.SqlTransaction = cn.BeginTransaction

                For i = 0 To dt2.Count - 1

                    Dim dr As DataSetArchivos_precios_desde_excel_proveedor.TABLA_EXCELRow = dt2.Item(i)
                    If dr.FLAG_OK Then

                        Try

                            ' For each internal item, the existence check picks the branch: a new
                            ' price in this list is inserted, and an existing one only gets its
                            ' price and date updated.
                            If Not oTABLA_ITEMS_VENTA_PRECIOS.EXISTE(dr.CODIGO_INTERNO, PARAMETRO_CODIGO_LISTA_PRECIOS) Then
                                oTABLA_ITEMS_VENTA_PRECIOS.INSERT(tr, dr.CODIGO_INTERNO, PARAMETRO_CODIGO_LISTA_PRECIOS, dr.PRECIO_NETO, FECHA, TiposActualizacionPrecioVentaENUM.importacion_desde_excel_del_proveedor, 0.0F, 0.0F, 0D)
                            Else
                                oTABLA_ITEMS_VENTA_PRECIOS.UPDATE_PRECIO_VENTA(tr, dr.CODIGO_INTERNO, PARAMETRO_CODIGO_LISTA_PRECIOS, dr.PRECIO_NETO, FECHA)
                            End If

                            cuenta += 1

                        Catch ex As Exception
                            ' Stopping at the first failure with ret False leads to the rollback
                            ' below, so none of this run's prices remain.
                            MessageBox.Show(ex.Message + vbCrLf + vbCrLf + "Las actualizaciones han sido descartadas.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            ret = False
                            Exit For
                        End Try
                    End If

                Next

                Me.Cursor = Cursors.Default
                ProcesoToolStripStatusLabel3.Text = ""

                If ret Then
                    tr.Commit()

                    ' The log goes to the user's temp folder and is overwritten on each successful
                    ' save.
                    Dim archivos As String = My.Computer.FileSystem.SpecialDirectories.Temp.ToString + "\Importar listas desde excel (gt.exe).LOG"
                    Dim objwriter As New System.IO.StreamWriter(archivos, False, System.Text.Encoding.ASCII)
                    objwriter.Write(LOG_STRING_BUILDER_GT.ToString)
                    objwriter.Close()

                    MessageBox.Show(CStr(cuenta) + " registros han sido grabados." + vbCrLf + vbCrLf + "En la ruta " + archivos + " encontrará un log del proceso.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    tr.Rollback()
                End If

            End Using

            ' The form hides after either outcome, so the caller decides what to do next from
            ' CANCELADO.
            CANCELADO = False

            Me.Hide()

        End If

    End Sub

    Private Sub CancelarToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles CancelarToolStripButton.Click
        CANCELADO = True
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Shows the dialog describing the expected spreadsheet layout; it is disposed as soon as it
    ''' closes.
    ''' </summary>
    Private Sub FormatoToolStripButton1_Click(sender As System.Object, e As System.EventArgs) Handles FormatoToolStripButton1.Click
        With frmArchvios_listas_precios_importar_excel_formato
            .ShowDialog()
            .Dispose()
        End With
    End Sub
End Class
