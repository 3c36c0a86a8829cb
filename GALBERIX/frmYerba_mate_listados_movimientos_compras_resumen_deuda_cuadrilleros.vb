' Builds a debt summary for crew work on weighbridge tickets, seen either per supplier or per
' crew, over a date range and an optional extra filter. SQL_TIQUES_BASCULA turns the date text
' boxes, the company key REGISTRO_CUIT and SQL_PARAMETROS_BUSCAR into one ticket query, and every
' other query wraps it as a derived table. Actualizar or Buscar fill the two check lists from that
' query, with every row checked. Pantalla and Impresora then read the checked rows of the active
' tab. They pass them to a screen form, or load them into a typed dataset for a Crystal report.
' The query is rebuilt on each call, so if the dates change after the lists are filled, the
' reports use the new dates with the old selection.
Imports Fenix_Datos_GT.mDB
Imports System.Data.SqlClient
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Datos_GT.mCONSTANTES
Imports Fenix_Datos_GT.oTABLAS
Imports Fenix_Datos_GT.oTABLA_ITEMS_VENTA
Imports Fenix_Datos_GT.oTABLA_PROVEEDORES
Imports Fenix_Datos_GT.oTABLA_CUITS
Imports Fenix_Datos_GT.oTIQUES_BASCULA
Imports Fenix_Mensajes_Pantalla.oMessageBox
Imports Fenix_Seguridad_SQLServer_GT.mUsuario_Seguridad
Imports Fenix_Datos_GT.RecuperarPeso
Imports FendeZa.mExportaExcel

