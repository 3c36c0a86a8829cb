' Lists, for one client and date range, the sale invoice lines of the current company. The list
' can be shown in a grid, printed through a Crystal report, or exported to an Excel workbook. Each
' of the three toolbar actions checks the client number and both dates in the same order and stops
' at the first bad one. The grid and the Excel export each build their own SQL and bind the client
' and dates as parameters. The export writes one sheet column per row of dtEncabezadoXLSX, which
' the constructor builds.
Imports CrystalDecisions.CrystalReports.Engine
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral

Public Class frmListados_movimientos_conceptos_por_cliente

    ''' <summary>
    ''' Added unchanged as the last condition of the Excel query's WHERE clause, after a trailing
    ''' AND. It starts as CONST_FILTRO_NULO, and nothing shown here assigns it again.
    ''' </summary>
    Private FiltroSelect As String = Fenix_Datos_GT.mCONSTANTES.CONST_FILTRO_NULO
    ''' <summary>
    ''' Describes the Excel columns, one row per sheet column and in sheet order: the source field
    ''' in the query result, the header text, the alignment, whether a SUM row is added, and the
    ''' Excel number format.
    ''' </summary>
    Private dtEncabezadoXLSX As DataTable


    Public Sub New()
        InitializeComponent()

        ' Built once per form instance after InitializeComponent, so each export reads the same
        ' layout.
        dtEncabezadoXLSX = New DataTable
        dtEncabezadoXLSX.Columns.Add("CAMPO", GetType(String))
        dtEncabezadoXLSX.Columns.Add("LEYENDA", GetType(String))
        dtEncabezadoXLSX.Columns.Add("ALINEADO", GetType(String))
        dtEncabezadoXLSX.Columns.Add("TOTALIZA", GetType(Boolean))
        dtEncabezadoXLSX.Columns.Add("FORMATO", GetType(String))


        Dim fila As DataRow

        ' The row is written with lowercase column names although the columns were added in
        ' uppercase; DataRow lookup by name ignores case when no other column matches. Any formato
        ' left unset stays DBNull, and its ToString gives an empty text, so the export applies no
        ' number format to that column.
        fila = dtEncabezadoXLSX.NewRow
        fila("campo") = "FECHA"
        fila("leyenda") = "FECHA"
        fila("alineado") = "IZQUIERDA"
        fila("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(fila)

        fila = dtEncabezadoXLSX.NewRow
        fila("campo") = "DESCRIPCION_TIPO_COMPROBANTE"
        fila("leyenda") = "TIPO DE COMPROBANTE"
        fila("alineado") = "IZQUIERDA"
        fila("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(fila)

        ' The Excel format "00000" pads the point of sale with zeros, so 3 shows as 00003.
        fila = dtEncabezadoXLSX.NewRow
        fila("campo") = "NUMERO1"
        fila("leyenda") = "PUNTO DE VENTA"
        fila("alineado") = "IZQUIERDA"
        fila("totaliza") = False
        fila("formato") = "00000"
        dtEncabezadoXLSX.Rows.Add(fila)

        fila = dtEncabezadoXLSX.NewRow
        fila("campo") = "NUMERO2"
        fila("leyenda") = "NUMERO DE COMPROBANTE"
        fila("alineado") = "IZQUIERDA"
        fila("totaliza") = False
        fila("formato") = "00000000"
        dtEncabezadoXLSX.Rows.Add(fila)

        fila = dtEncabezadoXLSX.NewRow
        fila("campo") = "DESCRIPCION_ITEM"
        fila("leyenda") = "DESCRIPCION"
        fila("alineado") = "IZQUIERDA"
        fila("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(fila)

        fila = dtEncabezadoXLSX.NewRow
        fila("campo") = "PRECIO"
        fila("leyenda") = "PRECIO"
        fila("totaliza") = True
        fila("alineado") = "DERECHA"
        fila("totaliza") = True
        fila("formato") = Fenix_Datos_GT.mVariablesGlobales.FORMATO_PRECIO
        fila = dtEncabezadoXLSX.NewRow

        fila = dtEncabezadoXLSX.NewRow
        fila("campo") = "CANTIDAD"
        fila("leyenda") = "CANTIDAD"
        fila("totaliza") = True
        fila("alineado") = "DERECHA"
        fila("totaliza") = True
        fila("formato") = Fenix_Datos_GT.mVariablesGlobales.FORMATO_CANTIDAD
        dtEncabezadoXLSX.Rows.Add(fila)

        fila = dtEncabezadoXLSX.NewRow
        fila("campo") = "PRECIO_NETO"
        fila("leyenda") = "PRECIO NETO"
        fila("totaliza") = True
        fila("alineado") = "DERECHA"
        fila("totaliza") = False
        fila("formato") = Fenix_Datos_GT.mVariablesGlobales.FORMATO_PRECIO
        dtEncabezadoXLSX.Rows.Add(fila)

        fila = dtEncabezadoXLSX.NewRow
        fila("campo") = "PORCENTAJE_BONIFICACION"
        fila("leyenda") = "% BONIF."
        fila("totaliza") = True
        fila("alineado") = "DERECHA"
        fila("totaliza") = False
        fila("formato") = "###,###,##0.00"
        dtEncabezadoXLSX.Rows.Add(fila)

        ' IMPORTE_NETO is the alias the Excel query gives to IMPORTE_GRAVADO + IMPORTE_EXENTO.
        fila = dtEncabezadoXLSX.NewRow
        fila("campo") = "IMPORTE_NETO"
        fila("leyenda") = "NETO"
        fila("totaliza") = True
        fila("alineado") = "DERECHA"
        fila("totaliza") = True
        fila("formato") = "###,###,##0.00"
        dtEncabezadoXLSX.Rows.Add(fila)

        fila = dtEncabezadoXLSX.NewRow
        fila("campo") = "PORCENTAJE_IVA"
        fila("leyenda") = "% IVA"
        fila("totaliza") = True
        fila("alineado") = "DERECHA"
        fila("totaliza") = False
        fila("formato") = "###,###,##0.00"
        dtEncabezadoXLSX.Rows.Add(fila)

        fila = dtEncabezadoXLSX.NewRow
        fila("campo") = "IMPORTE_IVA"
        fila("leyenda") = "IVA"
        fila("totaliza") = True
        fila("alineado") = "DERECHA"
        fila("totaliza") = True
        fila("formato") = "###,###,##0.00"
        dtEncabezadoXLSX.Rows.Add(fila)

        fila = dtEncabezadoXLSX.NewRow
        fila("campo") = "IMPORTE_IMPUESTOS_INTERNOS"
        fila("leyenda") = "IMPUESTOS INTERNOS"
        fila("totaliza") = True
        fila("alineado") = "DERECHA"
        fila("totaliza") = True
        fila("formato") = "###,###,##0.00"
        dtEncabezadoXLSX.Rows.Add(fila)

        ' IMPORTE_TOTAL is the Excel query's alias for gravado + exento + IVA.
        fila = dtEncabezadoXLSX.NewRow
        fila("campo") = "IMPORTE_TOTAL"
        fila("leyenda") = "TOTAL"
        fila("alineado") = "DERECHA"
        fila("totaliza") = True
        fila("formato") = "###,###,##0.00"
        dtEncabezadoXLSX.Rows.Add(fila)

        ' The invoice-level description, taken from the DESCRIPCION_COMPROBANTE alias, with an
        ' explicit empty format so its cells keep Excel's default format.
        fila = dtEncabezadoXLSX.NewRow
        fila("campo") = "DESCRIPCION_COMPROBANTE"
        fila("leyenda") = "DESCRIPCION"
        fila("alineado") = "IZQUIERDA"
        fila("totaliza") = False
        fila("formato") = ""
        dtEncabezadoXLSX.Rows.Add(fila)

    End Sub


    ''' <summary>
    ''' In MDI mode the form goes to the top-left corner and is maximized if the local configuration
    ''' asks for it. Otherwise it takes the fixed window size and sits 110 pixels below the top of
    ''' the menu form, aligned with its left edge.
    ''' </summary>
    Private Sub frmListados_movimientos_ventas_por_item_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ZenlaNix.oConfiguracionLocal.INTERFAZ_MDI Then
            Top = 0
            Left = 0
            If ZenlaNix.oConfiguracionLocal.FORMS_MAXIMIZED Then
                Me.WindowState = FormWindowState.Maximized
            End If
        Else
            Height = Fenix_Datos_GT.mCONSTANTES._HEIGHT_VENTANA
            Width = Fenix_Datos_GT.mCONSTANTES._WIDTH_VENTANA

            Top = GALBERIX.frmMenu.Top + 110
            Left = GALBERIX.frmMenu.Left
        End If

    End Sub

    ''' <summary>
    ''' Copies the chosen date into the text box as dd/MM/yyyy. The actions read the dates from the
    ''' text boxes, not from the pickers.
    ''' </summary>
    Private Sub dtpHasta_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpHasta.CloseUp
        txtFecha_hasta.Text = Format(dtpHasta.Value, "dd/MM/yyyy")
    End Sub

    Private Sub dtpDesde_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpDesde.CloseUp
        txtFecha_desde.Text = Format(dtpDesde.Value, "dd/MM/yyyy")
    End Sub

    Private Sub PantallaToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PantallaToolStripButton.Click
        Dim fechadesde As DateTime
        Dim fechahasta As DateTime
        Dim dt As New DataTable
        Dim numeroCliente As Integer

        ' A check that fails shows a message, moves focus to the field at fault and leaves the
        ' method. Nothing is queried until the client number and both dates have parsed.
        If Integer.TryParse(txtNumero_cliente.Text, numeroCliente) = False Then
            MessageBox.Show("Número inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero_cliente.Focus()
            Exit Sub
        End If

        ' Date.TryParse uses the current culture, so the dd/MM/yyyy text written by the pickers is
        ' read back under that culture's day and month order.
        If Date.TryParse(txtFecha_desde.Text, fechadesde) = False Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_desde.Focus()
            Exit Sub
        End If

        If Date.TryParse(txtFecha_hasta.Text, fechahasta) = False Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_hasta.Focus()
            Exit Sub
        End If

        ' The connection is opened here and closed when the Using ends. The filled DataTable stays
        ' in memory, so the grid keeps its rows afterwards.
        Using cn As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()

            ' Joins each invoice line to its invoice header on REGISTRO_CUIT, NUMERO_LOCAL and
            ' REGISTRO. It left-joins the voucher type, so a missing type still returns the line
            ' with a null description. TOTAL adds gravado, exento, no gravado, IVA and internal
            ' taxes. NUMERO_COMPROBANTE pads both numbers, so NUMERO1 = 3 and NUMERO2 = 1234 give
            ' "00003-00001234". The sale type and company filters are built into the text; the
            ' client and dates are parameters.
            Dim cadena As String = "" & _
                "SELECT VENTAS_FACTURAS_ITEMS.*, VENTAS_FACTURAS_ITEMS.CANTIDAD * " & _
                    "VENTAS_FACTURAS_ITEMS.PRECIO_NETO AS TOTAL_NETO, " & _
                    "VENTAS_FACTURAS_ITEMS.IMPORTE_GRAVADO + VENTAS_FACTURAS_ITEMS.IMPORTE_EXENTO + " & _
                    "VENTAS_FACTURAS_ITEMS.IMPORTE_NO_GRAVADO + VENTAS_FACTURAS_ITEMS.IMPORTE_IVA + " & _
                    "VENTAS_FACTURAS_ITEMS.IMPORTE_IMPUESTOS_INTERNOS AS TOTAL, " & _
                    "VENTAS_FACTURAS.FECHA, VENTAS_FACTURAS.NUMERO1, VENTAS_FACTURAS.NUMERO2, " & _
                    "VENTAS_FACTURAS.LETRA, TIPOS_COMPROBANTE.DESCRIPCION AS DESCRIPCION_TIPO_COMPROBANTE, " & _
                    "RIGHT('00000' + LTRIM(STR(VENTAS_FACTURAS.NUMERO1)), 5) + '-' + RIGHT('00000000' + LTRIM(STR(VENTAS_FACTURAS.NUMERO2)), 8) AS NUMERO_COMPROBANTE, " & _
                    "VENTAS_FACTURAS.DESCRIPCION AS DESCRIPCION_FACTURA " & _
                "FROM VENTAS_FACTURAS_ITEMS INNER JOIN VENTAS_FACTURAS " & _
                    "ON VENTAS_FACTURAS.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND " & _
                    "VENTAS_FACTURAS.NUMERO_LOCAL = VENTAS_FACTURAS_ITEMS.NUMERO_LOCAL AND " & _
                    "VENTAS_FACTURAS.REGISTRO = VENTAS_FACTURAS_ITEMS.REGISTRO " & _
                        "LEFT JOIN TIPOS_COMPROBANTE " & _
                    "ON VENTAS_FACTURAS.TIPO_COMPROBANTE = TIPOS_COMPROBANTE.TIPO " & _
                "WHERE VENTAS_FACTURAS.TIPO_INTERNO = " & mTiposGeneral.TIPO_AGRUPACION_INTERNA.only_VENTA & " AND " & _
                    "VENTAS_FACTURAS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND " & _
                    "VENTAS_FACTURAS.NUMERO_CLIENTE = @NUMERO_CLIENTE AND " & _
                    "CAST(VENTAS_FACTURAS.FECHA AS DATE) >= @FECHA_DESDE AND " & _
                    "CAST(VENTAS_FACTURAS.FECHA AS DATE) <= @FECHA_HASTA"

            Using cm As New SqlClient.SqlDataAdapter(cadena, cn)
                cm.SelectCommand.Parameters.Add("@NUMERO_CLIENTE", SqlDbType.Int).Value = numeroCliente
                ' Only the date part is sent, and the query casts FECHA to DATE, so both ends are
                ' inclusive by whole day. With hasta = 31/03, an invoice stamped 31/03 at 18:00 is
                ' still listed.
                cm.SelectCommand.Parameters.Add("@FECHA_DESDE", SqlDbType.Date).Value = fechadesde.Date
                cm.SelectCommand.Parameters.Add("@FECHA_HASTA", SqlDbType.Date).Value = fechahasta.Date
                cm.Fill(dt)

                ' The sort runs in the BindingSource over the loaded table, by date, point of
                ' sale, letter and number, so the SQL has no ORDER BY.
                Dim bs As New BindingSource
                bs.DataSource = dt
                bs.Sort = "FECHA, NUMERO1, LETRA, NUMERO2"

                ' Only the columns already set up on dg are shown; extra query columns such as the
                ' joined totals stay hidden unless a grid column is bound to them.
                dg.AutoGenerateColumns = False
                dg.DataSource = bs
            End Using
        End Using

    End Sub

    Private Sub txtFecha_desde_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_desde.KeyPress
        KeyPressed(e, KeyPressedENUM.cNumeros)
    End Sub

    Private Sub txtFecha_hasta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_hasta.KeyPress
        KeyPressed(e, KeyPressedENUM.cNumeros)
    End Sub
    ''' <summary>
    ''' Prints the same client and date range through a Crystal report, which runs its own query;
    ''' this form only passes the connection and the parameters.
    ''' </summary>
    Private Sub ImpresoraToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImpresoraToolStripButton.Click
        Dim numeroCliente As Integer
        Dim fechadesde As DateTime
        Dim fechahasta As DateTime

        If Integer.TryParse(txtNumero_cliente.Text, numeroCliente) = False Then
            MessageBox.Show("Número inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero_cliente.Focus()
            Exit Sub
        End If

        If Date.TryParse(txtFecha_desde.Text, fechadesde) = False Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_desde.Focus()
            Exit Sub
        End If

        If Date.TryParse(txtFecha_hasta.Text, fechahasta) = False Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_hasta.Focus()
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        ' The report needs its connection and logon set before VerifyDatabase, or it would try the
        ' connection stored in the report file.
        Dim oReport As ReportDocument = New crListados_movimientos_ventas_conceptos_por_cliente

        oReport.DataSourceConnections.Item(0).SetConnection(Fenix_Datos_GT.mDB.SERVIDOR_SET_CONECTION_CRYSTAL, Fenix_Datos_GT.mDB.NOMBRE_BASE_DATOS, Fenix_Datos_GT.mDB.INTEGRATED_SECURITY)
        oReport.DataSourceConnections.Item(0).SetLogon(Fenix_Datos_GT.mDB.LOGIN_NAME_SQLSERVER, Fenix_Datos_GT.mDB.PASSWORD_SQLSERVER)
        oReport.VerifyDatabase()

        ' Parameter names must match the ones defined in the report. The client text is parsed
        ' again here, after it already passed TryParse above.
        oReport.SetParameterValue("NUMERO_CLIENTE", Integer.Parse(txtNumero_cliente.Text))
        oReport.SetParameterValue("FECHA_DESDE", fechadesde)
        oReport.SetParameterValue("FECHA_HASTA", fechahasta)

        ' The program's decimal settings for quantity and price go to the report so its formatting
        ' matches the rest of the program.
        oReport.SetParameterValue("DECIMALES_CANTIDAD", Fenix_Datos_GT.mVariablesGlobales.DECIMALES_CANTIDAD)
        oReport.SetParameterValue("DECIMALES_PRECIO", Fenix_Datos_GT.mVariablesGlobales.DECIMALES_PRECIO)

        oReport.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        ' The viewer is shown modally through the form's default instance and disposed when it
        ' closes. A later print gets a fresh viewer from the default instance.
        frmReportesViewer.crv.ReportSource = oReport
        frmReportesViewer.Text = Text
        frmReportesViewer.ShowDialog()
        frmReportesViewer.Dispose()
        ' Closing and disposing the report after the viewer returns releases the report's data
        ' connection.
        oReport.Close()
        oReport.Dispose()

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub SalirToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripButton.Click
        ' The toolbar exit does the same as the cmdSalir button.
        Call cmdSalir_Click(sender, e)
    End Sub

    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    Private Sub txtNumero_cliente_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero_cliente.GotFocus
        ' Selects the whole number so typing replaces it.
        txtNumero_cliente.SelectAll()
    End Sub

    Private Sub txtNumero_cliente_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNumero_cliente.KeyDown
        ' F3 opens the client search, as the search button does.
        If e.KeyCode = Keys.F3 Then   'SI PREIONARON F3
            Call cmdBuscarCliente_Click(sender, e)	 'HACE LO MISMO QUE EL BOTON COMANDO BUSCAR
        End If
    End Sub

    Private Sub txtNumero_cliente_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_cliente.KeyPress
        KeyPressed(e, KeyPressedENUM.cNumeros)
    End Sub

    Private Sub txtNumero_cliente_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero_cliente.LostFocus

        '****************************************************************************
        'BUSCA EL REGISTRO Y RETORNA EL VALOR DEL CAMPO NOMBRE
        '****************************************************************************
        txtNumero_cliente.Text = txtNumero_cliente.Text.Trim

        Dim cliente As Integer
        ' The result of TryParse is ignored: empty or non-numeric text leaves cliente at 0, and
        ' that 0 is what SELECT_NOMBRE receives.
        Integer.TryParse(txtNumero_cliente.Text, cliente)

        txtNombre.Text = oTABLA_CLIENTES.SELECT_NOMBRE(cliente)
    End Sub

    Private Sub cmdBuscarCliente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBuscarCliente.Click
        ' A return of 0 is treated as no client chosen, and the current entry is left as it was.
        Dim num As Integer = oBuscar_cliente.Buscar()
        If num <> 0 Then
            txtNumero_cliente.Text = num.ToString
            txtNumero_cliente.Focus()
            ' Calling LostFocus directly refreshes txtNombre at once, since focus has just moved
            ' into the text box and its LostFocus event has not fired yet.
            Call txtNumero_cliente_LostFocus(sender, e)
        End If

    End Sub

    ''' <summary>
    ''' Exports the list to an .xlsx file through Excel automation: company heading, filters, a
    ''' header row, the data, totals and formats, then opens the saved file.
    ''' </summary>
    Private Sub ExcelToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExcelToolStripButton.Click
        Dim numeroCliente As Integer
        Dim fechadesde As DateTime
        Dim fechahasta As DateTime
        Dim okExcel As Boolean = True

        If Integer.TryParse(txtNumero_cliente.Text, numeroCliente) = False Then
            MessageBox.Show("Número inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero_cliente.Focus()
            Exit Sub
        End If

        If Date.TryParse(txtFecha_desde.Text, fechadesde) = False Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_desde.Focus()
            Exit Sub
        End If

        If Date.TryParse(txtFecha_hasta.Text, fechahasta) = False Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_hasta.Focus()
            Exit Sub
        End If

        'PARA EVITAR QUE PROPONGA ULTIMO ARCHIVO DE EXCEL ESPECIFICADO
        Dim nombreArchivoXLS As String = ""
        ' A fixed name is set every time, so the dialog does not offer the last file chosen.
        nombreArchivoXLS = "VENTAS POR ITEMS DE VENTA"

        SaveDlg.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        SaveDlg.DefaultExt = "XLSX"
        SaveDlg.FileName = nombreArchivoXLS
        SaveDlg.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)

        ' Cancelling the dialog skips the whole export; the status label and cursor are changed
        ' only after a file is chosen.
        If Not SaveDlg.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            nombreArchivoXLS = SaveDlg.FileName

            ProcesandoToolStripStatusLabel.Text = "Procesando..."
            Me.Cursor = Cursors.WaitCursor

            Dim oXL As Microsoft.Office.Interop.Excel.Application
            Dim oWB As Microsoft.Office.Interop.Excel.Workbook = Nothing
            Dim oSheet As Microsoft.Office.Interop.Excel.Worksheet

            ' Excel is started outside the Try, and the Finally closes the workbook and quits
            ' Excel even if the build or the query fails, so no hidden Excel instance is left by
            ' this method.
            oXL = New Microsoft.Office.Interop.Excel.Application
            Try
            oWB = oXL.Workbooks.Add
            ' With alerts off, SaveAs does not ask before replacing a file the user confirmed in
            ' the dialog.
            oXL.DisplayAlerts = False
            oSheet = oWB.Worksheets(1)

            ' Rows 1 to 3 hold the current company's name, address line and CUIT, all looked up by
            ' mDB.REGISTRO_CUIT.
            oSheet.Cells(1, 1) = oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT)
            oSheet.Cells(2, 1) = oTABLA_CUITS.SELECT_CALLE(mDB.REGISTRO_CUIT) & " - " & oTABLA_CUITS.SELECT_LOCALIDAD(mDB.REGISTRO_CUIT) & " - " & oTIPOS_PROVINCIA.SELECT_NOMBRE(oTABLA_CUITS.SELECT_CODIGO_PROVINCIA(mDB.REGISTRO_CUIT))
            ' The leading apostrophe makes Excel keep the CUIT as text instead of converting it.
            oSheet.Cells(3, 1) = "'CUIT: " & oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT)

            oSheet.Cells(5, 1) = "LISTADO DE CONCEPTOS VENDIDOS POR CLIENTE"
            oSheet.Range(oSheet.Cells(5, 1), oSheet.Cells(5, 1)).Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle

            ' The client line uses the text boxes as they stand, so the name is whatever the last
            ' lookup put in txtNombre.
            oSheet.Cells(6, 1) = "LEGAJO: " & txtNumero_cliente.Text & " - " & txtNombre.Text
            oSheet.Cells(7, 1) = "DESDE: " & txtFecha_desde.Text & " - HASTA: " & txtFecha_hasta.Text

            Dim indexCol As Integer
            ' Row 9 is the header row. Data starts at row 10, and the totals go one row below the
            ' last data row.
            Dim Fila As Integer = 9


            'EN LA PLANILLA DE EXCEL AGREGA LOS TITULOS PARA QUE HAYA UN INDICADOR DE QUE DATO SE TRATA
            For indexCol = 0 To dtEncabezadoXLSX.Rows.Count - 1
                ' Headers follow the row order of dtEncabezadoXLSX, so reordering its rows
                ' reorders the sheet columns.
                oSheet.Cells(Fila, indexCol + 1) = dtEncabezadoXLSX.Rows(indexCol)("leyenda")
            Next indexCol

            ' Top and bottom borders frame only the header row, across as many columns as
            ' dtEncabezadoXLSX has rows.
            With oSheet.Range(oSheet.Cells(Fila, 1), oSheet.Cells(Fila, dtEncabezadoXLSX.Rows.Count))
                .VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignTop

                'línea horizontal superior del rango
                With .Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeTop)
                    .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                    .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
                End With

                'línea horizontal inferior del rango
                With .Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)
                    .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                    .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
                End With
            End With


            '************************************************************************************
            '   RECUPERA LAS FACTURAS PARA EL PERIODO DADO
            '************************************************************************************
            Dim dt As New DataTable
            Dim cadena As String

            ' The connection is not opened here; Fill opens and closes it by itself.
            Using cn As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

                ' Unlike the grid query, this one leaves out cancelled invoices (ANULADO = 0). It
                ' also gives the aliases the export layout expects, such as DESCRIPCION_ITEM,
                ' IMPORTE_NETO, IMPORTE_TOTAL and DESCRIPCION_COMPROBANTE. IMPORTE_TOTAL here adds
                ' only gravado, exento and IVA.
                cadena = "" & _
                    "SELECT VENTAS_FACTURAS_ITEMS.CODIGO, VENTAS_FACTURAS_ITEMS.DESCRIPCION AS DESCRIPCION_ITEM, VENTAS_FACTURAS_ITEMS.CANTIDAD, VENTAS_FACTURAS_ITEMS.UNIDAD_MEDIDA, VENTAS_FACTURAS_ITEMS.PRECIO_NETO, " & _
                    "VENTAS_FACTURAS_ITEMS.PORCENTAJE_BONIFICACION, VENTAS_FACTURAS_ITEMS.PORCENTAJE_IVA, VENTAS_FACTURAS_ITEMS.IMPORTE_GRAVADO + " & _
                    "VENTAS_FACTURAS_ITEMS.IMPORTE_EXENTO AS IMPORTE_NETO, VENTAS_FACTURAS_ITEMS.IMPORTE_IVA, " & _
                    "VENTAS_FACTURAS_ITEMS.IMPORTE_GRAVADO + VENTAS_FACTURAS_ITEMS.IMPORTE_EXENTO + VENTAS_FACTURAS_ITEMS.IMPORTE_IVA AS IMPORTE_TOTAL, " & _
                    "VENTAS_FACTURAS_ITEMS.IMPORTE_IMPUESTOS_INTERNOS, VENTAS_FACTURAS.FECHA, " & _
                    "VENTAS_FACTURAS.LETRA, VENTAS_FACTURAS.NUMERO1, VENTAS_FACTURAS.NUMERO2, VENTAS_FACTURAS.NUMERO_CLIENTE, VENTAS_FACTURAS.NOMBRE, " & _
                    "VENTAS_FACTURAS.DESCRIPCION AS DESCRIPCION_COMPROBANTE, TIPOS_COMPROBANTE.DESCRIPCION_CORTA AS DESCRIPCION_TIPO_COMPROBANTE " & _
                "FROM VENTAS_FACTURAS_ITEMS INNER JOIN VENTAS_FACTURAS " & _
                    "ON VENTAS_FACTURAS.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND " & _
                    "VENTAS_FACTURAS.NUMERO_LOCAL = VENTAS_FACTURAS_ITEMS.NUMERO_LOCAL AND " & _
                    "VENTAS_FACTURAS.REGISTRO = VENTAS_FACTURAS_ITEMS.REGISTRO" & _
                        " LEFT JOIN TIPOS_COMPROBANTE ON TIPOS_COMPROBANTE.TIPO = VENTAS_FACTURAS.TIPO_COMPROBANTE " & _
                "WHERE VENTAS_FACTURAS.TIPO_INTERNO = " & mTiposGeneral.TIPO_AGRUPACION_INTERNA.only_VENTA & " AND " & _
                    "VENTAS_FACTURAS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND " & _
                    "VENTAS_FACTURAS.ANULADO = 0 AND " & _
                    "VENTAS_FACTURAS.NUMERO_CLIENTE = @NUMERO_CLIENTE AND " & _
                    "CAST(VENTAS_FACTURAS.FECHA AS DATE) >= @FECHA_DESDE AND " & _
                    "CAST(VENTAS_FACTURAS.FECHA AS DATE) <= @FECHA_HASTA AND " & _
                    FiltroSelect
                Using cm As New SqlClient.SqlDataAdapter(cadena, cn)
                    cm.SelectCommand.Parameters.Add("@NUMERO_CLIENTE", SqlDbType.Int).Value = numeroCliente
                    cm.SelectCommand.Parameters.Add("@FECHA_DESDE", SqlDbType.Date).Value = fechadesde.Date
                    cm.SelectCommand.Parameters.Add("@FECHA_HASTA", SqlDbType.Date).Value = fechahasta.Date
                    cm.Fill(dt)
                End Using
            End Using

            'EN LA PLANILLA DE EXCEL VUELCA LOS REGISTROS
            For RecorreFilas = 0 To dt.Rows.Count - 1
                For indexCol = 0 To dtEncabezadoXLSX.Rows.Count - 1
                    ' Each cell is filled by looking up the query column named in campo. Every
                    ' campo in dtEncabezadoXLSX must therefore be a column this query returns, or
                    ' the DataRow indexer throws. Cells are written one at a time through COM.
                    oSheet.Cells(Fila + 1 + RecorreFilas, indexCol + 1) = dt.Rows(RecorreFilas)(dtEncabezadoXLSX.Rows(indexCol)("campo").ToString)
                Next
            Next

            'TOTALIZA LAS COLUMNAS NECESARIAS EN EL EXCEL
            For indexCol = 0 To dtEncabezadoXLSX.Rows.Count - 1
                If dtEncabezadoXLSX.Rows(indexCol)("totaliza") Then 'INDICA SI TOTALIZA O NO LA  COLUMONA
                    ' The R1C1 formula sums the rows above it. With 3 data rows, the total goes in
                    ' row 13 and R[-3]C:R[-1]C covers rows 10 to 12.
                    oSheet.Range(oSheet.Cells(Fila + dt.Rows.Count + 1, indexCol + 1), oSheet.Cells(Fila + dt.Rows.Count + 1, indexCol + 1)).FormulaR1C1 = "=SUM(R[-" & CStr(dt.Rows.Count) & "]C:R[-1]C)"

                    'LA APARIENCIA QUE TOMARAN LOS CAMPO
                    oSheet.Range(oSheet.Cells(Fila + dt.Rows.Count + 1, indexCol + 1), oSheet.Cells(Fila + dt.Rows.Count + 1, indexCol + 1)).NumberFormat = dtEncabezadoXLSX.Rows(indexCol)("formato").ToString
                End If
            Next

            'SETEA EL FORMATO DE CELDA NECESARIO PARA LOS CAMPOS QUE MUESTRAN NUMEROS
            For indexCol = 0 To dtEncabezadoXLSX.Rows.Count - 1
                If dtEncabezadoXLSX.Rows(indexCol)("formato").ToString <> "" Then
                    ' The number format covers only the data rows, from Fila + 1 to Fila + row
                    ' count. The total cells get their format in the loop above.
                    oSheet.Range(oSheet.Cells(Fila + 1, indexCol + 1), oSheet.Cells(Fila + dt.Rows.Count, indexCol + 1)).NumberFormat = dtEncabezadoXLSX.Rows(indexCol)("formato").ToString
                End If
            Next

            'ALINEA A LA DERECHA LOS CAMPOS QUE LO REQUIEREN
            For indexCol = 0 To dtEncabezadoXLSX.Rows.Count - 1
                If dtEncabezadoXLSX.Rows(indexCol)("alineado").ToString = "DERECHA" Then
                    ' Right alignment runs from the header row down to the last data row, so
                    ' numeric headers line up with their values.
                    oSheet.Range(oSheet.Cells(Fila, indexCol + 1), oSheet.Cells(Fila + dt.Rows.Count, indexCol + 1)).HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignRight
                End If
            Next

            ' Underlines the last data row across all layout columns. With no rows, this is the
            ' header row itself.
            With oSheet.Range(oSheet.Cells(Fila + dt.Rows.Count, 1), oSheet.Cells(Fila + dt.Rows.Count, dtEncabezadoXLSX.Rows.Count))
                'línea horizontal inferior del rango
                With .Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)
                    .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                    .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
                End With
            End With

            'AJUSTA EL TAMAÑO DE CADA COLUMNA
            oSheet.Range(oSheet.Cells(Fila, 1), oSheet.Cells(Fila + dt.Rows.Count + 1, oSheet.Columns.Count)).Columns.AutoFit() 'AUTO AJUSTA EL ANCHO DE COLUMNAS

            ' The cursor is restored before saving, so any save error message appears with the
            ' normal cursor.
            Me.Cursor = Cursors.Default

            Try
                ' A save failure is caught here and reported. okExcel then stays False, so the
                ' file is not opened, while the Finally still shuts Excel down.
                oWB.SaveAs(nombreArchivoXLS)
                okExcel = True
            Catch ex As Exception
                okExcel = False
                MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            Finally
                ' Runs on success and on failure: it resets the cursor, closes the workbook if it
                ' was created, and quits Excel.
                Me.Cursor = Cursors.Default
                If oWB IsNot Nothing Then oWB.Close()
                oXL.Quit()

                oXL = Nothing
            End Try


            If okExcel Then
                ' Process.Start opens the saved file with whatever program the system associates
                ' with .xlsx files.
                Call Process.Start(nombreArchivoXLS)
            End If

            ' Cleared only after the export ends; the label is not changed when the dialog is
            ' cancelled.
            ProcesandoToolStripStatusLabel.Text = ""
        End If
    End Sub


End Class
