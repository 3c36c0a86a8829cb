' Drives the purchases-by-concept listing screen. It sizes the window, keeps the date text boxes
' in step with their pickers, and turns the two toolbar buttons into either an on-screen listing
' or a printed report. Both buttons first check that the from and to dates parse. They then choose
' a path from the selected tab of TabControl1 and, for item purchases, the selected sub-tab of
' TabControl2. The screen path passes the SQL from CONSULTA_SQL_TIPO_ITEM_VENTA or
' CONSULTA_SQL_TIPO_CONCEPTO_GASTO to a modal child form. The print path wraps the same SQL in an
' outer filter, loads the rows into a typed DataSet table, and feeds that table to a detailed
' report and a summary report shown together in one viewer.
Imports ZenlaNix
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Partial Public Class frmListados_movimientos_compras_por_concepto
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Placement depends on local configuration. In MDI mode the form is pinned to the parent's
    ''' top-left corner and is maximized only when FORMS_MAXIMIZED is set. Otherwise it takes a
    ''' fixed size and sits 110 pixels below the top of frmMenu, aligned with its left edge.
    ''' </summary>
    Private Sub frmListados_movimientos_compras_facturas_por_concepto_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If oConfiguracionLocal.INTERFAZ_MDI Then
            Me.Top = 0
            Me.Left = 0
            If oConfiguracionLocal.FORMS_MAXIMIZED Then
                Me.WindowState = FormWindowState.Maximized
            End If
        Else
            ' The stored size is applied only outside MDI mode; in MDI mode the form keeps its
            ' designer size unless it is maximized.
            Me.Height = _HEIGHT_VENTANA
            Me.Width = _WIDTH_VENTANA
            Me.Top = frmMenu.Top + 110
            Me.Left = frmMenu.Left
        End If
    End Sub

    ''' <summary>
    ''' The picker writes its value as dd/MM/yyyy text before PoblarListViews runs, so the list
    ''' views are rebuilt only after the new date is in place.
    ''' </summary>
    Private Sub dtpHasta_CloseUp(sender As Object, e As EventArgs) Handles dtpHasta.CloseUp
        txtFecha_hasta.Text = Format(dtpHasta.Value, "dd/MM/yyyy")
        PoblarListViews()
    End Sub

    Private Sub dtpDesde_CloseUp(sender As Object, e As EventArgs) Handles dtpDesde.CloseUp
        txtFecha_desde.Text = Format(dtpDesde.Value, "dd/MM/yyyy")
        PoblarListViews()
    End Sub

    ''' <summary>
    ''' Opens the on-screen listing that matches the active tab. Each child form is a My.Forms
    ''' default instance that is shown modally and disposed on return, so the next access creates a
    ''' fresh instance with no values left over from this run.
    ''' </summary>
    Private Sub PantallaToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles PantallaToolStripButton.Click
        Dim Fecha_desde As Date
        ' Date.TryParse uses the current culture. The parsed dates are used only as a check here;
        ' the text boxes, not these variables, remain the source for later steps.
        If Not Date.TryParse(txtFecha_desde.Text, Fecha_desde) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_desde.Focus()
            Exit Sub
        End If
        Dim Fecha_hasta As Date
        If Not Date.TryParse(txtFecha_hasta.Text, Fecha_hasta) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_hasta.Focus()
            Exit Sub
        End If

        ' Tabs are matched by literal name strings. Renaming a tab page in the designer makes its
        ' case stop matching, and the handler then exits silently through Case Else.
        Select Case TabControl1.SelectedTab.Name
            Case "TabPageItemsVenta"
                Select Case TabControl2.SelectedTab.Name
                    Case "TabPageItemsVentaNoagrupado"

                        With My.Forms.frmListados_movimientos_compras_por_item_no_agrupado_pantalla
                            ' Each child form names its SQL property differently
                            ' (PARAMETRO_SQL_CONSULTA, PARAMETRO_SQL_SUBCONSULTA,
                            ' PARAMETRO_CONSULTA_SQL), so the right name must be kept for each
                            ' target form.
                            .PARAMETRO_SQL_CONSULTA = CONSULTA_SQL_TIPO_ITEM_VENTA()
                            .ShowDialog()
                            .Dispose()
                        End With

                    Case "TabPageItemsVentaPorFamilia"

                        ' At least one family must be checked. Without this check, the family form
                        ' would receive a list view with nothing selected.
                        If lvItemsFamilia.CheckedItems.Count = 0 Then
                            MessageBox.Show("Marque una o más familias.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End If

                        With My.Forms.frmListados_movimientos_compras_por_item_por_familia
                            ' The list view itself is handed over, not a copy of its checked rows,
                            ' so the child form reads the user's current selection directly.
                            .lv = lvItemsFamilia
                            .PARAMETRO_SQL_SUBCONSULTA = CONSULTA_SQL_TIPO_ITEM_VENTA()
                            .ShowDialog()
                            .Dispose()
                        End With

                    Case "TabPageItemsVentaPorProveedor"
                        ' The proveedor, mes and almacen paths use the same guard but report the
                        ' error through oMessageBox.MostrarError with a screen-path caption
                        ' instead of MessageBox.
                        If lvItemsPorProveedores.CheckedItems.Count = 0 Then
                            oMessageBox.MostrarError("Seleccione un proveedor.", "LISTADOS > MOVIMIENTOS > COMPRAS POR CONCEPTO")
                            Exit Sub
                        End If
                        With My.Forms.frmListados_movimientos_compras_por_item_por_proveedor
                            .lv = lvItemsPorProveedores
                            .PARAMETRO_CONSULTA_SQL = CONSULTA_SQL_TIPO_ITEM_VENTA()
                            .ShowDialog()
                            .Dispose()
                        End With

                    Case "TabPageItemsVentaPorMes"
                        If lvItemsPorMes.CheckedItems.Count = 0 Then
                            oMessageBox.MostrarError("Seleccione uno o más meses.", "LISTADOS > MOVIMIENTOS > COMPRAS POR CONCEPTO")
                            Exit Sub
                        End If
                        With My.Forms.frmListados_movimientos_compras_por_item_por_mes
                            .lv = lvItemsPorMes
                            .PARAMETRO_CONSULTA_SQL = CONSULTA_SQL_TIPO_ITEM_VENTA()
                            .ShowDialog()
                            .Dispose()
                        End With
                    Case "TabPageItemsVentaPorAlmacen"
                        If lvItemsPorAlmacen.CheckedItems.Count = 0 Then
                            oMessageBox.MostrarError("Seleccione uno o más almacenes.", "LISTADOS > MOVIMIENTOS > COMPRAS POR CONCEPTO")
                            Exit Sub
                        End If
                        With My.Forms.frmListados_movimientos_compras_por_item_por_almacen
                            .lv = lvItemsPorAlmacen
                            .PARAMETRO_CONSULTA_SQL = CONSULTA_SQL_TIPO_ITEM_VENTA()
                            .ShowDialog()
                            .Dispose()
                        End With
                    ' An unrecognised sub-tab ends the handler with no message.
                    Case Else
                        Exit Sub
                End Select

            Case "TabPageConceptosGasto"

                ' The expense-concept tab has no sub-tabs or checked-list requirement; only the
                ' SQL string is passed.
                With My.Forms.frmListados_movimientos_compras_por_concepto_no_agrupado_pantalla
                    .PARAMETRO_SQL_CONSULTA = CONSULTA_SQL_TIPO_CONCEPTO_GASTO()
                    .ShowDialog()
                    .Dispose()
                End With

            Case Else
                Exit Sub
        End Select

    End Sub

    ''' <summary>
    ''' Both date boxes pass their keystrokes to the shared KeyPressed routine in solo_fecha mode.
    ''' </summary>
    Private Sub txtFecha_desde_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFecha_desde.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.solo_fecha)
    End Sub

    Private Sub txtFecha_hasta_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFecha_hasta.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.solo_fecha)
    End Sub

    ''' <summary>
    ''' Follows the same validation as the screen button but sends the user to a printable report.
    ''' The Imprimir methods call Date.Parse on the same text boxes and depend on this check having
    ''' passed first.
    ''' </summary>
    Private Sub ImpresoraToolStripButton_Click(sender As Object, e As EventArgs) Handles ImpresoraToolStripButton.Click
        Dim Fecha_desde As Date
        If Not Date.TryParse(txtFecha_desde.Text, Fecha_desde) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_desde.Focus()
            Exit Sub
        End If
        Dim Fecha_hasta As Date
        If Not Date.TryParse(txtFecha_hasta.Text, Fecha_hasta) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_hasta.Focus()
            Exit Sub
        End If

        ' Matching against each TabPage's Name property, not a string, keeps these cases correct
        ' if a tab is renamed. A tab with no case falls through and nothing is printed.
        Select Case TabControl1.SelectedTab.Name
            Case TabPageItemsVenta.Name
                Select Case TabControl2.SelectedTab.Name
                    Case TabPageItemsVentaNoagrupado.Name
                        ImprimirItemsCompraNoAgrupado()
                    Case TabPageItemsVentaPorFamilia.Name
                        ImprimirItemsCompraPorFamilia()
                    Case TabPageItemsVentaPorProveedor.Name
                        ImprimirPorProveedor()
                    Case TabPageItemsVentaPorMes.Name
                        ImprimirPorMes()
                    Case TabPageItemsVentaPorAlmacen.Name
                        ImprimirPorAlmacen()
                End Select
            Case TabPageConceptosGasto.Name
                ImprimirConceptosGastoNoAgrupado()
        End Select

    End Sub

    ''' <summary>
    ''' Builds the family report by running one query per checked family and appending all results
    ''' into a single DataTable. For example, three checked families mean three database round
    ''' trips, and all of their rows end up in COMPRAS_FACTURAS_ITEMS. If no family is checked, the
    ''' loop does not run and both reports receive an empty table.
    ''' </summary>
    Private Sub ImprimirItemsCompraPorFamilia()

        Me.Cursor = Cursors.WaitCursor

        Dim oDataSetItems As New DataSetListados_movimientos_compras_facturas_por_item

        For Each liFamilia As ListViewItem In lvItemsFamilia.CheckedItems
            ' The base item query is wrapped as a derived table so it can be filtered by concept
            ' type and family. The enum value is inlined as its number, while the family code goes
            ' through a SQL parameter.
            Dim SQL = "SELECT * FROM 
                              (" & CONSULTA_SQL_TIPO_ITEM_VENTA() & ") AS COMPRAS_FACTURAS_ITEMS 
                              WHERE 
                              TIPO_CONCEPTO = " & CStr(mTiposDeFacturas.TipoConceptoENUM.ITEM) & " AND
                              CODIGO_FAMILIA = @CODIGO_FAMILIA"

            Using SDA As New SqlClient.SqlDataAdapter(SQL, mDB.CADENA_CONEXION_SQLSERVER)
                ' The family code is read from the second column of the list row (SubItems index
                ' 1).
                SDA.SelectCommand.Parameters.AddWithValue("@CODIGO_FAMILIA", liFamilia.SubItems(1).Text)
                ' Fill appends to the same table on each pass, which is how the families
                ' accumulate.
                SDA.Fill(oDataSetItems.COMPRAS_FACTURAS_ITEMS)
            End Using
        Next

        ' The wait cursor covers only the database queries; the reports are built with the normal
        ' cursor.
        Me.Cursor = Cursors.Default

        Dim oRptDetallado As New crListados_movimientos_compras_por_item_por_familia_detallado
        Dim oRptResumido As New crListados_movimientos_compras_por_item_por_familia_resumido

        ' The report's first data source connection is pointed at the application's SQL Server
        ' settings. SetDataSource then replaces its table with the rows loaded above, and
        ' VerifyDatabase checks that the report's expected schema still fits.
        oRptDetallado.DataSourceConnections.Item(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        oRptDetallado.DataSourceConnections.Item(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)
        ' The table name must match the one defined inside the report file, or the data will not
        ' bind.
        oRptDetallado.Database.Tables("COMPRAS_FACTURAS_ITEMS").SetDataSource(oDataSetItems.COMPRAS_FACTURAS_ITEMS)
        oRptDetallado.VerifyDatabase()
        ' The date parameters are parsed again from the text boxes; the button handler has already
        ' proven that they parse.
        oRptDetallado.SetParameterValue("FECHA_DESDE", Date.Parse(txtFecha_desde.Text))
        oRptDetallado.SetParameterValue("FECHA_HASTA", Date.Parse(txtFecha_hasta.Text))
        ' The report title comes from the text currently shown in the status-bar label.
        oRptDetallado.SetParameterValue("TITULO", TituloFiltroToolStripStatusLabel.Text)
        ' The company name and address are looked up by the current REGISTRO_CUIT for the report
        ' header.
        oRptDetallado.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT))
        oRptDetallado.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(mDB.REGISTRO_CUIT))
        ' Only the detailed report receives the quantity and price decimal settings; the summary
        ' report is given none.
        oRptDetallado.SetParameterValue("DECIMALES_CANTIDAD", mVariablesGlobales.DECIMALES_CANTIDAD)
        oRptDetallado.SetParameterValue("DECIMALES_PRECIO", mVariablesGlobales.DECIMALES_PRECIO)
        oRptDetallado.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        ' The summary report is bound to the same in-memory table, so both views reflect exactly
        ' the same rows.
        oRptResumido.DataSourceConnections.Item(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        oRptResumido.DataSourceConnections.Item(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)
        oRptResumido.Database.Tables("COMPRAS_FACTURAS_ITEMS").SetDataSource(oDataSetItems.COMPRAS_FACTURAS_ITEMS)
        oRptResumido.VerifyDatabase()
        oRptResumido.SetParameterValue("FECHA_DESDE", Date.Parse(txtFecha_desde.Text))
        oRptResumido.SetParameterValue("FECHA_HASTA", Date.Parse(txtFecha_hasta.Text))
        oRptResumido.SetParameterValue("TITULO", TituloFiltroToolStripStatusLabel.Text)
        oRptResumido.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT))
        oRptResumido.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(mDB.REGISTRO_CUIT))
        oRptResumido.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        ' The viewer shows the detailed report in crv1 and the summary in crv2, and takes this
        ' form's window title.
        With My.Forms.frmReportesViewerConResumen
            .crv1.ReportSource = oRptDetallado
            .crv2.ReportSource = oRptResumido
            .Text = Me.Text

            .ShowDialog()
            .Dispose()
        End With

        ' The reports are closed and disposed only after the modal viewer has returned and been
        ' disposed, so they are not released while still on screen.
        oRptDetallado.Close()
        oRptDetallado.Dispose()
        oRptResumido.Close()
        oRptResumido.Dispose()

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' This is the ungrouped item report. It runs a single query filtered only by the ITEM concept
    ''' type, with no list-view selection involved, then builds the same detailed and summary pair
    ''' as the family version.
    ''' </summary>
    Private Sub ImprimirItemsCompraNoAgrupado()

        Dim oDataSetItems As New DataSetListados_movimientos_compras_facturas_por_item

        Me.Cursor = Cursors.WaitCursor

        ' This is the same derived-table wrapping as the family query, without the family
        ' condition.
        Dim SQL = "SELECT * 
                           FROM (" & CONSULTA_SQL_TIPO_ITEM_VENTA() & ") AS COMPRAS_FACTURAS_ITEMS
                           WHERE TIPO_CONCEPTO = " & CStr(mTiposDeFacturas.TipoConceptoENUM.ITEM)

        Using SDA As New SqlClient.SqlDataAdapter(SQL, mDB.CADENA_CONEXION_SQLSERVER)
            SDA.Fill(oDataSetItems.COMPRAS_FACTURAS_ITEMS)
        End Using

        Me.Cursor = Cursors.Default

        Dim oRptDetallado As New crListados_movimientos_compras_por_item_no_agrupado_detallado
        Dim oRptResumido As New crListados_movimientos_compras_por_item_no_agrupado_resumido

        oRptDetallado.DataSourceConnections.Item(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        oRptDetallado.DataSourceConnections.Item(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)
        oRptDetallado.Database.Tables("COMPRAS_FACTURAS_ITEMS").SetDataSource(oDataSetItems.COMPRAS_FACTURAS_ITEMS)
        oRptDetallado.VerifyDatabase()
        oRptDetallado.SetParameterValue("FECHA_DESDE", Date.Parse(txtFecha_desde.Text))
        oRptDetallado.SetParameterValue("FECHA_HASTA", Date.Parse(txtFecha_hasta.Text))
        oRptDetallado.SetParameterValue("TITULO", TituloFiltroToolStripStatusLabel.Text)
        oRptDetallado.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT))
        oRptDetallado.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(mDB.REGISTRO_CUIT))
        oRptDetallado.SetParameterValue("DECIMALES_CANTIDAD", mVariablesGlobales.DECIMALES_CANTIDAD)
        oRptDetallado.SetParameterValue("DECIMALES_PRECIO", mVariablesGlobales.DECIMALES_PRECIO)
        oRptDetallado.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        oRptResumido.DataSourceConnections.Item(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        oRptResumido.DataSourceConnections.Item(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)
        oRptResumido.Database.Tables("COMPRAS_FACTURAS_ITEMS").SetDataSource(oDataSetItems.COMPRAS_FACTURAS_ITEMS)
        oRptResumido.VerifyDatabase()
        oRptResumido.SetParameterValue("FECHA_DESDE", Date.Parse(txtFecha_desde.Text))
        oRptResumido.SetParameterValue("FECHA_HASTA", Date.Parse(txtFecha_hasta.Text))
        oRptResumido.SetParameterValue("TITULO", TituloFiltroToolStripStatusLabel.Text)
        oRptResumido.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT))
        oRptResumido.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(mDB.REGISTRO_CUIT))
        oRptResumido.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        With My.Forms.frmReportesViewerConResumen
            .crv1.ReportSource = oRptDetallado
            .crv2.ReportSource = oRptResumido
            .Text = Me.Text

            .ShowDialog()
            .Dispose()
        End With

        oRptDetallado.Close()
        oRptDetallado.Dispose()
        oRptResumido.Close()
        oRptResumido.Dispose()

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Builds the expense-concept report. It uses the concept-of-expense SQL and the CONCEPTO_GASTO
    ''' type, but otherwise follows the same load-bind-show-dispose sequence as the item reports.
    ''' </summary>
    Private Sub ImprimirConceptosGastoNoAgrupado()

        Dim oDataSetConceptos As New DataSetListados_movimientos_compras_facturas_por_item

        Me.Cursor = Cursors.WaitCursor

        ' The alias COMPRAS_FACTURAS_ITEMS is reused here even though the rows are expense
        ' concepts; it only names the derived table inside this query.
        Dim SQL = "SELECT * 
                           FROM (" & CONSULTA_SQL_TIPO_CONCEPTO_GASTO() & ") AS COMPRAS_FACTURAS_ITEMS 
                           WHERE TIPO_CONCEPTO = " & CStr(mTiposDeFacturas.TipoConceptoENUM.CONCEPTO_GASTO)

        Using SDA As New SqlClient.SqlDataAdapter(SQL, mDB.CADENA_CONEXION_SQLSERVER)
            ' The rows go into the COMPRAS_FACTURAS_CONCEPTOS table of the same typed DataSet
            ' class, not the items table.
            SDA.Fill(oDataSetConceptos.COMPRAS_FACTURAS_CONCEPTOS)
        End Using

        Me.Cursor = Cursors.Default

        Dim oRptDetallado As New crListados_movimientos_compras_por_concepto_gasto_no_agrupado_detallado
        Dim oRptResumido As New crListados_movimientos_compras_por_concepto_gasto_no_agrupado_resumido

        oRptDetallado.DataSourceConnections.Item(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        oRptDetallado.DataSourceConnections.Item(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)
        ' Both expense reports bind to COMPRAS_FACTURAS_CONCEPTOS, so the table name here must
        ' stay in step with the Fill target above.
        oRptDetallado.Database.Tables("COMPRAS_FACTURAS_CONCEPTOS").SetDataSource(oDataSetConceptos.COMPRAS_FACTURAS_CONCEPTOS)
        oRptDetallado.VerifyDatabase()
        oRptDetallado.SetParameterValue("FECHA_DESDE", Date.Parse(txtFecha_desde.Text))
        oRptDetallado.SetParameterValue("FECHA_HASTA", Date.Parse(txtFecha_hasta.Text))
        oRptDetallado.SetParameterValue("TITULO", TituloFiltroToolStripStatusLabel.Text)
        oRptDetallado.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT))
        oRptDetallado.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(mDB.REGISTRO_CUIT))
        oRptDetallado.SetParameterValue("DECIMALES_CANTIDAD", mVariablesGlobales.DECIMALES_CANTIDAD)
        oRptDetallado.SetParameterValue("DECIMALES_PRECIO", mVariablesGlobales.DECIMALES_PRECIO)
        oRptDetallado.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        oRptResumido.DataSourceConnections.Item(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        oRptResumido.DataSourceConnections.Item(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)
        oRptResumido.Database.Tables("COMPRAS_FACTURAS_CONCEPTOS").SetDataSource(oDataSetConceptos.COMPRAS_FACTURAS_CONCEPTOS)
        oRptResumido.VerifyDatabase()
        oRptResumido.SetParameterValue("FECHA_DESDE", Date.Parse(txtFecha_desde.Text))
        oRptResumido.SetParameterValue("FECHA_HASTA", Date.Parse(txtFecha_hasta.Text))
        oRptResumido.SetParameterValue("TITULO", TituloFiltroToolStripStatusLabel.Text)
        oRptResumido.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT))
        oRptResumido.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(mDB.REGISTRO_CUIT))
        oRptResumido.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        ' This uses the same viewer form as the item reports, so crv1 again shows the detailed
        ' report and crv2 the summary.
        With My.Forms.frmReportesViewerConResumen
            .crv1.ReportSource = oRptDetallado
            .crv2.ReportSource = oRptResumido
            .Text = Me.Text

            .ShowDialog()
            .Dispose()
        End With

        oRptDetallado.Close()
        oRptDetallado.Dispose()
        oRptResumido.Close()
        oRptResumido.Dispose()

        ' The default cursor is restored again at the end, matching the item report methods.
        Me.Cursor = Cursors.Default

    End Sub


End Class
