' Lists sales delivery-note (remito) item lines that still have a quantity not yet invoiced, for a
' chosen date range and a chosen set of customers. SQL_VENTAS_REMITOS_ITEMS is the one query
' builder. It reads both date text boxes and the shared SQL_WHERE filter, and the customer list,
' the on-screen detail form and the printed reports all reuse it as a subquery. Leaving either
' date box, typed or set from its picker, clears and reloads the checked customer list. Both
' output buttons require at least one checked customer and valid dates. Printing fills three typed
' tables and binds them to a detailed and a summary Crystal report shown together in one viewer.
Imports Fenix_Datos_GT
Imports ZenlaNix
Imports System.ComponentModel.ComponentResourceManager

Imports System.Data
Imports System.Data.SqlClient
Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

Public Class frmListados_movimientos_ventas_remitos_sin_facturar
    ''' <summary>
    ''' Every query here appends this text after " AND ", so it must always be a complete SQL
    ''' boolean condition; while it equals CONST_FILTRO_NULO the print path does not ask for a
    ''' subtitle.
    ''' </summary>
    Dim SQL_WHERE As String = CONST_FILTRO_NULO

    Dim dtEncabezadoXLSX As New DataSetLISTADOS_ENCABEZADOS_XLSX.ENCABEZADODataTable

    ''' <summary>
    ''' In MDI mode the form sits at the top-left corner and is maximized if configured; otherwise
    ''' it takes the fixed window size and opens 110 pixels below the menu form's top, aligned with
    ''' its left edge.
    ''' </summary>
    Private Sub frmListados_movimientos_stock_mayorizado_Load(sender As Object, e As EventArgs) Handles Me.Load
        If oConfiguracionLocal.INTERFAZ_MDI Then
            Me.Top = 0
            Me.Left = 0
            If oConfiguracionLocal.FORMS_MAXIMIZED Then
                Me.WindowState = FormWindowState.Maximized
            End If
        Else
            Me.Height = _HEIGHT_VENTANA
            Me.Width = _WIDTH_VENTANA
            Me.Top = frmMenu.Top + 110
            Me.Left = frmMenu.Left
        End If
    End Sub

    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    Private Sub SalirToolStripButton_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton.Click
        cmdSalir_Click(sender, e)
    End Sub

    Private Sub PantallaToolStripButton_Click(sender As Object, e As EventArgs) Handles PantallaToolStripButton.Click
        ' Both checks run before any SQL is built, because SQL_VENTAS_REMITOS_ITEMS calls
        ' Date.Parse on the boxes and would throw on text that fails FECHAS_VALIDAS.
        If lvClientes.CheckedItems.Count = 0 Then
            MessageBox.Show("Seleccione los clientes.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If Not FECHAS_VALIDAS() Then
            MessageBox.Show("Ingrese una fecha válida.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        With frmListados_movimientos_ventas_remitos_sin_facturar_detallado_pantalla

            ' Checked rows become the customer table; SubItems(1) and SubItems(2) hold number and
            ' name in the layout MOSTRAR creates, and Long.Parse expects that number column to be
            ' numeric text.
            Dim dtClientes As New DataSetListados_movimientos_ventas_remitos_sin_factura.REGISTROS_TABLA_CLIENTESDataTable
            For Each fila As ListViewItem In lvClientes.CheckedItems
                Dim dr As DataSetListados_movimientos_ventas_remitos_sin_factura.REGISTROS_TABLA_CLIENTESRow = dtClientes.NewREGISTROS_TABLA_CLIENTESRow
                dr.NUMERO = Long.Parse(fila.SubItems(1).Text)
                dr.NOMBRE = fila.SubItems(2).Text
                dtClientes.Rows.Add(dr)
            Next
            .PARAMETRO_REGISTROS_TABLA_CLIENTES = dtClientes

            ' The detail form receives SQL text rather than data, so the dates and filter in
            ' effect at this moment are the ones it uses.
            .PARAMETRO_SUBCONSULTA_SQL = Me.SQL_VENTAS_REMITOS_ITEMS()

            .ShowDialog()
            ' Disposing the default form instance makes the next access create a fresh one, so
            ' parameters from this run do not carry over.
            .Dispose()
        End With
    End Sub

    Private Sub ImpresoraToolStripButton_Click(sender As Object, e As EventArgs) Handles ImpresoraToolStripButton.Click
        If lvClientes.CheckedItems.Count = 0 Then
            MessageBox.Show("Seleccione los clientes.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If Not FECHAS_VALIDAS() Then
            MessageBox.Show("Ingrese una fecha válida.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' The subtitle is requested only when a filter is active and none is set yet; cancelling
        ' aborts printing, and the accepted text stays in the status label so later prints reuse
        ' it.
        If SQL_WHERE <> CONST_FILTRO_NULO And Me.SubtituloToolStripStatusLabel.Text = "" Then
            With frmTituloFiltro
                Dim cancelado As Boolean
                .ShowDialog()
                If Not .cancelado Then
                    Me.SubtituloToolStripStatusLabel.Text = .txtTituloFiltro.Text
                    cancelado = False
                Else
                    cancelado = True
                End If
                ' The dialog result is copied to the local flag first so it can be tested after
                ' the form is disposed.
                .Dispose()

                If cancelado Then Exit Sub
            End With
        End If

        Dim dtClientes As New DataSetListados_movimientos_ventas_remitos_sin_factura.REGISTROS_TABLA_CLIENTESDataTable
        For Each fila As ListViewItem In lvClientes.CheckedItems
            Dim dr As DataSetListados_movimientos_ventas_remitos_sin_factura.REGISTROS_TABLA_CLIENTESRow = dtClientes.NewREGISTROS_TABLA_CLIENTESRow
            dr.NUMERO = Long.Parse(fila.SubItems(1).Text)
            dr.NOMBRE = fila.SubItems(2).Text
            dtClientes.Rows.Add(dr)
        Next

        Dim dtItemsVenta As New DataSetListados_movimientos_ventas_remitos_sin_factura.REGISTROS_TABLA_ITEMS_VENTADataTable

        Using cnn As New SqlConnection(CADENA_CONEXION_SQLSERVER)
            cnn.Open()
            ' Item catalogue of the current company, narrowed by the same SQL_WHERE condition as
            ' the main query.
            Dim SQL As String = "SELECT" & _
                                " CODIGO," & _
                                " DESCRIPCION" & _
                            " FROM TABLA_ITEMS_VENTA" & _
                            " WHERE TABLA_ITEMS_VENTA.REGISTRO_CUIT = " & REGISTRO_CUIT & _
                            " AND " & SQL_WHERE

            Using cmd As New SqlDataAdapter(SQL, cnn)
                cmd.Fill(dtItemsVenta)
            End Using
        End Using

        Dim dtVentasRemitos As New DataSetListados_movimientos_ventas_remitos_sin_factura.REGISTROS_VENTAS_REMITOSDataTable

        '==============
        Using cnn As New SqlConnection(CADENA_CONEXION_SQLSERVER)
            cnn.Open()
            ' Grouping the pending lines by the three delivery-note key columns gives one row per
            ' note with anything pending; a note with three pending lines contributes one row.
            Dim SQL As String = "SELECT" & _
                                " REGISTRO_CUIT," & _
                                " NUMERO_LOCAL," & _
                                " REGISTRO" & _
                            " FROM (" & SQL_VENTAS_REMITOS_ITEMS() & ") AS SQL_VENTAS_FACTURAS_ITEMS" & _
                            " GROUP BY REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO"

            Using cmd As New SqlDataAdapter(SQL, cnn)
                cmd.Fill(dtVentasRemitos)
            End Using
        End Using
        '==========================================================================================
        '==========================================================================================
        Dim rpt_detallado As New crListados_movimientos_ventas_remitos_sin_facturar_detallado
        ' Connection and logon are set before the in-memory tables replace the report tables;
        ' VerifyDatabase then runs once all three sources are bound.
        rpt_detallado.DataSourceConnections.Item(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        rpt_detallado.DataSourceConnections.Item(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)

        rpt_detallado.Database.Tables("REGISTROS_TABLA_CLIENTES").SetDataSource(dtClientes)
        rpt_detallado.Database.Tables("REGISTROS_TABLA_ITEMS_VENTA").SetDataSource(dtItemsVenta)
        rpt_detallado.Database.Tables("REGISTROS_VENTAS_REMITOS").SetDataSource(dtVentasRemitos)
        rpt_detallado.VerifyDatabase()

        ' Dates go to the report as typed text, so a blank box arrives as the empty mask rather
        ' than as a fallback date.
        rpt_detallado.SetParameterValue("FECHA_DESDE", txtFecha_desde.Text)
        rpt_detallado.SetParameterValue("FECHA_HASTA", txtFecha_hasta.Text)
        rpt_detallado.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        rpt_detallado.SetParameterValue("TITULO", SubtituloToolStripStatusLabel.Text)

        ' The summary report gets the same three tables and parameters, so both tabs of the viewer
        ' show the same data.
        Dim rpt_resumido As New crListados_movimientos_ventas_remitos_sin_facturar_resumido

        rpt_resumido.DataSourceConnections.Item(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        rpt_resumido.DataSourceConnections.Item(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)

        rpt_resumido.Database.Tables("REGISTROS_TABLA_CLIENTES").SetDataSource(dtClientes)
        rpt_resumido.Database.Tables("REGISTROS_TABLA_ITEMS_VENTA").SetDataSource(dtItemsVenta)
        rpt_resumido.Database.Tables("REGISTROS_VENTAS_REMITOS").SetDataSource(dtVentasRemitos)
        rpt_resumido.VerifyDatabase()

        rpt_resumido.SetParameterValue("FECHA_DESDE", txtFecha_desde.Text)
        rpt_resumido.SetParameterValue("FECHA_HASTA", txtFecha_hasta.Text)
        rpt_resumido.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        rpt_resumido.SetParameterValue("TITULO", SubtituloToolStripStatusLabel.Text)

        With frmReportesViewerConResumen
            .crv1.ReportSource = rpt_detallado
            .crv2.ReportSource = rpt_resumido
            .Text = Me.Text
            .ShowDialog()
            .Dispose()
            ' Reports are closed and disposed only after the modal viewer returns, because the
            ' viewers use them until then.
            rpt_detallado.Close()
            rpt_detallado.Dispose()
            rpt_resumido.Close()
            rpt_resumido.Dispose()

            Me.Cursor = Cursors.Default

        End With
    End Sub

    Private Sub MOSTRAR()
        ' The list is emptied first so a failed query cannot leave customers from an earlier date
        ' range.
        Me.lvClientes.Items.Clear()
        Dim SQL As String
        Using cnn As New SqlConnection(CADENA_CONEXION_SQLSERVER)
            cnn.Open()

            ' Distinct customers that have at least one pending line in the range, ordered by name
            ' and then number.
            SQL = "SELECT" & _
                            " NUMERO_CLIENTE," & _
                            " NOMBRE_CLIENTE" & _
                        " FROM (" & SQL_VENTAS_REMITOS_ITEMS() & ") AS  SQL_VENTAS_REMITOS_ITEMS" & _
                        " GROUP BY NOMBRE_CLIENTE, NUMERO_CLIENTE" & _
                        " ORDER BY NOMBRE_CLIENTE, NUMERO_CLIENTE"

            Using cmd As New SqlDataAdapter(SQL, cnn)
                Dim dt As New DataTable
                cmd.Fill(dt)
                For Each fila As DataRow In dt.Rows
                    Dim li As ListViewItem = Me.lvClientes.Items.Add("")
                    li.SubItems.Add(fila("NUMERO_CLIENTE").ToString)
                    li.SubItems.Add(fila("NOMBRE_CLIENTE").ToString)
                    ' Every customer starts checked, so by default the output covers all of them.
                    li.Checked = True
                Next
            End Using
        End Using
    End Sub

    Private Function FECHAS_VALIDAS() As Boolean
        ' The mask's empty text "  /  /" counts as valid and means an open bound; any other text
        ' must parse as a date under the current culture.
        Return (txtFecha_desde.Text = "  /  /" OrElse DateTime.TryParse(txtFecha_desde.Text, Nothing)) AndAlso
               (txtFecha_hasta.Text = "  /  /" OrElse DateTime.TryParse(txtFecha_hasta.Text, Nothing))
    End Function

    Private Function SQL_VENTAS_REMITOS_ITEMS() As String
        ' Blank boxes fall back to fixed early and late dates so the range is always bounded; both
        ' ends are sent as 'yyyyMMdd' string literals and compared inclusively.
        Dim Fecha_desde As Date = If(Me.txtFecha_desde.Text <> "  /  /", Date.Parse(Me.txtFecha_desde.Text), #1/1/1900#)
        Dim Fecha_hasta As Date = If(Me.txtFecha_hasta.Text <> "  /  /", Date.Parse(Me.txtFecha_hasta.Text), #12/31/2090#)

        ' CANTIDAD_PENDIENTE is CANTIDAD minus CANTIDAD_FACTURADO minus CANTIDAD_RECHAZADO: 10
        ' sent, 4 invoiced and 2 rejected leaves 4, so the line is kept, while 10, 4 and 6 leaves
        ' 0 and the "> 0" condition drops it. The TIPO_ITEM condition on the left-joined catalogue
        ' also drops lines whose code has no catalogue row, since NULL never compares equal.
        Dim SQL As String = "SELECT" & _
                        " TABLA_CLIENTES.NUMERO AS NUMERO_CLIENTE," & _
                        " TABLA_CLIENTES.NOMBRE AS NOMBRE_CLIENTE," & _
                        " VENTAS_REMITOS.TIPO_REMITO," & _
                        " VENTAS_REMITOS.FECHA," & _
                        " VENTAS_REMITOS.LETRA," & _
                        " VENTAS_REMITOS.NUMERO1," & _
                        " VENTAS_REMITOS.NUMERO2," & _
                        " VENTAS_REMITOS_ITEMS.*," & _
                        " TABLA_ITEMS_VENTA.DESCRIPCION AS DESCRIPCION_ITEM_VENTA," & _
                        " TABLA_ITEMS_VENTA.UNIDAD_MEDIDA AS UNIDAD_MEDIDA_ITEM_VENTA," & _
                        " VENTAS_REMITOS_ITEMS.CANTIDAD - VENTAS_REMITOS_ITEMS.CANTIDAD_FACTURADO - VENTAS_REMITOS_ITEMS.CANTIDAD_RECHAZADO AS CANTIDAD_PENDIENTE" & _
                        " FROM VENTAS_REMITOS_ITEMS" & _
                        " INNER JOIN VENTAS_REMITOS ON VENTAS_REMITOS.REGISTRO_CUIT = VENTAS_REMITOS_ITEMS.REGISTRO_CUIT" & _
                        " AND VENTAS_REMITOS.NUMERO_LOCAL = VENTAS_REMITOS_ITEMS.NUMERO_LOCAL" & _
                        " AND VENTAS_REMITOS.REGISTRO = VENTAS_REMITOS_ITEMS.REGISTRO" & _
                        " LEFT JOIN TABLA_ITEMS_VENTA ON TABLA_ITEMS_VENTA.REGISTRO_CUIT = VENTAS_REMITOS_ITEMS.REGISTRO_CUIT" & _
                        " AND TABLA_ITEMS_VENTA.CODIGO = VENTAS_REMITOS_ITEMS.CODIGO" & _
                        " INNER JOIN TABLA_CLIENTES ON TABLA_CLIENTES.REGISTRO_CUIT = VENTAS_REMITOS.REGISTRO_CUIT" & _
                        " AND TABLA_CLIENTES.NUMERO = VENTAS_REMITOS.NUMERO_CLIENTE" & _
                        " WHERE VENTAS_REMITOS_ITEMS.REGISTRO_CUIT = " & REGISTRO_CUIT & _
                        " AND VENTAS_REMITOS.TIPO_DESTINATARIO = " & NUMERO_UNO & _
                        " AND VENTAS_REMITOS.TIPO_CONTROL_FACTURACION = " & NUMERO_UNO & _
                        " AND VENTAS_REMITOS_ITEMS.CANTIDAD - VENTAS_REMITOS_ITEMS.CANTIDAD_RECHAZADO - VENTAS_REMITOS_ITEMS.CANTIDAD_FACTURADO > 0" & _
                        " AND TABLA_ITEMS_VENTA.TIPO_ITEM = " & NUMERO_UNO & _
                        " AND VENTAS_REMITOS.FECHA >= '" & Format(Fecha_desde, "yyyyMMdd") & "'" & _
                        " AND VENTAS_REMITOS.FECHA <= '" & Format(Fecha_hasta, "yyyyMMdd") & "'" & _
                        " AND " & SQL_WHERE
        Return SQL

    End Function

    ''' <summary>
    ''' Clearing before validating means an invalid date leaves no customers, so both output buttons
    ''' then stop at the customer check.
    ''' </summary>
    Private Sub txtFecha_desde_LostFocus(sender As Object, e As EventArgs) Handles txtFecha_desde.LostFocus
        Me.lvClientes.Items.Clear()
        If txtFecha_desde.Text = "  /  /" OrElse DateTime.TryParse(txtFecha_desde.Text, Nothing) Then
            If txtFecha_hasta.Text = "  /  /" OrElse DateTime.TryParse(txtFecha_hasta.Text, Nothing) Then
                MOSTRAR()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same reload rule as the start-date box, so changing either bound refreshes the list.
    ''' </summary>
    Private Sub txtFecha_hasta_LostFocus(sender As Object, e As EventArgs) Handles txtFecha_hasta.LostFocus
        Me.lvClientes.Items.Clear()
        If txtFecha_desde.Text = "  /  /" OrElse DateTime.TryParse(txtFecha_desde.Text, Nothing) Then
            If txtFecha_hasta.Text = "  /  /" OrElse DateTime.TryParse(txtFecha_hasta.Text, Nothing) Then
                MOSTRAR()
            End If
        End If
    End Sub

    Private Sub dtpDesde_CloseUp(sender As Object, e As EventArgs) Handles dtpFecha_desde.CloseUp
        ' The picked date is written as dd/MM/yyyy; focusing the box and then sending TAB moves
        ' focus out of it, which raises LostFocus and reloads the customers.
        Me.txtFecha_desde.Text = Format(dtpFecha_desde.Value, "dd/MM/yyyy")
        Me.txtFecha_desde.Focus()
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub dtpHasta_CloseUp(sender As Object, e As EventArgs) Handles dtpFecha_hasta.CloseUp
        ' Same as the start picker: the text is written, then TAB leaves the box so its LostFocus
        ' handler reloads the list.
        Me.txtFecha_hasta.Text = Format(dtpFecha_hasta.Value, "dd/MM/yyyy")
        Me.txtFecha_hasta.Focus()
        SendKeys.Send("{TAB}")
    End Sub

End Class
