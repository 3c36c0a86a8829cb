' Prints sales-invoice listings for a date range through Crystal Reports shown in modal viewer
' forms, either ungrouped or split by point of sale. The print button checks both date boxes. If
' VerificarConexionHARDKey returns True, it routes to a printing method chosen by the name of the
' selected tab page. PoblarListView fills the selected tab's list view with the distinct groups
' found by the current filter query, with every row checked, and sets lvActualizados when it runs
' with valid dates. The point-of-sale printer reads the checked rows back, so that list must be
' filled before printing. Every query here wraps the text returned by CONSULTA_SQL as a derived
' table.
Imports Fenix_Datos_GT.mDB
Imports System.Data.SqlClient
Imports Fenix_Datos_GT.oTABLA_PUNTOS_VENTA


Partial Public Class frmListados_movimientos_ventas_facturas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both dates are checked here, before any printing method runs, so the printing methods can
    ''' call Date.Parse on the same text without checking again. On failure the offending box gets
    ''' focus and nothing is printed.
    ''' </summary>
    Private Sub ImpresoraToolStripButton_Click(sender As Object, e As EventArgs) Handles ImpresoraToolStripButton.Click
        ' Passing Nothing as the out argument throws away the parsed value, because only the
        ' success flag is needed.
        If DateTime.TryParse(txtFecha_desde.Text, Nothing) = False Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_desde.Focus()
            Exit Sub
        End If
        If DateTime.TryParse(txtFecha_hasta.Text, Nothing) = False Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_hasta.Focus()
            Exit Sub
        End If

        ' Dispatch uses the Name of the selected TabPage, not its caption or index. A tab page
        ' renamed in the designer without updating these strings makes the button do nothing for
        ' that tab.
        If VerificarConexionHARDKey() Then
            Select Case tc.TabPages(tc.SelectedIndex).Name
                Case "TabPageNoAgrupado"
                    ImprimirSinAgrupar()
                Case "TabPageCliente"
                    ImprimirPorCliente()
                Case "TabPagePuntoVenta"
                    ImprimirPuntoVenta()
                Case "TabPageCondicionIVA"
                    ImprimirPorCondicionIVA()
                Case "TabPageCondicionVenta"
                    ImprimirPorCondicionVenta()
                Case "TabPageProvincia"
                    ImprimirPorProvincia()
                Case "TabPageMes"
                    ImprimirPorMes()
                Case "TabPageVendedor"
                    ImprimirPorVendedor()
                Case "TabPageUnidadNegocio"
                    ImprimirPorUnidadNegocio()
                Case "TabPageEstablecimiento"
                    ImprimirPorEstablecimiento()
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Each tab case groups the CONSULTA_SQL rows by a key column and a description column, so each
    ''' list shows one row per distinct value in the current filter. Column 0 is left empty for the
    ''' check box, subitem 1 holds the key and subitem 2 the description. The printing code reads
    ''' keys from subitem 1.
    ''' </summary>
    Private Sub PoblarListView()
        ' If either date is invalid, the lists stay as they were and lvActualizados is not set.
        If IsDate(txtFecha_desde.Text) = True AndAlso IsDate(txtFecha_hasta.Text) = True Then
            Select Case tc.TabPages(tc.SelectedIndex).Name
                Case "TabPageCliente"
                    Dim t As New DataTable
                    Dim consulta_sql As String
                    ' Here and in the month and salesperson cases the connection is opened
                    ' explicitly. The other cases hand the connection string to the adapter, which
                    ' opens and closes its own connection during Fill.
                    Using cn As New SqlConnection(CADENA_CONEXION_SQLSERVER())
                        cn.Open()
                        ' Invoices without a client are grouped by the same ISNULL expressions
                        ' used to display them, so they all collapse into one row numbered 0 and
                        ' named ' NO REGISTRADO'. Its leading space sorts it ahead of alphabetic
                        ' names under ordinary collations.
                        consulta_sql = "SELECT ISNULL(NUMERO_CLIENTE, 0) AS NUMERO, ISNULL(NOMBRE_CLIENTE, ' NO REGISTRADO') AS NOMBRE FROM (" + Me.CONSULTA_SQL() + ") AS SUBCONSULTA_SQL GROUP BY ISNULL(NUMERO_CLIENTE, 0), ISNULL(NOMBRE_CLIENTE, ' NO REGISTRADO') ORDER BY ISNULL(NOMBRE_CLIENTE, ' NO REGISTRADO')"
                        Using da As New SqlDataAdapter(consulta_sql, cn)
                            da.Fill(t)
                        End Using
                    End Using
                    ' Clearing first makes a refill replace the rows instead of adding to them.
                    ' Every new row starts checked, so by default the print includes all groups.
                    Me.lvClientes.Items.Clear()
                    For Each r As DataRow In t.Rows
                        Dim l As ListViewItem = Me.lvClientes.Items.Add("")
                        l.SubItems.Add(r("NUMERO").ToString)
                        l.SubItems.Add(r("NOMBRE").ToString)
                        l.Checked = True
                    Next

                Case "TabPagePuntoVenta"
                    Dim t As New DataTable
                    ' Only the point number is grouped here; its description is looked up
                    ' separately for each row below.
                    Dim consulta_sql As String = "SELECT NUMERO1 FROM (" + Me.CONSULTA_SQL() + ") AS SUBCONSULTA_SQL GROUP BY NUMERO1 ORDER BY NUMERO1"
                    Using da As New SqlDataAdapter(consulta_sql, CADENA_CONEXION_SQLSERVER())
                        da.Fill(t)
                    End Using
                    Me.lvPuntos_de_venta.Items.Clear()
                    For Each r As DataRow In t.Rows
                        Dim l As ListViewItem = Me.lvPuntos_de_venta.Items.Add("")
                        ' The five-digit format is for display only. Point 3 shows as "00003", and
                        ' ImprimirPuntoVenta turns that text back into 3 with CInt for its query
                        ' parameter.
                        l.SubItems.Add(Format(r("NUMERO1"), "00000"))
                        ' The description column comes from SELECT_OBSERVACIONES for the point
                        ' number. CShort needs the value to fit in a Short, from -32768 to 32767.
                        l.SubItems.Add(SELECT_OBSERVACIONES(CShort(r("NUMERO1"))))
                        l.Checked = True
                    Next

                Case "TabPageCondicionIVA"
                    Dim t As New DataTable
                    ' Rows are ordered by condition code rather than by description. The same
                    ' pattern repeats for sale condition, province, business unit and
                    ' establishment.
                    Dim consulta_sql As String = "SELECT CONDICION_IVA, DESCRIPCION_CONDICION_IVA FROM (" + Me.CONSULTA_SQL() + ") AS SUBCONSULTA_SQL GROUP BY CONDICION_IVA, DESCRIPCION_CONDICION_IVA ORDER BY CONDICION_IVA"
                    Using da As New SqlDataAdapter(consulta_sql, CADENA_CONEXION_SQLSERVER())
                        da.Fill(t)
                    End Using
                    Me.lvCondicion_iva.Items.Clear()
                    For Each r As DataRow In t.Rows
                        Dim l As ListViewItem = Me.lvCondicion_iva.Items.Add("")
                        l.SubItems.Add(r("CONDICION_IVA").ToString)
                        l.SubItems.Add(r("DESCRIPCION_CONDICION_IVA").ToString)
                        l.Checked = True
                    Next

                Case "TabPageCondicionVenta"
                    Dim t As New DataTable
                    Dim consulta_sql As String = "SELECT CONDICION_VENTA, DESCRIPCION_CONDICION_VENTA FROM (" + Me.CONSULTA_SQL() + ") AS VENTAS_FACTURAS GROUP BY CONDICION_VENTA, DESCRIPCION_CONDICION_VENTA ORDER BY CONDICION_VENTA"
                    Using da As New SqlDataAdapter(consulta_sql, CADENA_CONEXION_SQLSERVER())
                        da.Fill(t)
                    End Using
                    Me.lvCondicion_venta.Items.Clear()
                    For Each r As DataRow In t.Rows
                        Dim l As ListViewItem = Me.lvCondicion_venta.Items.Add("")
                        l.SubItems.Add(r("CONDICION_VENTA").ToString)
                        l.SubItems.Add(r("DESCRIPCION_CONDICION_VENTA").ToString)
                        l.Checked = True
                    Next

                Case "TabPageProvincia"
                    Dim t As New DataTable
                    Dim consulta_sql As String = "SELECT CODIGO_PROVINCIA, NOMBRE_PROVINCIA FROM (" + Me.CONSULTA_SQL() + ") AS VENTAS_FACTURAS GROUP BY CODIGO_PROVINCIA, NOMBRE_PROVINCIA ORDER BY CODIGO_PROVINCIA"
                    Using da As New SqlDataAdapter(consulta_sql, CADENA_CONEXION_SQLSERVER())
                        da.Fill(t)
                    End Using
                    Me.lvPorProvincia.Items.Clear()
                    For Each r As DataRow In t.Rows
                        Dim l As ListViewItem = Me.lvPorProvincia.Items.Add("")
                        l.SubItems.Add(r("CODIGO_PROVINCIA").ToString)
                        l.SubItems.Add(r("NOMBRE_PROVINCIA").ToString)
                        l.Checked = True
                    Next

                Case "TabPageMes"
                    Dim t As New DataTable
                    Dim consulta_sql As String
                    Using cn As New SqlConnection(CADENA_CONEXION_SQLSERVER())
                        cn.Open()
                        ' The month key is the year, a slash and a two-digit month. For month 3,
                        ' LTRIM(STR(3)) gives '3', '00' + '3' gives '003', and RIGHT 2 keeps '03'.
                        ' The zero padding makes text order match chronological order, so '/09'
                        ' sorts before '/10'.
                        consulta_sql = "SELECT LTRIM(STR(YEAR(FECHA))) + '/' + RIGHT('00' + LTRIM(STR(MONTH(FECHA))), 2) AS MES FROM (" + Me.CONSULTA_SQL() + ") AS SUBCONSULTA_SQL GROUP BY LTRIM(STR(YEAR(FECHA))) + '/' + RIGHT('00' + LTRIM(STR(MONTH(FECHA))), 2) ORDER BY LTRIM(STR(YEAR(FECHA))) + '/' + RIGHT('00' + LTRIM(STR(MONTH(FECHA))), 2)"
                        Using da As New SqlDataAdapter(consulta_sql, cn)
                            da.Fill(t)
                        End Using
                    End Using
                    Me.lvPorMes.Items.Clear()
                    For Each r As DataRow In t.Rows
                        Dim l As ListViewItem = Me.lvPorMes.Items.Add("")
                        l.SubItems.Add(r("MES").ToString)
                        l.Checked = True
                    Next

                Case "TabPageVendedor"
                    Dim t As New DataTable
                    Dim consulta_sql As String
                    Using cn As New SqlConnection(CADENA_CONEXION_SQLSERVER())
                        cn.Open()
                        ' A null salesperson number or name is shown as 0 or as an empty string.
                        consulta_sql = "SELECT ISNULL(NUMERO_VENDEDOR, 0) AS NUMERO_VENDEDOR, ISNULL(NOMBRE_VENDEDOR, '') AS NOMBRE_VENDEDOR FROM (" + Me.CONSULTA_SQL() + ") AS SUBCONSULTA_SQL GROUP BY NUMERO_VENDEDOR, NOMBRE_VENDEDOR ORDER BY NOMBRE_VENDEDOR"
                        Using da As New SqlDataAdapter(consulta_sql, cn)
                            da.Fill(t)
                        End Using
                    End Using
                    Me.lvVendedores.Items.Clear()
                    For Each r As DataRow In t.Rows
                        Dim l As ListViewItem = Me.lvVendedores.Items.Add("")
                        l.SubItems.Add(r("NUMERO_VENDEDOR").ToString)
                        l.SubItems.Add(r("NOMBRE_VENDEDOR").ToString)
                        l.Checked = True
                    Next

                Case "TabPageUnidadNegocio"
                    Dim t As New DataTable
                    Dim consulta_sql As String = "SELECT NUMERO_UNIDAD_NEGOCIO, DESCRIPCION_UNIDAD_NEGOCIO FROM (" + Me.CONSULTA_SQL() + ") AS SUBCONSULTA_SQL GROUP BY NUMERO_UNIDAD_NEGOCIO, DESCRIPCION_UNIDAD_NEGOCIO ORDER BY NUMERO_UNIDAD_NEGOCIO"
                    Using da As New SqlDataAdapter(consulta_sql, CADENA_CONEXION_SQLSERVER())
                        da.Fill(t)
                    End Using
                    Me.lvUnidadNegocios.Items.Clear()
                    For Each r As DataRow In t.Rows
                        Dim l As ListViewItem = Me.lvUnidadNegocios.Items.Add("")
                        l.SubItems.Add(r("NUMERO_UNIDAD_NEGOCIO").ToString)
                        l.SubItems.Add(r("DESCRIPCION_UNIDAD_NEGOCIO").ToString)
                        l.Checked = True
                    Next

                Case "TabPageEstablecimiento"
                    Dim t As New DataTable
                    Dim consulta_sql As String = "SELECT NUMERO_ESTABLECIMIENTO, DESCRIPCION_ESTABLECIMIENTO FROM (" + Me.CONSULTA_SQL() + ") AS SUBCONSULTA_SQL GROUP BY NUMERO_ESTABLECIMIENTO, DESCRIPCION_ESTABLECIMIENTO ORDER BY NUMERO_ESTABLECIMIENTO"
                    Using da As New SqlDataAdapter(consulta_sql, CADENA_CONEXION_SQLSERVER())
                        da.Fill(t)
                    End Using
                    Me.lvEstablecimiento.Items.Clear()
                    For Each r As DataRow In t.Rows
                        Dim l As ListViewItem = Me.lvEstablecimiento.Items.Add("")
                        l.SubItems.Add(r("NUMERO_ESTABLECIMIENTO").ToString)
                        l.SubItems.Add(r("DESCRIPCION_ESTABLECIMIENTO").ToString)
                        l.Checked = True
                    Next

            End Select
            ' Set once the dates are valid, whichever tab is selected, including tabs that have no
            ' case here, such as the ungrouped one.
            lvActualizados = True
        End If
    End Sub

    ''' <summary>
    ''' Loads the rows for the whole filter into the typed dataset's REGISTROS_VENTAS_FACTURAS
    ''' table, binds that table to the ungrouped report, sets the report's parameters and shows it
    ''' modally.
    ''' </summary>
    Private Sub ImprimirSinAgrupar()
        Dim oLibro_iva_ventas_detallado As New cListados_movimientos_ventas_facturas_no_agrupado
        Try
            Dim ds As New DataSetListados_movimientos_ventas_facturas_registros_facturas
            Using cn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER())
                cn.Open()
                Dim consulta_sql As String
                ' Only REGISTRO_CUIT, NUMERO_LOCAL and REGISTRO are selected. Fill maps result
                ' columns to the typed table by name, so these names must match the table's
                ' schema.
                consulta_sql = "SELECT REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO FROM (" + Me.CONSULTA_SQL() + ") AS SUBCONSULTA_SQL"
                Using da As New SqlDataAdapter(consulta_sql, cn)
                    da.Fill(ds.REGISTROS_VENTAS_FACTURAS)
                End Using
            End Using

            ' Connection and logon are set on the report's first data source connection before its
            ' table source is replaced. VerifyDatabase then checks the report against the supplied
            ' data before the parameters are assigned.
            oLibro_iva_ventas_detallado.DataSourceConnections.Item(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
            oLibro_iva_ventas_detallado.DataSourceConnections.Item(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)
            oLibro_iva_ventas_detallado.Database.Tables("REGISTROS_VENTAS_FACTURAS").SetDataSource(ds.REGISTROS_VENTAS_FACTURAS)
            oLibro_iva_ventas_detallado.VerifyDatabase()
            ' Date.Parse relies on the click handler having already validated this text with
            ' TryParse.
            oLibro_iva_ventas_detallado.SetParameterValue("FECHA_DESDE", Date.Parse(txtFecha_desde.Text))
            oLibro_iva_ventas_detallado.SetParameterValue("FECHA_HASTA", Date.Parse(txtFecha_hasta.Text))
            ' TITULO takes whatever the status label shows at that moment, so the printed heading
            ' follows the filter description displayed on the form.
            oLibro_iva_ventas_detallado.SetParameterValue("TITULO", Me.TituloFiltroToolStripStatusLabel.Text)
            oLibro_iva_ventas_detallado.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

            frmReportesViewer.crv.ReportSource = oLibro_iva_ventas_detallado
            frmReportesViewer.Text = Me.Text
            ' ShowDialog blocks until the viewer closes. Disposing the default instance afterwards
            ' means the next print gets a fresh viewer form.
            frmReportesViewer.ShowDialog()
            frmReportesViewer.Dispose()

        Catch ex As Exception
            ' Any failure while loading, binding or showing is reported in a message box, and the
            ' Finally block still disposes the report.
            MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            oLibro_iva_ventas_detallado.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Prints a detailed report and a summarized report from the same rows, limited to the points
    ''' of sale checked in lvPuntos_de_venta.
    ''' </summary>
    Private Sub ImprimirPuntoVenta()
        ' The test uses CheckedItems, so a list that was never filled, or one with every row
        ' unchecked, stops here before the wait cursor is set.
        If Me.lvPuntos_de_venta.CheckedItems.Count = 0 Then
            MessageBox.Show("Seleccione el o los puntos de venta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        Dim oListados_movimientos_ventas_facturas_por_punto_venta_detallado As New cListados_movimientos_ventas_facturas_por_punto_venta_detallado
        Dim oListados_movimientos_ventas_facturas_por_punto_venta_resumido As New cListados_movimientos_ventas_facturas_por_punto_venta_resumido
        Dim ds As New DataSetListados_movimientos_ventas_facturas_registros_facturas

        Try
        Using cn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER())
            cn.Open()
            Dim consulta_sql As String
            ' One parameterized query runs for each checked point, and each Fill appends to the
            ' same table. Checking points 1 and 3 gives the union of both result sets.
            For Each item_numero_punto_venta As ListViewItem In Me.lvPuntos_de_venta.CheckedItems
                ' CONSULTA_SQL is called again on every pass, and the point filter is applied
                ' outside the derived table.
                consulta_sql = "SELECT REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO FROM (" + Me.CONSULTA_SQL() + ") AS SUBCONSULTA_SQL WHERE NUMERO1 = @NUMERO1"
                Using da As New SqlDataAdapter(consulta_sql, cn)
                    ' The key is the zero-padded text in subitem 1, written by PoblarListView;
                    ' CInt turns "00003" back into 3.
                    da.SelectCommand.Parameters.AddWithValue("@NUMERO1", CInt(item_numero_punto_venta.SubItems(1).Text))
                    da.Fill(ds.REGISTROS_VENTAS_FACTURAS)
                End Using
            Next
        End Using

            oListados_movimientos_ventas_facturas_por_punto_venta_detallado.DataSourceConnections.Item(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
            oListados_movimientos_ventas_facturas_por_punto_venta_detallado.DataSourceConnections.Item(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)
            oListados_movimientos_ventas_facturas_por_punto_venta_detallado.Database.Tables("REGISTROS_VENTAS_FACTURAS").SetDataSource(ds.REGISTROS_VENTAS_FACTURAS)
            oListados_movimientos_ventas_facturas_por_punto_venta_detallado.VerifyDatabase()
            oListados_movimientos_ventas_facturas_por_punto_venta_detallado.SetParameterValue("FECHA_DESDE", Date.Parse(txtFecha_desde.Text))
            oListados_movimientos_ventas_facturas_por_punto_venta_detallado.SetParameterValue("FECHA_HASTA", Date.Parse(txtFecha_hasta.Text))
            oListados_movimientos_ventas_facturas_por_punto_venta_detallado.SetParameterValue("TITULO", Me.TituloFiltroToolStripStatusLabel.Text)
            oListados_movimientos_ventas_facturas_por_punto_venta_detallado.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

            oListados_movimientos_ventas_facturas_por_punto_venta_resumido.DataSourceConnections.Item(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
            oListados_movimientos_ventas_facturas_por_punto_venta_resumido.DataSourceConnections.Item(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)
            ' Both reports are bound to the same DataTable instance, so the detail and the summary
            ' always come from the same rows.
            oListados_movimientos_ventas_facturas_por_punto_venta_resumido.Database.Tables("REGISTROS_VENTAS_FACTURAS").SetDataSource(ds.REGISTROS_VENTAS_FACTURAS)
            oListados_movimientos_ventas_facturas_por_punto_venta_resumido.VerifyDatabase()
            oListados_movimientos_ventas_facturas_por_punto_venta_resumido.SetParameterValue("FECHA_DESDE", Date.Parse(txtFecha_desde.Text))
            oListados_movimientos_ventas_facturas_por_punto_venta_resumido.SetParameterValue("FECHA_HASTA", Date.Parse(txtFecha_hasta.Text))
            oListados_movimientos_ventas_facturas_por_punto_venta_resumido.SetParameterValue("TITULO", Me.TituloFiltroToolStripStatusLabel.Text)
            oListados_movimientos_ventas_facturas_por_punto_venta_resumido.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

            ' The detailed report goes to the first viewer and the summary to the second, both in
            ' one modal window.
            frmReportesViewerConResumen.crv1.ReportSource = oListados_movimientos_ventas_facturas_por_punto_venta_detallado
            frmReportesViewerConResumen.crv2.ReportSource = oListados_movimientos_ventas_facturas_por_punto_venta_resumido
            frmReportesViewerConResumen.Text = Me.Text
            frmReportesViewerConResumen.ShowDialog()
            frmReportesViewerConResumen.Dispose()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Both reports are disposed whether the viewer was shown or an exception was caught.
            oListados_movimientos_ventas_facturas_por_punto_venta_detallado.Dispose()
            oListados_movimientos_ventas_facturas_por_punto_venta_resumido.Dispose()
        End Try
        ' The cursor is reset after the Try block. The Catch handles every Exception, so this line
        ' runs after both success and failure.
        Me.Cursor = Cursors.Default
    End Sub

End Class
