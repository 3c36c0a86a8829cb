' Lists the VENTAS_REMITOS records of the current REGISTRO_CUIT between two dates. The list can be
' ungrouped, or grouped by client (document type plus document number), and goes to a screen form,
' a Crystal report or an Excel workbook. Every query combines the two date text boxes with
' FiltroSelect, a WHERE fragment that the search form supplies. CargarLV fills lvClientes with the
' distinct clients in that range, and the per-client outputs read their keys back from the checked
' items. The lvActualizados flag stops CargarLV from being re-run until a date changes, and
' dtEncabezadoXLSX fixes the column layout of both Excel exports.
Option Explicit On

Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports ZenlaNix

Public Class frmListados_movimientos_ventas_remitos

    ''' <summary>
    ''' Column layout shared by both Excel exports. Each row becomes one worksheet column, in row
    ''' order from left to right.
    ''' </summary>
    Dim dtEncabezadoXLSX As New DataSetLISTADOS_ENCABEZADOS_XLSX.ENCABEZADODataTable
    ''' <summary>
    ''' WHERE fragment set by the search form. Every query appends it right after an "AND", so it
    ''' must always hold a complete boolean SQL expression.
    ''' </summary>
    Dim FiltroSelect As String = CONST_FILTRO_NULO
    ''' <summary>
    ''' True once CargarLV has run for the current dates. Either date's TextChanged clears it, and
    ''' the LostFocus handlers reload only while it is False.
    ''' </summary>
    Dim lvActualizados As Boolean = False

#Region "Excel"
    ''' <summary>
    ''' Shared by both exports. Each export resets the filter, the extension, the default name and
    ''' the folder before showing it, so nothing carries over between calls.
    ''' </summary>
    Dim SaveDlg As New SaveFileDialog
