' Lists purchase invoices whose accounting date falls in a range, that have a nonzero paid amount
' and at least one linked payment-order row, and shows the payment orders for whichever invoice
' row the user enters. PantallaToolStripButton_Click loads dtFacturas and appends a TOTAL row. The
' search dialog and the print button both run through it, so they share its date checks and the
' filter held in SQL_WHERE. Both DataTables stay bound for the form's life and are emptied
' whenever a date box no longer matches the dates last shown. Printing reruns the load and passes
' dtFacturas to a Crystal report.
Imports Fenix_Datos_GT
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine

Imports ZenlaNix

Public Class frmListados_movimientos_compras_control_facturas_pago


    ''' <summary>
    ''' Bound to dgFacturas; after a load its last row is the synthetic TOTAL row, and that row also
    ''' reaches the printed report.
    ''' </summary>
    Private dtFacturas As New DataTable
    Private dtOrdenes_pago As New DataTable
    ''' <summary>
    ''' Holds the date text that produced the current grid contents; it stays empty until the first
    ''' successful load.
    ''' </summary>
    Private fecha_desde_mostrado As String = ""
    Private fecha_hasta_mostrado As String = ""
    ''' <summary>
    ''' Replaced only by the search dialog and kept for later loads and prints; it is spliced in
    ''' after "AND", so it must always be a complete condition.
    ''' </summary>
    Private SQL_WHERE As String = CONST_FILTRO_NULO

#Region "Ajuste de la ventana al tamaño y formularios MDI"
    Private Sub frmListados_movimientos_compras_control_pagos_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        ' In MDI mode the form is pinned to the top-left corner; otherwise it gets a fixed size
        ' and sits 110 pixels below the menu form's top.
        If oConfiguracionLocal.INTERFAZ_MDI = True Then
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
#End Region

