' Lists stock transaction records in a grid and lets the user reload them by period or through a
' search dialog, and add, edit, delete or inspect them. Every loader clears the shared dtRegistros
' table and fills it from CONST_SELECT_TRANSACCIONES_STOCK, restricted to mDB.REGISTRO_CUIT plus a
' period or condition. It then keys the table on REGISTRO and binds it to the grid through
' bsRegistros. The add, edit and automatic-adjustment actions open a dialog, then fetch only the
' affected REGISTRO and patch it into the table instead of rerunning the filter. A loader must
' have set the REGISTRO primary key before the edit and delete handlers call Rows.Find, and
' TOTALIZA is rerun after each change to refresh the count.
Imports Fenix_Datos_GT
Imports ZenlaNix
Imports Fenix_Seguridad_SQLServer_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmMovimientos_stock_transacciones
    ''' <summary>
    ''' Single table reused by every loader and patched in place by the add, edit, delete and
    ''' adjustment handlers; its REGISTRO primary key is what Rows.Find relies on.
    ''' </summary>
    Dim dtRegistros As New DataTable
    ''' <summary>
    ''' Sits between dtRegistros and the grid, so sorting and Find by REGISTRO work on the view
    ''' without changing the table's own row order.
    ''' </summary>
    Dim bsRegistros As New BindingSource
    ''' <summary>
    ''' Menu and module names passed to the AGREGAR and MODIFICAR permission checks; the delete and
    ''' adjustment handlers pass the same values as literals, so changing these does not change
    ''' those checks.
    ''' </summary>
    Public NOMBRE_MENU As String = "MOVIMIENTOS"
    Public NOMBRE_MODULO As String = "ASIENTOS DE STOCK"
    ''' <summary>
    ''' Key under which GuardarVista and RestablecerVista store and restore this grid's layout.
    ''' </summary>
    Private NOMBRE_VISTA As String = "Movimientos_stock_transacciones"

    Public Sub New()
        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        '-Se OPINA por la existencia del iniciador del usuario "SUPERVISORES"
        If oSEGURIDAD_USUARIOS_GRUPOS.EXISTE(mDB.USUARIO, "SUPERVISORES") Then
            ' These three columns are shown only when EXISTE returns true for the current user and
            ' the SUPERVISORES group; for any other user they are hidden.
            dgcF_alta.Visible = True
            dgcF_modi.Visible = True
            dgcUsuario.Visible = True
        Else
            dgcF_alta.Visible = False
            dgcF_modi.Visible = False
            dgcUsuario.Visible = False
        End If

        '-Verifica que se trate de una ventana con disposición de interfaz MDI conocida...
        If oConfiguracionLocal.INTERFAZ_MDI Then
            '- Establece la posición de la ventana en MDI mediante posiciones fijas
            Me.Top = 0
            Me.Left = 0

            '-Si se ha establecido al habilitar la MDI en la configuración que TODOS los formularios se verán MAXIMIZADOS...
            If oConfiguracionLocal.FORMS_MAXIMIZED = True Then Me.WindowState = FormWindowState.Maximized

        Else
            '- Establece la posición de la ventana en MDI... 
            Me.Height = _HEIGHT_VENTANA
            ' Outside MDI the form takes the stored size and opens 110 pixels below the menu form,
            ' aligned to its left edge.
            Me.Width = _WIDTH_VENTANA
            Me.Top = frmMenu.Top + 110
            Me.Left = frmMenu.Left
        End If
    End Sub

    ''' <summary>
    ''' Runs the today filter so the grid is already filled and counted before the user picks any
    ''' other filter.
    ''' </summary>
    Private Sub frmMovimientosStockTransacciones_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        FiltroHoyToolStripMenuItem_Click(sender, e)

    End Sub

    Private Sub FiltroHoyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FiltroHoyToolStripMenuItem.Click

        ' Cleared first because Fill adds to the rows already present (or updates rows with a
        ' matching key), so rows from the previous filter would otherwise remain.
        dtRegistros.Rows.Clear()

        Using Conexion As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Conexion.Open()

            Dim CONSULTA As String = mCONSTANTES.CONST_SELECT_TRANSACCIONES_STOCK & " WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND FECHA = @FECHA" & " ORDER BY FECHA, REGISTRO"
            Using sqlDA As New SqlClient.SqlDataAdapter(CONSULTA, Conexion)
                sqlDA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                ' The date goes as yyyyMMdd text, which orders year, month and day from most to
                ' least significant; every period filter uses the same format.
                sqlDA.SelectCommand.Parameters.AddWithValue("@FECHA", Format(DateTime.Today, "yyyyMMdd"))
                sqlDA.Fill(dtRegistros)

                ' Set after Fill so the REGISTRO column exists; this key is what lets Rows.Find
                ' locate a row in the edit and delete handlers.
                dtRegistros.PrimaryKey = New DataColumn() {dtRegistros.Columns("REGISTRO")}
                bsRegistros.DataSource = dtRegistros
            End Using
        End Using

        ' Sorting on the binding source keeps the grid ordered even after the add and edit
        ' handlers import single rows at the end of the table.
        bsRegistros.Sort = "FECHA, REGISTRO"

        ' With auto-generation off the grid keeps only its designer columns, so extra columns
        ' returned by the query are not added to it.
        dg.AutoGenerateColumns = False
        dg.DataSource = bsRegistros

        ' TOTALIZA reads the grid's row count, so it must run after the data source is assigned.
        TOTALIZA()

    End Sub

    Private Sub FiltroEstaSemanaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FiltroEstaSemanaToolStripMenuItem.Click

        dtRegistros.Rows.Clear()

        Using Conexion As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Conexion.Open()

            Using sqlDA As New SqlClient.SqlDataAdapter(mCONSTANTES.CONST_SELECT_TRANSACCIONES_STOCK & " WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND TRANSACCIONES_STOCK.FECHA >= @FECHA_DESDE AND TRANSACCIONES_STOCK.FECHA <= @FECHA_HASTA ORDER BY FECHA, REGISTRO", Conexion)
                sqlDA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                ' Sunday-based week start: DayOfWeek is 0 on Sunday, so subtracting it gives the
                ' Sunday. If today is a Wednesday on day 3 of its month, 3 - 3 = 0 and DateSerial
                ' rolls day 0 back to the last day of the previous month.
                sqlDA.SelectCommand.Parameters.AddWithValue("@FECHA_DESDE", Format(DateSerial(DateTime.Today.Year, DateTime.Today.Month, DateTime.Today.Day - DateTime.Today.DayOfWeek), "yyyyMMdd"))
                ' Adding 6 to the same base gives the Saturday; when that passes the month's
                ' length, DateSerial carries it into the next month.
                sqlDA.SelectCommand.Parameters.AddWithValue("@FECHA_HASTA", Format(DateSerial(DateTime.Today.Year, DateTime.Today.Month, DateTime.Today.Day - DateTime.Today.DayOfWeek + 6), "yyyyMMdd"))
                sqlDA.Fill(dtRegistros)

                dtRegistros.PrimaryKey = New DataColumn() {dtRegistros.Columns("REGISTRO")}
                bsRegistros.DataSource = dtRegistros
            End Using
        End Using

        bsRegistros.Sort = "FECHA, REGISTRO"

        dg.AutoGenerateColumns = False
        dg.DataSource = bsRegistros

        TOTALIZA()

    End Sub

    Private Sub FiltroEsteMesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FiltroEsteMesToolStripMenuItem.Click

        dtRegistros.Rows.Clear()

        Using Conexion As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Conexion.Open()

            Using sqlDA As New SqlClient.SqlDataAdapter(mCONSTANTES.CONST_SELECT_TRANSACCIONES_STOCK & " WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND TRANSACCIONES_STOCK.FECHA >= @FECHA_DESDE AND TRANSACCIONES_STOCK.FECHA <= @FECHA_HASTA ORDER BY FECHA, REGISTRO", Conexion)
                sqlDA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                sqlDA.SelectCommand.Parameters.AddWithValue("@FECHA_DESDE", Format(DateSerial(DateTime.Today.Year, DateTime.Today.Month, 1), "yyyyMMdd"))
                ' Day 0 of the following month is the last day of the current one, so month length
                ' and leap years need no handling; in December, month 13 rolls into January of the
                ' next year and day 0 then falls on December 31.
                sqlDA.SelectCommand.Parameters.AddWithValue("@FECHA_HASTA", Format(DateSerial(DateTime.Today.Year, DateTime.Today.Month + 1, 0), "yyyyMMdd"))
                sqlDA.Fill(dtRegistros)

                dtRegistros.PrimaryKey = New DataColumn() {dtRegistros.Columns("REGISTRO")}
                bsRegistros.DataSource = dtRegistros
            End Using
        End Using

        bsRegistros.Sort = "FECHA, REGISTRO"

        dg.AutoGenerateColumns = False
        dg.DataSource = bsRegistros

        TOTALIZA()

    End Sub

    Private Sub FiltroEsteAñoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FiltroEsteAñoToolStripMenuItem.Click

        dtRegistros.Rows.Clear()

        Using Conexion As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Conexion.Open()

            Using sqlDA As New SqlClient.SqlDataAdapter(mCONSTANTES.CONST_SELECT_TRANSACCIONES_STOCK & " WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND TRANSACCIONES_STOCK.FECHA >= @FECHA_DESDE AND TRANSACCIONES_STOCK.FECHA <= @FECHA_HASTA ORDER BY FECHA, REGISTRO", Conexion)
                sqlDA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                sqlDA.SelectCommand.Parameters.AddWithValue("@FECHA_DESDE", Format(DateSerial(DateTime.Today.Year, 1, 1), "yyyyMMdd"))
                sqlDA.SelectCommand.Parameters.AddWithValue("@FECHA_HASTA", Format(DateSerial(DateTime.Today.Year, 12, 31), "yyyyMMdd"))
                sqlDA.Fill(dtRegistros)

                dtRegistros.PrimaryKey = New DataColumn() {dtRegistros.Columns("REGISTRO")}
                bsRegistros.DataSource = dtRegistros
            End Using
        End Using

        bsRegistros.Sort = "FECHA, REGISTRO"

        dg.AutoGenerateColumns = False
        dg.DataSource = bsRegistros

        TOTALIZA()

    End Sub

    Private Sub NuevoToolStripButton_Click(sender As Object, e As EventArgs) Handles NuevoToolStripButton.Click

        ' Nothing happens when the user lacks add permission for this menu and module.
        If oSeguridad.AGREGAR(mDB.USUARIO, "GESTION", NOMBRE_MENU, NOMBRE_MODULO) Then

            ' The default form instance is used and disposed at the end, so the next use starts
            ' from a fresh instance with no values left over.
            With frmMovimientos_stock_transacciones_grabar
                .ShowDialog()

                '-Si el usuario no canceló actualiza la ventana...
                If Not .cancelado Then

                    ' Only the newly saved record, identified by the dialog's registro, is fetched
                    ' instead of rerunning the current filter.
                    Dim dt As New DataTable

                    ' The connection is not opened here; Fill opens it and closes it again for
                    ' this single query.
                    Using Conexion As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                        Dim REGISTRO As Integer = .registro
                        Dim consulta As String = mCONSTANTES.CONST_SELECT_TRANSACCIONES_STOCK & " WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO"
                        Using sqlDA As New SqlClient.SqlDataAdapter(consulta, Conexion)
                            sqlDA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                            sqlDA.SelectCommand.Parameters.AddWithValue("@REGISTRO", REGISTRO)
                            sqlDA.Fill(dt)
                        End Using
                    End Using

                    ' ImportRow copies the row into the shared table; if the query returned no
                    ' row, dt.Rows(0) throws. The row appears even when it falls outside the
                    ' active filter's period.
                    dtRegistros.ImportRow(dt.Rows(0))
                    ' Find searches the REGISTRO column, and setting Position to the result
                    ' selects the new row in the grid.
                    bsRegistros.Position = bsRegistros.Find("REGISTRO", .registro)

                    TOTALIZA()

                End If
                .Dispose()
            End With
        End If
    End Sub

    Private Sub EstablecerFiltroToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BuscarParametrizadoToolStripMenuItem.Click

        With frmBuscar_transacciones_stock
            .ShowDialog()

            If Not .cancelado Then
                dtRegistros.Rows.Clear()

                Using Conexion As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    Conexion.Open()

                    ' The dialog's where text is appended after AND, so it has to be a complete
                    ' condition over the columns of the shared select.
                    Dim CONSULTA As String = mCONSTANTES.CONST_SELECT_TRANSACCIONES_STOCK & " WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND " & .where
                    Using sqlDA As New SqlClient.SqlDataAdapter(CONSULTA, Conexion)
                        sqlDA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                        sqlDA.Fill(dtRegistros)

                        dtRegistros.PrimaryKey = New DataColumn() {dtRegistros.Columns("REGISTRO")}
                        bsRegistros.DataSource = dtRegistros

                        ' Unlike the period filters, these results are ordered by NOMBRE rather
                        ' than by FECHA and REGISTRO.
                        bsRegistros.Sort = "NOMBRE"

                        dg.AutoGenerateColumns = False
                        dg.DataSource = bsRegistros

                        TOTALIZA()
                    End Using
                End Using
            End If

            .Dispose()
        End With

    End Sub

    Private Sub ModificarToolStripButton_Click(sender As Object, e As EventArgs) Handles ModificarToolStripButton.Click

        If oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", NOMBRE_MENU, NOMBRE_MODULO) Then

            '-Verifica que se haya seleccionado al menos una fila...
            If dg.CurrentRow Is Nothing Then
                MessageBox.Show("Seleccione un comprobante.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' REGISTRO is read from the current grid row and is given to the dialog before
            ' ShowDialog so that the dialog edits that record.
            Dim REGISTRO As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value


            With frmMovimientos_stock_transacciones_grabar
                .registro = REGISTRO
                .ShowDialog()

                If Not .cancelado Then

                    Dim dt As New DataTable

                    Using Conexion As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                        Dim consulta As String = mCONSTANTES.CONST_SELECT_TRANSACCIONES_STOCK & " WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO"
                        Using sqlDA As New SqlClient.SqlDataAdapter(consulta, Conexion)
                            sqlDA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                            sqlDA.SelectCommand.Parameters.AddWithValue("@REGISTRO", REGISTRO)
                            sqlDA.Fill(dt)
                        End Using
                    End Using

                    ' The stale row is removed before importing the refreshed copy, because
                    ' ImportRow would otherwise violate the REGISTRO primary key that a loader
                    ' set.
                    dtRegistros.Rows.Remove(dtRegistros.Rows.Find(REGISTRO))
                    dtRegistros.ImportRow(dt.Rows(0))
                    bsRegistros.Position = bsRegistros.Find("REGISTRO", REGISTRO)

                    TOTALIZA()

                End If
                .Dispose()
            End With
        End If
    End Sub

    Private Sub SalirToolStripButton_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton.Click
        cmdSalir_Click(sender, e)
    End Sub

    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    Private Sub BorrarToolStripButton_Click(sender As Object, e As EventArgs) Handles BorrarToolStripButton.Click

        ' Same kind of permission check, with literal menu and module names equal to NOMBRE_MENU
        ' and NOMBRE_MODULO.
        If oSeguridad.BORRAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "ASIENTOS DE STOCK") Then

            '-Verifica que se haya seleccionado al menos una fila...
            If IsNothing(dg.CurrentRow) Then
                MessageBox.Show("No seleccionó el registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Dim REGISTRO As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value

            ' Any answer other than No proceeds; No is the default button, so pressing Enter
            ' cancels the delete.
            If MessageBox.Show("Ha seleccionado Borrar el registro. Está seguro?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> Windows.Forms.DialogResult.No Then

                Using CN As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    CN.Open()
                    ' DELETE runs inside this transaction; if it throws before Commit, disposing
                    ' the connection rolls the transaction back and the local row stays.
                    Dim tx As SqlClient.SqlTransaction = CN.BeginTransaction

                    oTRANSACCIONES_STOCK.DELETE(tx, REGISTRO)

                    tx.Commit()
                End Using

                ' The local row is removed only after the commit, so the grid matches the database
                ' without a reload.
                dtRegistros.Rows.Remove(dtRegistros.Rows.Find(REGISTRO))

                TOTALIZA()

                MessageBox.Show("El registro ha sido borrado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If
        End If
    End Sub

    ''' <summary>
    ''' Menu items delegate to the toolbar handlers, so the permission checks and the row refresh
    ''' live in one place.
    ''' </summary>
    Private Sub NuevoToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles NuevoToolStripMenuItem2.Click
        NuevoToolStripButton_Click(sender, e)
    End Sub

    Private Sub ModificarToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ModificarToolStripMenuItem2.Click
        ModificarToolStripButton_Click(sender, e)
    End Sub

    Private Sub BorrarToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles BorrarToolStripMenuItem2.Click
        BorrarToolStripButton_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Counts the grid's rows rather than the table's, so it reflects what is bound and shown;
    ''' every handler that changes the data calls it last.
    ''' </summary>
    Private Sub TOTALIZA()
        '-Muestra en la barra de estado la cantidad de registros contenidos en el DATAGRIDIEW
        Me.RegistrosToolStripStatusLabel.Text = dg.Rows.Count.ToString
    End Sub

    Private Sub AjusteAutomaticoToolStripButton1_Click(sender As Object, e As EventArgs) Handles AjusteAutomaticoToolStripButton1.Click

        ' Follows the add pattern: if the dialog is not cancelled, the saved REGISTRO is fetched
        ' alone, imported, selected and counted, and the user is then told that a metadata record
        ' was also written.
        With frmMovimientos_stock_transacciones_ajuste_automatico
            .ShowDialog()

            '-Si el usuario no canceló actualiza la ventana...
            If Not .CANCELADO Then

                Dim dt As New DataTable

                Using Conexion As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    Dim REGISTRO As Integer = .REGISTRO
                    Dim CONSULTA As String = mCONSTANTES.CONST_SELECT_TRANSACCIONES_STOCK & " WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO"
                    Using sqlDA As New SqlClient.SqlDataAdapter(CONSULTA, Conexion)
                        sqlDA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                        sqlDA.SelectCommand.Parameters.AddWithValue("@REGISTRO", REGISTRO)

                        sqlDA.Fill(dt)
                    End Using
                End Using

                dtRegistros.ImportRow(dt.Rows(0))
                bsRegistros.Position = bsRegistros.Find("REGISTRO", .REGISTRO)

                TOTALIZA()

                oMessageBox.MostrarInformacion("El regisro ha sido grabado." & vbCrLf & vbCrLf & "Como resultado también se incorporó un registro de metadados para documentar la operación, la que puede consultar ingresando al menú consultas de este módulo.", "MOVIMIENTOS > ASIENTOS DE STOCK > Ajuste automático de stock.")

            End If
            .Dispose()
        End With
    End Sub

    Private Sub AjusteDeStockToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AjusteAutomáticoDeStockToolStripMenuItem.Click

        If oSeguridad.INGRESO(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "ASIENTOS DE STOCK") Then

            '-Verifica que se haya seleccionado al menos una fila...
            If IsNothing(dg.CurrentRow) Then
                MessageBox.Show("No seleccionó el registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' The selected REGISTRO decides both whether the detail dialog may open and which
            ' adjustment it shows.
            Dim REGISTRO As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value

            '-Verifica que se trate de un ajuste automático...

            If Not oTRANSACCIONES_STOCK_AJUSTES.EXISTE(REGISTRO) Then
                ' Reached when EXISTE returns False for the selected REGISTRO; only records that
                ' pass this check reach the detail dialog below.
                oMessageBox.MostrarError("No se trata de un ajuste automático.", "MOVIMIENTOS > ASIENTOS DE STOCK > CONSULTAS > Ajuste de stock.", "", Nothing)

                Exit Sub
            End If

            With frmMovimientos_stock_transacciones_ajuste_automatico_consulta_asjustes
                ' PARAMETRO_REGISTRO must be set before ShowDialog so the dialog opens on the
                ' selected record; Dispose then discards the default instance.
                .PARAMETRO_REGISTRO = REGISTRO
                .ShowDialog()
                .Dispose()
            End With
        End If
    End Sub

    Private Sub VerGuardarCuadriculaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VerGuardarCuadriculaToolStripMenuItem.Click
        ' Saves the current column layout under NOMBRE_VISTA for this user; the two handlers below
        ' restore either this user's saved layout or the one stored under DEFAULT.
        GuardarVista(dg, NOMBRE_VISTA, mDB.USUARIO)
    End Sub

    Private Sub VerCuadricualaUsuarioToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VerCuadricualaUsuarioToolStripMenuItem.Click
        RestablecerVista(dg, NOMBRE_VISTA, mDB.USUARIO)
    End Sub

    Private Sub VerCuadriculaPredeterminadaToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles VerCuadriculaPredeterminadaToolStripMenuItem2.Click
        RestablecerVista(dg, NOMBRE_VISTA, "DEFAULT")
    End Sub

End Class