Public Class frmYerba_mate_listados_movimientos_compras_resumen_deuda_cuadrilleros

    ''' <summary>
    ''' Starts as the always-true predicate "1 = 1" so that SQL_TIQUES_BASCULA can always append "
    ''' AND " plus this text. Only the search dialog replaces it, and nothing resets it.
    ''' </summary>
    Dim SQL_PARAMETROS_BUSCAR As String = "1 = 1"
    ''' <summary>
    ''' Caption passed to MostrarError so that error boxes name this listing.
    ''' </summary>
    Dim NOMBRE_MODULO As String = "LISTADOS > YERBA MATE > Resumen de deuda de cuadrilleros"
    Dim errorenparametros As String = ""
    Dim dtPROVEEDORES As DataTable

    Private Sub frmYerba_mate_listados_movimientos_compras_resumen_deuda_cuadrilleros_KeyDown _
        (ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
        Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub frmYerba_mate_listados_movimientos_compras_resumen_deuda_cuadrilleros_Load _
        (ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles MyBase.Load

        ' In MDI mode the form is pinned to the top-left corner and may be maximized. Otherwise it
        ' takes the shared window size and sits 110 pixels below the main menu.
        If oConfiguracionLocal.INTERFAZ_MDI = True Then
            Me.Top = 0
            Me.Left = 0
            If oConfiguracionLocal.FORMS_MAXIMIZED = True Then
                Me.WindowState = FormWindowState.Maximized
            End If
        Else
            Me.Height = _HEIGHT_VENTANA
            Me.Width = _WIDTH_VENTANA
            Me.Top = frmMenu.Top + 110
            Me.Left = frmMenu.Left
        End If

        ' The default range covers the whole current year, from January 1 to December 31, written
        ' as dd/MM/yyyy text. The text boxes, not the pickers, are what every query reads.
        txtFecha_desde.Text = Format(DateSerial(Date.Today.Year, 1, 1), "dd/MM/yyyy")
        txtFecha_hasta.Text = Format(DateSerial(Date.Today.Year, 12, 31), "dd/MM/yyyy")

    End Sub

    Private Sub dtpHasta_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpHasta.CloseUp
        ' The picker only copies its value into the text box, because all later parsing reads
        ' txtFecha_hasta.Text.
        txtFecha_hasta.Text = Format(dtpHasta.Value, "dd/MM/yyyy")
    End Sub

    Private Sub dtpDesde_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpDesde.CloseUp
        txtFecha_desde.Text = Format(dtpDesde.Value, "dd/MM/yyyy")
    End Sub

    Private Sub PantallaToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PantallaToolStripButton.Click

        ' ValidaParametros only checks that both dates parse. An empty selection is caught
        ' separately in each tab case below.
        If ValidaParametros() = False Then Exit Sub

        ' Tab 0 is the supplier view (lvProveedores) and tab 1 is the crew view (lvCuadrilleros).
        ' The toolbar buttons always act on the tab that is showing.
        Select Case TabControl1.SelectedIndex
            Case 0
                If lvProveedores.CheckedItems.Count = 0 Then
                    MostrarError("Debe marcar uno o más registros.", NOMBRE_MODULO)
                    Exit Sub
                End If

                With frmYerba_mate_listados_movimientos_compras_resumen_deuda_proveedores_pantalla
                    Dim ds As New DataSetYerba_mate_listados_movimientos_compras_resumen_deuda_cuadrilleros

                    ' Subitem 1 holds the number and subitem 2 the name, which is the column
                    ' layout that PoblarLiProveedores builds; the empty column 0 carries the
                    ' checkbox.
                    For Each linea As ListViewItem In lvProveedores.CheckedItems
                        Dim dr As DataSetYerba_mate_listados_movimientos_compras_resumen_deuda_cuadrilleros.PROVEEDORESRow = ds.PROVEEDORES.NewPROVEEDORESRow
                        dr.NUMERO = Integer.Parse(linea.SubItems(1).Text)
                        dr.NOMBRE = linea.SubItems(2).Text
                        ds.PROVEEDORES.AddPROVEEDORESRow(dr)
                    Next

                    .ds = ds
                    ' The screen form receives the query text rather than rows, so it runs its own
                    ' queries with the same filters this form has at that moment.
                    .SQL_TIQUES_BASCULA = SQL_TIQUES_BASCULA()

                    .ShowDialog()
                    ' The default form instance is disposed after the modal dialog, so the next
                    ' click starts with a fresh one.
                    .Dispose()
                End With

            Case 1
                If lvCuadrilleros.CheckedItems.Count = 0 Then
                    MostrarError("Debe marcar uno o más registros.", NOMBRE_MODULO)
                    Exit Sub
                End If

                With frmYerba_mate_listados_movimientos_compras_resumen_deuda_cuadrilleros_pantalla
                    Dim ds As New DataSetYerba_mate_listados_movimientos_compras_resumen_deuda_cuadrilleros

                    ' These are the same number and name columns that PoblarLiCuadrilleros builds
                    ' for the crew list.
                    For Each linea As ListViewItem In lvCuadrilleros.CheckedItems
                        Dim dr As DataSetYerba_mate_listados_movimientos_compras_resumen_deuda_cuadrilleros.CUADRILLEROSRow = ds.CUADRILLEROS.NewCUADRILLEROSRow
                        dr.NUMERO = Integer.Parse(linea.SubItems(1).Text)
                        dr.NOMBRE = linea.SubItems(2).Text
                        ds.CUADRILLEROS.AddCUADRILLEROSRow(dr)
                    Next

                    .ds = ds
                    .SQL_TIQUES_BASCULA = SQL_TIQUES_BASCULA()

                    .ShowDialog()
                    .Dispose()
                End With
        End Select
    End Sub

    Private Sub BuscarToolStripDropDownButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuscarToolStripDropDownButton.Click
        ' The current date range is copied in and locked, so the returned SQL_WHERE only narrows
        ' tickets inside this form's own range.
        With frmBuscar_tiquets_bascula1
            .txtFecha_desde.Text = txtFecha_desde.Text
            .txtFecha_hasta.Text = txtFecha_hasta.Text
            .txtFecha_desde.Enabled = False
            .txtFecha_hasta.Enabled = False
            .ShowDialog()
            ' If the dialog is cancelled, the previous filter and lists stay as they are. If it is
            ' accepted, the WHERE text is stored as given and both lists are rebuilt with it.
            If Not .CANCELADO Then
                SQL_PARAMETROS_BUSCAR = .SQL_WHERE
                PoblarLiProveedores()
                PoblarLiCuadrilleros()
            End If
            .Dispose()
        End With
    End Sub

    Private Sub ImpresoraToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImpresoraToolStripButton.Click

        If ValidaParametros() = False Then Exit Sub

        ' Unlike Pantalla, this path does not refuse an empty selection. With nothing checked, the
        ' report simply receives empty tables.
        Select Case TabControl1.SelectedIndex
            Case 0
                frmReportesViewer.crv.ReportSource = CrearReporteResumenDeudaProveedores()
                frmReportesViewer.Text = Me.Text
                frmReportesViewer.ShowDialog()
                frmReportesViewer.Dispose()

            Case 1
                frmReportesViewer.crv.ReportSource = CrearReporteResumenDeudaCuadrilleros()
                frmReportesViewer.Text = Me.Text
                frmReportesViewer.ShowDialog()
                frmReportesViewer.Dispose()
        End Select

    End Sub

    Private Function CrearReporteResumenDeudaProveedores() As crYerba_mate_listados_movimientos_compras_resumen_deuda_proveedores
        ' CALCULO_PROVEEDORES fills both tables the report binds: one summary row per checked
        ' supplier in PROVEEDORES, and their ticket rows in IMPRIMIR_REGISTROS.
        Dim ds As DataSetYerba_mate_listados_movimientos_compras_resumen_deuda_cuadrilleros = _
            CALCULO_PROVEEDORES()

        Dim rpt As New crYerba_mate_listados_movimientos_compras_resumen_deuda_proveedores
        ' The embedded connection is pointed at the configured server and login first. The
        ' SetDataSource calls that follow then replace its tables with the in-memory DataTables.
        rpt.DataSourceConnections.Item(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
        rpt.DataSourceConnections.Item(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)

        rpt.Database.Tables("IMPRIMIR_REGISTROS").SetDataSource(ds.IMPRIMIR_REGISTROS)
        rpt.Database.Tables("PROVEEDORES").SetDataSource(ds.PROVEEDORES)
        ' VerifyDatabase runs after the sources are set, so the report checks the pushed tables
        ' against its schema before the parameters are filled.
        rpt.VerifyDatabase()

        rpt.SetParameterValue("REGISTRO_CUIT", REGISTRO_CUIT)
        rpt.SetParameterValue("FECHA_DESDE", Date.Parse(txtFecha_desde.Text))
        rpt.SetParameterValue("FECHA_HASTA", Date.Parse(txtFecha_hasta.Text))
        rpt.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(REGISTRO_CUIT))
        rpt.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(REGISTRO_CUIT))
        rpt.SetParameterValue("CUIT_EMPRESA", oTABLA_CUITS.SELECT_CUIT(REGISTRO_CUIT))
        ' The report title is taken from whatever text the status label is showing.
        rpt.SetParameterValue("TITULO", TituloFiltroToolStripStatusLabel.Text)
        rpt.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        Return rpt
    End Function

    Private Function CrearReporteResumenDeudaCuadrilleros() As crYerba_mate_listados_movimientos_compras_resumen_deuda_cuadrillero
        Dim ds As New DataSetYerba_mate_listados_movimientos_compras_resumen_deuda_cuadrilleros

        ' One query runs per checked crew, and each Fill appends to the same IMPRIMIR_REGISTROS
        ' table. For example, with crews 7 and 9 checked, two queries run and the table ends up
        ' holding the ticket rows of both. Only the detail table is filled here, because this
        ' report has no summary table.
        For Each linea As ListViewItem In lvCuadrilleros.CheckedItems
            Dim SQL_A As String = "SELECT * FROM (" & _
                                    SQL_TIQUES_BASCULA() & _
                                  ") AS TIQUES_BASCULA " & _
                                  "WHERE TIQUES_BASCULA.NUMERO_CUADRILLERO = " & _
                                            linea.SubItems(1).Text

            ' The crew number from subitem 1 is concatenated straight into the WHERE clause. It
            ' therefore has to be numeric text, which it is when PoblarLiCuadrilleros fills the
            ' list.
            Using da As New SqlDataAdapter(SQL_A, CADENA_CONEXION_SQLSERVER())
                da.Fill(ds.IMPRIMIR_REGISTROS)
            End Using
        Next

        Dim rpt As New crYerba_mate_listados_movimientos_compras_resumen_deuda_cuadrillero
        rpt.DataSourceConnections.Item(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
        rpt.DataSourceConnections.Item(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)
        rpt.Database.Tables("IMPRIMIR_REGISTROS").SetDataSource(ds.IMPRIMIR_REGISTROS)
        rpt.VerifyDatabase()
        rpt.SetParameterValue("REGISTRO_CUIT", REGISTRO_CUIT)
        rpt.SetParameterValue("FECHA_DESDE", Date.Parse(txtFecha_desde.Text))
        rpt.SetParameterValue("FECHA_HASTA", Date.Parse(txtFecha_hasta.Text))
        rpt.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(REGISTRO_CUIT))
        rpt.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(REGISTRO_CUIT))
        rpt.SetParameterValue("CUIT_EMPRESA", oTABLA_CUITS.SELECT_CUIT(REGISTRO_CUIT))
        rpt.SetParameterValue("TITULO", TituloFiltroToolStripStatusLabel.Text)
        rpt.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        Return rpt
    End Function

    Private Sub SalirToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripButton.Click
        Me.Close()
    End Sub

    Private Sub txtCodigo_materia_prima_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo_materia_prima.KeyPress
        KeyPressed(e, KeyPressedENUM.NUMEROS_ENTEROS)
    End Sub

    Private Sub ActualizarToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActualizarToolStripButton1.Click
        ' Passing True runs the check silently, so invalid dates make the refresh do nothing and
        ' show no message.
        If ValidaParametros(True) = False Then Exit Sub
        PoblarLiProveedores()
        PoblarLiCuadrilleros()
    End Sub

    Private Sub PoblarLiProveedores()
        ' The list is rebuilt from scratch, so any checks the user set before are lost.
        lvProveedores.Items.Clear()

        ' GROUP BY on number and name returns each distinct supplier once, sorted by name. If one
        ' number appears with two spellings of the name, it shows up as two rows.
        Dim SQL_A As String = "SELECT " & _
                                      "TIQUES_BASCULA.NUMERO_PROVEEDOR, " & _
                                      "TIQUES_BASCULA.NOMBRE_PROVEEDOR " & _
                              "FROM (" & _
                                        Me.SQL_TIQUES_BASCULA() & _
                                    ") AS TIQUES_BASCULA " & _
                              "GROUP BY " & _
                                      "TIQUES_BASCULA.NUMERO_PROVEEDOR, " & _
                                      "TIQUES_BASCULA.NOMBRE_PROVEEDOR " & _
                              "ORDER BY " & _
                                        "TIQUES_BASCULA.NOMBRE_PROVEEDOR"
        Using da As New SqlDataAdapter(SQL_A, CADENA_CONEXION_SQLSERVER())
            Dim dt As New DataTable
            da.Fill(dt)

            For Fila As Integer = 0 To dt.Rows.Count - 1
                ' The first column gets empty text because it only carries the checkbox. New rows
                ' start checked, so by default the reports include every supplier found.
                Dim linea As ListViewItem = _
                    lvProveedores.Items.Add("")
                linea.SubItems.Add(dt.Rows(Fila).Item("NUMERO_PROVEEDOR").ToString)
                linea.SubItems.Add(dt.Rows(Fila).Item("NOMBRE_PROVEEDOR").ToString)
                linea.Checked = True
            Next
        End Using
    End Sub

    Private Sub PoblarLiCuadrilleros()
        lvCuadrilleros.Items.Clear()

        ' Same distinct listing as for suppliers, but keyed on NUMERO_CUADRILLERO and sorted by
        ' NOMBRE_CUADRILLERO2.
        Dim SQL_A As String = "SELECT " & _
                                      "TIQUES_BASCULA.NUMERO_CUADRILLERO, " & _
                                      "TIQUES_BASCULA.NOMBRE_CUADRILLERO2 " & _
                              "FROM (" & _
                                        SQL_TIQUES_BASCULA() & _
                                    ") AS TIQUES_BASCULA " & _
                              "GROUP BY " & _
                                      "TIQUES_BASCULA.NUMERO_CUADRILLERO, " & _
                                      "TIQUES_BASCULA.NOMBRE_CUADRILLERO2 " & _
                              "ORDER BY " & _
                                        "TIQUES_BASCULA.NOMBRE_CUADRILLERO2"

        Using da As New SqlDataAdapter(SQL_A, CADENA_CONEXION_SQLSERVER())
            Dim dt As New DataTable
            da.Fill(dt)

            ' Rows follow the same layout as the supplier list: an empty checkbox column, then
            ' number and name, all checked.
            For Fila As Integer = 0 To dt.Rows.Count - 1
                Dim linea As ListViewItem = _
                    lvCuadrilleros.Items.Add("")
                linea.SubItems.Add(dt.Rows(Fila).Item("NUMERO_CUADRILLERO").ToString)
                linea.SubItems.Add(dt.Rows(Fila).Item("NOMBRE_CUADRILLERO2").ToString)
                linea.Checked = True
            Next
        End Using
    End Sub

    ''' <summary>
    ''' Only tests that each text parses as a date in the current culture. It does not check that
    ''' desde is before hasta, so a reversed range passes and the queries simply return no rows.
    ''' Callers run this first because SQL_TIQUES_BASCULA and the reports call Date.Parse, which
    ''' would throw on bad text.
    ''' </summary>
    Private Function ValidaParametros(Optional ByVal desactivar_messagebox As Boolean = False) As Boolean
        Dim fecha_desde As Date
        If Not Date.TryParse(txtFecha_desde.Text, fecha_desde) Then
            If desactivar_messagebox = False Then
                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            End If
            Return False
        End If

        Dim fecha_hasta As Date
        If Not Date.TryParse(txtFecha_hasta.Text, fecha_hasta) Then
            If desactivar_messagebox = False Then
                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            End If
            Return False
        End If

        Return True
    End Function

    Private Sub txtFecha_desde_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFecha_desde.GotFocus
        txtFecha_desde.SelectAll()
    End Sub

    Private Sub txtFecha_desde_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_desde.KeyPress
        KeyPressed(e, KeyPressedENUM.FECHA)
    End Sub

    Private Sub txtFecha_hasta_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFecha_hasta.GotFocus
        txtFecha_hasta.SelectAll()
    End Sub

    Private Sub txtFecha_hasta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_hasta.KeyPress
        KeyPressed(e, KeyPressedENUM.FECHA)
    End Sub

    Private Sub cmdBuscarMateriaPrima_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBuscarMateriaPrima.Click

        ' The picker returns an empty code when nothing was chosen, and that case is handled by
        ' the early exit below.
        Dim codigo As String = _
            oBuscar_items_venta_sin_precio.Facil(True, True, True, True, True, False, True, True, True, Nothing)


        If codigo = "" Then Exit Sub

        txtCodigo_materia_prima.Text = codigo
        txtDescripcion.Text = SELECT_DESCRIPCION(codigo)

        ' Focusing the code box and then sending TAB moves focus away, which fires LostFocus.
        ' LostFocus then checks the code again and refreshes the description.
        txtCodigo_materia_prima.Focus()
        SendKeys.Send("{TAB}")

    End Sub

    Private Sub txtCodigo_materia_prima_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo_materia_prima.GotFocus
        txtCodigo_materia_prima.SelectAll()
    End Sub

    Private Sub txtCodigo_materia_prima_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo_materia_prima.KeyPress
        KeyPressed(e, KeyPressedENUM.NUMEROS_ENTEROS)
    End Sub

    Private Sub txtCodigo_materia_prima_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo_materia_prima.LostFocus
        ' An unknown code clears the description instead of keeping an old one, so the code and
        ' the description never show two different items.
        If Not oTABLA_ITEMS_VENTA.EXISTE(txtCodigo_materia_prima.Text) Then
            txtDescripcion.Text = ""
        Else
            txtDescripcion.Text = SELECT_DESCRIPCION(txtCodigo_materia_prima.Text)
        End If
    End Sub

    Private Sub SeleccionarTodoToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SeleccionarTodoToolStripButton.Click
        ' The crew list is the default, and tab 0 switches the target to the supplier list. Any
        ' other tab index would act on the crews.
        Dim lista As ListView = lvCuadrilleros
        If TabControl1.SelectedIndex = 0 Then lista = lvProveedores
        For Each litem As ListViewItem In lista.Items
            litem.Checked = True
        Next
    End Sub

    Private Sub DeseleccionarTodoToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeseleccionarTodoToolStripButton.Click
        ' Same choice of list as SeleccionarTodo, but it unchecks every row.
        Dim lista As ListView = lvCuadrilleros
        If TabControl1.SelectedIndex = 0 Then lista = lvProveedores
        For Each litem As ListViewItem In lista.Items
            litem.Checked = False
        Next
    End Sub

    Private Function SQL_TIQUES_BASCULA() As String
        ' Correlated subquery that refers to the outer TIQUES_BASCULA alias. It matches a ticket
        ' that is linked to a purchase invoice of the same company whose total minus paid amount
        ' is exactly zero.
        Dim SQL_B As String = "SELECT * FROM COMPRAS_FACTURAS_TIQUES_BASCULA " & _
            "INNER JOIN COMPRAS_FACTURAS ON COMPRAS_FACTURAS.REGISTRO_CUIT = COMPRAS_FACTURAS_TIQUES_BASCULA.REGISTRO_CUIT AND COMPRAS_FACTURAS.REGISTRO = COMPRAS_FACTURAS_TIQUES_BASCULA.REGISTRO " & _
            "WHERE COMPRAS_FACTURAS_TIQUES_BASCULA.REGISTRO_CUIT = TIQUES_BASCULA.REGISTRO_CUIT AND COMPRAS_FACTURAS_TIQUES_BASCULA.REGISTRO_TIQUE_BASCULA = TIQUES_BASCULA.REGISTRO AND COMPRAS_FACTURAS.IMPORTE_TOTAL - COMPRAS_FACTURAS.IMPORTE_PAGADO = 0"

        ' The returned text appends a WHERE to oTIQUES_BASCULA.SQL, so that base query must expose
        ' the alias TIQUES_BASCULA and accept this clause. It keeps tickets of the current company
        ' that are not voided, have crew cost type 1 and still have a nonzero crew balance. The
        ' ticket must also not be tied to a fully paid invoice, and must pass the search filter.
        ' Example: a ticket with a crew total of 500 and 500 paid is dropped, while one with 200
        ' paid stays unless its invoice is settled. Dates are compared as yyyyMMdd text.
        Return _
            oTIQUES_BASCULA.SQL & _
            " WHERE TIQUES_BASCULA.REGISTRO_CUIT = " & REGISTRO_CUIT & _
            " AND TIQUES_BASCULA.ANULADO = 0" & _
            " AND TIQUES_BASCULA.TIPO_COSTO_CUADRILLERO = " & CByte(1) & _
            " AND TIQUES_BASCULA.IMPORTE_TOTAL_CUADRILLERO - TIQUES_BASCULA.IMPORTE_PAGADO_CUADRILLERO <> 0" & _
            " AND TIQUES_BASCULA.FECHA >= ' " & Format(Date.Parse(txtFecha_desde.Text), "yyyyMMdd") & "'" & _
            " AND TIQUES_BASCULA.FECHA <= ' " & Format(Date.Parse(txtFecha_hasta.Text), "yyyyMMdd") & "'" & _
            " AND NOT EXISTS (" & SQL_B & ")" & _
            " AND " & SQL_PARAMETROS_BUSCAR
    End Function

    Private Function CALCULO_PROVEEDORES() As DataSetYerba_mate_listados_movimientos_compras_resumen_deuda_cuadrilleros
        Dim ds_a As New DataSetYerba_mate_listados_movimientos_compras_resumen_deuda_cuadrilleros

        ' This running total of supplier advances is built inside the loop but is not included in
        ' the returned dataset.
        Dim total_suma_ADELANTO_TIPO_PROVEEDOR As Decimal = 0

        For Each litem As ListViewItem In lvProveedores.CheckedItems
            Dim dr_proveedores As DataSetYerba_mate_listados_movimientos_compras_resumen_deuda_cuadrilleros.PROVEEDORESRow = ds_a.PROVEEDORES.NewPROVEEDORESRow

            ' The supplier's outstanding advance balance is looked up once per checked supplier,
            ' before the totals query runs.
            Dim IMPORTE_ADELANTO_TIPO_PROVEEDOR As Decimal = SELECT_SALDO_ADELANTO_TIPO_PROVEEDORES(Integer.Parse(litem.SubItems(1).Text))

            ' An aggregate with no GROUP BY always returns exactly one row, so the single
            ' dr.Read() below always finds a row. If the supplier has no matching tickets, the
            ' SUMs in that row come back as NULL.
            Dim SQL_A As String = "SELECT " & _
                                    "MAX(UNIDAD_MEDIDA_MATERIA_PRIMA) AS UNIDAD_MEDIDA, " & _
                                    "SUM(PESO_NETO2) AS PESO_NETO2, " & _
                                    "SUM(IMPORTE_TOTAL_CUADRILLERO) AS IMPORTE_TOTAL_CUADRILLERO, " & _
                                    "SUM(IMPORTE_PAGADO_CUADRILLERO) AS IMPORTE_PAGADO_CUADRILLERO " & _
                                "FROM " & _
                                "(" & Me.SQL_TIQUES_BASCULA() & ") AS TIQUES_BASCULA " & _
                                "WHERE TIQUES_BASCULA.NUMERO_PROVEEDOR = " & litem.SubItems(1).Text
            Dim IMPORTE_TOTAL_CUADRILLERO As Decimal
            Dim IMPORTE_PAGADO_CUADRILLERO As Decimal
            Dim PESO_NETO As Decimal
            Dim UNIDAD_MEDIDA As String

            Using cn As New SqlConnection(CADENA_CONEXION_SQLSERVER())
                cn.Open()
                Using cm As New SqlCommand(SQL_A, cn)
                    Dim dr As SqlDataReader = cm.ExecuteReader
                    dr.Read()
                    ' Only the total is tested for NULL. Both sums come from the same set of rows,
                    ' so they are NULL together, and both become 0 in that case.
                    If dr("IMPORTE_TOTAL_CUADRILLERO") IsNot DBNull.Value Then
                        IMPORTE_TOTAL_CUADRILLERO = CDec(dr("IMPORTE_TOTAL_CUADRILLERO"))
                        IMPORTE_PAGADO_CUADRILLERO = CDec(dr("IMPORTE_PAGADO_CUADRILLERO"))
                    Else
                        IMPORTE_TOTAL_CUADRILLERO = 0
                        IMPORTE_PAGADO_CUADRILLERO = 0
                    End If
                    If dr("PESO_NETO2") IsNot DBNull.Value Then
                        PESO_NETO = CDec(dr("PESO_NETO2"))
                    Else
                        PESO_NETO = 0
                    End If
                    ' MAX over text returns NULL when there are no tickets, and DBNull.ToString
                    ' then yields empty text rather than raising an error.
                    UNIDAD_MEDIDA = dr("UNIDAD_MEDIDA").ToString
                    dr.Close()
                End Using
            End Using

            dr_proveedores.NUMERO = Integer.Parse(litem.SubItems(1).Text)
            dr_proveedores.NOMBRE = litem.SubItems(2).Text
            dr_proveedores.UNIDAD_MEDIDA = UNIDAD_MEDIDA
            dr_proveedores.PESO_NETO2 = PESO_NETO
            dr_proveedores.IMPORTE_TOTAL_CUADRILLERO = IMPORTE_TOTAL_CUADRILLERO
            dr_proveedores.IMPORTE_PAGADO_CUADRILLERO = IMPORTE_PAGADO_CUADRILLERO
            ' The plain balance is total minus paid. The final balance also subtracts the supplier
            ' advance. Example: total 1000, paid 400 and advance 150 give a balance of 600 and a
            ' final balance of 450, and the final balance can turn negative when the advance is
            ' larger.
            dr_proveedores.IMPORTE_SALDO_CUADRILLERO = IMPORTE_TOTAL_CUADRILLERO - IMPORTE_PAGADO_CUADRILLERO
            dr_proveedores.IMPORTE_ADELANTO_TIPO_PROVEEDOR = IMPORTE_ADELANTO_TIPO_PROVEEDOR
            dr_proveedores.IMPORTE_SALDO_FINAL_CUADRILLERO = (IMPORTE_TOTAL_CUADRILLERO - IMPORTE_PAGADO_CUADRILLERO) - IMPORTE_ADELANTO_TIPO_PROVEEDOR

            ds_a.PROVEEDORES.AddPROVEEDORESRow(dr_proveedores)

            '' ADELANTOS DE PROVEEDOR
            total_suma_ADELANTO_TIPO_PROVEEDOR += IMPORTE_ADELANTO_TIPO_PROVEEDOR

            '' IMPRIMIR_REGISTROS
            Dim SQL_ADAPTER As String = "SELECT * FROM (" & _
                                    Me.SQL_TIQUES_BASCULA() & _
                                  ") AS TIQUES_BASCULA " & _
                                  "WHERE TIQUES_BASCULA.NUMERO_PROVEEDOR = " & _
                                            litem.SubItems(1).Text

            Using da As New SqlDataAdapter(SQL_ADAPTER, CADENA_CONEXION_SQLSERVER())
                da.Fill(ds_a.IMPRIMIR_REGISTROS)
            End Using
        Next

        Return ds_a
    End Function
End Class
