' Fills the filter lists of a purchase-invoice listing form with the groups found in an
' accounting-date range, and prints Crystal reports of the chosen invoices. CargarListViews runs
' one SQL Server query for the current tab and adds one checked ListView item per row. The print
' routines collect REGISTRO_CUIT/REGISTRO key pairs from CONSULTA_SQL() into a typed table, hand
' that table and the mDB connection settings to a report, and show it in a modal viewer. All
' queries share SQL_WHERE, CONSULTA_SQL(), PUBLIC_FLAG_COMPROBANTES_1001 and mDB.
' Imprimir_por_proveedor reads the provider numbers that case 1 of CargarListViews wrote, so that
' list must be loaded first.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mVariablesGlobales
Partial Public Class frmListados_movimientos_compras_facturas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds only the list on the selected tab, so the other tabs keep whatever they last
    ''' showed.
    ''' </summary>
    Private Sub CargarListViews()
        ' If either date box does not parse, nothing is queried or cleared and lvActualizados is
        ' left as it was.
        If IsDate(txtFecha_contable_desde.Text) AndAlso IsDate(txtFecha_contable_hasta.Text) Then
            ' Tabs 1 to 5 are providers, IVA condition, sale condition, month and warehouse; any
            ' other index loads nothing but still sets lvActualizados.
            Select Case tc.SelectedIndex
                Case 1
                    ' This list is emptied before the query, so if the query throws, the provider
                    ' tab stays empty; the other cases clear their list only after the fill
                    ' succeeds.
                    lvProveedores.Items.Clear()
                    Dim dt As New DataSetListados_movimientos_compras_facturas_por_proveedor.PROVEEDORESDataTable

                    Dim sql As String
                    ' The LEFT JOINs keep invoices whose provider or document type has no master
                    ' row, and the provider join matches on both REGISTRO_CUIT and NUMERO. With
                    ' the flag on, the clause reads "TIPO_COMPROBANTE <> 1001 Or 1 = 1", which
                    ' lets type 1001 through; with it off, "0 = 1" is false, so 1001 is excluded.
                    ' Both dates are inclusive, and casting FECHA_CONTABLE to DATE drops the time
                    ' of day. SQL_WHERE follows an AND, so it must be a complete condition.
                    sql = "SELECT " &
                          "COMPRAS_FACTURAS.NUMERO_PROVEEDOR, " &
                          "TABLA_PROVEEDORES.TIPO_DOCUMENTO, " &
                          "TIPOS_DOCUMENTO.DESCRIPCION AS DESCRIPCION_TIPO_DOCUMENTO, " &
                          "TABLA_PROVEEDORES.NUMERO_DOCUMENTO, " &
                          "TABLA_PROVEEDORES.NOMBRE " &
                          "FROM COMPRAS_FACTURAS LEFT JOIN TABLA_PROVEEDORES ON " &
                          "TABLA_PROVEEDORES.REGISTRO_CUIT = COMPRAS_FACTURAS.REGISTRO_CUIT AND " &
                          "TABLA_PROVEEDORES.NUMERO = COMPRAS_FACTURAS.NUMERO_PROVEEDOR " &
                          "LEFT JOIN TIPOS_DOCUMENTO ON " &
                          "TIPOS_DOCUMENTO.TIPO = TABLA_PROVEEDORES.TIPO_DOCUMENTO " &
                          "WHERE (COMPRAS_FACTURAS.TIPO_COMPROBANTE <> " & 1001 & _
                          " Or " & IIf(PUBLIC_FLAG_COMPROBANTES_1001, 1, 0).ToString & " = 1) And " & _
                          "COMPRAS_FACTURAS.TIPO_INTERNO = " & 1 & " And " & _
                          "COMPRAS_FACTURAS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " And " & _
                          "CAST(COMPRAS_FACTURAS.FECHA_CONTABLE AS DATE) >= '" & Format(CDate(txtFecha_contable_desde.Text), "yyyyMMdd") & "' AND " & _
                          "CAST(COMPRAS_FACTURAS.FECHA_CONTABLE AS DATE) <= '" & Format(CDate(txtFecha_contable_hasta.Text), "yyyyMMdd") & "' AND " & _
                          SQL_WHERE & " " & _
                          "GROUP BY COMPRAS_FACTURAS.NUMERO_PROVEEDOR, TABLA_PROVEEDORES.TIPO_DOCUMENTO, TIPOS_DOCUMENTO.DESCRIPCION, TABLA_PROVEEDORES.NUMERO_DOCUMENTO, TABLA_PROVEEDORES.NOMBRE " & _
                          "ORDER BY TABLA_PROVEEDORES.NOMBRE"

                    ' The adapter opens and closes its own connection around Fill.
                    Using da As New SqlClient.SqlDataAdapter(sql, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                        da.Fill(dt)
                    End Using

                    ' The provider number goes into SubItems(1), because index 0 is the blank item
                    ' text; Imprimir_por_proveedor reads the number back from that index. The
                    ' GROUP BY yields one item per provider, and each item starts checked.
                    For Each row As DataSetListados_movimientos_compras_facturas_por_proveedor.PROVEEDORESRow In dt
                        With lvProveedores.Items.Add("")
                            .SubItems.Add(row.NUMERO_PROVEEDOR)
                            .SubItems.Add(row.NOMBRE)
                            .SubItems.Add(row.TIPO_DOCUMENTO.ToString)
                            .SubItems.Add(row.DESCRIPCION_TIPO_DOCUMENTO)
                            .SubItems.Add(row.NUMERO_DOCUMENTO)
                            .Checked = True
                        End With
                    Next

                Case 2
                    ' Lists the distinct IVA conditions on the same filtered invoices, ordered by
                    ' code. The LEFT JOIN keeps codes that are missing from
                    ' TIPOS_CONDICION_IVA_EMPRESA.
                    Dim dt As New DataSetListados_movimientos_compras_facturas_por_condicion_iva.TIPOS_CONDICION_IVA_EMPRESADataTable

                    Using cnn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                        cnn.Open()

                        Dim sql As String = "SELECT " & _
                                            "COMPRAS_FACTURAS.CONDICION_IVA AS TIPO, " & _
                                            "TIPOS_CONDICION_IVA_EMPRESA.DESCRIPCION AS DESCRIPCION " & _
                                            "FROM COMPRAS_FACTURAS LEFT JOIN TIPOS_CONDICION_IVA_EMPRESA ON " & _
                                            "TIPOS_CONDICION_IVA_EMPRESA.TIPO = COMPRAS_FACTURAS.CONDICION_IVA " & _
                                            "WHERE (COMPRAS_FACTURAS.TIPO_COMPROBANTE <> " & 1001 & _
                                            " Or " & IIf(PUBLIC_FLAG_COMPROBANTES_1001, 1, 0).ToString & " = 1) And " & _
                                            "COMPRAS_FACTURAS.TIPO_INTERNO = " & 1 & " And " & _
                                            "COMPRAS_FACTURAS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " And " & _
                                            "CAST(COMPRAS_FACTURAS.FECHA_CONTABLE AS DATE) >= '" & Format(CDate(txtFecha_contable_desde.Text), "yyyyMMdd") & "' AND " & _
                                            "CAST(COMPRAS_FACTURAS.FECHA_CONTABLE AS DATE) <= '" & Format(CDate(txtFecha_contable_hasta.Text), "yyyyMMdd") & "' AND " & _
                                            SQL_WHERE & " " & _
                                            "GROUP BY COMPRAS_FACTURAS.CONDICION_IVA, TIPOS_CONDICION_IVA_EMPRESA.DESCRIPCION " & _
                                            "ORDER BY COMPRAS_FACTURAS.CONDICION_IVA"

                        Using da As New SqlClient.SqlDataAdapter(sql, cnn)
                            da.Fill(dt)
                        End Using
                    End Using

                    ' Cleared only after Fill returns, so a failed query leaves the previous items
                    ' in place.
                    lvCondicion_iva.Items.Clear()
                    For Each row As DataSetListados_movimientos_compras_facturas_por_condicion_iva.TIPOS_CONDICION_IVA_EMPRESARow In dt.Rows
                        With lvCondicion_iva.Items.Add("")
                            .SubItems.Add(row.TIPO.ToString)
                            .SubItems.Add(row.DESCRIPCION)
                            .Checked = True
                        End With
                    Next
                Case 3
                    Dim dt As New DataSetListados_movimientos_compras_facturas_por_condicion_venta.TIPOS_CONDICION_VENTADataTable

                    Using cnn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                        cnn.Open()

                        ' Unlike cases 1 and 2, this case keeps every TIPO_INTERNO except 2, so
                        ' internal types other than 1 also count.
                        Dim sql As String = "SELECT " & _
                                            "COMPRAS_FACTURAS.CONDICION_VENTA AS TIPO, " & _
                                            "TIPOS_CONDICION_VENTA.DESCRIPCION AS DESCRIPCION " & _
                                            "FROM COMPRAS_FACTURAS LEFT JOIN TIPOS_CONDICION_VENTA ON " & _
                                            "TIPOS_CONDICION_VENTA.TIPO = COMPRAS_FACTURAS.CONDICION_VENTA " & _
                                            "WHERE (COMPRAS_FACTURAS.TIPO_COMPROBANTE <> " & 1001 & _
                                            " OR " & IIf(PUBLIC_FLAG_COMPROBANTES_1001, 1, 0).ToString & " = 1) AND " & _
                                            "COMPRAS_FACTURAS.TIPO_INTERNO <> " & 2 & " AND " & _
                                            "COMPRAS_FACTURAS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND " & _
                                            "CAST(COMPRAS_FACTURAS.FECHA_CONTABLE AS DATE) >= '" & Format(CDate(txtFecha_contable_desde.Text), "yyyyMMdd") & "' AND " & _
                                            "CAST(COMPRAS_FACTURAS.FECHA_CONTABLE AS DATE) <= '" & Format(CDate(txtFecha_contable_hasta.Text), "yyyyMMdd") & "' AND " & _
                                            SQL_WHERE & " " & _
                                            "GROUP BY COMPRAS_FACTURAS.CONDICION_VENTA, TIPOS_CONDICION_VENTA.DESCRIPCION " & _
                                            "ORDER BY COMPRAS_FACTURAS.CONDICION_VENTA"

                        Using da As New SqlClient.SqlDataAdapter(sql, cnn)
                            da.Fill(dt)
                        End Using
                    End Using

                    ' Same pattern as the IVA list: one checked item per sale-condition code, with
                    ' its description.
                    lvCondicion_venta.Items.Clear()
                    For Each row As DataSetListados_movimientos_compras_facturas_por_condicion_venta.TIPOS_CONDICION_VENTARow In dt.Rows
                        With lvCondicion_venta.Items.Add("")
                            .SubItems.Add(row.TIPO.ToString)
                            .SubItems.Add(row.DESCRIPCION)
                            .Checked = True
                        End With
                    Next

                Case 4
                    Dim dt As New DataSetListados_movimientos_compras_facturas_por_mes.MESDataTable

                    Using cnn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                        cnn.Open()

                        ' Builds a "YYYY/MM" label for each month. For month 3, STR gives a padded
                        ' "3", LTRIM gives "3", '00' + "3" gives "003", and RIGHT(…, 2) gives
                        ' "03". The zero padding makes text order match calendar order. The whole
                        ' expression is repeated in GROUP BY and ORDER BY because it is a computed
                        ' column.
                        Dim sql As String = "SELECT " & _
                                            "LTRIM(STR(YEAR(COMPRAS_FACTURAS.FECHA_CONTABLE))) + '/' + " & _
                                            "RIGHT('00' + LTRIM(STR(MONTH(COMPRAS_FACTURAS.FECHA_CONTABLE))), 2) AS MES " & _
                                            "FROM COMPRAS_FACTURAS " & _
                                            "WHERE (COMPRAS_FACTURAS.TIPO_COMPROBANTE <> " & 1001 & _
                                            " OR " & IIf(PUBLIC_FLAG_COMPROBANTES_1001, 1, 0).ToString & " = 1) AND " & _
                                            "COMPRAS_FACTURAS.TIPO_INTERNO <> " & 2 & " AND " & _
                                            "COMPRAS_FACTURAS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND " & _
                                            "CAST(COMPRAS_FACTURAS.FECHA_CONTABLE AS DATE) >= '" & Format(CDate(txtFecha_contable_desde.Text), "yyyyMMdd") & "' AND " & _
                                            "CAST(COMPRAS_FACTURAS.FECHA_CONTABLE AS DATE) <= '" & Format(CDate(txtFecha_contable_hasta.Text), "yyyyMMdd") & "' AND " & _
                                            SQL_WHERE & " " & _
                                            "GROUP BY LTRIM(STR(YEAR(COMPRAS_FACTURAS.FECHA_CONTABLE))) + '/' + " & _
                                            "RIGHT('00' + LTRIM(STR(MONTH(COMPRAS_FACTURAS.FECHA_CONTABLE))), 2) " & _
                                            "ORDER BY LTRIM(STR(YEAR(COMPRAS_FACTURAS.FECHA_CONTABLE))) + '/' + " & _
                                            "RIGHT('00' + LTRIM(STR(MONTH(COMPRAS_FACTURAS.FECHA_CONTABLE))), 2)"

                        Using da As New SqlClient.SqlDataAdapter(sql, cnn)
                            da.Fill(dt)
                        End Using
                    End Using

                    lvPorMes.Items.Clear()

                    For Each row As DataSetListados_movimientos_compras_facturas_por_mes.MESRow In dt.Rows
                        With lvPorMes.Items.Add("")
                            .SubItems.Add(row.MES)
                            .Checked = True
                        End With
                    Next
                Case 5
                    Dim dt As New DataTable

                    ' Wraps CONSULTA_SQL() as derived table T and adds no date or SQL_WHERE filter
                    ' of its own. Rows with no warehouse form a single group, which is shown as
                    ' number 0 and "ENTREGA CON REMITO".
                    Dim sql As String = "SELECT " & _
                                        "ISNULL(NUMERO_ALMACEN, 0) AS NUMERO, " & _
                                        "ISNULL(DESCRIPCION_ALMACEN, 'ENTREGA CON REMITO') AS DESCRIPCION" & vbCrLf & _
                                        "FROM (" & CONSULTA_SQL() & ") AS T" & vbCrLf & _
                                        "GROUP BY NUMERO_ALMACEN, DESCRIPCION_ALMACEN ORDER BY NUMERO_ALMACEN, DESCRIPCION_ALMACEN"

                    Using da As New SqlClient.SqlDataAdapter(sql, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                        da.Fill(dt)
                    End Using

                    lvPorAlmacen.Items.Clear()

                    ' The DataTable is untyped, so columns are read by name and converted with
                    ' ToString, which turns nulls into empty text.
                    For Each row As DataRow In dt.Rows
                        With lvPorAlmacen.Items.Add("")
                            .SubItems.Add(row.Item("NUMERO").ToString)
                            .SubItems.Add(row.Item("DESCRIPCION").ToString)
                            .Checked = True
                        End With
                    Next
            End Select
            ' Marks the lists as loaded after any tab, including tabs that matched no case.
            lvActualizados = True
        End If
    End Sub

    ''' <summary>
    ''' Prints every record returned by CONSULTA_SQL() without grouping. Only the key pairs are
    ''' loaded locally; the report gets its server, database and logon from mDB.
    ''' </summary>
    Private Sub Imprimir_no_agrupado()
        ' The report is created outside the Try, so a failure in its constructor is not caught by
        ' the handler below.
        Dim r As New crListados_movimientos_compras_facturas_no_agrupado

        Try
            Dim ds As New DataSetListados_movimientos_compras_facturas_registros
            Using cnn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                cnn.Open()

                ' The derived table is aliased COMPRAS_FACTURAS, and only the two key columns are
                ' taken from it.
                Dim sql As String = "SELECT REGISTRO_CUIT, REGISTRO FROM (" & CONSULTA_SQL() & ") AS COMPRAS_FACTURAS"

                Using da As New SqlClient.SqlDataAdapter(sql, cnn)
                    da.Fill(ds.REGISTROS_FACTURAS)
                End Using
            End Using

            r.DataSourceConnections(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
            r.DataSourceConnections(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)

            ' Replaces the report's REGISTROS_FACTURAS table with the in-memory key list, then
            ' verifies the database before the parameters are set.
            r.Database.Tables("REGISTROS_FACTURAS").SetDataSource(ds.REGISTROS_FACTURAS)
            r.VerifyDatabase()

            ' DateTime.Parse uses the current culture; unparseable text throws here and ends up in
            ' the message box below.
            r.SetParameterValue("FECHA_DESDE", DateTime.Parse(txtFecha_contable_desde.Text))
            r.SetParameterValue("FECHA_HASTA", DateTime.Parse(txtFecha_contable_hasta.Text))
            r.SetParameterValue("TITULO", TituloToolStripStatusLabel.Text)
            r.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

            ' ShowDialog blocks until the viewer closes. The form's default instance is then
            ' disposed, so the next print gets a new viewer.
            frmReportesViewer.crv.ReportSource = r
            frmReportesViewer.Text = Me.Text
            frmReportesViewer.ShowDialog()
            frmReportesViewer.Dispose()
        Catch ex As Exception
            ' Any failure, from the query to the viewer, is shown to the user and not rethrown.
            MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Builds one key table from the checked providers and binds it to both a detailed and a
    ''' summary report, shown side by side.
    ''' </summary>
    Private Sub Imprimir_por_proveedor()
        If lvProveedores.CheckedItems.Count = 0 Then
            MessageBox.Show("Seleccione los grupos.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' The wait cursor is set before the Try, and the Finally restores it on every exit except
        ' the early return above.
        Cursor = Cursors.WaitCursor
        Try

        Dim r As New crListados_movimientos_compras_facturas_por_proveedor_detallado
        Dim r1 As New crListados_movimientos_compras_facturas_por_proveedor_resumido

        Dim ds1 As New DataSetListados_movimientos_compras_facturas_registros
        Using cnn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cnn.Open()

            ' Each checked provider runs its own query, and Fill appends to the same table, so the
            ' result is the union of all selected providers.
            For Each SEL As ListViewItem In lvProveedores.CheckedItems
                ' SQL_WHERE is appended again after CONSULTA_SQL(); only the provider number is
                ' passed as a parameter.
                Dim sql As String = "SELECT REGISTRO_CUIT, REGISTRO FROM (" & CONSULTA_SQL() & ") AS COMPRAS_FACTURAS " & _
                                    "WHERE COMPRAS_FACTURAS.NUMERO_PROVEEDOR = @NUMERO_PROVEEDOR AND " & SQL_WHERE

                Using da1 As New SqlClient.SqlDataAdapter(sql, cnn)
                    ' The number is taken from the text of SubItems(1) as CargarListViews wrote
                    ' it, and passed to the query as a string value.
                    da1.SelectCommand.Parameters.AddWithValue("@NUMERO_PROVEEDOR", SEL.SubItems(1).Text)
                    da1.Fill(ds1.REGISTROS_FACTURAS)
                End Using
            Next
        End Using

        r.DataSourceConnections(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        r.DataSourceConnections(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)
        r.Database.Tables("REGISTROS_FACTURAS").SetDataSource(ds1.REGISTROS_FACTURAS)
        r.VerifyDatabase()
        r.SetParameterValue("FECHA_DESDE", DateTime.Parse(txtFecha_contable_desde.Text))
        r.SetParameterValue("FECHA_HASTA", DateTime.Parse(txtFecha_contable_hasta.Text))
        r.SetParameterValue("TITULO", TituloToolStripStatusLabel.Text)
        r.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        ' The summary report gets the same connection, key table and parameters as the detailed
        ' one, so both show the same invoices.
        r1.DataSourceConnections(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        r1.DataSourceConnections(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)
        r1.Database.Tables("REGISTROS_FACTURAS").SetDataSource(ds1.REGISTROS_FACTURAS)
        r1.VerifyDatabase()
        r1.SetParameterValue("FECHA_DESDE", DateTime.Parse(txtFecha_contable_desde.Text))
        r1.SetParameterValue("FECHA_HASTA", DateTime.Parse(txtFecha_contable_hasta.Text))
        r1.SetParameterValue("TITULO", TituloToolStripStatusLabel.Text)
        r1.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        ' crv1 shows the detailed report and crv2 shows the summary.
        frmReportesViewerConResumen.crv1.ReportSource = r
        frmReportesViewerConResumen.crv2.ReportSource = r1
        frmReportesViewerConResumen.Text = Me.Text
        frmReportesViewerConResumen.ShowDialog()

        Catch ex As Exception
            ' Errors from the queries or from setting up either report are shown here.
            MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' The cursor is restored once the modal viewer has been closed or printing has failed.
            Cursor = Cursors.Default
        End Try
    End Sub
End Class
