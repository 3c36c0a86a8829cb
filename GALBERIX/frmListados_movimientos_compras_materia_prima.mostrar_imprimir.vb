' Fills the grouping lists of the raw-material ticket listing and turns the user's checked choices
' into on-screen listings or printed Crystal reports. Each list comes from a GROUP BY over the
' SQL_TIQUES_BASCULA() subquery, giving one checked row per distinct cuadrillero, chacra or month.
' The key sits in sub-item 1 and any name in sub-item 2. The selected tab of tc picks the
' grouping. The screen path copies the checked rows into a typed dataset and hands it, with the
' base query text, to a grouping-specific form. The printer path builds a detailed and a summary
' report from one query per checked item and shows both in one viewer.
Imports Fenix_Seguridad_SQLServer_GT.oSeguridad
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mDB
Imports Fenix_Mensajes_Pantalla.oMessageBox
Imports Fenix_Datos_GT.oTABLA_PROVEEDORES
Imports Fenix_Datos_GT.oTABLA_CUADRILLEROS
Imports Fenix_Datos_GT.oTABLA_CUITS
Imports Fenix_Datos_GT.oTABLA_INDUSTRIAS
Imports Fenix_Datos_GT.oTABLA_EMPRESAS
Imports System.Data.SqlClient
Imports Fenix_Generador_Listados.oMostrar_Crystal_report
Imports Fenix_Datos_GT.oTABLA_TIQUES_BASCULA
Imports Fenix_Datos_GT.oTABLA_FACTURAS_TEMP_DET

Partial Public Class frmListados_movimientos_compras_materia_prima
    Inherits System.Windows.Forms.Form

