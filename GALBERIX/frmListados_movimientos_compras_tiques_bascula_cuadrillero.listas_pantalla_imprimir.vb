' This form lets the user pick a grouping tab (provider, raw material, chacra, month or ungrouped)
' and list weighbridge tickets for it, on screen or in print. Each checklist is filled with the
' distinct values of one column of the SQL_TIQUES_BASCULA subquery, and every value starts
' checked. Changing the tab, or accepting the search dialog (which stores its WHERE text in
' SQL_PARAMETROS_BUSCAR), reloads the lists through PoblarListViews. The screen button copies the
' checked items into a typed dataset and hands it, with the same query text, to a form for that
' grouping. The printer button builds detailed and summary Crystal reports and frees them once the
' viewer closes.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT.mCONSTANTES

Imports Fenix_Mensajes_Pantalla

Partial Public Class frmListados_movimientos_compras_tiques_bascula_cuadrillero
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' In MDI mode the form goes to the parent's top-left corner and is maximized only if the local
    ''' configuration asks for it. Otherwise it gets the fixed window size and sits 110 pixels below
    ''' the menu form, aligned with its left edge.
    ''' </summary>
    Private Sub frmListados_movimientos_compras_materia_prima_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If ZenlaNix.oConfiguracionLocal.INTERFAZ_MDI = True Then

            Me.Top = 0
            Me.Left = 0

            If ZenlaNix.oConfiguracionLocal.FORMS_MAXIMIZED = True Then
                Me.WindowState = FormWindowState.Maximized
            End If

        Else

            Me.Height = _HEIGHT_VENTANA
            Me.Width = _WIDTH_VENTANA

            Me.Top = My.Forms.frmMenu.Top + 110
            Me.Left = My.Forms.frmMenu.Left

        End If

        ' Going to -1 and then to 0 makes the index really change, so SelectedIndexChanged fires
        ' and the lists are loaded even when the first tab was already selected.
        Me.tc.SelectedIndex = -1
        Me.tc.SelectedIndex = 0

        ' The default range covers the whole current calendar year, from 1 January to 31 December,
        ' written as dd/MM/yyyy like the date-picker handlers write it.
        Me.txtFecha_desde.Text = Format(DateSerial(Date.Today.Year, 1, 1), "dd/MM/yyyy")
        Me.txtFecha_hasta.Text = Format(DateSerial(Date.Today.Year, 12, 31), "dd/MM/yyyy")
        Me.txtTipo_cosechador.Focus()

    End Sub

    ''' <summary>
    ''' Empties the four grouping checklists. The ungrouped tab has no list, so it is not touched.
    ''' </summary>
    Private Sub CLEAR_LISTVIEWS()

        Me.lvProveedores.Items.Clear()
        Me.lvMateriaPrima.Items.Clear()
        Me.lvChacra.Items.Clear()
        Me.lvMeses.Items.Clear()

    End Sub

    ''' <summary>
    ''' ReportSource is typed as Object, so only a Crystal ReportDocument is closed and disposed.
    ''' Nothing or any other source is ignored without error.
    ''' </summary>
    Private Sub CerrarReporte(ByVal Reporte As Object)
        ' TryCast returns Nothing instead of throwing when the source is not a ReportDocument,
        ' which is what makes the check below enough.
        Dim oRpt As CrystalDecisions.CrystalReports.Engine.ReportDocument = TryCast(Reporte, CrystalDecisions.CrystalReports.Engine.ReportDocument)
        If oRpt IsNot Nothing Then
            oRpt.Close()
            oRpt.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Every tab switch reloads the lists, so a checklist always reflects the current query rather
    ''' than an earlier one.
    ''' </summary>
    Private Sub tc_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tc.SelectedIndexChanged
        Me.PoblarListViews()
    End Sub

    ''' <summary>
    ''' Fills the provider list with each distinct number/name pair from tickets with TIPO_PRODUCTOR
    ''' = 1, sorted by name, so repeated tickets from one provider give a single row.
    ''' </summary>
    Private Sub PoblarLlProveedores()

        Me.lvProveedores.Items.Clear()

        Dim SQL As String

        SQL = "SELECT TIQUES_BASCULA.NUMERO_PROVEEDOR, TIQUES_BASCULA.NOMBRE_PROVEEDOR FROM (" & Me.SQL_TIQUES_BASCULA() & ") AS TIQUES_BASCULA " _
              & "WHERE TIQUES_BASCULA.TIPO_PRODUCTOR = 1" _
              & " GROUP BY TIQUES_BASCULA.NUMERO_PROVEEDOR, TIQUES_BASCULA.NOMBRE_PROVEEDOR " _
              & "ORDER BY TIQUES_BASCULA.NOMBRE_PROVEEDOR"

        Using da As New SqlClient.SqlDataAdapter(SQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            Dim dt As New DataTable
            da.Fill(dt)

            Dim Item As ListViewItem

            For I As Integer = 0 To dt.Rows.Count - 1

                ' The first column is left empty for the check box, which puts the number at
                ' SubItems(1) and the name at SubItems(2). The screen and report code read those
                ' exact indexes.
                Item = Me.lvProveedores.Items.Add("")

                Item.SubItems.Add(dt.Rows(I)("NUMERO_PROVEEDOR").ToString)
                Item.SubItems.Add(dt.Rows(I)("NOMBRE_PROVEEDOR").ToString)
                ' Everything starts checked, so an untouched list means "all providers".
                Item.Checked = True

            Next

        End Using

    End Sub

    ''' <summary>
    ''' Unlike the provider and chacra lists, there is no TIPO_PRODUCTOR filter here, so raw
    ''' materials from tickets of every producer type appear, sorted by code.
    ''' </summary>
    Private Sub PoblarLvMateriaPrima()

        Me.lvMateriaPrima.Items.Clear()

        Dim SQL As String

        SQL = "SELECT TIQUES_BASCULA.CODIGO_MATERIA_PRIMA, TIQUES_BASCULA.DESCRIPCION_MATERIA_PRIMA FROM (" & Me.SQL_TIQUES_BASCULA() & ") AS TIQUES_BASCULA " _
              & "GROUP BY TIQUES_BASCULA.CODIGO_MATERIA_PRIMA, TIQUES_BASCULA.DESCRIPCION_MATERIA_PRIMA " _
              & "ORDER BY TIQUES_BASCULA.CODIGO_MATERIA_PRIMA"

        Using da As New SqlClient.SqlDataAdapter(SQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            Dim dt As New DataTable
            da.Fill(dt)

            Dim Item As ListViewItem

            For I As Integer = 0 To dt.Rows.Count - 1

                Item = Me.lvMateriaPrima.Items.Add("")

                ' The code stays as text. The screen button copies it into DR.CODIGO without
                ' parsing it.
                Item.SubItems.Add(dt.Rows(I)("CODIGO_MATERIA_PRIMA").ToString)
                Item.SubItems.Add(dt.Rows(I)("DESCRIPCION_MATERIA_PRIMA").ToString)
                Item.Checked = True

            Next

        End Using

    End Sub

    ''' <summary>
    ''' Chacras are the tickets with TIPO_PRODUCTOR = 2. They are keyed by provider number plus
    ''' NOMBRE_TABLA_CHACRAS and sorted by number, so one number can appear once for each distinct
    ''' chacra name.
    ''' </summary>
    Private Sub PoblarLvChacra()

        Me.lvChacra.Items.Clear()

        Dim SQL As String

        SQL = "SELECT TIQUES_BASCULA.NUMERO_PROVEEDOR, TIQUES_BASCULA.NOMBRE_TABLA_CHACRAS FROM (" & Me.SQL_TIQUES_BASCULA() & ") AS TIQUES_BASCULA " _
              & "WHERE TIQUES_BASCULA.TIPO_PRODUCTOR = 2" _
              & " GROUP BY TIQUES_BASCULA.NUMERO_PROVEEDOR, TIQUES_BASCULA.NOMBRE_TABLA_CHACRAS " _
              & "ORDER BY TIQUES_BASCULA.NUMERO_PROVEEDOR"

        Using da As New SqlClient.SqlDataAdapter(SQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            Dim dt As New DataTable
            da.Fill(dt)

            Dim Item As ListViewItem

            For I As Integer = 0 To dt.Rows.Count - 1

                Item = Me.lvChacra.Items.Add("")

                ' The screen button later parses this text with Integer.Parse.
                Item.SubItems.Add(dt.Rows(I)("NUMERO_PROVEEDOR").ToString)
                Item.SubItems.Add(dt.Rows(I)("NOMBRE_TABLA_CHACRAS").ToString)
                Item.Checked = True

            Next

        End Using

    End Sub

    ''' <summary>
    ''' The picker only writes to the text box when its drop-down closes, in the same dd/MM/yyyy
    ''' format used for the load defaults.
    ''' </summary>
    Private Sub dtpHasta_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpHasta.CloseUp
        Me.txtFecha_hasta.Text = Format(Me.dtpHasta.Value, "dd/MM/yyyy")
    End Sub

    Private Sub dtpDesde_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpDesde.CloseUp
        Me.txtFecha_desde.Text = Format(Me.dtpDesde.Value, "dd/MM/yyyy")
    End Sub

    ''' <summary>
    ''' Builds one row per calendar month that has tickets, labelled MM/yyyy.
    ''' </summary>
    Private Sub PoblarLvLMes()

        Me.lvMeses.Items.Clear()

        ' RIGHT('00' + month, 2) zero-pads the month: month 3 gives '003', then '03', and the
        ' label becomes '03/' followed by the year. Grouping on this text merges all days of a
        ' month.
        Dim SQL As String = "SELECT RIGHT('00' + LTRIM(STR(MONTH(TIQUES_BASCULA.FECHA))), 2) + '/' + LTRIM(STR(YEAR(TIQUES_BASCULA.FECHA))) AS MES " _
                            & "FROM (" & Me.SQL_TIQUES_BASCULA() & ") AS TIQUES_BASCULA " _
                            & "GROUP BY RIGHT('00' + LTRIM(STR(MONTH(TIQUES_BASCULA.FECHA))), 2) + '/' + LTRIM(STR(YEAR(TIQUES_BASCULA.FECHA))) " _
                            & "ORDER BY MIN(TIQUES_BASCULA.FECHA)"

        Using da As New SqlClient.SqlDataAdapter(SQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            Dim dt As New DataTable
            da.Fill(dt)

            Dim Item As ListViewItem

            For I As Integer = 0 To dt.Rows.Count - 1

                Item = Me.lvMeses.Items.Add("")

                Item.SubItems.Add(dt.Rows(I)("MES").ToString)
                Item.Checked = True

            Next

        End Using

    End Sub

    ''' <summary>
    ''' Shows the selected grouping in its own screen form. The print permission is checked first,
    ''' then the parameters, and the chosen tab decides which form and which dataset table are used.
    ''' </summary>
    Private Sub PantallaToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PantallaToolStripButton.Click

        If Fenix_Seguridad_SQLServer_GT.oSeguridad.IMPRIMIR(USUARIO, "GESTION", "LISTADOS", "LISTADO DE TIQUES DE BASCULA POR CUADRILLERO") = False Then Exit Sub
        If Me.ValidaParametros(False) = False Then Exit Sub

        Select Case Me.tc.SelectedIndex

            Case 0

                ' Every grouped tab needs at least one checked value. If none is checked, an error
                ' is shown and nothing opens.
                If Me.lvProveedores.CheckedItems.Count = 0 Then
                    oMessageBox.MostrarError("Seleccione al menos un grupo.", "LISTADOS > TIQUES DE BASCUALA POR CUADRILLERO > POR PANTALLA", "", Nothing)
                    Exit Sub
                End If

                With My.Forms.frmListados_movimientos_compras_tiques_bascula_cuadrillero_por_proveedores

                    ' A new dataset is created on each click, so rows from an earlier run never
                    ' carry over.
                    Dim DS As New DataSetListados_movimientos_compras_tiques_cuadrillero

                    For Each Item As ListViewItem In Me.lvProveedores.CheckedItems

                        Dim DR As DataSetListados_movimientos_compras_tiques_cuadrillero.PROVEEDORESRow = DS.PROVEEDORES.NewPROVEEDORESRow
                        DR.NUMERO = Integer.Parse(Item.SubItems(1).Text)
                        DR.NOMBRE = Item.SubItems(2).Text
                        ' The document number is looked up once for each checked provider, so the
                        ' cost grows with the number of checked items.
                        DR.NUMERO_DOCUMENTO = oTABLA_PROVEEDORES.SELECT_NUMERO_DOCUMENTO(DR.NUMERO)
                        DS.PROVEEDORES.AddPROVEEDORESRow(DR)

                    Next

                    .ds = DS

                    ' The receiving form gets the query text as well as the selected keys, so it
                    ' can filter the tickets itself.
                    .SQL_TIQUES_BASCULA = Me.SQL_TIQUES_BASCULA

                    .ShowDialog()
                    ' Disposing the default instance makes My.Forms build a fresh form on the next
                    ' click, so old values of ds or SQL_TIQUES_BASCULA are not reused.
                    .Dispose()
                End With

            Case 1

                If Me.lvMateriaPrima.CheckedItems.Count = 0 Then
                    oMessageBox.MostrarError("Seleccione al menos un grupo.", "LISTADOS > TIQUES DE BASCUALA POR CUADRILLERO > POR PANTALLA", "", Nothing)
                    Exit Sub
                End If

                With My.Forms.frmListados_movimientos_compras_tiques_bascula_cuadrillero_por_materia_prima

                    Dim DS As New DataSetListados_movimientos_compras_tiques_cuadrillero

                    For Each Item As ListViewItem In Me.lvMateriaPrima.CheckedItems

                        Dim DR As DataSetListados_movimientos_compras_tiques_cuadrillero.MATERIA_PRIMARow = DS.MATERIA_PRIMA.NewMATERIA_PRIMARow

                        DR.CODIGO = Item.SubItems(1).Text
                        DR.DESCRIPCION = Item.SubItems(2).Text
                        ' The unit of measure is looked up by the text code, with Nothing as the
                        ' second argument.
                        DR.UNIDAD_MEDIDA = oTABLA_ITEMS_VENTA.SELECT_UNIDAD_MEDIDA(DR.CODIGO, Nothing)

                        DS.MATERIA_PRIMA.AddMATERIA_PRIMARow(DR)

                    Next

                    .ds = DS

                    .SQL_TIQUES_BASCULA = Me.SQL_TIQUES_BASCULA

                    .ShowDialog()
                    .Dispose()
                End With

            Case 2

                If Me.lvChacra.CheckedItems.Count = 0 Then
                    oMessageBox.MostrarError("Seleccione al menos un grupo.", "LISTADOS > TIQUES DE BASCUALA POR CUADRILLERO > POR PANTALLA", "", Nothing)
                    Exit Sub
                End If

                With My.Forms.frmListados_movimientos_compras_tiques_bascula_cuadrillero_por_chacra

                    Dim DS As New DataSetListados_movimientos_compras_tiques_cuadrillero

                    For Each Item As ListViewItem In Me.lvChacra.CheckedItems

                        Dim DR As DataSetListados_movimientos_compras_tiques_cuadrillero.CHACRASRow = DS.CHACRAS.NewCHACRASRow
                        DR.NUMERO = Integer.Parse(Item.SubItems(1).Text)
                        DR.NOMBRE = Item.SubItems(2).Text
                        DS.CHACRAS.AddCHACRASRow(DR)

                    Next

                    .ds = DS

                    .SQL_TIQUES_BASCULA = Me.SQL_TIQUES_BASCULA

                    .ShowDialog()
                    .Dispose()
                End With

            Case 3

                If Me.lvMeses.CheckedItems.Count = 0 Then
                    oMessageBox.MostrarError("Seleccione al menos un grupo.", "LISTADOS > TIQUES DE BASCUALA POR CUADRILLERO > POR PANTALLA", "", Nothing)
                    Exit Sub
                End If

                With My.Forms.frmListados_movimientos_compras_tiques_bascula_cuadrillero_por_mes

                    Dim DS As New DataSetListados_movimientos_compras_tiques_cuadrillero

                    For Each Item As ListViewItem In Me.lvMeses.CheckedItems

                        Dim DR As DataSetListados_movimientos_compras_tiques_cuadrillero.MESESRow = DS.MESES.NewMESESRow
                        ' The month is passed on as the same MM/yyyy text shown in the list.
                        DR.MES = Item.SubItems(1).Text
                        DS.MESES.AddMESESRow(DR)

                    Next

                    .ds = DS

                    .SQL_TIQUES_BASCULA = Me.SQL_TIQUES_BASCULA

                    .ShowDialog()
                    .Dispose()
                End With

            ' The ungrouped view has no checklist, so there is no selection check and only the
            ' query text is passed on.
            Case 4

                With My.Forms.frmListados_movimientos_compras_tiques_bascula_cuadrillero_no_agrupado

                    .SQL_TIQUES_BASCULA = Me.SQL_TIQUES_BASCULA

                    .ShowDialog()
                    .Dispose()
                End With

        End Select

    End Sub

    ''' <summary>
    ''' Opens the ticket search dialog with the form's date range copied in and locked, so the
    ''' search can only narrow the tickets inside that range.
    ''' </summary>
    Private Sub BuscarToolStripDropDownButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuscarToolStripDropDownButton.Click

        With My.Forms.frmBuscar_tiquets_bascula1

            .txtFecha_desde.Text = Me.txtFecha_desde.Text
            .txtFecha_hasta.Text = Me.txtFecha_hasta.Text
            .txtFecha_desde.Enabled = False
            .txtFecha_hasta.Enabled = False

            .ShowDialog()

            ' Only an accepted search replaces the stored WHERE text and reloads the lists. A
            ' cancelled one leaves both as they were.
            If .CANCELADO = False Then
                Me.SQL_PARAMETROS_BUSCAR = .SQL_WHERE

                Me.PoblarListViews()

            End If

            ' The dialog is disposed whether or not the search was accepted.
            .Dispose()
        End With

    End Sub

    ''' <summary>
    ''' Same permission and parameter checks as the screen button. Grouped tabs get a viewer with a
    ''' detailed report in crv1 and a summary in crv2, and the ungrouped tab gets a single-report
    ''' viewer.
    ''' </summary>
    Private Sub ImpresoraToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImpresoraToolStripButton.Click

        If Fenix_Seguridad_SQLServer_GT.oSeguridad.IMPRIMIR(USUARIO, "GESTION", "LISTADOS", "LISTADO DE TIQUES DE BASCULA POR CUADRILLERO") = False Then Exit Sub
        If Me.ValidaParametros(False) = False Then Exit Sub

        Select Case Me.tc.SelectedIndex

            Case 0

                With My.Forms.frmReportesViewerConResumen

                    .crv1.ReportSource = Me.CrearReportePorProveedorDetallado
                    .crv2.ReportSource = Me.CrearReportePorProveedorResumido
                    .Text = Me.Text

                    .ShowDialog()
                    ' The reports are closed only after ShowDialog returns, because the viewer
                    ' still uses them while it is open. This happens before the viewer itself is
                    ' disposed.
                    Me.CerrarReporte(.crv1.ReportSource)
                    Me.CerrarReporte(.crv2.ReportSource)
                    .Dispose()

                End With

            Case 1

                With My.Forms.frmReportesViewerConResumen

                    .crv1.ReportSource = Me.CrearReportePorMateriaPrimaDetallado
                    .crv2.ReportSource = Me.CrearReportePorMateriaPrimaResumido
                    .Text = Me.Text

                    .ShowDialog()
                    Me.CerrarReporte(.crv1.ReportSource)
                    Me.CerrarReporte(.crv2.ReportSource)
                    .Dispose()

                End With

            Case 2

                With My.Forms.frmReportesViewerConResumen

                    .crv1.ReportSource = Me.CrearReportePorChacraDetallado
                    .crv2.ReportSource = Me.CrearReportePorChacraResumido
                    .Text = Me.Text

                    .ShowDialog()
                    Me.CerrarReporte(.crv1.ReportSource)
                    Me.CerrarReporte(.crv2.ReportSource)
                    .Dispose()

                End With

            Case 3

                With My.Forms.frmReportesViewerConResumen

                    .crv1.ReportSource = Me.CrearReportePorMesDetallado
                    .crv2.ReportSource = Me.CrearReportePorMesResumido
                    .Text = Me.Text

                    .ShowDialog()
                    Me.CerrarReporte(.crv1.ReportSource)
                    Me.CerrarReporte(.crv2.ReportSource)
                    .Dispose()

                End With

            Case 4

                With My.Forms.frmReportesViewer

                    .crv.ReportSource = Me.CrearReporteNoAgrupado
                    .Text = Me.Text

                    .ShowDialog()
                    Me.CerrarReporte(.crv.ReportSource)
                    .Dispose()

                End With

        End Select

    End Sub

    ''' <summary>
    ''' Runs the ticket query once for each checked provider, restricted to TIPO_PRODUCTOR = 1 and
    ''' that provider's number. Each Fill adds rows to the same IMPRIMIR_REGISTROS table, so the
    ''' table holds the tickets of all checked providers together.
    ''' </summary>
    Private Function CrearReportePorProveedorDetallado() As cListados_movimientos_compras_tiques_cuadrillero_por_proveedor_detallado

        Dim DS As New DataSetListados_movimientos_compras_tiques_cuadrillero

        For Each Item As ListViewItem In Me.lvProveedores.CheckedItems

            Dim SQL As String = "SELECT * FROM (" & Me.SQL_TIQUES_BASCULA() & ") AS TIQUES_BASCULA " _
                                & "WHERE TIQUES_BASCULA.TIPO_PRODUCTOR = 1" _
                                & " AND TIQUES_BASCULA.NUMERO_PROVEEDOR = @NUMERO_PROVEEDOR"
            Using da As New SqlClient.SqlDataAdapter(SQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                ' The number is bound as a parameter using the list's text value (SubItems(1)),
                ' not by putting it into the SQL string.
                da.SelectCommand.Parameters.AddWithValue("@NUMERO_PROVEEDOR", Item.SubItems(1).Text)
                da.Fill(DS.IMPRIMIR_REGISTROS)
            End Using

        Next

        Dim [oR] As New cListados_movimientos_compras_tiques_cuadrillero_por_proveedor_detallado

        ' The report's first connection gets its server and login first. The IMPRIMIR_REGISTROS
        ' table is then bound to the in-memory rows, and VerifyDatabase checks the binding before
        ' any parameters are set.
        [oR].DataSourceConnections.Item(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
        [oR].DataSourceConnections.Item(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)
        [oR].Database.Tables("IMPRIMIR_REGISTROS").SetDataSource(DS.IMPRIMIR_REGISTROS)
        [oR].VerifyDatabase()

        '----------------------

        [oR].SetParameterValue("REGISTRO_CUIT", REGISTRO_CUIT)
        ' The date parameters are parsed from the text boxes, so the report shows whatever range
        ' the boxes hold when the button is clicked.
        [oR].SetParameterValue("FECHA_DESDE", DateTime.Parse(Me.txtFecha_desde.Text))
        [oR].SetParameterValue("FECHA_HASTA", DateTime.Parse(Me.txtFecha_hasta.Text))
        ' The company name, address and tax ID all come from the same REGISTRO_CUIT, and the title
        ' repeats the filter text shown in the status bar.
        [oR].SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(REGISTRO_CUIT))
        [oR].SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(REGISTRO_CUIT))
        [oR].SetParameterValue("CUIT_EMPRESA", oTABLA_CUITS.SELECT_CUIT(REGISTRO_CUIT))
        [oR].SetParameterValue("TITULO", Me.TituloFiltroToolStripStatusLabel.Text)
        [oR].SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        Return [oR]

    End Function

    ''' <summary>
    ''' Gathers exactly the same per-provider rows and parameters as the detailed report. Only the
    ''' report class differs, which gives the summary layout shown in crv2.
    ''' </summary>
    Private Function CrearReportePorProveedorResumido() As cListados_movimientos_compras_tiques_cuadrillero_por_proveedor_resumido

        Dim DS As New DataSetListados_movimientos_compras_tiques_cuadrillero

        For Each Item As ListViewItem In Me.lvProveedores.CheckedItems

            Dim SQL As String = "SELECT * FROM (" & Me.SQL_TIQUES_BASCULA() & ") AS TIQUES_BASCULA " _
                                & "WHERE TIQUES_BASCULA.TIPO_PRODUCTOR = 1" _
                                & " AND TIQUES_BASCULA.NUMERO_PROVEEDOR = @NUMERO_PROVEEDOR"
            ' The query runs again here instead of sharing the detailed report's dataset, so each
            ' report owns its own rows.
            Using da As New SqlClient.SqlDataAdapter(SQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                da.SelectCommand.Parameters.AddWithValue("@NUMERO_PROVEEDOR", Item.SubItems(1).Text)
                da.Fill(DS.IMPRIMIR_REGISTROS)
            End Using

        Next

        Dim [oR] As New cListados_movimientos_compras_tiques_cuadrillero_por_proveedor_resumido

        [oR].DataSourceConnections.Item(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
        [oR].DataSourceConnections.Item(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)
        [oR].Database.Tables("IMPRIMIR_REGISTROS").SetDataSource(DS.IMPRIMIR_REGISTROS)
        [oR].VerifyDatabase()

        '----------------------

        [oR].SetParameterValue("REGISTRO_CUIT", REGISTRO_CUIT)
        [oR].SetParameterValue("FECHA_DESDE", DateTime.Parse(Me.txtFecha_desde.Text))
        [oR].SetParameterValue("FECHA_HASTA", DateTime.Parse(Me.txtFecha_hasta.Text))
        [oR].SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(REGISTRO_CUIT))
        [oR].SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(REGISTRO_CUIT))
        [oR].SetParameterValue("CUIT_EMPRESA", oTABLA_CUITS.SELECT_CUIT(REGISTRO_CUIT))
        [oR].SetParameterValue("TITULO", Me.TituloFiltroToolStripStatusLabel.Text)
        [oR].SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        Return [oR]

    End Function

End Class
