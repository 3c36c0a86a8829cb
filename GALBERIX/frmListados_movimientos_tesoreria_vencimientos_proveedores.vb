' Lists suppliers with unpaid current-account purchase invoices due within a typed date range, and
' passes the suppliers the user checks to a screen view or to two printed reports. Dates come from
' the two text boxes, typed directly or copied from the date pickers. When either box loses focus
' and both dates parse, FillListview rebuilds the list with every row checked. The Pantalla and
' Impresora buttons then read the checked rows by the supplier number in sub-item 1. They look
' each supplier up again and load it into a PROVEEDORES table, which travels with the date range
' to the next screen.
Imports System.Data.SqlClient
Public Class frmListados_movimientos_tesoreria_vencimientos_proveedores


    ''' <summary>
    ''' In MDI mode the form sits at the origin and maximizes if configured to. Otherwise it takes
    ''' the fixed window size and opens 110 pixels below the top of the menu form, aligned to its
    ''' left edge.
    ''' </summary>
    Private Sub frmListados_movimientos_compras_facturas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If oConfiguracionLocal.INTERFAZ_MDI Then
            Me.Top = 0
            Me.Left = 0
            If oConfiguracionLocal.FORMS_MAXIMIZED Then Me.WindowState = FormWindowState.Maximized
        Else
            Me.Height = _HEIGHT_VENTANA
            Me.Width = _WIDTH_VENTANA
            Me.Top = frmMenu.Top + 110
            Me.Left = frmMenu.Left
        End If
    End Sub

    ''' <summary>
    ''' Both date boxes send their keystrokes through the same KeyPressed call in date mode.
    ''' </summary>
    Private Sub txtFecha_desde_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_vencimiento_desde.KeyPress
        KeyPressed(e, KeyPressedENUM.Fecha)
    End Sub

    Private Sub txtFecha_hasta_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_vencimiento_hasta.KeyPress
        KeyPressed(e, KeyPressedENUM.Fecha)
    End Sub


    ''' <summary>
    ''' Setting Text here does not raise LostFocus, so the list is rebuilt only when a date box
    ''' later loses focus.
    ''' </summary>
    Private Sub dtpHasta_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpHasta.CloseUp
        Me.txtFecha_vencimiento_hasta.Text = Format(Me.dtpHasta.Value, "dd/MM/yyyy")
    End Sub

    Private Sub dtpDesde_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpDesde.CloseUp
        Me.txtFecha_vencimiento_desde.Text = Format(Me.dtpDesde.Value, "dd/MM/yyyy")
    End Sub

    Private Sub SalirToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripButton.Click
        Me.Close()
    End Sub

    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Both dates must parse under the current culture before anything is built; the first one that
    ''' fails gets focus and the handler stops.
    ''' </summary>
    Private Sub PantallaToolStripButton_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PantallaToolStripButton.Click
        Dim dFecha_desde As DateTime
        If Not DateTime.TryParse(txtFecha_vencimiento_desde.Text, dFecha_desde) Then
            oMessageBox.MostrarError("Fecha de cobro inválido.", "LISTADOS > CHEQUES PROPIOS > Pantalla", "", Nothing)
            txtFecha_vencimiento_desde.Focus()
            Exit Sub
        End If

        Dim dFecha_hasta As DateTime
        If Not DateTime.TryParse(txtFecha_vencimiento_hasta.Text, dFecha_hasta) Then
            oMessageBox.MostrarError("Fecha de cobro inválido.", "LISTADOS > CHEQUES PROPIOS > Pantalla", "", Nothing)
            txtFecha_vencimiento_hasta.Focus()
            Exit Sub
        End If

        ' Each checked row becomes one PROVEEDORES row. Name, document type description and
        ' document number are read again from the supplier table by number, not copied from the
        ' list columns. A supplier listed twice gives two rows with the same NUMERO.
        Dim ds As New DataSetListados_movimientos_tesoreria_vencimientos_proveedores
        For Each lvwProveedores As ListViewItem In lvProveedores.CheckedItems
            Dim drProveedores As DataSetListados_movimientos_tesoreria_vencimientos_proveedores.PROVEEDORESRow = ds.PROVEEDORES.NewPROVEEDORESRow
            ' Sub-item 1 holds NUMERO_PROVEEDOR as written by FillListview. A null supplier number
            ' becomes an empty string, and Integer.Parse throws on it.
            Dim numero As Integer = Integer.Parse(lvwProveedores.SubItems(1).Text)
            drProveedores.NUMERO = numero
            drProveedores.NOMBRE = oTABLA_PROVEEDORES.SELECT_NOMBRE(numero)
            drProveedores.TIPO_DOCUMENTO = oTIPOS_DOCUMENTO.SELECT_DESCRIPCION(oTABLA_PROVEEDORES.SELECT_TIPO_DOCUMENTO(numero))
            drProveedores.NUMERO_DOCUMENTO = oTABLA_PROVEEDORES.SELECT_NUMERO_DOCUMENTO(numero)
            ds.PROVEEDORES.AddPROVEEDORESRow(drProveedores)
        Next

        ' The dialog runs modally on the form's default instance. Disposing it afterwards means
        ' the next access creates a fresh instance, so nothing carries over between runs.
        With frmListados_movimientos_tesoreria_vencimientos_proveedores_pantalla
            .ds = ds
            .fecha_desde = DateTime.Parse(txtFecha_vencimiento_desde.Text)
            .fecha_hasta = DateTime.Parse(txtFecha_vencimiento_hasta.Text)
            .ShowDialog()
            .Dispose()
        End With

    End Sub

    ''' <summary>
    ''' The list is cleared first, so a half-typed or invalid date leaves it empty. It is refilled
    ''' only when both boxes hold parseable dates.
    ''' </summary>
    Private Sub txtFecha_vencimiento_desde_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFecha_vencimiento_desde.LostFocus
        lvProveedores.Items.Clear()
        Dim fFecha_desde As DateTime
        If DateTime.TryParse(txtFecha_vencimiento_desde.Text, fFecha_desde) Then
            Dim fFecha_hasta As DateTime
            If DateTime.TryParse(txtFecha_vencimiento_hasta.Text, fFecha_hasta) Then
                FillListview()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The query runs against the current company's data, one list row per result row.
    ''' </summary>
    Private Sub FillListview()
        lvProveedores.Items.Clear()

        Dim dtListados_movimientos_compras_facturas As New DataTable
        ' Rows come from invoices that are not cancelled, belong to the current REGISTRO_CUIT, and
        ' use the current-account sale condition. That condition is concatenated in as the enum's
        ' numeric value. The invoice's total minus its paid amount must be non-zero, and its due
        ' date must lie inside the range, both ends included. GROUP BY folds the many invoices of
        ' one supplier and document into a single row, sorted by name. The LEFT JOINs keep
        ' invoices whose supplier or document type has no match, leaving NOMBRE or the description
        ' null.
        Dim selectCommandText As String = "SELECT COMPRAS_FACTURAS.NUMERO_PROVEEDOR, COMPRAS_FACTURAS.TIPO_DOCUMENTO, TIPOS_DOCUMENTO.DESCRIPCION AS DESCRIPCION_TIPO_DOCUMENTO, COMPRAS_FACTURAS.NUMERO_DOCUMENTO, TABLA_PROVEEDORES.NOMBRE FROM COMPRAS_FACTURAS LEFT JOIN TABLA_PROVEEDORES ON TABLA_PROVEEDORES.REGISTRO_CUIT = COMPRAS_FACTURAS.REGISTRO_CUIT AND TABLA_PROVEEDORES.NUMERO = COMPRAS_FACTURAS.NUMERO_PROVEEDOR LEFT JOIN TIPOS_DOCUMENTO ON TIPOS_DOCUMENTO.TIPO = COMPRAS_FACTURAS.TIPO_DOCUMENTO WHERE COMPRAS_FACTURAS.ANULADO = 0 AND COMPRAS_FACTURAS.REGISTRO_CUIT = @REGISTRO_CUIT AND COMPRAS_FACTURAS.CONDICION_VENTA = " & Fenix_Datos_GT.mTiposGeneral.TiposCondicionVentaENUM.CUENTA_CORRIENTE & " AND COMPRAS_FACTURAS.IMPORTE_TOTAL - COMPRAS_FACTURAS.IMPORTE_PAGADO <> 0" & " AND COMPRAS_FACTURAS.FECHA_VENCE >= @FECHA_DESDE" & " AND COMPRAS_FACTURAS.FECHA_VENCE <= @FECHA_HASTA GROUP BY COMPRAS_FACTURAS.NUMERO_PROVEEDOR, COMPRAS_FACTURAS.TIPO_DOCUMENTO, TIPOS_DOCUMENTO.DESCRIPCION, COMPRAS_FACTURAS.NUMERO_DOCUMENTO, TABLA_PROVEEDORES.NOMBRE ORDER BY TABLA_PROVEEDORES.NOMBRE"
        Using dapListados_movimientos_compras_facturas As New SqlDataAdapter(selectCommandText, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            dapListados_movimientos_compras_facturas.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            ' Each date is parsed with the current culture and sent as a yyyyMMdd string. SQL
            ' Server reads that form the same way under any language setting.
            dapListados_movimientos_compras_facturas.SelectCommand.Parameters.AddWithValue("@FECHA_DESDE", Format(Date.Parse(txtFecha_vencimiento_desde.Text), "yyyyMMdd"))
            dapListados_movimientos_compras_facturas.SelectCommand.Parameters.AddWithValue("@FECHA_HASTA", Format(Date.Parse(txtFecha_vencimiento_hasta.Text), "yyyyMMdd"))
            dapListados_movimientos_compras_facturas.Fill(dtListados_movimientos_compras_facturas)
        End Using

        For Each drowListado As DataRow In dtListados_movimientos_compras_facturas.Rows
            ' The blank main text leaves column 0 for the checkbox. The sub-items follow in the
            ' order number, name, type code, type description, document number, and index 1 is the
            ' one the buttons parse.
            Dim lvi As ListViewItem = lvProveedores.Items.Add("")
            lvi.SubItems.Add(drowListado("NUMERO_PROVEEDOR").ToString)
            lvi.SubItems.Add(drowListado("NOMBRE").ToString)
            lvi.SubItems.Add(drowListado("TIPO_DOCUMENTO").ToString)
            lvi.SubItems.Add(drowListado("DESCRIPCION_TIPO_DOCUMENTO").ToString)
            lvi.SubItems.Add(drowListado("NUMERO_DOCUMENTO").ToString)
            lvi.Checked = True
        Next
    End Sub

    ''' <summary>
    ''' Checks every row currently listed, so all of them reach the next screen.
    ''' </summary>
    Private Sub SeleccionarTodoToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SeleccionarTodoToolStripButton.Click
        For Each lvw As ListViewItem In lvProveedores.Items
            lvw.Checked = True
        Next
    End Sub

    ''' <summary>
    ''' Unchecks every row. Impresora then refuses to run until at least one row is checked again.
    ''' </summary>
    Private Sub DeseleccionarTodoToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeseleccionarTodoToolStripButton.Click
        For Each lvw As ListViewItem In lvProveedores.Items
            lvw.Checked = False
        Next
    End Sub

    Private Sub txtFecha_vencimiento_hasta_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFecha_vencimiento_hasta.LostFocus
        lvProveedores.Items.Clear()
        Dim fFecha_desde As DateTime
        If DateTime.TryParse(txtFecha_vencimiento_desde.Text, fFecha_desde) Then
            Dim fFecha_hasta As DateTime
            If DateTime.TryParse(txtFecha_vencimiento_hasta.Text, fFecha_hasta) Then
                FillListview()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Printing needs at least one checked row and two valid dates. The wait cursor is set only
    ''' after both checks pass.
    ''' </summary>
    Private Sub ImpresoraToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImpresoraToolStripButton.Click
        If lvProveedores.CheckedItems.Count = 0 Then
            MessageBox.Show("Seleccione los grupos.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Dim dFecha_desde As DateTime
        Dim dFecha_hasta As DateTime
        If Not DateTime.TryParse(txtFecha_vencimiento_desde.Text, dFecha_desde) OrElse Not DateTime.TryParse(txtFecha_vencimiento_hasta.Text, dFecha_hasta) Then
            MessageBox.Show("Fecha de vencimiento inválida.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        'LISTADOS
        Dim CrListados_movimientos_tesoreria_vencimientos_proveedores_detallado As New crListados_movimientos_tesoreria_vencimientos_proveedores_detallado
        Dim CrListados_movimientos_tesoreria_vencimientos_proveedores_resumido As New crListados_movimientos_tesoreria_vencimientos_proveedores_resumido
        Dim ds As New DataSetListados_movimientos_tesoreria_vencimientos_proveedores
        For Each lvwProveedores As ListViewItem In lvProveedores.CheckedItems
            Dim drProveedores As DataSetListados_movimientos_tesoreria_vencimientos_proveedores.PROVEEDORESRow = ds.PROVEEDORES.NewPROVEEDORESRow
            Dim numero As Integer = Integer.Parse(lvwProveedores.SubItems(1).Text)
            drProveedores.NUMERO = numero
            drProveedores.NOMBRE = oTABLA_PROVEEDORES.SELECT_NOMBRE(numero)
            drProveedores.TIPO_DOCUMENTO = oTIPOS_DOCUMENTO.SELECT_DESCRIPCION(oTABLA_PROVEEDORES.SELECT_TIPO_DOCUMENTO(numero))
            drProveedores.NUMERO_DOCUMENTO = oTABLA_PROVEEDORES.SELECT_NUMERO_DOCUMENTO(numero)
            ds.PROVEEDORES.AddPROVEEDORESRow(drProveedores)
        Next

        ' The report's stored connection is pointed at the configured server, database and login.
        ' Its PROVEEDORES table is then replaced by the in-memory rows built above.
        CrListados_movimientos_tesoreria_vencimientos_proveedores_detallado.DataSourceConnections.Item(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        '.............BASE 
        CrListados_movimientos_tesoreria_vencimientos_proveedores_detallado.DataSourceConnections.Item(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)
        CrListados_movimientos_tesoreria_vencimientos_proveedores_detallado.Database.Tables("PROVEEDORES").SetDataSource(ds.PROVEEDORES)
        ' VerifyDatabase comes after the connection and data source are swapped, so the report
        ' checks its tables against the new source.
        CrListados_movimientos_tesoreria_vencimientos_proveedores_detallado.VerifyDatabase()
        '. . . . .PARAMETROS. . . . .
        CrListados_movimientos_tesoreria_vencimientos_proveedores_detallado.SetParameterValue("REGISTRO_CUIT", mDB.REGISTRO_CUIT)
        CrListados_movimientos_tesoreria_vencimientos_proveedores_detallado.SetParameterValue("FECHA_DESDE", DateTime.Parse(txtFecha_vencimiento_desde.Text))
        CrListados_movimientos_tesoreria_vencimientos_proveedores_detallado.SetParameterValue("FECHA_HASTA", DateTime.Parse(txtFecha_vencimiento_hasta.Text))
        CrListados_movimientos_tesoreria_vencimientos_proveedores_detallado.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)
        '. . . . .PARAMETROS. . . . .
        CrListados_movimientos_tesoreria_vencimientos_proveedores_resumido.DataSourceConnections.Item(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        '.............BASE 
        CrListados_movimientos_tesoreria_vencimientos_proveedores_resumido.DataSourceConnections.Item(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)
        ' The summary report is given the same ds.PROVEEDORES table as the detailed one, so both
        ' cover the same checked suppliers.
        CrListados_movimientos_tesoreria_vencimientos_proveedores_resumido.Database.Tables("PROVEEDORES").SetDataSource(ds.PROVEEDORES)
        CrListados_movimientos_tesoreria_vencimientos_proveedores_resumido.VerifyDatabase()
        '. . . . .PARAMETROS. . . . .
        CrListados_movimientos_tesoreria_vencimientos_proveedores_resumido.SetParameterValue("REGISTRO_CUIT", mDB.REGISTRO_CUIT)
        CrListados_movimientos_tesoreria_vencimientos_proveedores_resumido.SetParameterValue("FECHA_DESDE", DateTime.Parse(txtFecha_vencimiento_desde.Text))
        CrListados_movimientos_tesoreria_vencimientos_proveedores_resumido.SetParameterValue("FECHA_HASTA", DateTime.Parse(txtFecha_vencimiento_hasta.Text))
        CrListados_movimientos_tesoreria_vencimientos_proveedores_resumido.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)
        '. . . . .PARAMETROS. . . . .
        With frmReportesViewerConResumen
            .crv1.ReportSource = CrListados_movimientos_tesoreria_vencimientos_proveedores_detallado
            .crv2.ReportSource = CrListados_movimientos_tesoreria_vencimientos_proveedores_resumido
            .Text = Me.Text
            .ShowDialog()
        End With

        ' These steps run only after the viewer closes. Each report is closed before it is
        ' disposed.
        Me.Cursor = Cursors.Default
        CrListados_movimientos_tesoreria_vencimientos_proveedores_detallado.Close()
        CrListados_movimientos_tesoreria_vencimientos_proveedores_detallado.Dispose()
        CrListados_movimientos_tesoreria_vencimientos_proveedores_resumido.Close()
        CrListados_movimientos_tesoreria_vencimientos_proveedores_resumido.Dispose()


    End Sub

End Class
