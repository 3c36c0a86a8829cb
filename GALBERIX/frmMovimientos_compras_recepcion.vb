' Lists purchase reception records for the current company in a grid and lets the user add, edit,
' delete, print and filter them. The constructor fills the shared dtRegistros table with today's
' receptions and binds it to the grid dg through bsRegistros. Every date filter and the
' parameterized search clear that table and refill it from the database. Adding and editing open
' the recording dialog, then read back only the saved record and merge it into the table. Each
' change ends with TOTALIZA so the status bar count matches the grid.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports ZenlaNix
Imports Fenix_Seguridad_SQLServer_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmMovimientos_compras_recepcion
    ''' <summary>
    ''' In-memory copy of the listed receptions, keyed by the "registro" column so single rows can
    ''' be found, replaced or removed after add, edit and delete.
    ''' </summary>
    Private dtRegistros As New DataTable
    ''' <summary>
    ''' Sits between dtRegistros and the grid, so sorting and position lookups act on the sorted
    ''' view and not on raw table order.
    ''' </summary>
    Private bsRegistros As New BindingSource
    ''' <summary>
    ''' Key under which this grid's layout is saved and restored for each user.
    ''' </summary>
    Private NOMBRE_VISTA As String = "Movimientos_compras_recepcion"

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Mostrar las columnas de usuario / supervisor si existe el grupo "SUPERVISOR" en la tabla seguridad_usuarios_grupos 
        If oSEGURIDAD_USUARIOS_GRUPOS.EXISTE(mDB.USUARIO, "SUPERVISORES") Then
            dgcF_alta.Visible = True
            dgcF_modi.Visible = True
            dgcUsuario.Visible = True
        Else
            dgcF_alta.Visible = False
            dgcF_modi.Visible = False
            dgcUsuario.Visible = False
        End If

        Using oconexion As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            oconexion.Open()

            ' Primero la seleccion
            Dim sql As String

            ' MOSTRAR LOS REGISTROS DE HOY
            sql = oCOMPRAS_RECEPCION.SQL & " WHERE COMPRAS_RECEPCION.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND FECHA_RECEPCION = '" & Format(Date.Today, "yyyyMMdd") & "'"

            Using oDataAdapter As New SqlClient.SqlDataAdapter(sql, oconexion)

                oDataAdapter.Fill(dtRegistros)
                ' The primary key is what lets Rows.Find locate a record by number when editing
                ' and deleting, and it makes ImportRow reject a second row with the same number.
                dtRegistros.PrimaryKey = {dtRegistros.Columns("registro")}
                bsRegistros.DataSource = dtRegistros
                ' Keeps the grid ordered by reception date and then creation time, including rows
                ' added later by ImportRow.
                bsRegistros.Sort = "FECHA_RECEPCION, F_ALTA"

                ' Only the columns defined on the grid are shown, not one per column returned by
                ' the query.
                dg.AutoGenerateColumns = False
                dg.DataSource = bsRegistros

            End Using
        End Using
        Call TOTALIZA()
    End Sub

    ''' <summary>
    ''' Insert starts a new reception through the same path as the menu item, so the permission
    ''' check still applies.
    ''' </summary>
    Private Sub frmMovimientos_compras_recepcion_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Acciones
        If e.KeyCode = Keys.Insert Then
            Call NuevoFEToolStripMenuItem2_Click(sender, e) ' Nuevo
        End If

    End Sub
    ''' <summary>
    ''' In MDI mode the form is placed at the top-left and maximized if configured; otherwise it
    ''' gets the standard size and opens 110 pixels below the menu form.
    ''' </summary>
    Private Sub frmIVAMomimientosComprasFacturas1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If oConfiguracionLocal.INTERFAZ_MDI = True Then
            Me.Top = 0
            Me.Left = 0
            If oConfiguracionLocal.FORMS_MAXIMIZED = True Then
                Me.WindowState = FormWindowState.Maximized
            End If
        Else
            Me.Height = mCONSTANTES._HEIGHT_VENTANA
            Me.Width = mCONSTANTES._WIDTH_VENTANA
            Me.Top = frmMenu.Top + 110
            Me.Left = frmMenu.Left
        End If

    End Sub

    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub
    Private Sub SalirToolStripButton_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton.Click
        Call cmdSalir_Click(sender, e)
    End Sub


    ''' <summary>
    ''' Creation needs the add permission, a facturation control type and a warehouse number before
    ''' the recording dialog opens; cancelling either prompt ends the operation with nothing saved.
    ''' </summary>
    Private Sub NuevoToolStripButton2_Click(sender As Object, e As EventArgs) Handles NuevoFEToolStripButton1.Click
        If oSeguridad.AGREGAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "RECEPCION DE COMPRA") Then
            Dim parametroTipoControlFacturacion As TiposControlFacturacionRemitoENUM
            ' ver si se pide el tipo de control de facturacion
            parametroTipoControlFacturacion = oTABLA_CUITS.SELECT_TIPO_CONTROL_FACTURACION_RECEPCION_COMPRA(mDB.REGISTRO_CUIT)
            ' A stored type of 0 means the company has none configured, so the user picks one; a
            ' chosen type of 0 means the user cancelled.
            If oTABLA_CUITS.SELECT_TIPO_CONTROL_FACTURACION_RECEPCION_COMPRA(mDB.REGISTRO_CUIT) = 0 Then

                Call oBuscar_tipo_control_facturacion_remito.Buscar(0, True)
                If oBuscar_tipo_control_facturacion_remito.tipo = 0 Then
                    Exit Sub
                Else
                    parametroTipoControlFacturacion = oBuscar_tipo_control_facturacion_remito.tipo
                End If
            End If

            Dim parametroNumeroAlmacen As Int16
            ' ver si se esta definido el numero almacen 
            If oConfiguracionLocalEmpresa.NUMERO_ALMACEN <> Short.MinValue Then
                parametroNumeroAlmacen = oConfiguracionLocalEmpresa.NUMERO_ALMACEN
            Else
                ' Verifica con que numero almacen se va a trabajar
                Call oBuscar_numero_almacen.Buscar(Short.MinValue)
                If oBuscar_numero_almacen.NUMERO = 0 Then
                    Exit Sub
                Else
                    parametroNumeroAlmacen = oBuscar_numero_almacen.NUMERO
                End If
            End If

            Dim registro As Long
            Dim cancelado As Boolean
            ' Uses the dialog's default instance; Dispose at the end means the next use gets a
            ' fresh form with no leftover parameters or results.
            With frmMovimientos_compras_recepcion_grabar
                .PARAMETRO_TIPO_CONTROL_FACTURACION = parametroTipoControlFacturacion
                .PARAMETRO_NUMERO_ALMACEN = parametroNumeroAlmacen
                .ShowDialog()
                If .CANCELADO = False Then
                    registro = .registro_recepcion_compra
                    cancelado = False
                Else
                    cancelado = True
                End If
                .Dispose()
            End With


            ' Only the new record is read back, not the whole list, so the current filter and the
            ' other rows stay as they are.
            If cancelado = False Then
                Using oConexion As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    Dim sql = oCOMPRAS_RECEPCION.SQL & " WHERE COMPRAS_RECEPCION.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND COMPRAS_RECEPCION.REGISTRO = " & registro

                    Using oDataAdapter As New SqlClient.SqlDataAdapter(sql, oConexion)
                        Dim dtTemporal As New DataTable
                        oDataAdapter.Fill(dtTemporal)
                        ' ImportRow copies the fetched row into the shared table, and the sort on
                        ' bsRegistros places it in order.
                        dtRegistros.ImportRow(dtTemporal.Rows(0))
                        ' Find searches the sorted view, so the index it returns moves the grid
                        ' selection onto the newly added record.
                        bsRegistros.Position = bsRegistros.Find("REGISTRO", registro)
                        Call TOTALIZA()

                    End Using
                End Using
            End If
        End If
    End Sub


    ''' <summary>
    ''' Each filter clears the table before Fill; otherwise rows from the earlier result would stay
    ''' and rows with the same key would be merged.
    ''' </summary>
    Private Sub FiltroHoyToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles FiltroHoyToolStripMenuItem.Click
        ' MOSTRAR LOS REGISTROS DE HOY
        Using oconexion As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            oconexion.Open()


            Dim sql As String
            sql = oCOMPRAS_RECEPCION.SQL & " WHERE COMPRAS_RECEPCION.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND FECHA_RECEPCION = '" & Format(Date.Today, "yyyyMMdd") & "'"

            Using odataAdapter As New SqlClient.SqlDataAdapter(sql, oconexion)
                dtRegistros.Rows.Clear()
                odataAdapter.Fill(dtRegistros)
                ' TOTALIZA runs first, so the count on the status bar is already updated when the
                ' empty-result message appears.
                Call TOTALIZA()
                If dg.Rows.Count = 0 Then
                    MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End Using
        End Using
    End Sub

    Private Sub FiltroEstaSemanaToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles FiltroEstaSemanaToolStripMenuItem.Click
        dtRegistros.Rows.Clear()
        Using oConexion As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            oConexion.Open()

            Dim sql As String
            ' DayOfWeek counts Sunday as 0, so the range runs from Sunday to Saturday. DateSerial
            ' moves day numbers below 1 into the previous month: on Wednesday the 2nd, 2 - 3 = -1
            ' gives the 30th of a 31-day previous month.
            sql = oCOMPRAS_RECEPCION.SQL & " WHERE COMPRAS_RECEPCION.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND COMPRAS_RECEPCION.FECHA_RECEPCION >= '" &
                Format(DateSerial(Date.Today.Year, Date.Today.Month, Date.Today.Day - Date.Today.DayOfWeek), "yyyyMMdd") & "' AND COMPRAS_RECEPCION.FECHA_RECEPCION <= '" &
                Format(DateSerial(Date.Today.Year, Date.Today.Month, Date.Today.Day - Date.Today.DayOfWeek + 6), "yyyyMMdd") & "'"

            Using odataAdapter As New SqlClient.SqlDataAdapter(sql, oConexion)
                dtRegistros.Rows.Clear()
                odataAdapter.Fill(dtRegistros)
                Call TOTALIZA()
                If dg.Rows.Count = 0 Then
                    MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End Using
        End Using
    End Sub

    Private Sub FiltroEsteMesToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles FiltroEsteMesToolStripMenuItem.Click
        dtRegistros.Rows.Clear()
        Using oConexion As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            oConexion.Open()

            Dim sql As String
            ' Day 0 of the next month is the last day of this month. In February 2024,
            ' DateSerial(2024, 3, 0) gives the 29th, and in December month 13 rolls over to give
            ' the 31st.
            sql = oCOMPRAS_RECEPCION.SQL & " WHERE COMPRAS_RECEPCION.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND COMPRAS_RECEPCION.FECHA_RECEPCION >= '" &
                Format(DateSerial(Date.Today.Year, Date.Today.Month, 1), "yyyyMMdd") & "' AND COMPRAS_RECEPCION.FECHA_RECEPCION <= '" &
                Format(DateSerial(Date.Today.Year, Date.Today.Month + 1, 0), "yyyyMMdd") & "'"

            Using odataAdapter As New SqlClient.SqlDataAdapter(sql, oConexion)
                dtRegistros.Rows.Clear()
                odataAdapter.Fill(dtRegistros)
                Call TOTALIZA()
                If dg.Rows.Count = 0 Then
                    MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End Using
        End Using
    End Sub

    Private Sub FiltroEsteAñoToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles FiltroEsteAñoToolStripMenuItem.Click
        dtRegistros.Rows.Clear()
        Using oConexion As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            oConexion.Open()

            Dim sql As String
            sql = oCOMPRAS_RECEPCION.SQL & " WHERE COMPRAS_RECEPCION.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND COMPRAS_RECEPCION.FECHA_RECEPCION >= '" &
                Format(DateSerial(Date.Today.Year, 1, 1), "yyyyMMdd") & "' AND COMPRAS_RECEPCION.FECHA_RECEPCION <= '" &
                Format(DateSerial(Date.Today.Year, 12, 31), "yyyyMMdd") & "'"

            Using odataAdapter As New SqlClient.SqlDataAdapter(sql, oConexion)
                dtRegistros.Rows.Clear()
                odataAdapter.Fill(dtRegistros)
                Call TOTALIZA()

                If dg.Rows.Count = 0 Then
                    MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' The search dialog supplies the rest of the WHERE clause, joined after AND, so it must be a
    ''' complete condition; the company filter is always added in front of it.
    ''' </summary>
    Private Sub EstablecerFiltroToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles BuscarParametrizadoToolStripMenuItem.Click
        With frmBuscar_compras_recepcion1

            .ShowDialog()

            If .CANCELADO = False Then
                dtRegistros.Rows.Clear()
                Using oConexion As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    oConexion.Open()

                    Dim sql As String
                    sql = oCOMPRAS_RECEPCION.SQL & " WHERE COMPRAS_RECEPCION.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND " & .SQL_WHERE

                    Using odataAdapter As New SqlClient.SqlDataAdapter(sql, oConexion)
                        dtRegistros.Rows.Clear()
                        odataAdapter.Fill(dtRegistros)
                        Call TOTALIZA()
                        If dg.Rows.Count = 0 Then
                            MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End Using
                End Using
            End If

            ' Disposed whether or not the search was cancelled, so the next search opens a fresh
            ' dialog.
            .Dispose()
        End With
    End Sub


    ''' <summary>
    ''' Counts the rows in the grid, not in the table, so it shows what the user can see.
    ''' </summary>
    Private Sub TOTALIZA()
        Me.RegistrosToolStripStatusLabel.Text = "REGISTROS: " & dg.Rows.Count.ToString

    End Sub

    Private Sub NuevoFEToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles NuevoFEToolStripMenuItem2.Click
        Call NuevoToolStripButton2_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Editing needs the modify permission and a selected row; after a save, only that record is
    ''' fetched again and replaces its old copy.
    ''' </summary>
    Private Sub ModificarToolStripButton1_Click(sender As Object, e As EventArgs) Handles ModificarToolStripButton1.Click
        If oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "RECEPCION DE COMPRA") Then
            If IsNothing(dg.CurrentRow) Then
                MessageBox.Show("Seleccione un registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' The record number comes from the grid's registro column, not from the current
            ' position, so it stays correct while the grid is sorted.
            Dim registro_recepcion As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value

            With frmMovimientos_compras_recepcion_grabar
                .PARAMETRO_REGISTRO = registro_recepcion
                .ShowDialog()
                If .CANCELADO = False Then
                    Using oConexion As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                        Dim sql = oCOMPRAS_RECEPCION.SQL & " WHERE COMPRAS_RECEPCION.REGISTRO_CUIT = " &
                            mDB.REGISTRO_CUIT & " AND REGISTRO = " & registro_recepcion

                        Using oDataAdapter As New SqlClient.SqlDataAdapter(sql, oConexion)

                            Dim dtTemporal As New DataTable
                            oDataAdapter.Fill(dtTemporal)
                            ' The old row must be removed before the import, because the primary
                            ' key rejects a second row with the same record number.
                            dtRegistros.Rows.Remove(dtRegistros.Rows.Find(registro_recepcion))
                            dtRegistros.ImportRow(dtTemporal.Rows(0))
                            ' The dialog's PARAMETRO_REGISTRO is still readable here because the
                            ' form is disposed only after this block.
                            bsRegistros.Position = bsRegistros.Find("REGISTRO", .PARAMETRO_REGISTRO)
                            Call TOTALIZA()

                        End Using
                    End Using
                End If
                .Dispose()
            End With
        End If
    End Sub


    ''' <summary>
    ''' Deletion needs the delete permission and a selected row, is blocked while purchase invoices
    ''' still refer to the reception, and asks for confirmation with No as the default button.
    ''' </summary>
    Private Sub BorrarToolStripButton1_Click(sender As Object, e As EventArgs) Handles BorrarToolStripButton1.Click
        If oSeguridad.BORRAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "RECEPCION DE COMPRA") Then
            If dg.CurrentRow Is Nothing Then
                MessageBox.Show("Seleccione un comprobante.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Dim registro_recepcion As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value

            If oCOMPRAS_FACTURAS_RECEPCION.EXISTE_REGISTRO_RECEPCION(registro_recepcion) Then
                oMessageBox.MostrarError("No puede borrar porque existen referencias en comprobantes de compra.", "MOVIMIENTOS > COMPRAS > RECEPCION", "", Nothing)
                Exit Sub
            End If

            If MessageBox.Show("Está seguro que desea borrar el registro?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = vbNo Then
                Exit Sub
            End If

            ' The delete runs in a transaction committed only on success; if DELETE fails,
            ' disposing the connection discards the uncommitted transaction and the local row is
            ' kept.
            Using oConexion As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                oConexion.Open()
                Dim oTransaction As SqlClient.SqlTransaction = oConexion.BeginTransaction
                oCOMPRAS_RECEPCION.DELETE(oTransaction, registro_recepcion)
                oTransaction.Commit()
            End Using

            ' The local row is removed only after the commit, so the grid matches the database.
            Dim row As DataRow = dtRegistros.Rows.Find(registro_recepcion)
            dtRegistros.Rows.Remove(row)
            dtRegistros.AcceptChanges()
            Call TOTALIZA()

            MessageBox.Show("Los registros han sido borrados.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub ImprimirToolStripButton_Click(sender As Object, e As EventArgs) Handles ImprimirToolStripButton.Click
        If oSeguridad.IMPRIMIR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "FACTURAS DE VENTA") = False Then
            Exit Sub
        End If
        If IsNothing(dg.CurrentRow) Then
            MessageBox.Show("Seleccione la factura que desea imprimir.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' The record number comes from the selected row, and Convert turns the cell value into an
        ' Integer report parameter.
        Dim registro As Integer = Convert.ToInt32(dg.CurrentRow.Cells.Item(dgcRegistro.Name).Value)

        Dim r As New crRecepcion_compra
        ' The report's first data connection is pointed at the current server and database with
        ' the application's login, and VerifyDatabase checks it before the parameters are set.
        r.DataSourceConnections.Item(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        r.DataSourceConnections.Item(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)
        r.VerifyDatabase()
        ' The company and record parameters limit the report to the selected reception; the
        ' product name is passed as text for the report.
        r.SetParameterValue("REGISTRO_CUIT", mDB.REGISTRO_CUIT)
        r.SetParameterValue("REGISTRO", registro)
        r.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)
        frmReportesViewer.crv.ReportSource = r
        frmReportesViewer.Text = Me.Text
        frmReportesViewer.ShowDialog()
        frmReportesViewer.Dispose()
        ' Resets the cursor after the viewer closes, in case loading the report changed it.
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Needs the same modify permission as editing and opens the facturation control dialog for the
    ''' selected reception; the list is not reloaded afterwards.
    ''' </summary>
    Private Sub FacturaciónToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CantidadFacturadoToolStripMenuItem.Click
        If oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "RECEPCION DE COMPRA") = False Then
            Exit Sub
        End If
        If dg.CurrentRow Is Nothing Then
            MessageBox.Show("Seleccione un comprobante.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim registro As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value
        With frmMovimientos_compras_recepcion_control_facturacion
            .PARAMETRO_REGISTRO = registro
            .ShowDialog()
            .Dispose()
        End With

    End Sub
    Private Sub VerGuardarCuadriculaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VerGuardarCuadriculaToolStripMenuItem.Click
        ' Saves the current column layout of dg under this form's view name for the logged-in
        ' user.
        GuardarVista(dg, NOMBRE_VISTA, mDB.USUARIO)
    End Sub

    Private Sub VerCuadricualaUsuarioToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VerCuadricualaUsuarioToolStripMenuItem.Click
        ' Restores the layout saved for the logged-in user.
        RestablecerVista(dg, NOMBRE_VISTA, mDB.USUARIO)
    End Sub

    Private Sub VerCuadriculaPredeterminadaToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles VerCuadriculaPredeterminadaToolStripMenuItem2.Click
        ' Restores the layout stored under the "DEFAULT" key instead of the user's own.
        RestablecerVista(dg, NOMBRE_VISTA, "DEFAULT")
    End Sub
End Class