#Region "Mostrar"
    ''' <summary>
    ''' Lists each distinct cuadrillero that appears on service-provider tickets, checked by default
    ''' so that every one is included until the user unticks it.
    ''' </summary>
    Private Sub PoblarLvCuadrillero()
        ' Clearing first keeps a repeated call from stacking duplicate rows on top of the previous
        ' ones.
        lvCuadrilleros.Items.Clear()
        ' GROUP BY on both number and name returns one row per distinct pair, so a cuadrillero
        ' stored under two spellings would appear twice. The list is sorted by name, not by
        ' number.
        Dim SQL As String = "SELECT TIQUES_BASCULA.NUMERO_CUADRILLERO, TIQUES_BASCULA.NOMBRE_CUADRILLERO2 " &
                             "FROM (" & SQL_TIQUES_BASCULA() & ") AS TIQUES_BASCULA " &
                             "WHERE TIQUES_BASCULA.TIPO_COSECHADOR = " & CByte(TIPO_COSECHADOR.PRESTADOR_SERVICIO) & " " &
                             "GROUP BY TIQUES_BASCULA.NUMERO_CUADRILLERO, TIQUES_BASCULA.NOMBRE_CUADRILLERO2 " &
                             "ORDER BY TIQUES_BASCULA.NOMBRE_CUADRILLERO2"
        ' The adapter opens and closes its own connection around Fill, so no explicit Open or
        ' Close is needed here.
        Using DA = New SqlClient.SqlDataAdapter(SQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim DT = New DataTable
            DA.Fill(DT)
            For i = 0 To DT.Rows.Count - 1
                ' The first column is left blank and the data goes into sub-items 1 and 2. The
                ' print handlers read those exact positions (Integer.Parse on sub-item 1), so the
                ' column order must stay as written.
                With lvCuadrilleros.Items.Add("")
                    .SubItems.Add(DT.Rows(i)("NUMERO_CUADRILLERO").ToString)
                    .SubItems.Add(DT.Rows(i)("NOMBRE_CUADRILLERO2").ToString)
                    .Checked = True
                End With
            Next
        End Using
    End Sub
    ''' <summary>
    ''' Same pattern as PoblarLvCuadrillero, but it keeps only tickets whose producer type is
    ''' CON_CHACRA and sorts by supplier number rather than by name.
    ''' </summary>
    Private Sub PoblarLvChacra()
        lvChacra.Items.Clear()
        Dim SQL As String = "SELECT TIQUES_BASCULA.NUMERO_PROVEEDOR, TIQUES_BASCULA.NOMBRE_TABLA_CHACRAS " &
                             "FROM (" & SQL_TIQUES_BASCULA() & ") AS TIQUES_BASCULA " &
                             "WHERE TIQUES_BASCULA.TIPO_PRODUCTOR = " & CByte(TIPO_PRODUCTOR.CON_CHACRA) & " " &
                             "GROUP BY TIQUES_BASCULA.NUMERO_PROVEEDOR, TIQUES_BASCULA.NOMBRE_TABLA_CHACRAS " &
                             "ORDER BY TIQUES_BASCULA.NUMERO_PROVEEDOR"
        Using DA = New SqlClient.SqlDataAdapter(SQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim DT = New DataTable
            DA.Fill(DT)
            ' An empty result leaves the list empty, and the screen path then stops with its
            ' "select at least one group" error.
            For i = 0 To DT.Rows.Count - 1
                With lvChacra.Items.Add("")
                    .SubItems.Add(DT.Rows(i)("NUMERO_PROVEEDOR").ToString)
                    .SubItems.Add(DT.Rows(i)("NOMBRE_TABLA_CHACRAS").ToString)
                    .Checked = True
                End With
            Next
        End Using
    End Sub
    ''' <summary>
    ''' Produces one checked row per calendar month present in the tickets, labelled "MM/YYYY".
    ''' </summary>
    Private Sub PoblarLvLMes()
        lvMeses.Items.Clear()
        ' Builds an "MM/YYYY" label: STR and LTRIM turn March into "3", and RIGHT('00' + ..., 2)
        ' pads it to "03", so March 2024 becomes "03/2024". The same expression is repeated in
        ' GROUP BY, so both must change together.
        Dim SQL As String = "SELECT RIGHT('00' + LTRIM(STR(MONTH(TIQUES_BASCULA.FECHA))), 2) + '/' + LTRIM(STR(YEAR(TIQUES_BASCULA.FECHA))) AS MES " &
                            "FROM (" & SQL_TIQUES_BASCULA() & ") AS TIQUES_BASCULA " &
                            "GROUP BY RIGHT('00' + LTRIM(STR(MONTH(TIQUES_BASCULA.FECHA))), 2) + '/' + LTRIM(STR(YEAR(TIQUES_BASCULA.FECHA))) " &
                            "ORDER BY MIN(TIQUES_BASCULA.FECHA)"
        Using DA = New SqlClient.SqlDataAdapter(SQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim DT = New DataTable
            DA.Fill(DT)
            For i = 0 To DT.Rows.Count - 1
                With lvMeses.Items.Add("")
                    ' The month label is the only data and goes into sub-item 1. The screen path
                    ' copies this text as-is into MESES.MES.
                    .SubItems.Add(DT.Rows(i)("MES").ToString)
                    .Checked = True
                End With
            Next
        End Using
    End Sub
#End Region

#Region "Imprimir"
    ''' <summary>
    ''' Opens the on-screen listing for the grouping on the selected tab. It needs print permission
    ''' and valid parameters, and tabs 0–3 also need at least one checked row.
    ''' </summary>
    Private Sub PantallaToolStripButton_Click(sender As Object, e As EventArgs) Handles PantallaToolStripButton.Click
        ' Either check failing ends the handler silently here, since any message is left to
        ' IMPRIMIR or ValidaParametros.
        If IMPRIMIR(USUARIO, "GESTION", "LISTADOS", "LISTADO DE TIQUES DE BASCULA POR MATERIA PRIMA") = False Then Exit Sub
        If ValidaParametros(False) = False Then Exit Sub
        ' Tab order is fixed: 0 supplier, 1 cuadrillero, 2 chacra, 3 month, 4 ungrouped. The
        ' printer handler uses the same mapping.
        Select Case tc.SelectedIndex
            Case 0
                If lvProveedores.CheckedItems.Count = 0 Then MostrarError("Seleccione al menos un grupo.", "LISTADOS > TIQUES DE BASCUALA POR MATERIA PRIMA > POR PANTALLA", "", Nothing) : Exit Sub
                ' This uses the form's default instance. Disposing it after ShowDialog makes the
                ' next click get a fresh instance instead of a disposed one.
                Dim frm = frmListados_movimientos_compras_materia_prima_por_proveedores
                frm.PARAMETRO_CODIGO_MATERIA_PRIMA = txtCodigo_materia_prima.Text
                Dim ds As New DataSetListados_movimientos_compras_tiques_materia_prima
                For Each lvi As ListViewItem In lvProveedores.CheckedItems
                    Dim ROW = ds.PROVEEDORES.NewPROVEEDORESRow
                    ' Integer.Parse throws if sub-item 1 is not numeric. It relies on the list
                    ' holding the number in that position.
                    ROW.NUMERO = Integer.Parse(lvi.SubItems(1).Text)
                    ROW.NOMBRE = lvi.SubItems(2).Text
                    ' The document number is looked up once per checked supplier, so ten checked
                    ' suppliers mean ten separate lookups.
                    ROW.NUMERO_DOCUMENTO = oTABLA_PROVEEDORES.SELECT_NUMERO_DOCUMENTO(ROW.NUMERO)
                    ds.PROVEEDORES.AddPROVEEDORESRow(ROW)
                Next
                ' The dataset and the base query text must be set before ShowDialog, because the
                ' child form only receives them through these properties.
                frm.ds = ds
                ' The child gets the SQL text, not data, so it works from the same base query the
                ' lists were built from.
                frm.SQL_TIQUES_BASCULA = SQL_TIQUES_BASCULA()
                frm.ShowDialog()
                frm.Dispose()
                frm = Nothing
            Case 1
                ' Same flow as the supplier tab, using the cuadrillero list and the CUADRILLEROS
                ' table of the dataset.
                If lvCuadrilleros.CheckedItems.Count = 0 Then MostrarError("Seleccione al menos un grupo.", "LISTADOS > TIQUES DE BASCUALA POR MATERIA PRIMA > POR PANTALLA", "", Nothing) : Exit Sub
                Dim frm = frmListados_movimientos_compras_materia_prima_cuadrilleros
                frm.PARAMETRO_CODIGO_MATERIA_PRIMA = txtCodigo_materia_prima.Text
                Dim ds As New DataSetListados_movimientos_compras_tiques_materia_prima
                For Each lvi As ListViewItem In lvCuadrilleros.CheckedItems
                    Dim ROW = ds.CUADRILLEROS.NewCUADRILLEROSRow
                    ROW.NUMERO = Integer.Parse(lvi.SubItems(1).Text)
                    ROW.NOMBRE = lvi.SubItems(2).Text
                    ROW.NUMERO_DOCUMENTO = oTABLA_CUADRILLEROS.SELECT_NUMERO_DOCUMENTO(ROW.NUMERO)
                    ds.CUADRILLEROS.AddCUADRILLEROSRow(ROW)
                Next
                frm.ds = ds
                frm.SQL_TIQUES_BASCULA = SQL_TIQUES_BASCULA()
                frm.ShowDialog()
                frm.Dispose()
                frm = Nothing
            Case 2
                ' The chacra tab copies only number and name. Unlike the other two named
                ' groupings, it does no document-number lookup.
                If lvChacra.CheckedItems.Count = 0 Then MostrarError("Seleccione al menos un grupo.", "LISTADOS > TIQUES DE BASCUALA POR MATERIA PRIMA > POR PANTALLA", "", Nothing) : Exit Sub
                Dim frm = frmListados_movimientos_compras_materia_prima_por_chacra
                frm.PARAMETRO_CODIGO_MATERIA_PRIMA = txtCodigo_materia_prima.Text
                Dim ds As New DataSetListados_movimientos_compras_tiques_materia_prima
                For Each lvi As ListViewItem In lvChacra.CheckedItems
                    Dim ROW = ds.CHACRAS.NewCHACRASRow
                    ROW.NUMERO = Integer.Parse(lvi.SubItems(1).Text)
                    ROW.NOMBRE = lvi.SubItems(2).Text
                    ds.CHACRAS.AddCHACRASRow(ROW)
                Next
                frm.ds = ds
                frm.SQL_TIQUES_BASCULA = SQL_TIQUES_BASCULA()
                frm.ShowDialog()
                frm.Dispose()
                frm = Nothing
            Case 3
                ' The month tab passes the "MM/YYYY" labels as text, so the receiving form must
                ' match that exact format.
                If lvMeses.CheckedItems.Count = 0 Then MostrarError("Seleccione al menos un grupo.", "LISTADOS > TIQUES DE BASCUALA POR MATERIA PRIMA > POR PANTALLA", "", Nothing) : Exit Sub
                Dim frm = frmListados_movimientos_compras_materia_prima_mes
                frm.PARAMETRO_CODIGO_MATERIA_PRIMA = txtCodigo_materia_prima.Text
                Dim ds As New DataSetListados_movimientos_compras_tiques_materia_prima
                For Each lvi As ListViewItem In lvMeses.CheckedItems
                    Dim ROW = ds.MESES.NewMESESRow
                    ROW.MES = lvi.SubItems(1).Text
                    ds.MESES.AddMESESRow(ROW)
                Next
                frm.ds = ds
                frm.SQL_TIQUES_BASCULA = SQL_TIQUES_BASCULA()
                frm.ShowDialog()
                frm.Dispose()
                frm = Nothing
            ' The ungrouped listing needs no selection and no dataset, only the material code and
            ' the base query.
            Case 4
                Dim frm = frmListados_movimientos_compras_tiques_materia_prima_no_agrupado
                frm.PARAMETRO_CODIGO_MATERIA_PRIMA = txtCodigo_materia_prima.Text
                frm.SQL_TIQUES_BASCULA = SQL_TIQUES_BASCULA()
                frm.ShowDialog()
                frm.Dispose()
        End Select
    End Sub

    ''' <summary>
    ''' Opens the ticket search form, limited to the date range already entered here. If the search
    ''' is accepted, it stores the search condition and runs the refresh handler.
    ''' </summary>
    Private Sub BuscarToolStripDropDownButton_Click(sender As Object, e As EventArgs) Handles BuscarToolStripDropDownButton.Click
        Dim FRM = frmBuscar_tiquets_bascula1
        FRM.txtFecha_desde.Text = txtFecha_desde.Text
        FRM.txtFecha_hasta.Text = txtFecha_hasta.Text
        ' The date boxes are copied and then locked, so the search cannot widen or shift the
        ' period chosen on this form.
        FRM.txtFecha_desde.Enabled = False
        FRM.txtFecha_hasta.Enabled = False
        FRM.ShowDialog()
        ' CANCELADO is read after ShowDialog returns but before Dispose, while the search form's
        ' fields are still available.
        If FRM.CANCELADO = False Then
            ' SQL_WHERE is stored as SQL text in SQL_PARAMETROS_BUSCAR. The refresh handler is
            ' then called directly with the same sender and event arguments.
            SQL_PARAMETROS_BUSCAR = FRM.SQL_WHERE
            ActualizarToolStripButton1_Click(sender, e)
        End If
        FRM.Dispose()
        FRM = Nothing
    End Sub

    ''' <summary>
    ''' Prints through Crystal viewers with the same permission and parameter checks as the screen
    ''' path. This path does not check for checked rows: with none checked, the loops run zero times
    ''' and the reports get an empty IMPRIMIR_REGISTROS table.
    ''' </summary>
    Private Sub ImpresoraToolStripButton_Click(sender As Object, e As EventArgs) Handles ImpresoraToolStripButton.Click
        If IMPRIMIR(USUARIO, "GESTION", "LISTADOS", "LISTADO DE TIQUES DE BASCULA POR MATERIA PRIMA") = False Then Exit Sub
        If ValidaParametros(False) = False Then Exit Sub
        Select Case tc.SelectedIndex
            Case 0
                ' crv1 always gets the detailed report and crv2 the summary. Each builder runs its
                ' own queries, so printing by supplier queries every checked supplier twice.
                frmReportesViewerConResumen.crv1.ReportSource = CrearReportePorProveedorDetallado()
                frmReportesViewerConResumen.crv2.ReportSource = CrearReportePorProveedorResumido()
                ' The viewer takes this form's caption as its window title.
                frmReportesViewerConResumen.Text = Text
                frmReportesViewerConResumen.ShowDialog()
                ' The report sources are closed and disposed only after the modal viewer returns,
                ' which is when the user has finished with them. The viewer is disposed last, so
                ' the next print gets a fresh default instance.
                frmReportesViewerConResumen.crv1.ReportSource.Close()
                frmReportesViewerConResumen.crv1.ReportSource.Dispose()
                frmReportesViewerConResumen.crv2.ReportSource.Close()
                frmReportesViewerConResumen.crv2.ReportSource.Dispose()
                frmReportesViewerConResumen.Dispose()
            Case 1
                frmReportesViewerConResumen.crv1.ReportSource = CrearReportePorCuadrilleroDetallado()
                frmReportesViewerConResumen.crv2.ReportSource = CrearReportePorCuadrilleroResumido()
                frmReportesViewerConResumen.Text = Text
                frmReportesViewerConResumen.ShowDialog()
                frmReportesViewerConResumen.crv1.ReportSource.Close()
                frmReportesViewerConResumen.crv1.ReportSource.Dispose()
                frmReportesViewerConResumen.crv2.ReportSource.Close()
                frmReportesViewerConResumen.crv2.ReportSource.Dispose()
                frmReportesViewerConResumen.Dispose()
            Case 2
                frmReportesViewerConResumen.crv1.ReportSource = CrearReportePorChacraDetallado()
                frmReportesViewerConResumen.crv2.ReportSource = CrearReportePorChacraResumido()
                frmReportesViewerConResumen.Text = Text
                frmReportesViewerConResumen.ShowDialog()
                frmReportesViewerConResumen.crv1.ReportSource.Close()
                frmReportesViewerConResumen.crv1.ReportSource.Dispose()
                frmReportesViewerConResumen.crv2.ReportSource.Close()
                frmReportesViewerConResumen.crv2.ReportSource.Dispose()
                frmReportesViewerConResumen.Dispose()
            Case 3
                frmReportesViewerConResumen.crv1.ReportSource = CrearReportePorMesDetallado()
                frmReportesViewerConResumen.crv2.ReportSource = CrearReportePorMesResumido()
                frmReportesViewerConResumen.Text = Text
                frmReportesViewerConResumen.ShowDialog()
                frmReportesViewerConResumen.crv1.ReportSource.Close()
                frmReportesViewerConResumen.crv1.ReportSource.Dispose()
                frmReportesViewerConResumen.crv2.ReportSource.Close()
                frmReportesViewerConResumen.crv2.ReportSource.Dispose()
                frmReportesViewerConResumen.Dispose()
            ' The ungrouped tab uses the single-viewer form, since only one report is produced.
            Case 4
                frmReportesViewer.crv.ReportSource = CrearReporteNoAgrupado()
                frmReportesViewer.Text = Text
                frmReportesViewer.ShowDialog()
                frmReportesViewer.crv.ReportSource.Close()
                frmReportesViewer.crv.ReportSource.Dispose()
                frmReportesViewer.Dispose()
        End Select
    End Sub

    ''' <summary>
    ''' Builds the detailed per-supplier report. It points the report's first connection at the
    ''' configured server, fills IMPRIMIR_REGISTROS from one query per checked supplier, then sets
    ''' the header parameters.
    ''' </summary>
    Private Function CrearReportePorProveedorDetallado() As cListados_movimientos_compras_tiques_materia_prima_por_proveedor_detallado
        Dim reporte As New cListados_movimientos_compras_tiques_materia_prima_por_proveedor_detallado
        ' Only connection 0 is configured, so the report must use a single data source connection.
        reporte.DataSourceConnections.Item(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
        reporte.DataSourceConnections.Item(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)
        Dim ds As New DataSetListados_movimientos_compras_tiques_materia_prima
        For Each lvi As ListViewItem In lvProveedores.CheckedItems
            ' Besides the supplier number, rows must have producer type PRODUCTOR_PROVEEDOR. A
            ' supplier checked in the list but with tickets of another producer type contributes
            ' no rows.
            Dim SQL As String = "SELECT * FROM (" & SQL_TIQUES_BASCULA() & ") AS TIQUES_BASCULA " &
                                "WHERE TIQUES_BASCULA.TIPO_PRODUCTOR = " & CByte(TIPO_PRODUCTOR.PRODUCTOR_PROVEEDOR) & " AND TIQUES_BASCULA.NUMERO_PROVEEDOR = @NUMERO_PROVEEDOR"
            Using DA = New SqlClient.SqlDataAdapter(SQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                ' The number goes in as the list's text. AddWithValue therefore gives the
                ' parameter a string type, and SQL Server converts it for the comparison.
                DA.SelectCommand.Parameters.AddWithValue("@NUMERO_PROVEEDOR", lvi.SubItems(1).Text)
                ' Each Fill appends to the same table. For three checked suppliers, three queries
                ' run and their rows end up together in one IMPRIMIR_REGISTROS.
                DA.Fill(ds.IMPRIMIR_REGISTROS)
            End Using
        Next
        ' The data source is attached after the loop so the report sees every accumulated row. The
        ' table name must match the one defined in the report.
        reporte.Database.Tables.Item("IMPRIMIR_REGISTROS").SetDataSource(CType(ds.IMPRIMIR_REGISTROS, DataTable))
        ' VerifyDatabase runs after SetDataSource so that it checks the filled table against the
        ' report's expected structure.
        reporte.VerifyDatabase()
        ' Date.Parse uses the current culture and throws on text it cannot read. Nothing here
        ' re-checks the date boxes after ValidaParametros.
        reporte.SetParameterValue("FECHA_DESDE", Date.Parse(txtFecha_desde.Text))
        reporte.SetParameterValue("FECHA_HASTA", Date.Parse(txtFecha_hasta.Text))
        reporte.SetParameterValue("REGISTRO_CUIT", REGISTRO_CUIT)
        ' The company name, address and CUIT are fetched separately, all keyed by the same
        ' REGISTRO_CUIT.
        reporte.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(REGISTRO_CUIT))
        reporte.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(REGISTRO_CUIT))
        reporte.SetParameterValue("CUIT_EMPRESA", oTABLA_CUITS.SELECT_CUIT(REGISTRO_CUIT))
        ' The title is copied from the status label, so the printed heading shows whatever filter
        ' text that label holds at print time.
        reporte.SetParameterValue("TITULO", TituloFiltroToolStripStatusLabel.Text)
        reporte.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)
        Return reporte
    End Function
    ''' <summary>
    ''' Uses the same data and parameters as the detailed supplier report and differs only in the
    ''' report class, so any change to the query or parameters must be made in both.
    ''' </summary>
    Private Function CrearReportePorProveedorResumido() As cListados_movimientos_compras_tiques_materia_prima_por_proveedor_resumido
        Dim reporte As New cListados_movimientos_compras_tiques_materia_prima_por_proveedor_resumido
        reporte.DataSourceConnections.Item(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
        reporte.DataSourceConnections.Item(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)
        Dim ds As New DataSetListados_movimientos_compras_tiques_materia_prima
        For Each lvi As ListViewItem In lvProveedores.CheckedItems
            Dim SQL As String = "SELECT * FROM (" & SQL_TIQUES_BASCULA() & ") AS TIQUES_BASCULA " &
                                "WHERE TIQUES_BASCULA.TIPO_PRODUCTOR = " & CByte(TIPO_PRODUCTOR.PRODUCTOR_PROVEEDOR) & " AND TIQUES_BASCULA.NUMERO_PROVEEDOR = @NUMERO_PROVEEDOR"
            Using DA = New SqlClient.SqlDataAdapter(SQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                DA.SelectCommand.Parameters.AddWithValue("@NUMERO_PROVEEDOR", lvi.SubItems(1).Text)
                DA.Fill(ds.IMPRIMIR_REGISTROS)
            End Using
        Next
        reporte.Database.Tables.Item("IMPRIMIR_REGISTROS").SetDataSource(CType(ds.IMPRIMIR_REGISTROS, DataTable))
        reporte.VerifyDatabase()
        reporte.SetParameterValue("FECHA_DESDE", Date.Parse(txtFecha_desde.Text))
        reporte.SetParameterValue("FECHA_HASTA", Date.Parse(txtFecha_hasta.Text))
        reporte.SetParameterValue("REGISTRO_CUIT", REGISTRO_CUIT)
        reporte.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(REGISTRO_CUIT))
        reporte.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(REGISTRO_CUIT))
        reporte.SetParameterValue("CUIT_EMPRESA", oTABLA_CUITS.SELECT_CUIT(REGISTRO_CUIT))
        reporte.SetParameterValue("TITULO", TituloFiltroToolStripStatusLabel.Text)
        reporte.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)
        Return reporte
    End Function

    ''' <summary>
    ''' Per-cuadrillero detailed report: rows are limited to service-provider harvester tickets and
    ''' matched on NUMERO_CUADRILLERO, one query per checked row.
    ''' </summary>
    Private Function CrearReportePorCuadrilleroDetallado() As cListados_movimientos_compras_tiques_materia_prima_por_cuadrillero_detallado
        Dim reporte As New cListados_movimientos_compras_tiques_materia_prima_por_cuadrillero_detallado
        reporte.DataSourceConnections.Item(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
        reporte.DataSourceConnections.Item(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)
        Dim ds As New DataSetListados_movimientos_compras_tiques_materia_prima
        For Each lvi As ListViewItem In lvCuadrilleros.CheckedItems
            Dim SQL As String = "SELECT * FROM (" & SQL_TIQUES_BASCULA() & ") AS TIQUES_BASCULA " &
                                "WHERE TIQUES_BASCULA.TIPO_COSECHADOR = " & CByte(TIPO_COSECHADOR.PRESTADOR_SERVICIO) & " AND TIQUES_BASCULA.NUMERO_CUADRILLERO = @NUMERO_CUADRILLERO"
            Using DA = New SqlClient.SqlDataAdapter(SQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                ' The cuadrillero number comes from sub-item 1 of lvCuadrilleros, as placed there
                ' by PoblarLvCuadrillero.
                DA.SelectCommand.Parameters.AddWithValue("@NUMERO_CUADRILLERO", lvi.SubItems(1).Text)
                DA.Fill(ds.IMPRIMIR_REGISTROS)
            End Using
        Next
        reporte.Database.Tables.Item("IMPRIMIR_REGISTROS").SetDataSource(CType(ds.IMPRIMIR_REGISTROS, DataTable))
        reporte.VerifyDatabase()
        ' The date and company parameters are set the same way as in the supplier reports. The
        ' report must declare every parameter name used here.
        reporte.SetParameterValue("FECHA_DESDE", Date.Parse(txtFecha_desde.Text))
        reporte.SetParameterValue("FECHA_HASTA", Date.Parse(txtFecha_hasta.Text))
        reporte.SetParameterValue("REGISTRO_CUIT", REGISTRO_CUIT)
        reporte.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(REGISTRO_CUIT))
        reporte.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(REGISTRO_CUIT))
        reporte.SetParameterValue("CUIT_EMPRESA", oTABLA_CUITS.SELECT_CUIT(REGISTRO_CUIT))
        reporte.SetParameterValue("TITULO", TituloFiltroToolStripStatusLabel.Text)
        reporte.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)
        Return reporte
    End Function
#End Region

End Class