#End Region

    ''' <summary>
    ''' Builds the eleven export columns once per form instance, after the designer controls exist.
    ''' </summary>
    Public Sub New()
        InitializeComponent()

        'Cabecera
        Dim drNew As DataSetLISTADOS_ENCABEZADOS_XLSX.ENCABEZADORow
        ''Llenamos los encabezados
        drNew = dtEncabezadoXLSX.NewENCABEZADORow
        ' "campo" must name a column returned by oVENTAS_REMITOS.SQL, because the exports read
        ' dt.Rows(ii).Item(campo) and an unknown name throws. "leyenda" is the header text. Rows
        ' that never set "formato" keep DBNull, whose ToString is empty, so the format step skips
        ' them.
        drNew.Item("campo") = "CARACTER_ANULADO"
        drNew.Item("leyenda") = "ANULADO"
        drNew.Item("alineado") = "IZQUIERDA"
        drNew.Item("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(drNew)

        drNew = dtEncabezadoXLSX.NewENCABEZADORow
        drNew.Item("campo") = "FECHA"
        drNew.Item("leyenda") = "FECHA"
        drNew.Item("alineado") = "IZQUIERDA"
        drNew.Item("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(drNew)

        drNew = dtEncabezadoXLSX.NewENCABEZADORow
        drNew.Item("campo") = "LETRA"
        drNew.Item("leyenda") = "LETRA"
        drNew.Item("alineado") = "IZQUIERDA"
        drNew.Item("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(drNew)

        drNew = dtEncabezadoXLSX.NewENCABEZADORow
        drNew.Item("campo") = "NUMERO1"
        drNew.Item("leyenda") = "PUNTO DE VENTA"
        drNew.Item("alineado") = "IZQUIERDA"
        drNew.Item("totaliza") = False
        ' Excel number format for the point of sale: a value of 3 is shown as 00003.
        drNew.Item("formato") = "00000"
        dtEncabezadoXLSX.Rows.Add(drNew)

        drNew = dtEncabezadoXLSX.NewENCABEZADORow
        drNew.Item("campo") = "NUMERO2"
        drNew.Item("leyenda") = "NUMERO DE COMPROBANTE"
        drNew.Item("alineado") = "IZQUIERDA"
        drNew.Item("totaliza") = False
        ' Pads the receipt number to eight digits, so 125 is shown as 00000125.
        drNew.Item("formato") = "00000000"
        dtEncabezadoXLSX.Rows.Add(drNew)

        drNew = dtEncabezadoXLSX.NewENCABEZADORow
        drNew.Item("campo") = "NOMBRE"
        drNew.Item("leyenda") = "NOMBRE"
        drNew.Item("alineado") = "IZQUIERDA"
        drNew.Item("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(drNew)

        drNew = dtEncabezadoXLSX.NewENCABEZADORow
        drNew.Item("campo") = "NUMERO_CLIENTE"
        drNew.Item("leyenda") = "NUMERO DE CLIENTE"
        drNew.Item("alineado") = "IZQUIERDA"
        drNew.Item("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(drNew)

        drNew = dtEncabezadoXLSX.NewENCABEZADORow
        drNew.Item("campo") = "DESCRIPCION_TIPO_DOCUMENTO"
        drNew.Item("leyenda") = "TIPO DE DOCUMENTO"
        drNew.Item("alineado") = "IZQUIERDA"
        drNew.Item("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(drNew)

        drNew = dtEncabezadoXLSX.NewENCABEZADORow
        drNew.Item("campo") = "NUMERO_DOCUMENTO"
        drNew.Item("leyenda") = "NUMERO DE DOCUMENTO"
        drNew.Item("alineado") = "IZQUIERDA"
        drNew.Item("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(drNew)

        drNew = dtEncabezadoXLSX.NewENCABEZADORow
        drNew.Item("campo") = "DESCRIPCION_CONDICION_IVA"
        drNew.Item("leyenda") = "CONDICION IVA"
        drNew.Item("alineado") = "IZQUIERDA"
        drNew.Item("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(drNew)

        drNew = dtEncabezadoXLSX.NewENCABEZADORow
        drNew.Item("campo") = "DESCRIPCION"
        drNew.Item("leyenda") = "DESCRIPCION"
        drNew.Item("alineado") = "IZQUIERDA"
        drNew.Item("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(drNew)
        ''/Llenamos los encabezados
    End Sub

    ''' <summary>
    ''' Places the window according to the local configuration: at the top-left corner of the MDI
    ''' parent, optionally maximized, or at a fixed size aligned with frmMenu.
    ''' </summary>
    Private Sub frmListadosMovimientosVentasFacturas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If oConfiguracionLocal.INTERFAZ_MDI Then
            Me.Top = 0
            Me.Left = 0
            If oConfiguracionLocal.FORMS_MAXIMIZED Then Me.WindowState = FormWindowState.Maximized
        Else
            Me.Height = mCONSTANTES._HEIGHT_VENTANA
            Me.Width = mCONSTANTES._WIDTH_VENTANA
            ' Positions the form under frmMenu rather than over it, keeping the menu's left edge.
            Me.Top = frmMenu.Top + 110
            Me.Left = frmMenu.Left
        End If
    End Sub

#Region "Teclas"
    ''' <summary>
    ''' Both date boxes send their keystrokes through the shared KeyPressed helper in its numericos
    ''' mode.
    ''' </summary>
    Private Sub txtFecha_desde_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_desde.KeyPress
        KeyPressed(e, KeyPressedENUM.numericos)
    End Sub
    Private Sub txtFecha_hasta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_hasta.KeyPress
        KeyPressed(e, KeyPressedENUM.numericos)
    End Sub
#End Region


    ''' <summary>
    ''' Shows the listing on screen in one of two modal forms, chosen by the active tab. The two
    ''' forms receive different property names for the filter.
    ''' </summary>
    Private Sub PantallaToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PantallaToolStripButton.Click

        Dim d As DateTime

        ' The parsed value in d is thrown away. This only checks that both dates parse, "desde"
        ' first, and puts focus on the first one that fails.
        If Not DateTime.TryParse(txtFecha_desde.Text, d) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_desde.Focus()
            Exit Sub
        End If

        If Not DateTime.TryParse(txtFecha_hasta.Text, d) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_hasta.Focus()
            Exit Sub
        End If

        Select Case tc.SelectedIndex

            Case 0 ' Sin agrupar
                With frmListados_movimientos_ventas_remitos_pantalla_no_agrupado

                    ' The screen form gets only the WHERE fragment. The dates are passed
                    ' separately as parsed DateTime values.
                    .SQL = FiltroSelect
                    .fecha_desde = DateTime.Parse(txtFecha_desde.Text)
                    .fecha_hasta = DateTime.Parse(txtFecha_hasta.Text)

                    ' Adds the filter title to the caption only when one was entered in
                    ' frmTituloFiltro.
                    If TituloFiltroToolStripStatusLabel.Text.Trim <> "" Then _
                        .Text = .Text & " - Conjunto : " & TituloFiltroToolStripStatusLabel.Text

                    .ShowDialog()

                    ' Disposing the default instance after it closes means the next reference
                    ' builds a fresh form, so the caption suffix and parameters from this run
                    ' don't carry over.
                    .Dispose()

                End With

            Case 1 ' Por cliente

                ' The per-client view has nothing to show without at least one checked client.
                If lvClientes.CheckedItems.Count = 0 Then
                    MessageBox.Show("Marque uno o más clientes.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If

                Dim dtClientes As New DataSetListados_movimientos_ventas_remitos.CLIENTESDataTable

                Dim Item As ListViewItem
                ' Rebuilds CLIENTES rows from the sub-item positions that CargarLV writes: 1 name,
                ' 2 document type code, 3 type description, 4 document number, 5 client number or
                ' an empty string.
                For Each Item In lvClientes.CheckedItems

                    Dim rw As DataSetListados_movimientos_ventas_remitos.CLIENTESRow
                    rw = dtClientes.NewCLIENTESRow

                    rw.NOMBRE = Item.SubItems.Item(1).Text
                    ' Short.Parse succeeds here because CargarLV stores this sub-item as the
                    ' ToString of a Short.
                    rw.TIPO_DOCUMENTO = Short.Parse(Item.SubItems.Item(2).Text)
                    rw.DESCRIPCION_TIPO_DOCUMENTO = Item.SubItems.Item(3).Text
                    rw.NUMERO_DOCUMENTO = Item.SubItems.Item(4).Text
                    ' An empty sub-item means no client record was found, so NUMERO stays DBNull,
                    ' just as it was in CargarLV.
                    If Item.SubItems.Item(5).Text <> "" Then rw.NUMERO = Integer.Parse(Item.SubItems.Item(5).Text)

                    dtClientes.Rows.Add(rw)

                Next

                With frmListados_movimientos_ventas_remitos_pantalla_por_cliente

                    .parametro_dtClientes = dtClientes
                    .PARAMETRO_SQL = FiltroSelect
                    .fecha_desde = DateTime.Parse(txtFecha_desde.Text)
                    .fecha_hasta = DateTime.Parse(txtFecha_hasta.Text)

                    If TituloFiltroToolStripStatusLabel.Text.Trim <> "" Then _
                        .Text = .Text & " - " & TituloFiltroToolStripStatusLabel.Text

                    .ShowDialog()

                    .Dispose()

                End With


        End Select

    End Sub

    ''' <summary>
    ''' Writing the text raises TextChanged, which clears lvActualizados. Calling the LostFocus
    ''' handler then reloads the client list at once, without waiting for the focus to leave.
    ''' </summary>
    Private Sub dtpHasta_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpHasta.CloseUp
        txtFecha_hasta.Text = Format(dtpHasta.Value, "dd/MM/yyyy")
        txtFecha_hasta_LostFocus(sender, e)
    End Sub

    Private Sub dtpDesde_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpDesde.CloseUp
        txtFecha_desde.Text = Format(dtpDesde.Value, "dd/MM/yyyy")
        txtFecha_desde_LostFocus(sender, e)
    End Sub

    ''' <summary>
    ''' Sends the listing to a Crystal report once both dates parse. The tab index chooses the
    ''' ungrouped or the per-client report.
    ''' </summary>
    Private Sub ImpresoraToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImpresoraToolStripButton.Click

        Dim d As DateTime

        If Not DateTime.TryParse(txtFecha_desde.Text, d) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_desde.Focus()
            Exit Sub
        End If

        If Not DateTime.TryParse(txtFecha_hasta.Text, d) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_hasta.Focus()
            Exit Sub
        End If

        Select Case tc.SelectedIndex

            Case 0 ' Sin agrupar
                ImprimirSinAgrupar()
            Case 1 ' / Por Cliente
                ImprimirPorCliente()
        End Select

    End Sub

    ''' <summary>
    ''' Fills lvClientes with one checked entry per distinct document in the date range and filter.
    ''' Only tab 1 is loaded, but any valid pair of dates marks the list as up to date.
    ''' </summary>
    Private Sub CargarLV()


        ' If either date is invalid, nothing is queried and lvActualizados keeps its previous
        ' value.
        If IsDate(txtFecha_desde.Text) AndAlso IsDate(txtFecha_hasta.Text) Then

            Select Case tc.SelectedIndex

                Case 1

                    ' The list is cleared only on tab 1, so changing the dates on tab 0 leaves any
                    ' old entries in place.
                    lvClientes.Items.Clear()

                    ' llenamos el datatable
                    Dim dt As New DataSetListados_movimientos_ventas_remitos.CLIENTESDataTable

                    Using conection As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

                        conection.Open()

                        ' GROUP BY returns each (TIPO_DOCUMENTO, NUMERO_DOCUMENTO) pair once,
                        ' however many remitos it has in the range. The yyyyMMdd literal is read
                        ' by SQL Server the same way whatever the language settings.
                        Dim consulta As String = "SELECT VENTAS_REMITOS.TIPO_DOCUMENTO, " & _
                                                 "VENTAS_REMITOS.NUMERO_DOCUMENTO " & _
                                                 "FROM VENTAS_REMITOS WHERE " & _
                                                 "VENTAS_REMITOS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND " & _
                                                 "VENTAS_REMITOS.FECHA >= '" & Format(CDate(txtFecha_desde.Text), "yyyyMMdd") & "' AND " & _
                                                 "VENTAS_REMITOS.FECHA <= '" & Format(CDate(txtFecha_hasta.Text), "yyyyMMdd") & "' AND " & _
                                                 FiltroSelect & " GROUP BY VENTAS_REMITOS.TIPO_DOCUMENTO, " & _
                                                 "VENTAS_REMITOS.NUMERO_DOCUMENTO"

                        Using da As New SqlDataAdapter(consulta, conection)

                            Dim dttemp As New DataTable
                            da.Fill(dttemp)

                            For Each dr As DataRow In dttemp.Rows

                                Dim rw As DataSetListados_movimientos_ventas_remitos.CLIENTESRow
                                rw = dt.NewCLIENTESRow

                                rw.TIPO_DOCUMENTO = CType(dr.Item("tipo_documento"), Short)
                                rw.DESCRIPCION_TIPO_DOCUMENTO = oTIPOS_DOCUMENTO.SELECT_DESCRIPCION(CType(CType(dr.Item("tipo_documento"), Short), TiposDocumentoENUM))
                                rw.NUMERO_DOCUMENTO = dr.Item("numero_documento").ToString

                                ' Integer.MinValue comes back when there is no matching client
                                ' record. Only a real number fills NUMERO and takes the name from
                                ' the client table.
                                Dim NumeroCliente As Integer = oTABLA_CLIENTES.SELECT_NUMERO(CType(dr.Item("tipo_documento"), Short), dr.Item("numero_documento").ToString)

                                If NumeroCliente <> Integer.MinValue Then
                                    rw.NOMBRE = oTABLA_CLIENTES.SELECT_NOMBRE(NumeroCliente)
                                    rw.NUMERO = NumeroCliente
                                Else
                                    ' With no client record, the name is taken from the remitos
                                    ' themselves for this document.
                                    rw.NOMBRE = oVENTAS_REMITOS.SELECT_NOMBRE(CType(dr.Item("tipo_documento"), Short), dr.Item("numero_documento").ToString)
                                End If

                                dt.Rows.Add(rw)

                            Next

                        End Using

                    End Using

                    ' cargamos el listview
                    For Each r As DataSetListados_movimientos_ventas_remitos.CLIENTESRow In dt.Rows

                        ' The item text and sub-item 1 both hold the name. The sub-item order must
                        ' stay in step with the readers in PantallaToolStripButton_Click,
                        ' ImprimirPorCliente and Excel_por_cliente, which pick fields by index.
                        Dim item As ListViewItem = lvClientes.Items.Add(r.NOMBRE)
                        item.SubItems.Add(r.NOMBRE)
                        item.SubItems.Add(r.TIPO_DOCUMENTO.ToString)
                        item.SubItems.Add(r.DESCRIPCION_TIPO_DOCUMENTO)
                        item.SubItems.Add(r.NUMERO_DOCUMENTO)
                        If Not r.IsNUMERONull Then
                            item.SubItems.Add(r.NUMERO.ToString)
                        Else
                            item.SubItems.Add("")
                        End If

                        ' Every freshly loaded client starts checked, so all three per-client
                        ' outputs cover everyone unless the user unchecks some.
                        item.Checked = True

                    Next

            End Select

            ' Also set on tab 0, where nothing was loaded. LostFocus therefore won't reload again
            ' until a date's text changes, but changing tabs calls CargarLV directly.
            lvActualizados = True

        End If

    End Sub

    ''' <summary>
    ''' Fills the report's REGISTROS_VENTAS_REMITOS table with the matching record keys, points the
    ''' report at the database, sets its parameters and shows it modally. Any exception along the
    ''' way becomes a message box.
    ''' </summary>
    Private Sub ImprimirSinAgrupar()

        Dim cmRpt As New cListados_movimientos_ventas_remitos_no_agrupado

        Try

            Dim DsRpt As New DataSetListados_movimientos_ventas_remitos

            Using conection As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

                conection.Open()

                ' Only the key columns REGISTRO_CUIT, NUMERO_LOCAL and REGISTRO are loaded,
                ' ordered by date and then by record number.
                Dim consulta As String = "SELECT REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO FROM VENTAS_REMITOS WHERE " & _
                                         "REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND " & _
                                         "FECHA >= '" & Format(DateTime.Parse(txtFecha_desde.Text), "yyyyMMdd") & "' AND " & _
                                         "FECHA <= '" & Format(DateTime.Parse(txtFecha_hasta.Text), "yyyyMMdd") & "' AND " & _
                                         FiltroSelect & " ORDER BY " & _
                                         "FECHA, REGISTRO"

                Using da As New SqlClient.SqlDataAdapter(consulta, conection)
                    da.Fill(DsRpt.REGISTROS_VENTAS_REMITOS)
                End Using ' DA

            End Using ' CONECTION

            ' Connection and logon are applied to the report's first data source connection, using
            ' values held in mDB.
            cmRpt.DataSourceConnections(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
            cmRpt.DataSourceConnections(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)
            ' The report table named REGISTROS_VENTAS_REMITOS is fed from the in-memory table
            ' filled above, and VerifyDatabase then checks the report against its data sources.
            cmRpt.Database.Tables.Item("REGISTROS_VENTAS_REMITOS").SetDataSource(DsRpt.REGISTROS_VENTAS_REMITOS)
            cmRpt.VerifyDatabase()

            ' These parameter names must exist in the report definition, or SetParameterValue
            ' throws and the catch block shows the error.
            cmRpt.SetParameterValue("FECHA_DESDE", DateTime.Parse(txtFecha_desde.Text))
            cmRpt.SetParameterValue("FECHA_HASTA", DateTime.Parse(txtFecha_hasta.Text))
            cmRpt.SetParameterValue("TITULO", TituloFiltroToolStripStatusLabel.Text)
            cmRpt.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

            ' Uses the viewer's default instance and disposes it after the modal run. The report
            ' itself is closed and disposed only after the viewer returns.
            frmReportesViewer.crv.ReportSource = cmRpt
            frmReportesViewer.Text = Me.Text
            frmReportesViewer.ShowDialog()
            frmReportesViewer.Dispose()
            cmRpt.Close()
            cmRpt.Dispose()

        Catch ex As Exception

            ' Query, connection and report errors all arrive here. The user sees only the message
            ' text.
            MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub


    ''' <summary>
    ''' Like ImprimirSinAgrupar, but it runs one query per checked client and appends all the
    ''' results to the same report table.
    ''' </summary>
    Private Sub ImprimirPorCliente()

        If lvClientes.CheckedItems.Count = 0 Then

            MessageBox.Show("Seleccione los grupos.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub

        End If

        ' The wait cursor stays on through the queries and the report viewer until the end of the
        ' method.
        Cursor = Cursors.WaitCursor

        Dim cmRpt As New cListados_movimientos_ventas_remitos_por_cliente

        Dim DsRpt As New DataSetListados_movimientos_ventas_remitos

        Using conection As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            conection.Open()

            Dim Item As ListViewItem
            ' Each Fill appends rows, so the table holds each client's remitos in checked-item
            ' order, and within a client by date and record number.
            For Each Item In lvClientes.CheckedItems

                Dim consulta As String = "SELECT REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO FROM VENTAS_REMITOS WHERE " & _
                                         "REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND " & _
                                         "FECHA >= '" & Format(DateTime.Parse(txtFecha_desde.Text), "yyyyMMdd") & "' AND " & _
                                         "FECHA <= '" & Format(DateTime.Parse(txtFecha_hasta.Text), "yyyyMMdd") & "' AND " & _
                                         "VENTAS_REMITOS.TIPO_DOCUMENTO = @TIPO_DOCUMENTO AND " & _
                                         "VENTAS_REMITOS.NUMERO_DOCUMENTO = @NUMERO_DOCUMENTO AND " & _
                                         FiltroSelect & " ORDER BY " & _
                                         "FECHA, REGISTRO"

                Using da As New SqlClient.SqlDataAdapter(consulta, conection)
                    ' Both keys are passed as the strings shown in the list, sub-item 2 (type
                    ' code) and sub-item 4 (document number), so SQL Server converts the type code
                    ' when comparing.
                    da.SelectCommand.Parameters.AddWithValue("@TIPO_DOCUMENTO", Item.SubItems.Item(2).Text)
                    da.SelectCommand.Parameters.AddWithValue("@NUMERO_DOCUMENTO", Item.SubItems.Item(4).Text)
                    da.Fill(DsRpt.REGISTROS_VENTAS_REMITOS)
                End Using ' DA

            Next

        End Using ' CONEXION

        ' This Try covers only the report steps. The queries above run before it.
        Try

            cmRpt.DataSourceConnections(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
            cmRpt.DataSourceConnections(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)
            cmRpt.Database.Tables.Item("REGISTROS_VENTAS_REMITOS").SetDataSource(DsRpt.REGISTROS_VENTAS_REMITOS)
            cmRpt.VerifyDatabase()

            cmRpt.SetParameterValue("FECHA_DESDE", DateTime.Parse(txtFecha_desde.Text))
            cmRpt.SetParameterValue("FECHA_HASTA", DateTime.Parse(txtFecha_hasta.Text))
            cmRpt.SetParameterValue("TITULO", TituloFiltroToolStripStatusLabel.Text)
            cmRpt.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

            frmReportesViewer.crv.ReportSource = cmRpt
            frmReportesViewer.Text = Me.Text
            frmReportesViewer.ShowDialog()
            frmReportesViewer.Dispose()
            cmRpt.Close()
            cmRpt.Dispose()

        Catch ex As Exception

            MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

        ' Restores the cursor on both the success and the error path of the report block.
        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Reloads the client list when the focus leaves a date box, but only if both dates parse and
    ''' no load has happened since the last text change. The hasta handler below follows the same
    ''' rule.
    ''' </summary>
    Private Sub txtFecha_desde_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFecha_desde.LostFocus
        If Not lvActualizados Then
            If DateTime.TryParse(txtFecha_desde.Text, Nothing) Then
                If DateTime.TryParse(txtFecha_hasta.Text, Nothing) Then
                    CargarLV()
                End If
            End If
        End If
    End Sub

    Private Sub txtFecha_hasta_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFecha_hasta.LostFocus
        If Not lvActualizados Then
            If DateTime.TryParse(txtFecha_desde.Text, Nothing) Then
                If DateTime.TryParse(txtFecha_hasta.Text, Nothing) Then
                    CargarLV()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only the per-client tab has checkboxes. On the ungrouped tab the button does nothing.
    ''' </summary>
    Private Sub SeleccionarTodoToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SeleccionarTodoToolStripButton.Click

        Select Case tc.TabPages(tc.SelectedIndex).Name

            Case "TabPageNoAgrupado"

            Case "TabPagePorCliente"

                Dim Item As ListViewItem

                For Each Item In lvClientes.Items
                    Item.Checked = True
                Next

        End Select

    End Sub

    ''' <summary>
    ''' Mirrors SeleccionarTodoToolStripButton_Click and unchecks every client.
    ''' </summary>
    Private Sub DeseleccionarTodoToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeseleccionarTodoToolStripButton.Click

        Select Case tc.TabPages(tc.SelectedIndex).Name

            Case "TabPageNoAgrupado"

            Case "TabPagePorCliente"

                Dim Item As ListViewItem

                For Each Item In lvClientes.Items
                    Item.Checked = False
                Next

        End Select

    End Sub

    ''' <summary>
    ''' Checks the dates with IsDate rather than DateTime.TryParse, then exports according to the
    ''' active tab.
    ''' </summary>
    Private Sub ExcelToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExcelToolStripButton.Click

        If Not IsDate(txtFecha_desde.Text) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_desde.Focus()
            Exit Sub
        End If

        If Not IsDate(txtFecha_hasta.Text) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_hasta.Focus()
            Exit Sub
        End If

        Select Case tc.SelectedIndex
            Case 0 'Sin Agrupar
                Excel_no_agrupado()
            Case 1 'Por Cliente
                Excel_por_cliente()
        End Select

    End Sub

    ''' <summary>
    ''' Writes one worksheet per checked client, each with the company header, the range, the client
    ''' and that client's remitos in the dtEncabezadoXLSX layout. It then saves the workbook where
    ''' the user chose and opens it.
    ''' </summary>
    Private Sub Excel_por_cliente()

        If lvClientes.CheckedItems.Count = 0 Then
            MessageBox.Show("Seleccione los clientes.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim prosiga As Boolean = True
        Dim Archivo As String = ""
        Archivo = "FACTURACION POR CLIENTE"

        SaveDlg.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        SaveDlg.DefaultExt = "XLSX"
        SaveDlg.FileName = Archivo
        SaveDlg.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)

        ' Cancelling the dialog leaves the method without starting Excel.
        If SaveDlg.ShowDialog <> Windows.Forms.DialogResult.Cancel Then

            Archivo = SaveDlg.FileName

            ProcesandoToolStripStatusLabel.Text = "Procesando..."
            Cursor = Cursors.WaitCursor

            ' Starts a separate Excel instance. The Finally block below closes the workbook and
            ' quits it, even when the loop throws.
            Dim ExcelApp As New Excel.Application
            Dim ExcelLibro As Excel.Workbook
            Dim ExcelHoja As Excel.Worksheet

            ExcelLibro = ExcelApp.Workbooks.Add
            Try
            ' Suppresses Excel prompts, so SaveAs overwrites an existing file without asking.
            ExcelApp.DisplayAlerts = False

            Dim i As Integer
            For i = 0 To lvClientes.CheckedItems.Count - 1

                Dim ItemListView As ListViewItem = lvClientes.CheckedItems.Item(i)

                ' Reuses the sheets the new workbook already has, then adds each extra sheet after
                ' the previous one. With three default sheets, the fourth client gets a new sheet
                ' after sheet 3.
                If ExcelLibro.Worksheets.Count >= (i + 1) Then
                    ExcelHoja = ExcelLibro.Worksheets(i + 1)
                Else
                    ExcelHoja = ExcelLibro.Worksheets.Add(After:=ExcelLibro.Worksheets(i))
                End If

                ' Sheets are named by position, "1", "2" and so on, not by client.
                ExcelHoja.Name = CType((i + 1), String)

                ExcelHoja.Cells(1, 1) = oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT)
                ExcelHoja.Cells(2, 1) = oTABLA_CUITS.SELECT_CALLE(mDB.REGISTRO_CUIT) & " - " & _
                    oTABLA_CUITS.SELECT_LOCALIDAD(mDB.REGISTRO_CUIT) & " - " & _
                    oTIPOS_PROVINCIA.SELECT_NOMBRE(oTABLA_CUITS.SELECT_CODIGO_PROVINCIA(mDB.REGISTRO_CUIT))
                ' The leading apostrophe makes Excel store the CUIT line as text.
                ExcelHoja.Cells(3, 1) = "'" & "CUIT: " & oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT)

                ExcelHoja.Cells(5, 1) = "LISTADO DE REMITOS POR CLIENTE"
                ExcelHoja.Range(ExcelHoja.Cells(5, 1), ExcelHoja.Cells(5, 1)).Font.Underline = Excel.XlUnderlineStyle.xlUnderlineStyleSingle

                ExcelHoja.Cells(6, 1) = "DESDE: " & txtFecha_desde.Text & " - HASTA: " & txtFecha_hasta.Text
                ExcelHoja.Range(ExcelHoja.Cells(6, 1), ExcelHoja.Cells(6, 1)).Font.Underline = Excel.XlUnderlineStyle.xlUnderlineStyleSingle

                If TituloFiltroToolStripStatusLabel.Text.Trim <> "" Then _
                    ExcelHoja.Cells(7, 1) = TituloFiltroToolStripStatusLabel.Text

                ' Shows the client's name and its document type code, read from sub-items 1 and 2.
                ExcelHoja.Cells(8, 1) = "CLIENTE: " & ItemListView.SubItems.Item(1).Text & " - " & ItemListView.SubItems.Item(2).Text

                ' Definicion de encabezado
                Dim fila As Integer = 9
                ' Row 9 holds the column headers, so data starts at row 10. Rows 1 to 8 are taken
                ' by the company, title, range, filter and client lines.
                Dim Columna As Integer
                ' Recorremos el arreglo de conceptos a imprimir
                For Columna = 0 To dtEncabezadoXLSX.Rows.Count - 1
                    ExcelHoja.Cells(fila, Columna + 1) = dtEncabezadoXLSX.Rows(Columna).Item("leyenda")
                Next

                ' Top and bottom borders go only across the header cells, from column 1 to the
                ' number of layout rows.
                With ExcelHoja.Range(ExcelHoja.Cells(fila, 1), ExcelHoja.Cells(fila, dtEncabezadoXLSX.Rows.Count))
                    .VerticalAlignment = Excel.XlVAlign.xlVAlignTop
                    With .Borders(Excel.XlBordersIndex.xlEdgeTop)
                        .LineStyle = Excel.XlLineStyle.xlContinuous
                        .ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic
                    End With
                    With .Borders(Excel.XlBordersIndex.xlEdgeBottom)
                        .LineStyle = Excel.XlLineStyle.xlContinuous
                        .ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic
                    End With
                End With ' Fin de la definicion del encabezado

                Dim dt As New System.Data.DataTable
                Using Conection As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

                    ' Same range and filter as the screen listing, narrowed to this client's
                    ' document type and number, and using the full column list of
                    ' oVENTAS_REMITOS.SQL so every "campo" can be found.
                    Dim SQL As String = oVENTAS_REMITOS.SQL & " WHERE " & _
                                        "VENTAS_REMITOS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND " & _
                                        "VENTAS_REMITOS.TIPO_DOCUMENTO = @TIPO_DOCUMENTO AND " & _
                                        "VENTAS_REMITOS.NUMERO_DOCUMENTO = @NUMERO_DOCUMENTO AND " & _
                                        "VENTAS_REMITOS.FECHA >= '" & Format(DateTime.Parse(txtFecha_desde.Text), "yyyyMMdd") & "' AND " & _
                                        "VENTAS_REMITOS.FECHA <= '" & Format(DateTime.Parse(txtFecha_hasta.Text), "yyyyMMdd") & "' AND " & _
                                        FiltroSelect & " ORDER BY " & _
                                        "VENTAS_REMITOS.FECHA, VENTAS_REMITOS.REGISTRO"

                    Using da As New SqlClient.SqlDataAdapter(SQL, Conection)
                        da.SelectCommand.Parameters.AddWithValue("@TIPO_DOCUMENTO", ItemListView.SubItems.Item(2).Text)
                        da.SelectCommand.Parameters.AddWithValue("@NUMERO_DOCUMENTO", ItemListView.SubItems.Item(4).Text)
                        da.Fill(dt)
                    End Using ' DA

                End Using ' CONEXION

                Dim ii As Integer
                Dim jj As Integer

                For ii = 0 To dt.Rows.Count - 1

                    For jj = 0 To dtEncabezadoXLSX.Rows.Count - 1
                        ' Data row ii goes to sheet row fila+1+ii: the first record lands on row
                        ' 10, the fifth on row 14.
                        ExcelHoja.Cells(fila + 1 + ii, jj + 1) = dt.Rows(ii).Item(dtEncabezadoXLSX.Rows(jj).Item("campo").ToString)
                    Next

                Next

                ' For a totaliza column, the row just below the data gets a relative SUM. With 4
                ' data rows (10 to 13), row 14 gets =SUM(R[-4]C:R[-1]C), which is rows 10 to 13.
                For jj = 0 To dtEncabezadoXLSX.Rows.Count - 1
                    If CBool(dtEncabezadoXLSX.Rows(jj).Item("totaliza")) Then
                        ExcelHoja.Range(ExcelHoja.Cells(fila + dt.Rows.Count + 1, jj + 1), _
                        ExcelHoja.Cells(fila + dt.Rows.Count + 1, jj + 1)).FormulaR1C1 = _
                        "=SUM(R[-" & CType(dt.Rows.Count, String) & "]C:R[-1]C)"

                        ExcelHoja.Range(ExcelHoja.Cells(fila + dt.Rows.Count + 1, jj + 1), _
                        ExcelHoja.Cells(fila + dt.Rows.Count + 1, jj + 1)).NumberFormat = _
                        dtEncabezadoXLSX.Rows(jj).Item("formato").ToString
                    End If
                Next

                ' Applies a column's "formato" to its data rows only. Columns whose format is
                ' empty keep Excel's default.
                For jj = 0 To dtEncabezadoXLSX.Rows.Count - 1
                    If dtEncabezadoXLSX.Rows(jj).Item("formato").ToString <> "" Then
                        ExcelHoja.Range(ExcelHoja.Cells(fila + 1, jj + 1), _
                        ExcelHoja.Cells(fila + dt.Rows.Count, jj + 1)).NumberFormat = _
                        dtEncabezadoXLSX.Rows(jj).Item("formato").ToString
                    End If
                Next

                ' Right alignment covers the header cell as well as the data cells of a "DERECHA"
                ' column.
                For jj = 0 To dtEncabezadoXLSX.Rows.Count - 1
                    If dtEncabezadoXLSX.Rows(jj).Item("alineado").ToString = "DERECHA" Then
                        ExcelHoja.Range(ExcelHoja.Cells(fila, jj + 1), _
                        ExcelHoja.Cells(fila + dt.Rows.Count, jj + 1)).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                    End If
                Next

                ' Draws a bottom border under the last data row. When the query returns no rows,
                ' this lands on the header row.
                With ExcelHoja.Range(ExcelHoja.Cells(fila + dt.Rows.Count, 1), _
                    ExcelHoja.Cells(fila + dt.Rows.Count, dtEncabezadoXLSX.Rows.Count)).Borders(Excel.XlBordersIndex.xlEdgeBottom)
                    .LineStyle = Excel.XlLineStyle.xlContinuous
                    .ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic
                End With

                ' AutoFit runs from the header row down to the totals row, across every worksheet
                ' column.
                ExcelHoja.Range(ExcelHoja.Cells(fila, 1), ExcelHoja.Cells(fila + dt.Rows.Count + 1, ExcelHoja.Columns.Count)).Columns.AutoFit()

            Next ' ListView con CheckBox

            Cursor = Cursors.Default

            Try

                ' A failed save is reported and clears prosiga, so the file is not opened
                ' afterwards.
                ExcelLibro.SaveAs(Archivo)
                prosiga = True

            Catch ex As Exception

                prosiga = False
                MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try

            Finally
            Cursor = Cursors.Default
            ' Runs on success and on failure. Without it, the hidden Excel process would stay
            ' alive after an exception.
            ExcelLibro.Close()
            ExcelApp.Quit()

            ExcelApp = Nothing
            End Try

            ' Opens the saved file with the application Windows associates with .xlsx.
            If prosiga Then Process.Start(Archivo)

            ProcesandoToolStripStatusLabel.Text = ""

        End If

    End Sub

    ''' <summary>
    ''' Single-sheet version of Excel_por_cliente. It writes every matching remito of the range and
    ''' filter under one header, with no client line.
    ''' </summary>
    Private Sub Excel_no_agrupado()

        Dim prosiga As Boolean = True
        Dim Archivo As String = ""
        Archivo = "REMITOS"

        SaveDlg.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        SaveDlg.DefaultExt = "XLSX"
        SaveDlg.FileName = Archivo
        SaveDlg.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)

        If SaveDlg.ShowDialog <> Windows.Forms.DialogResult.Cancel Then

            Archivo = SaveDlg.FileName

            ProcesandoToolStripStatusLabel.Text = "Procesando..."
            Cursor = Cursors.WaitCursor

            Dim ExcelApp As New Excel.Application
            Dim ExcelLibro As Excel.Workbook
            Dim ExcelHoja As Excel.Worksheet

            ExcelLibro = ExcelApp.Workbooks.Add
            Try
            ExcelApp.DisplayAlerts = False

            ' A new workbook always has at least one sheet, so sheet 1 is used directly.
            ExcelHoja = ExcelLibro.Sheets(1)

            ExcelHoja.Cells(1, 1) = oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT)
            ExcelHoja.Cells(2, 1) = oTABLA_CUITS.SELECT_CALLE(mDB.REGISTRO_CUIT) & " - " & _
                    oTABLA_CUITS.SELECT_LOCALIDAD(mDB.REGISTRO_CUIT) & " - " & _
                    oTIPOS_PROVINCIA.SELECT_NOMBRE(oTABLA_CUITS.SELECT_CODIGO_PROVINCIA(mDB.REGISTRO_CUIT))
            ExcelHoja.Cells(3, 1) = "'" & "CUIT: " & oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT)


            ExcelHoja.Cells(5, 1) = "LISTADO DE REMITOS"
            ExcelHoja.Range(ExcelHoja.Cells(5, 1), ExcelHoja.Cells(5, 1)).Font.Underline = Excel.XlUnderlineStyle.xlUnderlineStyleSingle

            ExcelHoja.Cells(6, 1) = "DESDE: " & txtFecha_desde.Text & " - HASTA: " & txtFecha_hasta.Text
            ExcelHoja.Range(ExcelHoja.Cells(6, 1), ExcelHoja.Cells(6, 1)).Font.Underline = Excel.XlUnderlineStyle.xlUnderlineStyleSingle

            If TituloFiltroToolStripStatusLabel.Text.Trim <> "" Then _
                ExcelHoja.Cells(7, 1) = TituloFiltroToolStripStatusLabel.Text

            ' Definicion de encabezado
            Dim fila As Integer = 9
            Dim Columna As Integer
            ' Recorremos el arreglo de conceptos a imprimir
            For Columna = 0 To dtEncabezadoXLSX.Rows.Count - 1
                ExcelHoja.Cells(fila, Columna + 1) = dtEncabezadoXLSX.Rows(Columna).Item("leyenda")
            Next

            With ExcelHoja.Range(ExcelHoja.Cells(fila, 1), ExcelHoja.Cells(fila, dtEncabezadoXLSX.Rows.Count))
                .VerticalAlignment = Excel.XlVAlign.xlVAlignTop
                With .Borders(Excel.XlBordersIndex.xlEdgeTop)
                    .LineStyle = Excel.XlLineStyle.xlContinuous
                    .ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic
                End With
                With .Borders(Excel.XlBordersIndex.xlEdgeBottom)
                    .LineStyle = Excel.XlLineStyle.xlContinuous
                    .ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic
                End With
            End With ' Fin de la definicion del encabezado

            Dim dt As New System.Data.DataTable
            Using Conection As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

                ' No document-type condition here, so every remito of the CUIT in the range and
                ' filter is exported, ordered by date and record number.
                Using da As New SqlClient.SqlDataAdapter(oVENTAS_REMITOS.SQL & " WHERE " & _
                                                         "VENTAS_REMITOS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND " & _
                                                         "VENTAS_REMITOS.FECHA >= '" & Format(DateTime.Parse(txtFecha_desde.Text), "yyyyMMdd") & "' AND " & _
                                                         "VENTAS_REMITOS.FECHA <= '" & Format(DateTime.Parse(txtFecha_hasta.Text), "yyyyMMdd") & "' AND " & _
                                                         FiltroSelect & " ORDER BY " & _
                                                         "VENTAS_REMITOS.FECHA, VENTAS_REMITOS.REGISTRO", Conection)
                    da.Fill(dt)
                End Using ' DA

            End Using ' CONEXION

            Dim ii As Integer
            Dim jj As Integer

            ' Same row mapping as the per-client export: record ii goes to row 10+ii, and each
            ' column comes from its "campo".
            For ii = 0 To dt.Rows.Count - 1

                For jj = 0 To dtEncabezadoXLSX.Rows.Count - 1
                    ExcelHoja.Cells(fila + 1 + ii, jj + 1) = dt.Rows(ii).Item(dtEncabezadoXLSX.Rows(jj).Item("campo").ToString)
                Next

            Next

            For jj = 0 To dtEncabezadoXLSX.Rows.Count - 1
                If CBool(dtEncabezadoXLSX.Rows(jj).Item("totaliza")) Then
                    ExcelHoja.Range(ExcelHoja.Cells(fila + dt.Rows.Count + 1, jj + 1), _
                    ExcelHoja.Cells(fila + dt.Rows.Count + 1, jj + 1)).FormulaR1C1 = _
                    "=SUM(R[-" & CType(dt.Rows.Count, String) & "]C:R[-1]C)"

                    ExcelHoja.Range(ExcelHoja.Cells(fila + dt.Rows.Count + 1, jj + 1), _
                    ExcelHoja.Cells(fila + dt.Rows.Count + 1, jj + 1)).NumberFormat = _
                    dtEncabezadoXLSX.Rows(jj).Item("formato").ToString
                End If
            Next

            For jj = 0 To dtEncabezadoXLSX.Rows.Count - 1
                If dtEncabezadoXLSX.Rows(jj).Item("formato").ToString <> "" Then
                    ExcelHoja.Range(ExcelHoja.Cells(fila + 1, jj + 1), _
                    ExcelHoja.Cells(fila + dt.Rows.Count, jj + 1)).NumberFormat = _
                    dtEncabezadoXLSX.Rows(jj).Item("formato").ToString
                End If
            Next

            For jj = 0 To dtEncabezadoXLSX.Rows.Count - 1
                If dtEncabezadoXLSX.Rows(jj).Item("alineado").ToString = "DERECHA" Then
                    ExcelHoja.Range(ExcelHoja.Cells(fila, jj + 1), _
                    ExcelHoja.Cells(fila + dt.Rows.Count, jj + 1)).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                End If
            Next

            With ExcelHoja.Range(ExcelHoja.Cells(fila + dt.Rows.Count, 1), _
                ExcelHoja.Cells(fila + dt.Rows.Count, dtEncabezadoXLSX.Rows.Count)).Borders(Excel.XlBordersIndex.xlEdgeBottom)
                .LineStyle = Excel.XlLineStyle.xlContinuous
                .ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic
            End With

            ExcelHoja.Range(ExcelHoja.Cells(fila, 1), ExcelHoja.Cells(fila + dt.Rows.Count + 1, ExcelHoja.Columns.Count)).Columns.AutoFit()

            Cursor = Cursors.Default

            Try

                ExcelLibro.SaveAs(Archivo)
                prosiga = True

            Catch ex As Exception

                prosiga = False
                MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try

            Finally
            Cursor = Cursors.Default
            ExcelLibro.Close()
            ExcelApp.Quit()

            ExcelApp = Nothing
            End Try

            If prosiga Then Process.Start(Archivo)

            ProcesandoToolStripStatusLabel.Text = ""

        End If

    End Sub


    ''' <summary>
    ''' Reloads on every tab change regardless of lvActualizados, so entering the per-client tab
    ''' always re-queries.
    ''' </summary>
    Private Sub tc_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tc.SelectedIndexChanged
        CargarLV()
    End Sub

    Private Sub SalirToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripButton.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Lets the user build a filter on the search form. On confirmation it copies the dates, stores
    ''' the WHERE fragment, reloads the clients and asks for a title when a real filter was set.
    ''' </summary>
    Private Sub EstablecerFiltroToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuscarParametrizadoToolStripMenuItem.Click
        With frmBuscar_ventas_remitos1

            .ShowDialog()

            If Not .CANCELADO Then
                ' A field that still shows only its mask separators was left blank, so the current
                ' date is kept.
                If .txtFecha_desde.Text <> "  /  /" Then txtFecha_desde.Text = .txtFecha_desde.Text
                If .txtFecha_hasta.Text <> "  /  /" Then txtFecha_hasta.Text = .txtFecha_hasta.Text

                ' FiltroSelect must be set before CargarLV, because the reload builds its query
                ' from it.
                FiltroSelect = .SQL_WHERE
                CargarLV()

                ' A title is requested only for a non-null filter. Cancelling the title form, or
                ' choosing no filter, clears the status label.
                If .SQL_WHERE <> CONST_FILTRO_NULO Then
                    With frmTituloFiltro
                        .ShowDialog()
                        If Not .cancelado Then
                            TituloFiltroToolStripStatusLabel.Text = .txtTituloFiltro.Text
                        Else
                            TituloFiltroToolStripStatusLabel.Text = ""
                        End If
                        .Dispose()
                    End With
                Else
                    TituloFiltroToolStripStatusLabel.Text = ""
                End If
            End If

            .Dispose()

        End With
    End Sub

    ''' <summary>
    ''' Any edit to either date marks the client list as stale. The desde handler below does the
    ''' same.
    ''' </summary>
    Private Sub txtFecha_hasta_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFecha_hasta.TextChanged
        lvActualizados = False
    End Sub

    Private Sub txtFecha_desde_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFecha_desde.TextChanged
        lvActualizados = False
    End Sub

    ''' <summary>
    ''' Sets both dates to today and reloads straight away, without relying on LostFocus.
    ''' </summary>
    Private Sub FiltroHoyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FiltroHoyToolStripMenuItem.Click
        txtFecha_desde.Text = Format(DateTime.Today, "dd/MM/yyyy")
        txtFecha_hasta.Text = Format(DateTime.Today, "dd/MM/yyyy")
        CargarLV()
    End Sub

    Private Sub FiltroEstaSemanaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FiltroEstaSemanaToolStripMenuItem.Click
        ' DayOfWeek counts Sunday as 0, so the range runs from Sunday to Saturday. On Wednesday
        ' the 10th it gives the 7th to the 13th. DateSerial carries a day of zero or less back
        ' into the previous month.
        txtFecha_desde.Text = Format(DateSerial(DateTime.Today.Year, DateTime.Today.Month, DateTime.Today.Day - DateTime.Today.DayOfWeek), "dd/MM/yyyy")
        txtFecha_hasta.Text = Format(DateSerial(DateTime.Today.Year, DateTime.Today.Month, DateTime.Today.Day - DateTime.Today.DayOfWeek + 6), "dd/MM/yyyy")
        CargarLV()
    End Sub

    Private Sub FiltroEsteMesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FiltroEsteMesToolStripMenuItem.Click
        txtFecha_desde.Text = Format(DateSerial(DateTime.Today.Year, DateTime.Today.Month, 1), "dd/MM/yyyy")
        ' Day 0 of the next month is the last day of this month. In December, month 13 rolls over
        ' to January of the next year, so day 0 gives 31 December.
        txtFecha_hasta.Text = Format(DateSerial(DateTime.Today.Year, DateTime.Today.Month + 1, 0), "dd/MM/yyyy")
        CargarLV()
    End Sub

    Private Sub FiltroEsteAñoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FiltroEsteAñoToolStripMenuItem.Click
        ' Covers the whole calendar year, 1 January to 31 December of the current year.
        txtFecha_desde.Text = Format(DateSerial(DateTime.Today.Year, 1, 1), "dd/MM/yyyy")
        txtFecha_hasta.Text = Format(DateSerial(DateTime.Today.Year, 12, 31), "dd/MM/yyyy")
        CargarLV()
    End Sub

    ''' <summary>
    ''' Closes the form. SalirToolStripButton_Click does the same.
    ''' </summary>
    Private Sub cmdSalir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSalir.Click
        Close()
    End Sub

End Class
