' Lists the current company's payment orders in a grid and runs the actions on them: create,
' modify, delete, annul and revert, print, rectify payments, and bulk changes of cash box, closing
' number and accounting code. Each list load runs oORDENES_PAGO.SQL plus a WHERE clause on
' mDB.REGISTRO_CUIT into the shared table dtREGISTROS. bsREGISTROS sorts that table and filters it
' by text for the grid dg. The field SQL keeps the last full-list query so the bulk changes can
' reload the same set. New, modify and rectify refresh only the affected row by its key REGISTRO.
' TOTALIZA follows each reload or edit of the table so the status-bar total and count stay
' current.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.Module2
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Seguridad_SQLServer_GT
Imports ZenlaNix
Imports Fenix_Mensajes_Pantalla

Public Class frmMovimientos_ordenes_pago
    ''' <summary>
    ''' Rows of the current list. The constructor gives the table its schema and a primary key on
    ''' REGISTRO, so later fills, Rows.Find and ImportRow all depend on REGISTRO being unique within
    ''' it.
    ''' </summary>
    Dim dtREGISTROS As New DataTable
    ''' <summary>
    ''' Sits between dtREGISTROS and the grid. It applies the FECHA, NUMERO1, NUMERO2 sort and the
    ''' TEXTO_BUSCAR filter from txtBuscar, and its Find locates a row by REGISTRO so the grid
    ''' selection can be moved there.
    ''' </summary>
    Dim bsREGISTROS As New BindingSource
    ''' <summary>
    ''' Last query used to fill the whole list. The period filters and the parameterised search
    ''' overwrite it. The bulk caja, cierre and accounting-code changes re-run it after their
    ''' updates so the list keeps the same period or search. Single-row reloads build their own
    ''' query and leave it as it is.
    ''' </summary>
    Dim SQL As String = ""

    ''' <summary>
    ''' Name under which grid layouts are passed to GuardarVista and RestablecerVista, together with
    ''' either "DEFAULT" or the user name.
    ''' </summary>
    Dim NOMBRE_VISTA As String = "Movimientos_ordenes_pago"

#Region "Eventos"
    ''' <summary>
    ''' Builds the form and shows the dgcF_alta, dgcF_modi and dgcUsuario columns only to members of
    ''' the SUPERVISORES group. It then prepares an empty, keyed and sorted binding before Load
    ''' brings in any rows.
    ''' </summary>
    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Group membership is checked once, here, for mDB.USUARIO. A change of groups is reflected
        ' only when the form is created again.
        If oSeguridad_usuarios_grupos.EXISTE(mDB.USUARIO, "SUPERVISORES") Then
            dgcF_alta.Visible = True
            dgcF_modi.Visible = True
            dgcUsuario.Visible = True
        Else
            dgcF_alta.Visible = False
            dgcF_modi.Visible = False
            dgcUsuario.Visible = False
        End If

        ' The condition 1 = 0 matches no row, so the fill below brings only the column schema.
        ' That is enough to set the primary key and bind the grid before Load runs the first real
        ' query.
        SQL = oORDENES_PAGO.SQL & " WHERE 1 = 0"


        ' No connection is opened here, so the adapter opens and closes one itself from the
        ' connection string.
        Using da As New SqlClient.SqlDataAdapter(SQL, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            da.Fill(dtREGISTROS)
            ' The key on REGISTRO makes Rows.Find work. It also makes a second row with the same
            ' REGISTRO fail with a constraint error, so the single-row refreshes must take the old
            ' row out before they call ImportRow.
            dtREGISTROS.PrimaryKey = New DataColumn() {dtREGISTROS.Columns("REGISTRO")}
            bsREGISTROS.DataSource = dtREGISTROS
            ' The sort lives on the binding source, not in the queries. It therefore persists
            ' across every later Clear and Fill and across the text filter, whatever ORDER BY each
            ' query carries.
            bsREGISTROS.Sort = "FECHA, NUMERO1, NUMERO2"
            ' With auto-generation off, only the designer's columns appear. Each column shows data
            ' only if its DataPropertyName matches a column returned by oORDENES_PAGO.SQL.
            dg.AutoGenerateColumns = False
            dg.DataSource = bsREGISTROS

        End Using
    End Sub

    ''' <summary>
    ''' Positions the form, loads today's orders, and then calls GuardarVista with the "DEFAULT"
    ''' key. That is the same key the predetermined-view menu item passes to RestablecerVista.
    ''' </summary>
    Private Sub frmMovimientosOrdenes_pago_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' In an MDI interface the form goes to the top-left corner and may open maximized.
        ' Otherwise it takes the fixed window size and opens 110 pixels below the menu form's top
        ' edge, aligned with its left edge.
        If oConfiguracionLocal.INTERFAZ_MDI Then
            Me.Top = 0
            Me.Left = 0

            If oConfiguracionLocal.FORMS_MAXIMIZED Then
                Me.WindowState = FormWindowState.Maximized
            End If
        Else
            Me.Height = mCONSTANTES._HEIGHT_VENTANA
            Me.Width = mCONSTANTES._WIDTH_VENTANA
            Me.Top = frmMenu.Top + 110
            Me.Left = frmMenu.Left
        End If

        ' FiltroHoy shows no message by itself, so opening the form on a day without orders gives
        ' an empty grid without a prompt.
        FiltroHoy()

        ' Runs after the first load and before the user can change the grid, so the "DEFAULT"
        ' layout is taken from the form as built.
        GuardarVista(dg, NOMBRE_VISTA, "DEFAULT")
    End Sub

    ''' <summary>
    ''' F12 closes the form through the same handler as the exit button.
    ''' </summary>
    Private Sub frmMovimientos_ordenes_pago_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.F12 Then
            cmdSalir_Click(sender, e)
        End If
    End Sub

#End Region

