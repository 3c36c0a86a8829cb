' Imports a semicolon-separated supplier product file into the sales item catalogue of the current
' REGISTRO_CUIT. Choosing a file parses it into a typed dataset, checks the fixed seven-column
' header and computes a final price per row. The rows are then sorted by barcode and copied into
' the form-level dsPRODUCTOS. Apareo walks those rows and the catalogue, both in barcode order,
' and tags each row ALTA, MODIFICACION or a "###" error. The grid shows the tagged rows, and
' either save button calls Grabar, which writes new items and optionally updates existing ones,
' with a price in one chosen price list, inside a single transaction.
Imports GALBERIX.DataSetHerramientasImportarProductos
Imports System.Data.SqlClient
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Mensajes_Pantalla
Imports Fenix_Datos_GT

Public Class frmHerramientasImportarIProductosProveedorCSV

    ''' <summary>
    ''' One dialog is reused for every import; ImportarToolStripButton1_Click sets its filter,
    ''' default extension and start folder again before each ShowDialog.
    ''' </summary>
    Dim OpenFileDlg As OpenFileDialog = New OpenFileDialog
    ''' <summary>
    ''' Holds the rows of the last read that reached its end, in ascending SCANNER order. Leer fills
    ''' it, Apareo sets MOVIMIENTO on it, the grid binds to it and Grabar walks it by index.
    ''' </summary>
    Dim dsPRODUCTOS As DataSetHerramientasImportarProductos = New DataSetHerramientasImportarProductos
    ''' <summary>
    ''' Line count of the chosen file, header line included, used as the progress bar maximum while
    ''' Leer reads. Apareo declares a local of the same name that hides this field.
    ''' </summary>
    Dim renglones As Integer
    ''' <summary>
    ''' Set to True only when Leer runs to its end, and back to False after Grabar commits. It
    ''' decides whether the save buttons are enabled and whether Salir asks before closing.
    ''' </summary>
    Dim pregunta_grabar As Boolean = False

    Sub New()
        ' Llamada necesaria para el Diseñador
        InitializeComponent()
        Me.WindowState = FormWindowState.Maximized
    End Sub


    Private Sub frmHerramientasImportarIProductosProveedorCSV_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' Shown on every load. The merge in Apareo matches rows only by comparing barcode text, so
        ' barcodes altered by a spreadsheet conversion would not match.
        oMessageBox.MostrarExclamacion("Si convirtio un archivo xls a csv por favor revise la coincidencia en los códigos de barra en ambos archvios.", "HERRAMIENTAS  > IMPORTAR PRODUCTOS DESDE CSV")

    End Sub

    Private Sub ImportarToolStripButton1_Click(sender As System.Object, e As System.EventArgs) Handles ImportarToolStripButton1.Click
        Dim file As String = ""
        OpenFileDlg.Filter = "Archvos separdos por coma (*.CSV)|*.CSV"
        OpenFileDlg.DefaultExt = "*.CSV"
        OpenFileDlg.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)

        ' Any dialog result other than Cancel is taken as a chosen file.
        If OpenFileDlg.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            file = OpenFileDlg.FileName
            Try
                ' The whole file is read here only to count its lines for the progress bar. An
                ' unreadable file stops the import before Leer opens it.
                renglones = IO.File.ReadAllLines(file).Length
            Catch ex As Exception
                oMessageBox.MostrarExepcion("Error al leer el archivo.", "HERRAMIENTAS  > IMPORTAR PRODUCTOS DESDE CSV", ex, Nothing)
                Return
            End Try

            ' The count includes the header, so a header plus 250 products shows 251.
            NumeroProveedorToolStripStatusLabel5.Text = renglones.ToString.Trim
            Cursor = Cursors.WaitCursor
            ' Directory and file name are passed separately and joined again with "\" when Leer
            ' opens the parser.
            Leer(IO.Path.GetDirectoryName(file), IO.Path.GetFileName(file))
            Cursor = Cursors.Default
            ' The flag is not reset before Leer. After an earlier read that completed, the buttons
            ' are enabled even when this read stopped on an error, and the grid still holds the
            ' earlier rows.
            If pregunta_grabar Then
                AltasModificacionesToolStripButton1.Enabled = True
                AltasToolStripButton1.Enabled = True
            End If

        End If
    End Sub

    ''' <summary>
    ''' Parses into the local _dsPRODUCTOS and touches the form-level dsPRODUCTOS only after every
    ''' row has parsed. Any error return therefore leaves the previously loaded rows, grid and
    ''' pregunta_grabar as they were.
    ''' </summary>
    Private Sub Leer(ByVal path As String, ByVal file As String)
        Dim _dsPRODUCTOS As New DataSetHerramientasImportarProductos
        Dim ENCABEZADO As String = "SCANNER;CODIGO;DESCRIPCION;UNIDAD;PORCENTAJE IVA;PRECIO COMPRA NETO;PORCENTAJE UTILIDAD"

        Dim encabezado_columnas() As String = ENCABEZADO.Split(";".ToCharArray)

        'barra de estado
        ProgressToolStripProgressBar1.Minimum = 0
        ' The maximum counts the header line, while the value only reaches the number of data
        ' rows, so the bar never quite fills.
        ProgressToolStripProgressBar1.Maximum = renglones
        ProgressToolStripProgressBar1.Value = 0


        ' Fields are split on ';' rather than on commas.
        Using textFieldParser As New Microsoft.VisualBasic.FileIO.TextFieldParser(path + "\" + file)
            textFieldParser.SetDelimiters(";")

            ' An empty file has no header to check, so the import stops here.
            If textFieldParser.EndOfData Then
                oMessageBox.MostrarError("No se pudo leer el encabezado.", "HERRAMIENTAS > IMPORTAR PRODUCTOS DESDE CSV", "", Nothing)
                Return
            End If


            Dim cabecera As String()
            Dim SCANNER As String
            Dim CODIGO As String
            Dim DESCRIPCION As String
            Dim UNIDAD As String
            Dim PORCENTAJE_IVA As Decimal
            Dim PRECIO_COMPRA_NETO As Decimal
            Dim PORCENTAJE_UTILIDAD As Decimal

            Try
                ' The first record must be the header.
                cabecera = textFieldParser.ReadFields
            Catch ex As Exception
                oMessageBox.MostrarExepcion("Error al leer el encabezdo.", "HERRAMIENTAS > IMPORTAR PRODUCTOS DESDE CSV", ex, Nothing)
                Return
            End Try

            ' The header must have exactly seven fields. Data rows are checked later with a looser
            ' rule.
            If cabecera.Length <> encabezado_columnas.Length Then
                oMessageBox.MostrarError("El formato del archivo no es el esperado.", "HERRAMIENTAS > IMPORTAR PRODUCTOS DESDE CSV", "", Nothing)
                Return
            End If

            For i As Integer = 0 To encabezado_columnas.Length - 1
                ' Each name must sit in its fixed position, compared without regard to case.
                ' "scanner" passes, but a file with CODIGO first and SCANNER second is rejected.
                If encabezado_columnas(i).ToUpper <> cabecera(i).ToUpper Then
                    oMessageBox.MostrarError("El formato del archivo no es el esperado.", "HERRAMIENTAS > IMPORTAR PRODUCTOS DESDE CSV", "", Nothing)
                    Return
                End If
            Next

            ' Counts data records only, so the message for "fila 1" refers to the second line of
            ' the file.
            Dim row As Integer = 0
            ProcesoToolStripStatusLabel2.Text = "Leyendo (1/2)"
            While Not textFieldParser.EndOfData
                row += 1
                Dim campos As String() = textFieldParser.ReadFields

                ' Fewer than seven fields stops the whole import. Extra fields beyond the seventh
                ' are accepted and ignored.
                If campos Is Nothing OrElse campos.Length < encabezado_columnas.Length Then
                    oMessageBox.MostrarError("La cantidad de columnas no es la esperada en la fila " & row & ".", "", "", Nothing)
                    Return
                End If

                SCANNER = campos(0)
                CODIGO = campos(1)
                DESCRIPCION = campos(2)
                UNIDAD = campos(3)

                ' TryParse uses the current culture's number format, so the decimal separator in
                ' the file must match the machine settings. A single bad value in any row aborts
                ' the whole import.
                If Not Decimal.TryParse(campos(4), PORCENTAJE_IVA) Then
                    oMessageBox.MostrarError("El valor de la columna porcentaje iva no se pudo convertir a decimal en la fila " & row & ".", "", "", Nothing)
                    Return
                End If

                If Not Decimal.TryParse(campos(5), PRECIO_COMPRA_NETO) Then
                    oMessageBox.MostrarError("El valor de la columna precio de compra neto no se pudo convertir a decimal en la fila " & row & ".", "", "", Nothing)
                    Return
                End If

                If Not Decimal.TryParse(campos(6), PORCENTAJE_UTILIDAD) Then
                    oMessageBox.MostrarError("El valor de la columna porcentaje de utilidad no se pudo convertir a decimal en la fila " & row & ".", "", "", Nothing)
                    Return
                End If

                Dim NewRow As DataSetHerramientasImportarProductos.PRODUCTOSRow
                NewRow = _dsPRODUCTOS.PRODUCTOS.NewPRODUCTOSRow
                NewRow.SCANNER = SCANNER
                NewRow.CODIGO = CODIGO
                NewRow.DESCRIPCION = DESCRIPCION
                ' The unit is stored in upper case, and Grabar writes it that way.
                NewRow.UNIDAD = UNIDAD.ToUpper
                NewRow.PORCENTAJE_IVA = PORCENTAJE_IVA
                NewRow.PRECIO_COMPRA_NETO = PRECIO_COMPRA_NETO
                NewRow.PORCENTAJE_UTILIDAD = PORCENTAJE_UTILIDAD
                'calculamos el precio final
                NewRow.PRECIO_FINAL = Math.Round((PRECIO_COMPRA_NETO * (1 + (PORCENTAJE_IVA / 100))) * (1 + (PORCENTAJE_UTILIDAD / 100)), 2)

                _dsPRODUCTOS.PRODUCTOS.AddPRODUCTOSRow(NewRow)

                ' The value equals the number of data rows read, which stays below the maximum set
                ' from renglones.
                ProgressToolStripProgressBar1.Value = row
                StatusStrip1.Refresh()


            End While
            ProgressToolStripProgressBar1.Value = 0
            ProcesoToolStripStatusLabel2.Text = ""

            ' Apareo compares rows by position and needs them in ascending SCANNER order, matching
            ' the catalogue query's ORDER BY CODIGO_BARRAS. Iterating the sorted DefaultView while
            ' calling ImportRow puts dsPRODUCTOS row indexes in that order.
            _dsPRODUCTOS.PRODUCTOS.DefaultView.Sort = "SCANNER ASC"

            ' Rows from a previous import are dropped only here, after the whole file has parsed.
            dsPRODUCTOS.PRODUCTOS.Rows.Clear()
            For Each dv As DataRowView In _dsPRODUCTOS.PRODUCTOS.DefaultView
                dsPRODUCTOS.PRODUCTOS.ImportRow(dv.Row)
            Next
            Apareo()

            ' Only the columns defined on the grid are shown; none are generated from the table.
            dg.AutoGenerateColumns = False
            Dim oBindingSource As BindingSource
            oBindingSource = New BindingSource
            oBindingSource.DataSource = dsPRODUCTOS.PRODUCTOS
            ' The sort on the BindingSource only changes the order on screen. The table keeps the
            ' SCANNER order that Grabar walks by index.
            oBindingSource.Sort = "DESCRIPCION"
            dg.DataSource = oBindingSource

            For Each row2 As DataGridViewRow In dg.Rows
                ' Rows that Apareo tagged as errors contain "###" in the movement cell and are
                ' painted red. This reads Value.ToString on every row, so each row must already
                ' have a movement value.
                If row2.Cells(dgcMovimientos.Name).Value.ToString.IndexOf("###") >= 0 Then
                    row2.DefaultCellStyle.BackColor = Color.Red
                    row2.DefaultCellStyle.ForeColor = Color.White
                End If
            Next


        End Using

        ' Reached only after the header check, every row and the merge have succeeded.
        pregunta_grabar = True
    End Sub

    ''' <summary>
    ''' Merge join over two barcode-sorted sequences: the catalogue items of the current
    ''' REGISTRO_CUIT and the rows of dsPRODUCTOS. Each step advances whichever side holds the
    ''' smaller barcode, or both on a match. It relies on Leer having copied the rows in SCANNER
    ''' order.
    ''' </summary>
    Private Sub Apareo()
        Dim DT_ITEMS_VENTA As DataTable = New DataTable

        ProcesoToolStripStatusLabel2.Text = "Apareando (2/2)"
        ' The whole catalogue of the current REGISTRO_CUIT is loaded into memory, ordered by
        ' barcode to match the sorted import rows.
        Using da As SqlDataAdapter = New SqlDataAdapter("SELECT * FROM TABLA_ITEMS_VENTA WHERE REGISTRO_CUIT = @REGISTRO_CUIT ORDER BY CODIGO_BARRAS", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            da.Fill(DT_ITEMS_VENTA)
        End Using
        Dim Ren_ITEMS_VENTA As Integer = 0
        Dim Ren_PRODUCTOS As Integer = 0
        ' Each loop step advances at least one index, and their sum reaches the total of both
        ' counts when both sides are consumed. The sum therefore serves as the progress value
        ' against this maximum.
        Dim renglones As Integer = _
        DT_ITEMS_VENTA.Rows.Count + dsPRODUCTOS.PRODUCTOS.Count
        ProgressToolStripProgressBar1.Minimum = 0
        ProgressToolStripProgressBar1.Maximum = renglones

        ' Runs until either side is exhausted. The two loops below handle the leftovers.
        Do While Ren_ITEMS_VENTA <= DT_ITEMS_VENTA.Rows.Count - 1 And Ren_PRODUCTOS <= dsPRODUCTOS.PRODUCTOS.Count - 1
            Dim row_items_venta As DataRow = DT_ITEMS_VENTA.Rows(Ren_ITEMS_VENTA)
            Dim row_productos As DataSetHerramientasImportarProductos.PRODUCTOSRow = dsPRODUCTOS.PRODUCTOS.Item(Ren_PRODUCTOS)

            ' A larger catalogue barcode means no later catalogue item can match either, because
            ' they are larger still. The product is therefore new; for example, catalogue "779200"
            ' against product "779100" gives ALTA. An empty SCANNER overrides the tag with an
            ' error.
            If row_items_venta.Item("CODIGO_BARRAS").ToString > row_productos.SCANNER Then
                row_productos.MOVIMIENTO = "ALTA"
                If row_productos.SCANNER = "" Then
                    row_productos.MOVIMIENTO = "### ERROR ### SIN CODIGO DE BARRAS"
                End If

                Ren_PRODUCTOS += 1
            Else
                ' A smaller catalogue barcode belongs to an item absent from the file. It is
                ' skipped and left untouched.
                If row_items_venta.Item("CODIGO_BARRAS").ToString < row_productos.SCANNER Then
                    Ren_ITEMS_VENTA += 1
                Else
                    ' Equal barcodes advance both sides. With duplicates, file rows A, A against
                    ' catalogue A, B give MODIFICACION for the first A and ALTA for the second,
                    ' because the second is then compared with B. An empty SCANNER that meets an
                    ' empty catalogue barcode also ends up as an error.
                    row_productos.MOVIMIENTO = "MODIFICACION"
                    If row_productos.SCANNER = "" Then
                        row_productos.MOVIMIENTO = "### ERROR ### SIN CODIGO DE BARRAS"
                    End If

                    Ren_PRODUCTOS += 1
                    Ren_ITEMS_VENTA += 1
                End If

            End If
            'modifica la barra de progreso
            ProgressToolStripProgressBar1.Value = Ren_ITEMS_VENTA + Ren_PRODUCTOS
            StatusStrip1.Refresh()

        Loop

        ' The remaining catalogue items need no tagging. This loop only moves the progress bar to
        ' its end.
        Do While Ren_ITEMS_VENTA <= DT_ITEMS_VENTA.Rows.Count - 1
            Ren_ITEMS_VENTA += 1
            'modifica la barra de progreso
            ProgressToolStripProgressBar1.Value = Ren_ITEMS_VENTA + Ren_PRODUCTOS
            StatusStrip1.Refresh()
        Loop

        ' Once the catalogue runs out, every imported row left is marked ALTA, or as an error when
        ' it has no barcode. So every imported row ends with a MOVIMIENTO, which the grid colouring
        ' and Grabar read.
        Do While Ren_PRODUCTOS <= dsPRODUCTOS.PRODUCTOS.Count - 1
            dsPRODUCTOS.PRODUCTOS.Item(Ren_PRODUCTOS).MOVIMIENTO = "ALTA"
            If dsPRODUCTOS.PRODUCTOS.Item(Ren_PRODUCTOS).SCANNER = "" Then
                dsPRODUCTOS.PRODUCTOS.Item(Ren_PRODUCTOS).MOVIMIENTO = "### ERROR ### SIN CODIGO DE BARRAS"
            End If
            Ren_PRODUCTOS += 1
            'modifica la barra de progreso
            ProgressToolStripProgressBar1.Value = Ren_ITEMS_VENTA + Ren_PRODUCTOS
            StatusStrip1.Refresh()
        Loop

        ProgressToolStripProgressBar1.Value = 0
        ProcesoToolStripStatusLabel2.Text = ""
    End Sub

    ''' <summary>
    ''' Both buttons are disabled whatever Grabar did, even when it returned on a cancelled prompt,
    ''' so saving again requires a new import.
    ''' </summary>
    Private Sub AltasModificacionesToolStripButton1_Click(sender As System.Object, e As System.EventArgs) Handles AltasModificacionesToolStripButton1.Click
        Cursor = Cursors.WaitCursor
        Grabar("ALTAS-MODIFICACIONES")
        Cursor = Cursors.Default
        AltasModificacionesToolStripButton1.Enabled = False
        AltasToolStripButton1.Enabled = False
    End Sub

    ''' <summary>
    ''' Same as the other save button, except that MODIFICACION rows are not written.
    ''' </summary>
    Private Sub AltasToolStripButton1_Click(sender As System.Object, e As System.EventArgs) Handles AltasToolStripButton1.Click
        Cursor = Cursors.WaitCursor
        Grabar("ALTAS")
        Cursor = Cursors.Default
        AltasModificacionesToolStripButton1.Enabled = False
        AltasToolStripButton1.Enabled = False
    End Sub

    ''' <summary>
    ''' Writes every row not tagged "###" through one SqlTransaction. tipo "ALTAS" writes only ALTA
    ''' rows, while "ALTAS-MODIFICACIONES" also applies MODIFICACION rows. The family, price list
    ''' and confirmation prompts all come before the connection opens, so cancelling any of them
    ''' writes nothing.
    ''' </summary>
    Private Sub Grabar(ByVal tipo As String)
        ' Read once. Each ALTA increments it before inserting, so if the last code is 150, new
        ' items get 151, 152 and so on, in SCANNER order.
        Dim CODIGO As Long = oTABLA_ITEMS_VENTA.CALCULA_ULTIMO_CODIGO_NUMERICO

        oMessageBox.MostrarExclamacion("Seguidamente se le solicitará indicar el código de familia de productos y el código de lista de precios necesarios para realizar la actualización.", "HERRAMIENTAS > IMPORTAR PRODUCTOS DESDE *.CVS")


        Dim PORCENTAJE_IVA As TiposPorcentajeIvaENUM

        ' A result of 0 is treated as a cancelled choice.
        Dim CODIGO_FAMILIA As Integer = oBuscar_familia_items.Buscar
        If CODIGO_FAMILIA = 0 Then
            oMessageBox.MostrarError("Proceso cancelado.", "HERRAMIENTAS > IMPORTAR PRODUCTOS DESDE *.CVS", "", Nothing)
            Return
        End If

        Dim CODIGO_LISTA_PRECIOS As Integer = oBuscar_listas_precio.Buscar(Integer.MinValue)
        If CODIGO_LISTA_PRECIOS = 0 Then
            oMessageBox.MostrarError("Proceso cancelado.", "HERRAMIENTAS > IMPORTAR PRODUCTOS DESDE *.CVS", "", Nothing)
            Return
        End If

        ' Answering No returns before any write. The second button is the default.
        If oMessageBox.MostrarErrorReintentoSiNo("AVISO IMPORTANTE." & vbCrLf & "Este proceso se va a realizar grabando los registros es ireversible." & vbCrLf & "Está seguro que desea agregar y/o grabar las modificaciones?", "HERRAMIENTAS > IMPORTAR ITEMS DE VENTA", MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
            Return
        End If

        ProgressToolStripProgressBar1.Minimum = 0
        ' The value is set from RENGLON, the index into dsPRODUCTOS, so the grid's row count only
        ' sets the scale.
        ProgressToolStripProgressBar1.Maximum = dg.Rows.Count - 1
        ProgressToolStripProgressBar1.Value = 0
        ProcesoToolStripStatusLabel2.Text = "Grabando"

        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            ' Every insert, update and lookup below is given tr, so all changes become visible
            ' together at Commit.
            Dim tr As SqlTransaction = cn.BeginTransaction
            'graba tabla items de venta


            For RENGLON As Integer = 0 To dsPRODUCTOS.PRODUCTOS.Count - 1
                Dim row As DataSetHerramientasImportarProductos.PRODUCTOSRow = dsPRODUCTOS.PRODUCTOS.Item(RENGLON)
                ' Rows that Apareo tagged with "###" are skipped entirely.
                If Not Microsoft.VisualBasic.Left(row.MOVIMIENTO, 3) = "###" Then

                    ' The mapping runs for every non-error row, including MODIFICACION rows that
                    ' tipo "ALTAS" will not write. A rate such as 19 therefore rolls back all rows
                    ' written so far and ends the import.
                    Select Case row.PORCENTAJE_IVA
                        Case 0D
                            PORCENTAJE_IVA = TiposPorcentajeIvaENUM.TASA_CERO_0
                        Case 2.5D
                            PORCENTAJE_IVA = TiposPorcentajeIvaENUM.TASA_DOSYMEDIO_2_5
                        Case 5
                            PORCENTAJE_IVA = TiposPorcentajeIvaENUM.TASA_CINCO_5
                        Case 10.5D
                            PORCENTAJE_IVA = TiposPorcentajeIvaENUM.TASA_DIEZYMEDIO_10_5
                        Case 21
                            PORCENTAJE_IVA = TiposPorcentajeIvaENUM.TASA_VEINTIUNO_21
                        Case 27
                            PORCENTAJE_IVA = TiposPorcentajeIvaENUM.TASA_VEINTISIETE_27
                        Case Else
                            oMessageBox.MostrarError("El porcentaje de IVA no es reconocido.", "HERRAMIENTAS > IMPORTAR PRODUCTOS DESDE *.CVS", "", Nothing)
                            tr.Rollback()
                            Return
                    End Select


                    Dim TIPO_PORCENTAJE_IVA As TiposPorcentajeIvaENUM
                    ' When the company's IVA condition is not RESPONSABLE_INCRIPTO_1, items are
                    ' stored as SIN_IVA_0 whatever rate the file gives.
                    If Not oTABLA_CUITS.SELECT_CONDICION_IVA(mDB.REGISTRO_CUIT) = TiposCondicionIvaEmpresasENUM.RESPONSABLE_INCRIPTO_1 Then
                        TIPO_PORCENTAJE_IVA = TiposPorcentajeIvaENUM.SIN_IVA_0
                    Else
                        TIPO_PORCENTAJE_IVA = PORCENTAJE_IVA
                    End If

                    If row.MOVIMIENTO = "ALTA" Then
                        CODIGO += 1

                        ' The new code is trimmed text, and the description is passed a second
                        ' time cut to 40 characters. The file's SCANNER goes in as the barcode and
                        ' its CODIGO near the end. Every other argument is the same fixed value
                        ' for every imported item.
                        oTABLA_ITEMS_VENTA.INSERT(tr, _
                                                       CODIGO.ToString.Trim, _
                                                       row.DESCRIPCION, _
                                                       "", _
                                                       "", _
                                                       Microsoft.VisualBasic.Left(row.DESCRIPCION, 40), _
                                                       row.SCANNER, _
                                                       TiposCodigoBarraENUM.CODIGO_BARRA_EANCODE_13_PESO_PRECIO_ENTEROS_Y_DECIMALES_7, _
                                                       TiposUnidadMedidaEANCODE.KILOGRAMO_7, _
                                                       row.UNIDAD, _
                                                       "", _
                                                       1, _
                                                       CODIGO_FAMILIA, _
                                                       Short.MinValue, _
                                                       TIPO_PORCENTAJE_IVA, _
                                                       TIPO_PORCENTAJE_IVA, _
                                                       TiposCreditoFiscalENUM.GASTO_CASS_1, _
                                                       False, _
                                                       False, _
                                                       "", _
                                                       TiposItemsVentaENUM.PESABLE_1, _
                                                       row.PRECIO_COMPRA_NETO, _
                                                       TiposActualizacionPrecioCompraENUM.INFORMADO_1, _
                                                       0, _
                                                       0, _
                                                       Date.Today, _
                                                       0, _
                                                       0, _
                                                       0, _
                                                       0, _
                                                       TiposImpresionTiqueItemVentaENUM.GRANDE_1, _
                                                       Integer.MinValue, _
                                                       False, _
                                                       False, _
                                                       False, _
                                                       True, _
                                                       False, _
                                                       False, _
                                                       TiposLiquidacionMateriaPrimaENUM.NO_0, _
                                                       False, _
                                                       0, _
                                                       0, _
                                                       False, _
                                                       False, _
                                                       row.CODIGO, _
                                                       False, _
                                                       "", _
                                                       False, _
                                                       Nothing)

                        ' For RESPONSABLE_INCRIPTO_1 the list price excludes IVA: neto 100 with
                        ' utilidad 30 stores 130.00.
                        If oTABLA_CUITS.SELECT_CONDICION_IVA(mDB.REGISTRO_CUIT) = TiposCondicionIvaEmpresasENUM.RESPONSABLE_INCRIPTO_1 Then
                            oTABLA_ITEMS_VENTA_PRECIOS.INSERT(tr, _
                                                              CODIGO.ToString.Trim, _
                                                              CODIGO_LISTA_PRECIOS, _
                                                              Math.Round((row.PRECIO_COMPRA_NETO * (1 + (row.PORCENTAJE_UTILIDAD / 100))), 2), _
                                                              Date.Today, _
                                                              TiposActualizacionPrecioVentaENUM.CALCULA_POR_PORCENTAJE_UTILIDAD_1, _
                                                              row.PORCENTAJE_UTILIDAD, _
                                                              0, _
                                                              0)
                        Else
                            ' Otherwise IVA is included: neto 100, utilidad 30 and IVA 21 store
                            ' 157.30, the same figure as PRECIO_FINAL in the grid.
                            oTABLA_ITEMS_VENTA_PRECIOS.INSERT(tr, _
                                                              CODIGO.ToString.Trim, _
                                                              CODIGO_LISTA_PRECIOS, _
                                                              Math.Round((row.PRECIO_COMPRA_NETO * (1 + (row.PORCENTAJE_UTILIDAD / 100)) * (1 + (row.PORCENTAJE_IVA / 100))), 2), _
                                                              Date.Today, _
                                                              TiposActualizacionPrecioVentaENUM.CALCULA_POR_PORCENTAJE_UTILIDAD_1, _
                                                              row.PORCENTAJE_UTILIDAD, _
                                                              0, _
                                                              0)
                        End If
                    ElseIf row.MOVIMIENTO = "MODIFICACION" And tipo = "ALTAS-MODIFICACIONES" Then

                        ' Reached only for MODIFICACION rows under "ALTAS-MODIFICACIONES". Under
                        ' "ALTAS" such rows write nothing.
                        Dim CODIGO_ANTERIOR As String
                        ' Finds the existing item's code by barcode inside the same transaction.
                        ' If several items share the barcode, ExecuteScalar takes the first column
                        ' of the first row returned.
                        Using cmd = New SqlCommand("SELECT CODIGO FROM TABLA_ITEMS_VENTA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO_BARRAS = @CODIGO_BARRAS", tr.Connection, tr)
                            cmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                            cmd.Parameters.AddWithValue("@CODIGO_BARRAS", row.SCANNER)
                            CODIGO_ANTERIOR = cmd.ExecuteScalar.ToString
                        End Using

                        ' Only description, unit and IVA type are replaced on the existing item.
                        ' Its price is handled below, in the chosen list only.
                        Using cmd = New SqlCommand(
                                    "
               UPDATE TABLA_ITEMS_VENTA
               SET
               DESCRIPCION = @DESCRIPCION,
               UNIDAD_MEDIDA = @UNIDAD_MEDIDA,
               TIPO_PORCENTAJE_IVA = @TIPO_PORCENTAJE_IVA
               WHERE 
               REGISTRO_CUIT = @REGISTRO_CUIT AND 
               CODIGO = @CODIGO", tr.Connection, tr)
                            cmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                            cmd.Parameters.AddWithValue("@DESCRIPCION", row.DESCRIPCION)
                            cmd.Parameters.AddWithValue("@UNIDAD_MEDIDA", row.UNIDAD)
                            cmd.Parameters.AddWithValue("@TIPO_PORCENTAJE_IVA", TIPO_PORCENTAJE_IVA)
                            cmd.Parameters.AddWithValue("@CODIGO", CODIGO_ANTERIOR)
                            cmd.ExecuteNonQuery()
                        End Using

                        Dim PRECIO_EXISTE As Boolean
                        ' Counts the item's price rows in the chosen list to decide between UPDATE
                        ' and INSERT. Items without a price in that list get one.
                        Using cmd = New SqlCommand(
                        "SELECT COUNT(*) " & _
                        "FROM TABLA_ITEMS_VENTA_PRECIOS " & _
                        "WHERE " & _
                        "REGISTRO_CUIT = @REGISTRO_CUIT AND " & _
                        "CODIGO = @CODIGO AND " & _
                        "CODIGO_LISTA_PRECIOS = @CODIGO_LISTA_PRECIOS", tr.Connection, tr)
                            cmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                            cmd.Parameters.AddWithValue("@CODIGO", CODIGO_ANTERIOR)
                            cmd.Parameters.AddWithValue("@CODIGO_LISTA_PRECIOS", CODIGO_LISTA_PRECIOS)
                            If CInt(cmd.ExecuteScalar) > 0 Then
                                PRECIO_EXISTE = True
                            Else
                                PRECIO_EXISTE = False
                            End If
                        End Using
                        ' Same price rules as for ALTA: without IVA for RESPONSABLE_INCRIPTO_1,
                        ' with IVA otherwise.
                        If oTABLA_CUITS.SELECT_CONDICION_IVA(mDB.REGISTRO_CUIT) = TiposCondicionIvaEmpresasENUM.RESPONSABLE_INCRIPTO_1 Then
                            If PRECIO_EXISTE Then
                                oTABLA_ITEMS_VENTA_PRECIOS.UPDATE(tr, _
                                                                  CODIGO_ANTERIOR, _
                                                                  CODIGO_LISTA_PRECIOS, _
                                                                  Math.Round((row.PRECIO_COMPRA_NETO * (1 + (row.PORCENTAJE_UTILIDAD / 100))), 2), _
                                                                  Date.Today, _
                                                                  TiposActualizacionPrecioVentaENUM.CALCULA_POR_PORCENTAJE_UTILIDAD_1, _
                                                                  row.PORCENTAJE_UTILIDAD, _
                                                                  0, _
                                                                  0)
                            Else
                                oTABLA_ITEMS_VENTA_PRECIOS.INSERT(tr, _
                                                                  CODIGO_ANTERIOR, _
                                                                  CODIGO_LISTA_PRECIOS, _
                                                                  Math.Round((row.PRECIO_COMPRA_NETO * (1 + (row.PORCENTAJE_UTILIDAD / 100))), 2), _
                                                                  Date.Today, _
                                                                  TiposActualizacionPrecioVentaENUM.CALCULA_POR_PORCENTAJE_UTILIDAD_1, _
                                                                  row.PORCENTAJE_UTILIDAD, _
                                                                  0, _
                                                                  0)
                            End If
                        Else
                            If PRECIO_EXISTE Then
                                oTABLA_ITEMS_VENTA_PRECIOS.UPDATE(tr, _
                                                                  CODIGO_ANTERIOR, _
                                                                  CODIGO_LISTA_PRECIOS, _
                                                                  Math.Round((row.PRECIO_COMPRA_NETO * (1 + (row.PORCENTAJE_UTILIDAD / 100)) * (1 + (row.PORCENTAJE_IVA / 100))), 2), _
                                                                  Date.Today, _
                                                                  TiposActualizacionPrecioVentaENUM.CALCULA_POR_PORCENTAJE_UTILIDAD_1, _
                                                                  row.PORCENTAJE_UTILIDAD, _
                                                                  0, _
                                                                  0)
                            Else
                                oTABLA_ITEMS_VENTA_PRECIOS.INSERT(tr, _
                                                                  CODIGO_ANTERIOR, _
                                                                  CODIGO_LISTA_PRECIOS, _
                                                                  Math.Round((row.PRECIO_COMPRA_NETO * (1 + (row.PORCENTAJE_UTILIDAD / 100)) * (1 + (row.PORCENTAJE_IVA / 100))), 2), _
                                                                  Date.Today, _
                                                                  TiposActualizacionPrecioVentaENUM.CALCULA_POR_PORCENTAJE_UTILIDAD_1, _
                                                                  row.PORCENTAJE_UTILIDAD, _
                                                                  0, _
                                                                  0)
                            End If
                        End If
                    End If
                End If
                ProgressToolStripProgressBar1.Value = RENGLON
                StatusStrip1.Refresh()
            Next

            ' Commit is reached only after every row has been written. An exception anywhere in
            ' the loop leaves the method before this line.
            tr.Commit()

        End Using
        ProgressToolStripProgressBar1.Value = 0
        ProcesoToolStripStatusLabel2.Text = ""
        ' Clearing the flag lets Salir close without asking.
        pregunta_grabar = False
        oMessageBox.MostrarInformacion("El proceso de actualización ha concluido.", "HERRAMIENTAS > IMPORTAR PRODUCTOS DESDE *.CVS")
    End Sub

    Private Sub SalirToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles SalirToolStripButton.Click
        ' With a read loaded but not saved, closing needs a Yes. Any other answer keeps the form
        ' open.
        If pregunta_grabar Then
            If oMessageBox.MostrarErrorReintentoSiNo("No se han guardado los datos." & vbCrLf & "Ignorar y salir?", "HERRAMIENTAS > IMPORTAR PRODUCTOS DESDE *.CVS", MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                Close()
            End If
        Else
            Close()
        End If
    End Sub

    Private Sub ComoToolStripButton1_Click(sender As Object, e As EventArgs) Handles ComoToolStripButton1.Click
        ' Shows the help text for this form in a modal browser form, then disposes that form.
        With frmWebBrowserComoTrabaja
            .PARAMETRO_ARCHIVO_TXT = "http://ayuda.example/ayudas/gt/como trabaja/frmHerramientasImportarIProductosProveedorCSV.txt"
            .ShowDialog()
            .Dispose()
        End With
    End Sub

End Class