#Region "Formularios Generales"
    Private Sub txtFecha_desde_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_desde.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.SoloNumerosBarras)
    End Sub
    Private Sub txtFecha_hasta_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_hasta.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.SoloNumerosBarras)
    End Sub
    Private Sub dtpHasta_CloseUp(sender As Object, e As System.EventArgs) Handles dtpHasta.CloseUp
        ' Calling the LostFocus handler makes a date picked from the calendar clear stale grids
        ' the same way a typed date does.
        txtFecha_hasta.Text = Format(dtpHasta.Value, "dd/MM/yyyy")
        txtFecha_hasta_LostFocus(sender, e)
    End Sub
    Private Sub dtpDesde_CloseUp(sender As Object, e As System.EventArgs) Handles dtpDesde.CloseUp
        txtFecha_desde.Text = Format(dtpDesde.Value, "dd/MM/yyyy")
        txtFecha_desde_LostFocus(sender, e)
    End Sub
    Private Sub txtFecha_desde_LostFocus(sender As Object, e As System.EventArgs) Handles txtFecha_desde.LostFocus
        ' The comparison is on text, not dates, so re-typing the same date in another format still
        ' counts as a change and empties both grids.
        If txtFecha_desde.Text <> fecha_desde_mostrado Then
            dtFacturas.Rows.Clear()
            dtOrdenes_pago.Rows.Clear()
        End If
    End Sub
    Private Sub txtFecha_hasta_LostFocus(sender As Object, e As System.EventArgs) Handles txtFecha_hasta.LostFocus
        If txtFecha_hasta.Text <> fecha_hasta_mostrado Then
            dtFacturas.Rows.Clear()
            dtOrdenes_pago.Rows.Clear()
        End If
    End Sub
    Private Sub PantallaToolStripButton_Click(sender As Object, e As System.EventArgs) Handles PantallaToolStripButton.Click

        Dim Fecdesde As Date
        If Date.TryParse(txtFecha_desde.Text, Fecdesde) = False Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_desde.Focus()
            Exit Sub
        End If

        Dim Fechasta As Date
        If Date.TryParse(txtFecha_hasta.Text, Fechasta) = False Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_hasta.Focus()
            Exit Sub
        End If

        Cursor = Windows.Forms.Cursors.WaitCursor

        ' Emptied before Fill, because Fill adds rows to the existing table and would otherwise
        ' keep the previous results and their TOTAL row.
        dtFacturas.Rows.Clear()
        dtOrdenes_pago.Rows.Clear()

        Using cnn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cnn.Open()

            ' EXISTS keeps only invoices referenced by a payment-order link row, and
            ' IMPORTE_PAGADO <> 0 drops those with nothing paid. Both date bounds are inclusive.
            ' The ORDER BY fixes row order so the TOTAL row added later is last.
            Dim sSQL As String = oCOMPRAS_FACTURAS.SQL & " 
         WHERE 
         COMPRAS_FACTURAS.REGISTRO_CUIT = @REGISTRO_CUIT AND 
         COMPRAS_FACTURAS.FECHA_CONTABLE >= @FECHA_DESDE AND 
         COMPRAS_FACTURAS.FECHA_CONTABLE <= @FECHA_HASTA AND 
         EXISTS 
         (
            SELECT * FROM ORDENES_PAGO_FACTURAS WHERE REGISTRO_CUIT = COMPRAS_FACTURAS.REGISTRO_CUIT AND REGISTRO_FACTURA = COMPRAS_FACTURAS.REGISTRO
         ) AND
         IMPORTE_PAGADO <> 0 AND " & SQL_WHERE & " 
         ORDER BY 
         FECHA_CONTABLE, 
         TIPO_COMPROBANTE, 
         NUMERO1, 
         NUMERO2"

            Using dad As New SqlDataAdapter(sSQL, cnn)
                dad.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                dad.SelectCommand.Parameters.AddWithValue("@FECHA_DESDE", Fecdesde)
                dad.SelectCommand.Parameters.AddWithValue("@FECHA_HASTA", Fechasta)

                ' The columns come from the select list in oCOMPRAS_FACTURAS.SQL, which must
                ' supply nombre, IMPORTE_TOTAL, IMPORTE_PAGADO and IMPORTE_SALDO for the totals
                ' below.
                dad.Fill(dtFacturas)

                dgFacturas.AutoGenerateColumns = False
                dgFacturas.DataSource = dtFacturas
            End Using
        End Using

        ' ************************************************************************************************
        ' Actualizamos los totales
        ' ************************************************************************************************
        If dtFacturas.Rows.Count > 0 Then
            Dim TotalImportes As Decimal = 0
            Dim TotalImportes_pagados As Decimal = 0
            Dim totalImportes_saldos As Decimal = 0

            ' Sums the data rows only, and the TOTAL row is added after the loop. Each amount must
            ' be non-null, since CDec rejects DBNull. Example: invoices of 100/60/40 and 50/50/0
            ' give a TOTAL of 150/110/40.
            For i As Integer = 0 To dtFacturas.Rows.Count - 1
                TotalImportes += CDec(dtFacturas.Rows(i).Item("IMPORTE_TOTAL"))
                TotalImportes_pagados += CDec(dtFacturas.Rows(i).Item("IMPORTE_PAGADO"))
                totalImportes_saldos += CDec(dtFacturas.Rows(i).Item("IMPORTE_SALDO"))
            Next

            ' NewRow leaves every other column null, so the TOTAL row has no invoice key. Entering
            ' it sends DBNull to the payment query, which matches nothing and leaves the orders
            ' grid empty.
            Dim oRowListado As DataRow = dtFacturas.NewRow
            oRowListado.Item("nombre") = "TOTAL"
            oRowListado.Item("IMPORTE_TOTAL") = TotalImportes
            oRowListado.Item("IMPORTE_PAGADO") = TotalImportes_pagados
            oRowListado.Item("IMPORTE_SALDO") = totalImportes_saldos
            dtFacturas.Rows.Add(oRowListado)

            dgFacturas.AutoGenerateColumns = False
            dgFacturas.DataSource = dtFacturas

            ' Colours the last grid row, which is the TOTAL row just appended. This relies on the
            ' columns being unsortable.
            dgFacturas.Rows(dgFacturas.Rows.Count - 1).DefaultCellStyle.BackColor = mCONSTANTES.CONST_COLOR_BACKCOLOR_TOTAL
            dgFacturas.Rows(dgFacturas.Rows.Count - 1).DefaultCellStyle.ForeColor = mCONSTANTES.CONST_COLOR_FORECOLOR_TOTAL

            dgFacturas.ClearSelection()
            ' Moving to the first invoice lets RowEnter load its payment orders.
            dgFacturas.CurrentCell = dgFacturas.Rows(0).Cells(dgcFecha.Index)
            dgFacturas.CurrentRow.Selected = True
        End If

        Cursor = Windows.Forms.Cursors.Default


        ' Recorded only after a successful load, so the LostFocus checks compare against what is
        ' actually displayed; an early exit on a bad date leaves them unchanged.
        fecha_desde_mostrado = txtFecha_desde.Text
        fecha_hasta_mostrado = txtFecha_hasta.Text

    End Sub
    Private Sub BuscarToolStripDropDownButton_Click(sender As Object, e As System.EventArgs) Handles BuscarToolStripDropDownButton.Click
        ' A false CANCELLED flag means the search was accepted. The grids are then emptied and
        ' rebound, dates are copied only when the dialog's box differs from the blank mask text "
        ' /  /", and the dialog's filter becomes the new SQL_WHERE before reloading.
        With frmBuscar_compras_factura1
            .ShowDialog()
            If .CANCELADO = False Then
                dtFacturas.Rows.Clear()
                dtOrdenes_pago.Rows.Clear()
                dgFacturas.AutoGenerateColumns = False
                dgFacturas.DataSource = dtFacturas
                dgOrdnes_pago.DataSource = dtOrdenes_pago

                If .txtFecha_desde.Text <> "  /  /" Then
                    txtFecha_desde.Text = .txtFecha_desde.Text
                End If
                If .txtFecha_hasta.Text <> "  /  /" Then
                    txtFecha_hasta.Text = .txtFecha_hasta.Text
                End If

                SQL_WHERE = .SQL_WHERE

                PantallaToolStripButton_Click(sender, e)
            End If

            .Dispose()
        End With
    End Sub
    ''' <summary>
    ''' Runs one query each time a row is entered. When the grid has no rows, or the index is past
    ''' the end, the orders grid is detached instead.
    ''' </summary>
    Private Sub dgFacturas_RowEnter(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgFacturas.RowEnter

        If dgFacturas.Rows.Count > 0 Then
            If e.RowIndex <= dgFacturas.Rows.Count - 1 Then
                Using cnn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    cnn.Open()

                    ' Joins order headers to their link rows and skips annulled orders, listing
                    ' each order that pays the entered invoice with the amount applied to it,
                    ' ordered by date and number.
                    Dim sSQL As String = "SELECT ORDENES_PAGO.*, ORDENES_PAGO_FACTURAS.IMPORTE FROM ORDENES_PAGO INNER JOIN ORDENES_PAGO_FACTURAS ON ORDENES_PAGO_FACTURAS.REGISTRO_CUIT = ORDENES_PAGO.REGISTRO_CUIT AND ORDENES_PAGO_FACTURAS.REGISTRO = ORDENES_PAGO.REGISTRO WHERE ORDENES_PAGO_FACTURAS.REGISTRO_CUIT = @REGISTRO_CUIT AND ORDENES_PAGO_FACTURAS.REGISTRO_FACTURA = @REGISTRO_FACTURA AND ORDENES_PAGO.ANULADO = 0 ORDER BY ORDENES_PAGO.FECHA, ORDENES_PAGO.NUMERO1, ORDENES_PAGO.NUMERO2"
                    Using dad As New SqlDataAdapter(sSQL, cnn)
                        dad.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                        ' The hidden dgcFactura_registro cell holds the invoice key. If() turns
                        ' Nothing into DBNull so the parameter always has a value.
                        dad.SelectCommand.Parameters.AddWithValue("@REGISTRO_FACTURA", If(dgFacturas.Rows(e.RowIndex).Cells("dgcFactura_registro").Value, DBNull.Value))
                        dtOrdenes_pago.Rows.Clear()
                        dad.Fill(dtOrdenes_pago)
                        dgOrdnes_pago.AutoGenerateColumns = False
                        dgOrdnes_pago.DataSource = dtOrdenes_pago
                    End Using
                End Using
            Else
                dtOrdenes_pago.Rows.Clear()
                dgOrdnes_pago.AutoGenerateColumns = False
                dgOrdnes_pago.DataSource = Nothing
            End If
        Else
            dtOrdenes_pago.Rows.Clear()
            dgOrdnes_pago.AutoGenerateColumns = False
            dgOrdnes_pago.DataSource = Nothing
        End If
    End Sub
    Private Sub ImpresoraToolStripButton_Click(sender As Object, e As System.EventArgs) Handles ImpresoraToolStripButton.Click
        Dim Fecdesde As Date
        If Date.TryParse(txtFecha_desde.Text, Fecdesde) = False Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_desde.Focus()
            Exit Sub
        End If

        Dim Fechasta As Date
        If Date.TryParse(txtFecha_hasta.Text, Fechasta) = False Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_hasta.Focus()
            Exit Sub
        End If

        ' Reloading first makes the report match the current dates and filter. The rebuilt TOTAL
        ' row is passed to the report as an ordinary data row.
        PantallaToolStripButton_Click(sender, e)

        Dim oReporte1 As New crListados_movimientos_compras_control_facturas_pagos
        With oReporte1
            .DataSourceConnections.Item(1).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
            .DataSourceConnections.Item(1).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)
            ' The main table is fed from the in-memory dtFacturas. The PAGOS subreport keeps a
            ' database connection, so it gets its own connection and logon before VerifyDatabase.
            .Database.Tables("REGISTROS_FACTURA").SetDataSource(dtFacturas)

            .Subreports.Item("PAGOS").DataSourceConnections.Item(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
            .Subreports.Item("PAGOS").DataSourceConnections.Item(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)
            .VerifyDatabase()

            .SetParameterValue("CUIT_EMPRESA", oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT))
            .SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT))
            .SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(mDB.REGISTRO_CUIT))
            ' Date.Parse cannot throw here, because the same text already passed TryParse above.
            .SetParameterValue("FECHA_DESDE", Date.Parse(txtFecha_desde.Text))
            .SetParameterValue("FECHA_HASTA", Date.Parse(txtFecha_hasta.Text))
            .SetParameterValue("TITULO", TituloFiltroToolStripStatusLabel.Text)

            .SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)
        End With

        ' The viewer is modal, so the viewer and report are released only after the user closes
        ' it.
        frmReportesViewer.crv.ReportSource = oReporte1
        frmReportesViewer.Text = Text
        frmReportesViewer.ShowDialog()

        frmReportesViewer.Dispose()
        oReporte1.Close()
        oReporte1.Dispose()
    End Sub
#End Region

    ''' <summary>
    ''' Disabling sorting on every invoice column keeps the TOTAL row last and keeps the colouring
    ''' by last index on the right row.
    ''' </summary>
    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        For Each coll As DataGridViewColumn In dgFacturas.Columns
            coll.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

    End Sub
    Private Sub cmdSalir_Click(sender As Object, e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub
    Private Sub SalirToolStripButton_Click(sender As Object, e As System.EventArgs) Handles SalirToolStripButton.Click
        ' The toolbar exit reuses the button's close path.
        cmdSalir_Click(sender, e)
    End Sub
End Class