#Region "Datos"
    ''' <summary>
    ''' Creates a new order in four steps: choose the emission type, resolve the point of sale and
    ''' the cash box, run the matching entry dialog, then pull only the saved row into the list. A
    ''' cancellation at any step leaves the list unchanged.
    ''' </summary>
    Private Sub NuevoToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles NuevoToolStripButton.Click
        If oSeguridad.AGREGAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "ORDENES DE PAGO") Then


            Dim PuntoVenta As Integer = 0
            Dim NumeroCaja As Short

            Dim Registro As Integer = 0

            Dim TipoFormaEmision As TiposFormaEmisionOrdenPagoENUM

            'Determinar el tipo de forma de emision
            If OPCOINAL_YERBA_MATE() Then
                ' When OPCOINAL_YERBA_MATE() is true, the user picks the emission type in
                ' frmMovimientos_ordenes_pago_tipo and closing that dialog cancels the whole
                ' action. Otherwise the type is fixed to PROVEEDORES.
                With frmMovimientos_ordenes_pago_tipo
                    .ShowDialog()
                    Dim Cancelado As Boolean
                    If Not .CANCELADO Then
                        Cancelado = False
                        TipoFormaEmision = .PARAMETRO_TIPO_FORMA_EMISION
                    Else
                        Cancelado = True
                    End If
                    ' The result is copied out before Dispose. After disposal, the next use of the
                    ' form's default instance creates a fresh one with fresh state.
                    .Dispose()
                    If Cancelado Then Exit Sub
                End With
            Else
                TipoFormaEmision = TiposFormaEmisionOrdenPagoENUM.PROVEEDORES
            End If

            ' Integer.MinValue marks a point of sale that is not set in the local company
            ' configuration. In that case the user picks one, and a result of 0 means the search
            ' was cancelled.
            PuntoVenta = oConfiguracionLocalEmpresa.PUNTO_VENTA_ORDENES_PAGO
            If PuntoVenta = Integer.MinValue Then
                oBuscar_punto_venta.Buscar(True, False, 0)
                If oBuscar_punto_venta.NUMERO = 0 Then
                    Exit Sub
                End If
                PuntoVenta = oBuscar_punto_venta.NUMERO
            End If

            ' A configured or picked number is still checked against the points-of-sale table
            ' before it is passed to the entry dialog.
            If Not oTABLA_PUNTOS_VENTA.EXISTE(PuntoVenta) Then
                oMessageBox.MostrarError("El punto de venta  " & PuntoVenta & " para Ordenes de pago no existe.", "Nueva Orden de pago.", "Ingrese por Parámetros e indique un punto de venta para Ordenes de pago válido.", Nothing)
                Exit Sub
            End If

            ' -32768 is Short.MinValue, the unset marker for the cash box. It is handled like the
            ' point of sale: search, 0 cancels, otherwise the chosen number is used.
            If oConfiguracionLocalEmpresa.NUMERO_CAJA = -32768 Then
                oBuscar_numero_cajas.Buscar(True, 0)
                If oBuscar_numero_cajas.NUMERO = 0 Then
                    Exit Sub
                End If
                NumeroCaja = oBuscar_numero_cajas.NUMERO
            Else
                NumeroCaja = oConfiguracionLocalEmpresa.NUMERO_CAJA
            End If


            ' Each branch returns the REGISTRO of the saved order, or 0. A type outside these two
            ' cases also leaves Registro at 0, so nothing is loaded.
            Select Case TipoFormaEmision
                Case TiposFormaEmisionOrdenPagoENUM.PROVEEDORES
                    Registro = NUEVO_ORDEN_PAGO_PROVEEDORES(PuntoVenta, NumeroCaja)

                Case TiposFormaEmisionOrdenPagoENUM.CUADRILLEROS
                    Registro = NUEVO_ORDEN_PAGO_CUADRILLEROS(PuntoVenta, NumeroCaja)

            End Select

            ' Only the new order is queried, by company and REGISTRO, and it is appended to the
            ' list even if its date lies outside the active period filter. SQL is not changed, so
            ' the next bulk reload drops the row again if it does not match that query.
            If Registro <> 0 Then

                Dim dt As New DataTable

                Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    Using da As New SqlClient.SqlDataAdapter(oORDENES_PAGO.SQL &
                                                         " WHERE ORDENES_PAGO.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT &
                                                         " AND ORDENES_PAGO.REGISTRO = " & Registro, cn)

                        da.Fill(dt)

                    End Using
                End Using

                ' The new REGISTRO is not yet in dtREGISTROS, so ImportRow does not clash with the
                ' primary key. Find then moves the selection to the row in the sorted view.
                dtREGISTROS.ImportRow(dt.Rows(0))

                bsREGISTROS.Position = bsREGISTROS.Find("REGISTRO", Registro)

                TOTALIZA()

            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the supplier-order entry dialog for a new order. PARAMETRO_REGISTRO is set to 0 here,
    ''' whereas ModificarToolStripButton_Click passes an existing REGISTRO. After a save, the
    ''' REGISTRO is read back from the same property; a cancel returns 0.
    ''' </summary>
    Private Function NUEVO_ORDEN_PAGO_PROVEEDORES(ByVal PUNTO_VENTA As Integer, ByVal NUMERO_CAJA As Short) As Integer
        Dim Registro As Integer

        With frmMovimientos_ordenes_pago_grabar
            .PARAMETRO_PUNTO_VENTA = PUNTO_VENTA
            .PARAMETRO_NUMERO_CAJA = NUMERO_CAJA
            .PARAMETRO_REGISTRO = 0
            .ShowDialog()
            If Not .CANCELADO Then
                Registro = .PARAMETRO_REGISTRO
            Else
                Registro = 0
            End If
            ' Disposing the default instance makes the next access create a new one. This keeps
            ' the parameters and CANCELADO of this call from carrying over to the next.
            .Dispose()
        End With
        Return Registro
    End Function


    ''' <summary>
    ''' Same flow for the CUADRILLEROS dialog. On cancel, Registro is never assigned and returns
    ''' Integer's default of 0, which the caller treats as nothing saved.
    ''' </summary>
    Private Function NUEVO_ORDEN_PAGO_CUADRILLEROS(ByVal PUNTO_VENTA As Integer, ByVal NUMERO_CAJA As Short) As Integer
        Dim Registro As Integer

        With frmMovimientos_ordenes_pago_grabar_cuadrillero
            .PARAMETRO_PUNTO_VENTA = PUNTO_VENTA
            .PARAMETRO_NUMERO_CAJA = NUMERO_CAJA
            .ShowDialog()
            If Not .CANCELADO Then
                Registro = .PARAMETRO_REGISTRO
            End If
            .Dispose()
        End With
        Return Registro
    End Function


    ''' <summary>
    ''' Prints the current order with the report that fits its emission type. Annulled orders are
    ''' refused before any report is built.
    ''' </summary>
    Private Sub ImprimirToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles ImprimirToolStripButton.Click
        If oSeguridad.IMPRIMIR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "ORDENES DE PAGO") Then
            If IsNothing(dg.CurrentRow) Then
                MessageBox.Show("Seleccione la Orden de pago que desea imprimir.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Dim Registro As Integer
            Registro = Convert.ToInt32(dg.CurrentRow.Cells(dgcRegistro.Name).Value)

            If oORDENES_PAGO.SELECT_ANULADO(Registro) Then
                MessageBox.Show("El registro está anulado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' The type is read again from the database for this REGISTRO rather than from the
            ' grid. A value outside both cases prints nothing.
            Select Case oORDENES_PAGO.SELECT_TIPO_FORMA_EMISION(Registro)

                Case TiposFormaEmisionOrdenPagoENUM.PROVEEDORES
                    ' The wait cursor covers only the report preparation in
                    ' oMovimientos_ordenes_pago and is reset before the modal preview opens.
                    Cursor = Cursors.WaitCursor
                    Dim f As frmMovimientos_tesoreria_ordenes_pago_view_report = oMovimientos_ordenes_pago.IMPRIMIR(Registro)
                    Cursor = Cursors.Default
                    f.ShowDialog()
                    f.Dispose()
                Case TiposFormaEmisionOrdenPagoENUM.CUADRILLEROS
                    Cursor = Cursors.WaitCursor
                    Dim f As frmReportesViewer = oMovimientos_ordenes_pago.ReporteOrdenPagoCuadrillero(Registro)
                    Cursor = Cursors.Default
                    f.ShowDialog()
                    f.Dispose()
            End Select

        End If
    End Sub

    ''' <summary>
    ''' Menu version of the today filter: it runs the same load as at startup and adds a notice when
    ''' nothing is found.
    ''' </summary>
    Private Sub FiltroHoyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FiltroHoyToolStripMenuItem.Click
        FiltroHoy()

        If dg.Rows.Count = 0 Then
            MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Shared by Load and the today menu item. txtBuscar is cleared first so its TextChanged
    ''' handler resets the binding-source filter, and the new rows are not hidden by an old search
    ''' text.
    ''' </summary>
    Private Sub FiltroHoy()
        txtBuscar.Text = ""
        dtREGISTROS.Rows.Clear()

        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            ' Dates are sent as yyyyMMdd literals, a form SQL Server reads the same way under any
            ' language or date-format setting. The match is equality with today's date on the
            ' client machine.
            SQL = oORDENES_PAGO.SQL & " WHERE ORDENES_PAGO.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT &
                  " AND ORDENES_PAGO.FECHA = '" & Format(DateTime.Today, "yyyyMMdd") & "'" &
                  " ORDER BY FECHA"
            Using da As New SqlClient.SqlDataAdapter(SQL, cn)
                da.Fill(dtREGISTROS)
            End Using
        End Using
        ' TOTALIZA runs after the fill so the total and the count describe the new rows.
        TOTALIZA()

    End Sub

    Private Sub FiltroEstaSemanaToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles FiltroEstaSemanaToolStripMenuItem.Click
        txtBuscar.Text = ""
        Dim DIA_SEMANA As Integer = DateTime.Today.DayOfWeek()
        dtREGISTROS.Rows.Clear()
        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            ' DayOfWeek counts Sunday as 0, so the range runs from the Sunday on or before today
            ' to the Saturday six days later, both inclusive. Example: on a Wednesday the 10th
            ' (DayOfWeek 3) it covers days 7 to 13. DateSerial carries day numbers below 1 or past
            ' month end into the next or previous month. Example: on Tuesday the 1st the start day
            ' is -1, which is the Sunday two days before the 1st in the previous month.
            SQL = oORDENES_PAGO.SQL & " WHERE ORDENES_PAGO.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT &
                  " AND ORDENES_PAGO.FECHA >= '" & Format(DateSerial(DateTime.Today.Year, DateTime.Today.Month, DateTime.Today.Day - DateTime.Today.DayOfWeek), "yyyyMMdd") & "'" &
                  " AND FECHA <= '" & Format(DateSerial(DateTime.Today.Year, DateTime.Today.Month, DateTime.Today.Day - DateTime.Today.DayOfWeek + 6), "yyyyMMdd") & "'" &
                  " ORDER BY FECHA, REGISTRO"
            Using da As New SqlClient.SqlDataAdapter(SQL, cn)
                da.Fill(dtREGISTROS)
            End Using
        End Using
        TOTALIZA()
        ' Unlike FiltroHoy, each period filter reports an empty result itself.
        If dg.Rows.Count = 0 Then
            MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub FiltroEsteMesToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles FiltroEsteMesToolStripMenuItem.Click
        txtBuscar.Text = ""
        dtREGISTROS.Rows.Clear()
        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            ' The range runs from day 1 of this month to day 0 of the next month, which DateSerial
            ' turns into this month's last day. For example, in month 4 the end is day 30, and in
            ' month 12 the month 13 rolls into the next year while day 0 steps back to day 31 of
            ' month 12.
            SQL = oORDENES_PAGO.SQL & " WHERE ORDENES_PAGO.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT &
                  " AND ORDENES_PAGO.FECHA >= '" & Format(DateSerial(DateTime.Today.Year, DateTime.Today.Month, 1), "yyyyMMdd") & "'" &
                  " AND FECHA <= '" & Format(DateSerial(DateTime.Today.Year, DateTime.Today.Month + 1, 0), "yyyyMMdd") & "'" &
                  " ORDER BY FECHA"
            Using da As New SqlClient.SqlDataAdapter(SQL, cn)
                da.Fill(dtREGISTROS)
            End Using
        End Using
        TOTALIZA()
        If dg.Rows.Count = 0 Then
            MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub ElMesPasadoToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles ElMesPasadoToolStripMenuItem1.Click
        txtBuscar.Text = ""
        dtREGISTROS.Rows.Clear()
        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            ' The range starts at day 1 of the previous month and ends at day 0 of the current
            ' month, which is the previous month's last day. In month 1, month - 1 is 0, which
            ' DateSerial rolls back to month 12 of the previous year. For example, in month 3 of a
            ' leap year the range is day 1 to day 29 of month 2.
            SQL = oORDENES_PAGO.SQL & " 
               WHERE 
               ORDENES_PAGO.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND 
               ORDENES_PAGO.FECHA >= '" & Format(DateSerial(DateTime.Today.Year, DateTime.Today.Month - 1, 1), "yyyyMMdd") & "' AND 
               ORDENES_PAGO.FECHA <= '" & Format(DateSerial(DateTime.Today.Year, DateTime.Today.Month, 0), "yyyyMMdd") & "' 
               ORDER BY FECHA"
            Using da As New SqlClient.SqlDataAdapter(SQL, cn)
                dtREGISTROS.Rows.Clear()
                da.Fill(dtREGISTROS)
                TOTALIZA()
                If dg.Rows.Count = 0 Then
                    MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End Using
        End Using
    End Sub


    Private Sub FiltroEsteAñoToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles FiltroEsteAñoToolStripMenuItem.Click
        txtBuscar.Text = ""
        dtREGISTROS.Rows.Clear()

        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            ' Covers day 1 of month 1 through day 31 of month 12 of the current year.
            SQL = oORDENES_PAGO.SQL & " WHERE ORDENES_PAGO.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT &
                  " AND ORDENES_PAGO.FECHA >= '" & Format(DateSerial(DateTime.Today.Year, 1, 1), "yyyyMMdd") & "'" &
                  " AND FECHA <= '" & Format(DateSerial(DateTime.Today.Year, 12, 31), "yyyyMMdd") & "'" &
                  " ORDER BY FECHA"

            Using da As New SqlClient.SqlDataAdapter(SQL, cn)
                da.Fill(dtREGISTROS)
            End Using
        End Using
        TOTALIZA()
        If dg.Rows.Count = 0 Then
            MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' The dialog's SQL_WHERE is joined to the CUIT condition with AND, and the binding source's
    ''' sort decides the row order. The rows are cleared only when a search runs, so cancelling
    ''' leaves the list, its total and SQL as they were.
    ''' </summary>
    Private Sub EstablecerFiltroToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles BuscarParametrizadoToolStripMenuItem.Click
        ' The search text is cleared even when the dialog is cancelled, so a cancelled search
        ' still removes the text filter from the unchanged list.
        txtBuscar.Text = ""
        With frmBuscar_orden_pago
            .ShowDialog()
            If Not .cancelado Then
                dtREGISTROS.Rows.Clear()
                Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    cn.Open()
                    ' SQL_WHERE is inserted verbatim after AND. It must be a complete, non-empty
                    ' condition on columns that oORDENES_PAGO.SQL exposes.
                    SQL = oORDENES_PAGO.SQL & " WHERE ORDENES_PAGO.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND " & .SQL_WHERE
                    Using da As New SqlClient.SqlDataAdapter(SQL, cn)
                        da.Fill(dtREGISTROS)
                        TOTALIZA()
                        If dg.Rows.Count = 0 Then
                            MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End Using
                End Using
            End If
            ' The dialog is disposed whether or not a search ran, so the next search starts from a
            ' fresh default instance.
            .Dispose()
        End With
    End Sub

    ''' <summary>
    ''' Edits the current order in the entry dialog that matches its emission type. It then replaces
    ''' only that row in the list with a fresh copy from the database.
    ''' </summary>
    Private Sub ModificarToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles ModificarToolStripButton.Click
        Dim REGISTRO As Integer

        If oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "ORDENES DE PAGO") Then


            If dg.CurrentRow Is Nothing Then
                MessageBox.Show("Seleccione un comprobante.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            REGISTRO = dg.CurrentRow.Cells(dgcRegistro.Name).Value

            If oORDENES_PAGO.SELECT_ANULADO(REGISTRO) Then
                MessageBox.Show("El registro está anulado. No puede modificarlo.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' Passing False counts only references that are not annulled, as the message states.
            ' Anular passes False as well, while Borrar passes True.
            If oORDENES_PAGO.SELECT_IMPUTACIONES_PAGOS_A_CUENTA_COUNT_REGISTRO_ORDEN_PAGO(REGISTRO, False) > 0 Then
                MessageBox.Show("No puede modificar porque se encontraron referencias no anuladas en imputaciones de pagos a cuenta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' Cancelado starts as False, so if the stored type matches neither case the row is
            ' still reloaded below without any dialog.
            Dim Cancelado As Boolean

            Select Case oORDENES_PAGO.SELECT_TIPO_FORMA_EMISION(REGISTRO)
                Case TiposFormaEmisionOrdenPagoENUM.PROVEEDORES
                    With frmMovimientos_ordenes_pago_grabar
                        .PARAMETRO_REGISTRO = REGISTRO
                        .ShowDialog()
                        If Not .CANCELADO Then
                            Cancelado = False
                        Else
                            Cancelado = True
                        End If
                        .Dispose()
                    End With

                Case TiposFormaEmisionOrdenPagoENUM.CUADRILLEROS
                    With frmMovimientos_ordenes_pago_grabar_cuadrillero
                        .PARAMETRO_REGISTRO = REGISTRO
                        .ShowDialog()
                        If Not .CANCELADO Then
                            Cancelado = False
                        Else
                            Cancelado = True
                        End If
                        .Dispose()
                    End With
            End Select
            ' The row is replaced in three steps: Rows.Find by the primary key, Remove, then
            ' ImportRow of the fresh copy. Importing before removing would clash with the existing
            ' REGISTRO key. bsREGISTROS.Find then reselects the row wherever the sort places it.
            If Not Cancelado Then

                Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    Using da As New SqlClient.SqlDataAdapter(oORDENES_PAGO.SQL & " WHERE ORDENES_PAGO.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND REGISTRO = " & REGISTRO, cn)
                        Dim dt As New DataTable

                        da.Fill(dt)

                        dtREGISTROS.Rows.Remove(dtREGISTROS.Rows.Find(REGISTRO))
                        dtREGISTROS.ImportRow(dt.Rows(0))

                        bsREGISTROS.Position = bsREGISTROS.Find("REGISTRO", REGISTRO)
                        TOTALIZA()
                    End Using
                End Using

            End If
        End If
    End Sub


    ''' <summary>
    ''' A second exit control in the tool strip, routed through cmdSalir_Click like F12.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        cmdSalir_Click(sender, e)
    End Sub

    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Deletes one or more selected orders, one at a time, and stops at the first order that has
    ''' references or used or cashed cheques. Orders deleted before that stop stay deleted and are
    ''' counted in the final message.
    ''' </summary>
    Private Sub BorrarToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles BorrarToolStripButton.Click
        If oSeguridad.BORRAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "ORDENES DE PAGO") Then

            If dg.CurrentRow Is Nothing And dg.SelectedRows.Count = 0 Then
                oMessageBox.MostrarError("Seleccione uno o más comprobantes.", "MOVIMIENTOS > VENTAS > FACTURACION > Borrar", "", Nothing)
                Exit Sub
            End If
            ' With nothing selected, the current row becomes the selection, so the confirmation
            ' count and the loop below have at least one row.
            If dg.SelectedRows.Count = 0 Then
                dg.CurrentRow.Selected = True
            End If
            If oMessageBox.MostrarPregunta("Está seguro que desea borrar " & dg.SelectedRows.Count & " registros ?", "MOVIMIENTOS > VENTAS > FACTURACION > Borrar", MessageBoxDefaultButton.Button2, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
            ' The count is fixed before the loop because each pass removes a row from
            ' dg.SelectedRows. Each pass therefore takes index 0, which is the next remaining
            ' selected row. For example, with three rows selected, pass 1 deletes the first and
            ' leaves two, and pass 2 takes the next.
            Dim CANTIDAD As Integer = dg.SelectedRows.Count
            Dim CONTADOR As Integer = 0
            Me.Cursor = Cursors.WaitCursor
            For I As Integer = 1 To CANTIDAD
                Dim REGISTRO As Integer = dg.SelectedRows(0).Cells(dgcRegistro.Name).Value

                ' Borrar passes True here, while Modificar and Anular pass False. The message for
                ' this check speaks of any reference in imputations of payments on account.
                If oORDENES_PAGO.SELECT_IMPUTACIONES_PAGOS_A_CUENTA_COUNT_REGISTRO_ORDEN_PAGO(REGISTRO, True) > 0 Then
                    MessageBox.Show("No puede borrar porque se encontraron referencias en imputaciones de pagos a cuenta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit For
                End If

                ' Finds the tesorería entry created for this order, by movement type ORDENES_PAGO
                ' and this local number. The three cheque checks below run on that entry.
                Dim REGISTRO_ASIENTO_TESORERIA As Integer = oASIENTOS_TESORERIA.SELECT_REGISTRO(TiposMovimientosTesoreriaENUM.ORDENES_PAGO, mDB.P_NUMERO_LOCAL, REGISTRO)

                If oASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS.SELECT_EXISTE_CHEQUES_TERCEROS_USADOS(mDB.P_NUMERO_LOCAL, REGISTRO_ASIENTO_TESORERIA) Then
                    oMessageBox.MostrarError("No se puede borrar el comprobante porque se encontraron cheques de terceros usados.", "MOVIMIENTOS > ORDENES DE PAGO > Borrar", "El sistema ha encotrado que un cheque de terceros fue usado para algún pago. Si aún desea eliminar/anular la órden de pago deberá anular o eliminar el registro de pago mencionado.", Nothing)
                    Exit For
                End If

                If oASIENTOS_TESORERIA.SELECT_EXISTE_CHEQUES_PROPIOS_DEBITADOS(mDB.P_NUMERO_LOCAL, REGISTRO_ASIENTO_TESORERIA) Then
                    oMessageBox.MostrarError("No se puede borrar el comprobante porque se encontraron cheques propios cobrados.", "MOVIMIENTOS > ORDENES DE PAGO > Borrar", "El sistema ha encontrado que un cheque incluido en esta órden de pago fue posteriormente registrado como cobrado en un asiento de tesoreria. Si aún desea eliminar/anular esta órden de pago deberá eliminar aquel asiento.", Nothing)
                    Exit For
                End If

                If oASIENTOS_TESORERIA.SELECT_EXISTE_CHEQUES_PROPIOS_ANULADOS(mDB.P_NUMERO_LOCAL, REGISTRO_ASIENTO_TESORERIA) Then
                    oMessageBox.MostrarError("No se puede borrar el comprobante porque se encontraron cheques propios anulados.", "MOVIMIENTOS > ORDENES DE PAGO > Borrar", "El sistema ha encontrado que un cheque incluido en esta órden de pago fue posteriormente anulado en un asiento de tesoreria. Si aún desea eliminar/anular esta órden de pago deberá eliminar aquel asiento.", Nothing)
                    Exit For
                End If

                CONTADOR += 1

                ' The order is deleted in the database first, with no transaction, and then the
                ' grid row is removed, which deletes the bound DataRow. AcceptChanges after the
                ' loop drops those Deleted rows from dtREGISTROS.
                oORDENES_PAGO.DELETE(REGISTRO)
                dg.Rows.Remove(dg.SelectedRows(0))
            Next
            Me.Cursor = Cursors.Default
            dtREGISTROS.AcceptChanges()
            TOTALIZA()
            ' CONTADOR counts only the orders actually deleted, so after an early stop it is lower
            ' than the confirmed count.
            oMessageBox.MostrarInformacion(CONTADOR.ToString & " registros han sido eliminados.", "MOVIMIENTOS > ORDENES DE PAGO > Borrar")

        End If
    End Sub

    Private Sub NuevoToolStripMenuItem2_Click(sender As System.Object, e As System.EventArgs) Handles NuevoToolStripMenuItem2.Click
        NuevoToolStripButton_Click(sender, e)
    End Sub


    Private Sub ModificarToolStripMenuItem2_Click(sender As System.Object, e As System.EventArgs) Handles ModificarToolStripMenuItem2.Click
        ModificarToolStripButton_Click(sender, e)
    End Sub


    Private Sub BorrarToolStripMenuItem2_Click(sender As System.Object, e As System.EventArgs) Handles BorrarToolStripMenuItem2.Click
        BorrarToolStripButton_Click(sender, e)
    End Sub


    ''' <summary>
    ''' Sums importe_total over every row in dtREGISTROS whose anulado is false, ignoring the text
    ''' filter. The count label, by contrast, shows the rows visible in the grid, so with a search
    ''' text the two describe different sets. For example, rows of 100, 250 (annulled) and -30 give
    ''' 70.00; negative orders reduce the total.
    ''' </summary>
    Private Sub TOTALIZA()
        Dim t As Decimal = 0

        For Each Registro As DataRow In dtREGISTROS.Rows
            If Not CBool(Registro.Item("anulado")) Then
                t += CDec(Registro.Item("importe_total"))
            End If
        Next

        ' The pattern gives two decimals and group separators from the current culture. For
        ' example, 1234567.5 shows as 1,234,567.50 under an English culture.
        TotalToolStripStatusLabel2.Text = Format(t, "###,###,##0.00")

        RegistrosToolStripStatusLabel.Text = dg.Rows.Count.ToString()

    End Sub

    Private Sub VinculacionesToolStripDropDownButton1_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Rewrites the payment detail of an existing order. It loads the order's current tesorería
    ''' entry into a typed dataset and lets the user edit it in the payments or collections dialog.
    ''' It then replaces the entry and the order's cash box in one transaction and refreshes the
    ''' row.
    ''' </summary>
    Private Sub RectificarPagosToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles RectificarPagosToolStripMenuItem.Click
        If oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "ORDENES DE PAGO") Then
            If dg.CurrentRow Is Nothing Then
                MessageBox.Show("Seleccione un comprobante.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Dim Registro As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value
            If oORDENES_PAGO.SELECT_ANULADO(Registro) Then
                MessageBox.Show("El comprobante está anulada.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If


            ' The stored cash box is passed to the cash-box search, and the search's result
            ' replaces it; 0 means the user cancelled, and nothing else happens. The closing
            ' number is kept as stored and reused for the new entry.
            Dim NumeroCaja As Short = oORDENES_PAGO.SELECT_NUMERO_CAJA(Registro)
            Dim NumeroCierreCaja As Integer = oORDENES_PAGO.SELECT_NUMERO_CIERRE_CAJA(Registro)
            NumeroCaja = oBuscar_numero_cajas.Buscar(False, NumeroCaja)

            If NumeroCaja <> 0 Then
                Dim cancelado As Boolean
                ' The existing entry's imputations, third-party cheques, own cheques, debit cards
                ' and IIBB retentions are read into the dataset, so the dialog opens with the
                ' current payment detail.
                Dim REGISTRO_ASIENTO_TESORERIA As Integer = oASIENTOS_TESORERIA.SELECT_REGISTRO(TiposMovimientosTesoreriaENUM.ORDENES_PAGO, mDB.P_NUMERO_LOCAL, Registro)
                Dim DATASET_ASIENTOS_TESORERA As New DataSetASIENTOS_TESORERIA

                ' The join supplies the payment type's description under the alias
                ' DESCRIPCION_TIPO_MEDIO_PAGO, next to the imputation columns.
                Using da As New SqlClient.SqlDataAdapter("SELECT *, TIPOS_MEDIO_PAGO.DESCRIPCION AS DESCRIPCION_TIPO_MEDIO_PAGO FROM ASIENTOS_TESORERIA_IMPUTACIONES INNER JOIN TIPOS_MEDIO_PAGO ON TIPOS_MEDIO_PAGO.TIPO = ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO WHERE REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND NUMERO_LOCAL = " & mDB.P_NUMERO_LOCAL & " AND REGISTRO = " & REGISTRO_ASIENTO_TESORERIA, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    da.Fill(DATASET_ASIENTOS_TESORERA.ASIENTOS_TESORERIA_IMPUTACIONES)
                End Using

                Using da As New SqlClient.SqlDataAdapter("SELECT * FROM ASIENTOS_TESORERIA_CHEQUES_TERCEROS WHERE REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND NUMERO_LOCAL = " & mDB.P_NUMERO_LOCAL & " AND REGISTRO = " & REGISTRO_ASIENTO_TESORERIA, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    da.Fill(DATASET_ASIENTOS_TESORERA.ASIENTOS_TESORERIA_CHEQUES_TERCEROS)
                End Using

                Using da As New SqlClient.SqlDataAdapter("SELECT * FROM ASIENTOS_TESORERIA_CHEQUES_PROPIOS WHERE REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND NUMERO_LOCAL = " & mDB.P_NUMERO_LOCAL & " AND REGISTRO = " & REGISTRO_ASIENTO_TESORERIA, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    da.Fill(DATASET_ASIENTOS_TESORERA.ASIENTOS_TESORERIA_CHEQUES_PROPIOS)
                End Using

                Using da As New SqlClient.SqlDataAdapter("SELECT * FROM ASIENTOS_TESORERIA_TARJETAS_DEBITO WHERE REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND NUMERO_LOCAL = " & mDB.P_NUMERO_LOCAL & " AND REGISTRO = " & REGISTRO_ASIENTO_TESORERIA, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    da.Fill(DATASET_ASIENTOS_TESORERA.ASIENTOS_TESORERIA_TARJETAS_DEBITO)
                End Using

                Dim RETENCION_PRACTICADA_GANANCIAS As TRetencionPracticadaGanancias
                Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    cn.Open()
                    Using cm As New SqlClient.SqlCommand("SELECT * FROM ASIENTOS_TESORERIA_RETENCION_PRACTICADA_GANANCIAS WHERE REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND NUMERO_LOCAL = " & mDB.P_NUMERO_LOCAL & " AND REGISTRO = " & REGISTRO_ASIENTO_TESORERIA, cn)
                        Using dr As SqlClient.SqlDataReader = cm.ExecuteReader
                            If dr.Read Then
                                RETENCION_PRACTICADA_GANANCIAS.fecha = dr("FECHA")
                                RETENCION_PRACTICADA_GANANCIAS.importe_pagos_mes = dr("IMPORTE_PAGOS_MES")
                                RETENCION_PRACTICADA_GANANCIAS.importe_retencion_acumulada_mes = dr("IMPORTE_RETENCIONES_MES")
                                RETENCION_PRACTICADA_GANANCIAS.importe_neto_orden_pago = dr("IMPORTE_NETO")
                                RETENCION_PRACTICADA_GANANCIAS.porcentaje = dr("PORCENTAJE")
                                RETENCION_PRACTICADA_GANANCIAS.importe_retencion = dr("IMPORTE_RETENCION")
                                RETENCION_PRACTICADA_GANANCIAS.importe_retenido = dr("IMPORTE_RETENIDO")
                                RETENCION_PRACTICADA_GANANCIAS.numero_certificado = dr("NUMERO_CERTIFICADO")
                                RETENCION_PRACTICADA_GANANCIAS.codigo_regimen = dr("CODIGO_REGIMEN")
                            End If

                            dr.Close()

                        End Using
                    End Using


                    ' Runs on the same connection after the reader above has been closed, since
                    ' without multiple active result sets a connection serves one open reader at a
                    ' time.
                    Using da As New SqlClient.SqlDataAdapter("SELECT * FROM ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB WHERE REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND NUMERO_LOCAL = " & mDB.P_NUMERO_LOCAL & " AND REGISTRO = " & REGISTRO_ASIENTO_TESORERIA, cn)

                        da.Fill(DATASET_ASIENTOS_TESORERA.ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB)
                    End Using
                End Using

                If oORDENES_PAGO.SELECT_NUMERO_PROVEEDOR(Registro) <> Integer.MinValue Then

                    Dim NumeroProveedor As Integer = oORDENES_PAGO.SELECT_NUMERO_PROVEEDOR(Registro)

                End If


                ' The sign of the order total picks the dialog. Above 0 it is the payments dialog
                ' with the supplier number; below 0 it is the collections dialog with the name and
                ' the total negated, so -500 is shown as 500. At exactly 0 no dialog opens and
                ' cancelado stays False, so the entry is rewritten from the loaded dataset
                ' unchanged.
                If oORDENES_PAGO.SELECT_IMPORTE_TOTAL(Registro) > 0 Then

                    With frmMovimientos_tesoreria_pagos
                        .PARAMETRO_NUMERO_PROVEEDOR = oORDENES_PAGO.SELECT_NUMERO_PROVEEDOR(Registro)
                        .PARAMETRO_NUMERO_CAJA = NumeroCaja
                        .PARAMETRO_TIPO_MOVIMIENTO = TiposMovimientosTesoreriaENUM.ORDENES_PAGO
                        .PARAMETRO_NUMERO_LOCAL_MOVIMIENTO = mDB.P_NUMERO_LOCAL
                        .PARAMETRO_REGISTRO_MOVIMIENTO = Registro
                        .PARAMETRO_ADMITE_RETENCIONES = False
                        .PARAMETRO_TOTAL_COMPROBANTE = oORDENES_PAGO.SELECT_IMPORTE_TOTAL(Registro)
                        .PARAMETRO_DATASET_ASIENTOS_TESORERIA = DATASET_ASIENTOS_TESORERA
                        .PARAMETRO_FECHA = oORDENES_PAGO.SELECT_FECHA(Registro)
                        .ShowDialog()
                        If Not .CANCELADO Then
                            DATASET_ASIENTOS_TESORERA = .PARAMETRO_DATASET_ASIENTOS_TESORERIA
                            cancelado = False
                        Else
                            cancelado = True
                        End If
                        .Dispose()
                    End With

                ElseIf oORDENES_PAGO.SELECT_IMPORTE_TOTAL(Registro) < 0 Then
                    With frmMovimientos_tesoreria_cobros
                        .PARAMETRO_NOMBRE = oORDENES_PAGO.SELECT_NOMBRE(Registro)
                        .PARAMETRO_NUMERO_CAJA = NumeroCaja
                        .PARAMETRO_TIPO_MOVIMIENTO = TiposMovimientosTesoreriaENUM.ORDENES_PAGO
                        .PARAMETRO_NUMERO_LOCAL_MOVIMIENTO = mDB.P_NUMERO_LOCAL
                        .PARAMETRO_REGISTRO_MOVIMIENTO = Registro
                        .PARAMETRO_ADMITE_RETENCIONES = False
                        .PARAMETRO_TOTAL_COMPROBANTE = oORDENES_PAGO.SELECT_IMPORTE_TOTAL(Registro) * -1
                        .PARAMETRO_ASIENTOS_TESORERIA = DATASET_ASIENTOS_TESORERA
                        .PARAMETRO_FECHA = oORDENES_PAGO.SELECT_FECHA(Registro)
                        .ShowDialog()
                        If Not .CANCELADO Then
                            DATASET_ASIENTOS_TESORERA = .PARAMETRO_ASIENTOS_TESORERIA
                            cancelado = False
                        Else
                            cancelado = True
                        End If
                        .Dispose()
                    End With

                End If

                ' Deleting the old entry, inserting the new one and updating the order's cash box
                ' share one transaction. If any step throws before Commit, disposing the
                ' connection rolls all of them back.
                If Not cancelado Then
                    Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                        cn.Open()
                        Dim TRANSACTION As SqlClient.SqlTransaction = cn.BeginTransaction

                        oASIENTOS_TESORERIA.DELETE(TRANSACTION, mDB.P_NUMERO_LOCAL, REGISTRO_ASIENTO_TESORERIA, "RECTIFICACION DE PAGO")
                        ' The new entry takes the order's own data, the chosen cash box and the
                        ' original closing number. It also takes the order total with its sign
                        ' flipped, so an order of 800 is written as -800.
                        REGISTRO_ASIENTO_TESORERIA = oASIENTOS_TESORERIA.INSERT(TRANSACTION, TiposMovimientosTesoreriaENUM.ORDENES_PAGO,
                                                                      mDB.P_NUMERO_LOCAL, Registro, Short.MinValue, oORDENES_PAGO.SELECT_FECHA(Registro), "OP", "X", oORDENES_PAGO.SELECT_NUMERO1(Registro), oORDENES_PAGO.SELECT_NUMERO2(Registro),
                                                                      oORDENES_PAGO.SELECT_NUMERO_PROVEEDOR(Registro), Integer.MinValue,
                                                                      oORDENES_PAGO.SELECT_TIPO_DOCUMENTO(Registro), oORDENES_PAGO.SELECT_NUMERO_DOCUMENTO(Registro), oORDENES_PAGO.SELECT_NOMBRE(Registro), oORDENES_PAGO.SELECT_DESCRIPCION(Registro), oORDENES_PAGO.SELECT_IMPORTE_TOTAL(Registro) * -1,
                                                                      oORDENES_PAGO.SELECT_TIPO_MONEDA(Registro), oORDENES_PAGO.SELECT_COTIZACION_MONEDA(Registro), NumeroCaja, NumeroCierreCaja, DATASET_ASIENTOS_TESORERA, Nothing, Nothing, Nothing, Nothing, Nothing)

                        oORDENES_PAGO.UPDATE_NUMERO_CAJA(TRANSACTION, Registro, NumeroCaja)
                        TRANSACTION.Commit()
                    End Using

                    ' Removing the grid row deletes the bound row, and AcceptChanges drops it, so
                    ' the fresh copy can be imported under the same REGISTRO key.
                    dg.Rows.Remove(dg.CurrentRow)
                    dtREGISTROS.AcceptChanges()

                    Using da As New SqlClient.SqlDataAdapter(oORDENES_PAGO.SQL & " WHERE ORDENES_PAGO.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND REGISTRO = " & Registro, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

                        Dim dt As New DataTable

                        da.Fill(dt)

                        dtREGISTROS.ImportRow(dt.Rows(0))

                        bsREGISTROS.Position = bsREGISTROS.Find("REGISTRO", Registro)

                        TOTALIZA()

                    End Using

                    ' The message reminds the user that only the cash box changed;
                    ' NumeroCierreCaja was written back unchanged.
                    MessageBox.Show("El registro ha sido grabado." & vbCrLf & vbCrLf & "IMPORTANTE: Note que pudo cambiar el número de caja sin embargo para cambiar el número de cierre debe hacerlo por la correspondiente opción de Cambiar el número de cierre de caja.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Sets one closing number on every selected order, or on the current one when none is
    ''' selected, in one transaction. It then reloads the whole list with SQL.
    ''' </summary>
    Private Sub CambiarNúmeroDeCierreDeCajaToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CambiarNúmeroDeCierreDeCajaToolStripMenuItem.Click
        If oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "ORDENES DE PAGO") Then

            If dg.SelectedRows.Count = 0 Then
                If IsNothing(dg.CurrentRow) Then
                    oMessageBox.MostrarError("Seleccione un registro.", "MOVIMIENTOS > ORDENES PAGO", "", Nothing)
                    Exit Sub
                Else
                    dg.CurrentRow.Selected = True
                End If
            End If

            ' REGISTRO keeps the current row only so it can be reselected after the reload.
            Dim REGISTRO As Integer = 0

            If Not IsNothing(dg.CurrentRow) Then
                REGISTRO = dg.CurrentRow.Cells(dgcRegistro.Name).Value
            Else
                REGISTRO = 0
            End If


            ' InputBox returns an empty string when the user cancels, which ends the action. Any
            ' text that is not a whole number is rejected, for example "12a", while the default
            ' "0" is accepted and written.
            Dim Valor As String = InputBox("INGRESE EL Nº DE CIERRE", "ATENCION", "0")
            If Valor <> "" Then
                Dim NUMERO_CIERRE_CAJA As Integer

                If Integer.TryParse(Valor, NUMERO_CIERRE_CAJA) = False Then
                    oMessageBox.MostrarError("Número inválido.", "MOVIMIENTOS > ORDENES DE PAGO > Modificar número de cierre de caja.", "", Nothing)
                    Exit Sub
                End If

                Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    cn.Open()
                    Dim tr As SqlClient.SqlTransaction = cn.BeginTransaction

                    ' All selected rows get the same number inside tr. Either all updates commit,
                    ' or, if one throws, none do once the connection is disposed.
                    For Each row As DataGridViewRow In dg.SelectedRows
                        Dim RegistroFila As Integer = row.Cells(dgcRegistro.Name).Value

                        oORDENES_PAGO.UPDATE_NUMERO_CIERRE_CAJA(tr, RegistroFila, NUMERO_CIERRE_CAJA)

                    Next
                    tr.Commit()

                    ' The reload reuses the open connection and the last list query in SQL, so the
                    ' list keeps its period or search.
                    Using da As New SqlClient.SqlDataAdapter(SQL, cn)
                        dtREGISTROS.Rows.Clear()
                        da.Fill(dtREGISTROS)
                        TOTALIZA()
                        bsREGISTROS.Position = bsREGISTROS.Find("REGISTRO", REGISTRO)
                    End Using
                End Using

                MessageBox.Show("El registro ha sido grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
    End Sub

    Private Sub AnularToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub RevertirAnularToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Same pattern as the closing-number change, except the value comes from the cash-box search
    ''' instead of an input box, and a result of 0 cancels.
    ''' </summary>
    Private Sub CambiarNúmeroDeCajaToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CambiarNúmeroDeCajaToolStripMenuItem.Click
        If oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "ORDENES DE PAGO") Then
            If dg.SelectedRows.Count = 0 Then
                If IsNothing(dg.CurrentRow) Then
                    oMessageBox.MostrarError("Seleccione un registro.", "MOVIMIENTOS > ORDENES PAGO", "", Nothing)
                    Exit Sub
                Else
                    dg.CurrentRow.Selected = True
                End If
            End If

            Dim REGISTRO As Integer = 0

            If Not IsNothing(dg.CurrentRow) Then
                REGISTRO = dg.CurrentRow.Cells(dgcRegistro.Name).Value
            Else
                REGISTRO = 0
            End If

            ' Buscar returns 0 on cancel; otherwise the chosen number is read from NUMERO.
            If oBuscar_numero_cajas.Buscar(False, 0) <> 0 Then
                Dim NumeroCaja As Short = oBuscar_numero_cajas.NUMERO

                Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    cn.Open()
                    Dim tr As SqlClient.SqlTransaction = cn.BeginTransaction

                    For Each row As DataGridViewRow In dg.SelectedRows
                        Dim RegistroFila As Integer = row.Cells(dgcRegistro.Name).Value

                        oORDENES_PAGO.UPDATE_NUMERO_CAJA(tr, RegistroFila, NumeroCaja)

                    Next
                    tr.Commit()

                    Using da As New SqlClient.SqlDataAdapter(SQL, cn)
                        dtREGISTROS.Rows.Clear()
                        da.Fill(dtREGISTROS)
                        TOTALIZA()
                        bsREGISTROS.Position = bsREGISTROS.Find("REGISTRO", REGISTRO)
                    End Using
                End Using

                MessageBox.Show("El registro ha sido grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Shows the documents linked to the current order. The dialog receives the order's REGISTRO
    ''' through VinculacionesORDENES_PAGO before it opens.
    ''' </summary>
    Private Sub VinculacionesToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs)
        If dg.CurrentRow Is Nothing Then
            MessageBox.Show("Seleccione un comprobante.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim REGISTRO As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value
        With frmGlobalConsultaComprobantesVinculadosCOMPRAS
            .VinculacionesORDENES_PAGO(REGISTRO)
            .ShowDialog()
            .Dispose()
        End With
    End Sub

    ''' <summary>
    ''' The dialog works on the tesorería entry, not on the order, so the order's REGISTRO is first
    ''' translated into that entry's local number and REGISTRO.
    ''' </summary>
    Private Sub ConsultaMediosPagoToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ConsultaMediosPagoToolStripMenuItem.Click
        If IsNothing(dg.CurrentRow) Then
            MessageBox.Show("Seleccione un registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim REGISTRO As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value
        With frmMovimientos_ordenes_pago_consulta_medios_pago
            .PARAMETRO_NUMERO_LOCAL = oASIENTOS_TESORERIA.SELECT_NUMERO_LOCAL(TiposMovimientosTesoreriaENUM.ORDENES_PAGO, mDB.P_NUMERO_LOCAL, REGISTRO)
            .PARAMETRO_REGISTRO = oASIENTOS_TESORERIA.SELECT_REGISTRO(TiposMovimientosTesoreriaENUM.ORDENES_PAGO, mDB.P_NUMERO_LOCAL, REGISTRO)
            .ShowDialog()
            .Dispose()
        End With
    End Sub


    ''' <summary>
    ''' Passes the order's own REGISTRO, unlike the payment-method and retention views, which
    ''' receive the tesorería entry.
    ''' </summary>
    Private Sub ImputacionesDesdeOtrosToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ImputacionesDesdeOtrosToolStripMenuItem.Click
        If IsNothing(dg.CurrentRow) Then
            oMessageBox.MostrarError("Seleccione un registro.", "MOVIMIENTOS > ORDENES PAGO > Imputaciones desde otros", "", Nothing)
            Exit Sub
        End If


        Dim REGISTRO As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value
        With frmMovimientos_ordenes_pago_imputacion_desde_otras_op
            .PARAMETRO_REGISTRO = REGISTRO
            .ShowDialog()
            .Dispose()
        End With
    End Sub

    ''' <summary>
    ''' Counterpart of the previous item, with the same precondition of a current row and the
    ''' order's own REGISTRO.
    ''' </summary>
    Private Sub ImputacionHaciaOtrosToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ImputacionHaciaOtrosToolStripMenuItem.Click
        If IsNothing(dg.CurrentRow) Then
            oMessageBox.MostrarError("Seleccione un registro.", "MOVIMIENTOS > ORDENES PAGO > Imputaciones hacia otros", "", Nothing)
            Exit Sub
        End If

        Dim REGISTRO As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value
        With frmMovimientos_ordenes_pago_imputacion_hacia_otras_op
            .PARAMETRO_REGISTRO = REGISTRO
            .ShowDialog()
            .Dispose()
        End With
    End Sub

    ''' <summary>
    ''' The IIBB retention view receives the REGISTRO of the tesorería entry created for this order,
    ''' not the order's REGISTRO.
    ''' </summary>
    Private Sub RetencionesToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles RetencionesToolStripMenuItem.Click
        If IsNothing(dg.CurrentRow) Then
            MessageBox.Show("Seleccione un registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim REGISTRO_ASIENTO_TESORERIA As Integer = oASIENTOS_TESORERIA.SELECT_REGISTRO(TiposMovimientosTesoreriaENUM.ORDENES_PAGO, mDB.P_NUMERO_LOCAL, dg.CurrentRow.Cells(dgcRegistro.Name).Value)

        With frmMovimientos_tesoreria_ordenes_pago_retenciones_iibb
            .PARAMETRO_REGISTRO = REGISTRO_ASIENTO_TESORERIA
            .ShowDialog()
            .Dispose()
        End With
    End Sub


    ''' <summary>
    ''' Builds a DataView RowFilter. Single quotes are doubled, and [, * and % are wrapped in
    ''' brackets so they match literally; the text then goes inside a contains pattern. For example,
    ''' O'Neil% becomes TEXTO_BUSCAR LIKE '%O''Neil[%]%', and empty text becomes LIKE '%%'. TOTALIZA
    ''' is not run here, so the total still covers every loaded row.
    ''' </summary>
    Private Sub txtBuscar_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBuscar.TextChanged
        Dim strFiltro As String = "TEXTO_BUSCAR LIKE '%" & txtBuscar.Text.Replace("'", "''").Replace("[", "[[]").Replace("*", "[*]").Replace("%", "[%]") & "%'"
        bsREGISTROS.Filter = strFiltro
    End Sub

    ''' <summary>
    ''' Each keystroke goes through KeyPressed with NumerosLetras before it reaches the box.
    ''' </summary>
    Private Sub txtBuscar_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBuscar.KeyPress
        KeyPressed(e, KeyPressedENUM.NumerosLetras)

    End Sub

    ''' <summary>
    ''' Marks the current order as annulled after the same reference and cheque checks that Borrar
    ''' uses. It then updates only the grid cell instead of reloading the row.
    ''' </summary>
    Private Sub AnularToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AnularToolStripMenuItem.Click
        If oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "ORDENES DE PAGO") Then
            If dg.CurrentRow Is Nothing Then
                MessageBox.Show("Seleccione un comprobante.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Dim Registro As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value

            If oORDENES_PAGO.SELECT_ANULADO(Registro) Then
                MessageBox.Show("El registro estaba anulado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            If oORDENES_PAGO.SELECT_IMPUTACIONES_PAGOS_A_CUENTA_COUNT_REGISTRO_ORDEN_PAGO(Registro, False) > 0 Then
                MessageBox.Show("No puede anular porque se encontraron referencias no anuladas en imputaciones de pagos a cuenta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Dim REGISTRO_ASIENTO_TESORERIA As Integer = oASIENTOS_TESORERIA.SELECT_REGISTRO(TiposMovimientosTesoreriaENUM.ORDENES_PAGO, mDB.P_NUMERO_LOCAL, Registro)

            If oASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS.SELECT_EXISTE_CHEQUES_TERCEROS_USADOS(mDB.P_NUMERO_LOCAL, REGISTRO_ASIENTO_TESORERIA) Then
                oMessageBox.MostrarError("No se puede borrar el comprobante porque se encontraron cheques de terceros usados.", "MOVIMIENTOS > ORDENES DE PAGO > Borrar", "El sistema ha encotrado que un cheque de terceros fue usado para algún pago. Si aún desea eliminar/anular la órden de pago deberá anular o eliminar el registro de pago mencionado.", Nothing)
                Exit Sub
            End If

            If oASIENTOS_TESORERIA.SELECT_EXISTE_CHEQUES_PROPIOS_DEBITADOS(mDB.P_NUMERO_LOCAL, REGISTRO_ASIENTO_TESORERIA) Then
                oMessageBox.MostrarError("No se puede borrar el comprobante porque se encontraron cheques propios cobrados.", "MOVIMIENTOS > ORDENES DE PAGO > Borrar", "El sistema ha encontrado que un cheque incluido en esta órden de pago fue posteriormente registrado como cobrado en un asiento de tesoreria. Si aún desea eliminar/anular esta órden de pago deberá eliminar aquel asiento.", Nothing)
                Exit Sub
            End If

            If oASIENTOS_TESORERIA.SELECT_EXISTE_CHEQUES_PROPIOS_ANULADOS(mDB.P_NUMERO_LOCAL, REGISTRO_ASIENTO_TESORERIA) Then
                oMessageBox.MostrarError("No se puede borrar el comprobante porque se encontraron cheques propios anulados.", "MOVIMIENTOS > ORDENES DE PAGO > Borrar", "El sistema ha encontrado que un cheque incluido en esta órden de pago fue posteriormente anulado en un asiento de tesoreria. Si aún desea eliminar/anular esta órden de pago deberá eliminar aquel asiento.", Nothing)
                Exit Sub
            End If

            If MessageBox.Show("Ha seleccionado anular el registro. Está seguro?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then Exit Sub

            Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                cn.Open()
                Dim tr As SqlClient.SqlTransaction = cn.BeginTransaction

                ' The annulment date is Date.Today on the client machine.
                oORDENES_PAGO.UPDATE_ANULAR(tr, Registro, Date.Today)

                tr.Commit()

            End Using

            ' Only the anulado cell is changed locally, and the other columns keep their loaded
            ' values until the next reload. TOTALIZA then recomputes the total and the count.
            dg.CurrentRow.Cells("dgcAnulado").Value = True
            TOTALIZA()
            MessageBox.Show("El registro ha sido anulado igual que los movimientos de Tesorería.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    ''' <summary>
    ''' Undoes an annulment. It is refused when the order is not annulled, or when COUNT_ANULADOS
    ''' finds annulled orders in imputations of payments on account.
    ''' </summary>
    Private Sub RevertirAnuladoToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles RevertirAnuladoToolStripMenuItem.Click
        If oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "ORDENES DE PAGO") Then
            If dg.CurrentRow Is Nothing Then
                MessageBox.Show("Seleccione un comprobante.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Dim Registro As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value
            If Not oORDENES_PAGO.SELECT_ANULADO(Registro) Then
                MessageBox.Show("El registro no estaba anulado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            If oORDENES_PAGO.SELECT_IMPUTACIONES_PAGOS_A_CUENTA_COUNT_ANULADOS(Registro) > 0 Then
                MessageBox.Show("No puede revertir lo anulado porque se encontraron ordenes de pago anuladas en imputaciones de pagos a cuenta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            If MessageBox.Show("Ha seleccionado revertir anular. Está seguro?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then Exit Sub

            Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                cn.Open()
                Dim tr As SqlClient.SqlTransaction = cn.BeginTransaction

                oORDENES_PAGO.UPDATE_REVERTIR_ANULAR(tr, Registro)

                tr.Commit()

            End Using

            ' As in Anular, the grid cell is set directly rather than reloading the row.
            dg.CurrentRow.Cells("dgcAnulado").Value = False
            TOTALIZA()
            MessageBox.Show("El registro ha sido restablecido igual que los movimientos de Tesorería.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Passes the user's name as the key. The next two items call RestablecerVista with the user's
    ''' name, or with "DEFAULT", the key used at Load.
    ''' </summary>
    Private Sub VerGuardarCuadriculaToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles VerGuardarCuadriculaToolStripMenuItem.Click
        GuardarVista(dg, NOMBRE_VISTA, mDB.USUARIO)
    End Sub

    Private Sub VerCuadricualaUsuarioToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles VerCuadricualaUsuarioToolStripMenuItem.Click
        RestablecerVista(dg, NOMBRE_VISTA, mDB.USUARIO)
    End Sub

    Private Sub VerCuadriculaPredeterminadaToolStripMenuItem2_Click(sender As System.Object, e As System.EventArgs) Handles VerCuadriculaPredeterminadaToolStripMenuItem2.Click
        RestablecerVista(dg, NOMBRE_VISTA, "DEFAULT")
    End Sub

    ''' <summary>
    ''' Assigns one accounting code from the account search to every selected order, or to the
    ''' current one when none is selected, in one transaction. It then reloads the list with SQL and
    ''' reselects the current order.
    ''' </summary>
    Private Sub ModificarImputaciónContableToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ModificarImputaciónContableToolStripMenuItem.Click
        Dim Registro As Integer

        If oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "ORDENES DE PAGO") Then
            If dg.SelectedRows.Count = 0 Then
                If dg.CurrentRow Is Nothing Then
                    oMessageBox.MostrarError("Seleccione un registro.", "MOVIMIENTOS > ORDENS PAGO", "", Nothing)
                    Exit Sub
                Else
                    dg.CurrentRow.Selected = True
                End If
            End If

            If Not dg.CurrentRow Is Nothing Then
                Registro = dg.CurrentRow.Cells(dgcRegistro.Name).Value
            Else
                Registro = 0
            End If

            ' Buscar returns an empty string when no account was chosen. Otherwise the code is
            ' read from CODIGO.
            If oBuscar_cuenta_contable.Buscar() <> "" Then
                Dim CodigoImputacionContable As String = oBuscar_cuenta_contable.CODIGO

                Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    cn.Open()
                    Dim tr As SqlClient.SqlTransaction = cn.BeginTransaction

                    For Each row As DataGridViewRow In dg.SelectedRows
                        ' Each row's REGISTRO is held in PUNTO_VENTA and passed to
                        ' UPDATE_CODIGO_IMPUTACION as the order to update.
                        Dim PUNTO_VENTA As Integer = row.Cells(dgcRegistro.Name).Value

                        oORDENES_PAGO.UPDATE_CODIGO_IMPUTACION(tr, PUNTO_VENTA, CodigoImputacionContable)

                    Next
                    tr.Commit()

                    ' As in the cash-box and closing-number changes, the commit comes first and
                    ' then the same list query reloads on the open connection.
                    Using da As New SqlClient.SqlDataAdapter(SQL, cn)
                        dtREGISTROS.Rows.Clear()
                        da.Fill(dtREGISTROS)
                        TOTALIZA()
                        bsREGISTROS.Position = bsREGISTROS.Find("REGISTRO", Registro)
                    End Using
                End Using

                oMessageBox.MostrarInformacion("El registro ha sido actualizado", "MOVIMIENTOS > RECIBOS")
            End If

        End If
    End Sub

#End Region

End Class
