' Lists sales orders (VENTAS_PEDIDOS) in a grid for a chosen date range and runs the commands that
' act on them: create, modify, soft changes such as delete, void and unvoid, e-mail, print and
' several detail dialogs. Every row lives in the form-level DataTable dtRegistros, which the grid
' sees through bsRegistros. Each command writes to the database first, in its own connection and
' transaction. It then patches dtRegistros by removing or replacing only the affected row, instead
' of reloading the whole list. After any change to the table, TOTALIZA must be called so the
' status-bar total and count stay in step.
Imports Fenix_Datos_GT
Imports Fenix_Seguridad_SQLServer_GT

Public Class frmMovimientos_ventas_pedidos
    Inherits Form
    ''' <summary>
    ''' Holds every order loaded by the current date filter. Its primary key is REGISTRO, set after
    ''' the first load, and Rows.Find in the modify and delete handlers depends on that key. The
    ''' filter handlers clear and refill this same instance, so the binding to the grid is never
    ''' rebuilt.
    ''' </summary>
    Dim dtRegistros As New DataTable
    ''' <summary>
    ''' Sits between dtRegistros and the grid. Its Sort and Filter decide which rows the grid shows
    ''' and in what order, and its Position moves the grid's current row after a row is imported.
    ''' </summary>
    Dim bsRegistros As New BindingSource

    ''' <summary>
    ''' Shows the audit columns only to members of the SUPERVISORES group. It then loads today's
    ''' orders, binds them to the grid and computes the first totals.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        If Fenix_Datos_GT.oSEGURIDAD_USUARIOS_GRUPOS.EXISTE(Fenix_Datos_GT.mDB.USUARIO, "SUPERVISORES") = True Then
            dgcF_alta.Visible = True
            dgcF_modi.Visible = True
            dgcUsuario.Visible = True
        Else
            dgcF_alta.Visible = False
            dgcF_modi.Visible = False
            dgcUsuario.Visible = False
        End If


        Dim mSql As String = ""
        mSql = Fenix_Datos_GT.oVENTAS_PEDIDOS.SQL
        ' The date is sent as an unseparated yyyyMMdd literal, a form SQL Server reads the same
        ' way whatever its language setting. For example, a day in March of some year becomes
        ' 'yyyy0315'.
        mSql = mSql & " WHERE VENTAS_PEDIDOS.FECHA = '" & Format(Date.Today, "yyyyMMdd") & "'"
        mSql = mSql & " ORDER BY VENTAS_PEDIDOS.FECHA, VENTAS_PEDIDOS.NUMERO1, VENTAS_PEDIDOS.NUMERO2"


        ' Given a connection string instead of a connection, the adapter opens and closes its own
        ' connection around Fill.
        Using da As New SqlClient.SqlDataAdapter(mSql, Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            da.Fill(dtRegistros)
            ' The key is set after Fill because the columns only exist once the adapter has
            ' created them from the query result.
            dtRegistros.PrimaryKey = {dtRegistros.Columns("REGISTRO")}
            bsRegistros.DataSource = dtRegistros
            ' The in-memory sort repeats the SQL ORDER BY so that rows added later with ImportRow
            ' still fall into date and number order instead of landing at the end.
            bsRegistros.Sort = "FECHA, NUMERO1, NUMERO2"
            ' With auto-generation off, only the columns defined on dg in the designer are shown.
            ' Each one must name a column from oVENTAS_PEDIDOS.SQL, or it stays empty.
            dg.AutoGenerateColumns = False
            dg.DataSource = bsRegistros
        End Using
        ' Computes the status-bar labels for the freshly loaded rows.
        TOTALIZA()
    End Sub

    Private Sub frmMovimientos_ventas_pedidos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' In MDI mode the child window is docked at the top-left and maximized if the local
        ' setting asks for it. Otherwise it gets the fixed size from mCONSTANTES and is placed 110
        ' pixels below the top of frmMenu, aligned with its left edge.
        If ZenlaNix.oConfiguracionLocal.INTERFAZ_MDI Then
            Me.Top = 0
            Me.Left = 0
            If ZenlaNix.oConfiguracionLocal.FORMS_MAXIMIZED Then
                Me.WindowState = FormWindowState.Maximized
            End If
        Else
            Me.Height = mCONSTANTES._HEIGHT_VENTANA
            Me.Width = mCONSTANTES._WIDTH_VENTANA
            Me.Top = frmMenu.Top + 110
            Me.Left = frmMenu.Left
        End If
    End Sub

    ''' <summary>
    ''' Closes the form. The toolbar exit button below reuses this handler.
    ''' </summary>
    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Forwards to cmdSalir_Click so both exit controls behave the same.
    ''' </summary>
    Private Sub SalirToolStripButton_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton.Click
        cmdSalir_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Creates a new order. It checks the hardware key and the AGREGAR permission, then gathers the
    ''' activity type, seller, point of sale and price list, stopping silently or with a message at
    ''' the first missing piece. It opens the entry dialog with those values, and after a save it
    ''' pulls the new row into the grid.
    ''' </summary>
    Private Sub NuevoToolStripButton1_Click(sender As Object, e As EventArgs) Handles NuevoToolStripButton1.Click
        ' Stops before any permission check or dialog when the hardware key check fails.
        If VerificarConexionHARDKey() = False Then Exit Sub

        If oSeguridad.AGREGAR(Fenix_Datos_GT.mDB.USUARIO, "GESTION", "MOVIMIENTOS", "PEDIDOS DE VENTA") = True Then
            Select Case ZenlaNix.oConfiguracionLocalEmpresa.TIPO_ACTIVIDAD
                Case 0
                    oBuscar_tipos_actividad.Buscar(0)
                    ' A TIPO of 0 after the search means the user closed the picker without
                    ' choosing, so the command ends.
                    If oBuscar_tipos_actividad.TIPO = 0 Then Exit Sub
                    Select Case oBuscar_tipos_actividad.TIPO

                    End Select
                Case Else

                    Select Case ZenlaNix.oConfiguracionLocalEmpresa.TIPO_ACTIVIDAD

                    End Select
            End Select

            '.. CONSULTO SI ESTE USUARIO DEL SISTEMA ESTA VINCULADO A UN VENDEDOR
            Dim mNumeroVendedor As Integer = Fenix_Datos_GT.oTABLA_VENDEDORES.SELECT_NUMERO(Fenix_Datos_GT.mDB.USUARIO)
            ' Integer.MinValue is the "not found" result for a user with no linked seller. The
            ' user is warned and must pick a seller by hand, and a result of 0 means the picker
            ' was cancelled.
            If mNumeroVendedor = Integer.MinValue Then
                Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("El usuario " & Fenix_Datos_GT.mDB.USUARIO & " no está vinculado a un Vendedor.", "Nuevo comprobante de venta.", "Pulse aceptar y luego seleccione el vendedor.", Nothing)
                mNumeroVendedor = oBuscar_tabla_vendedores.Buscar(-32768, True, False)
                If mNumeroVendedor = 0 Then Exit Sub
            End If
            ' A seller without a sales profile cannot issue orders, so the command stops here with
            ' directions to the seller table.
            If Fenix_Datos_GT.oTABLA_VENDEDORES.SELECT_REGISTRO_PERFIL_VENTAS(mNumeroVendedor) = Integer.MinValue Then
                Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("No establecio un perfil para este vendedor.", "MOVIMIENTOS > VENTAS > PEDIDOS > Nuevo", "Ingrese a la tabla de vendedores y actualice.", Nothing)
                Exit Sub
            End If

            Dim mPuntoVenta As Integer
            ' The point of sale for orders comes from the per-company local settings.
            ' Integer.MinValue means it was never set, and a set value must also exist in the
            ' points-of-sale table.
            mPuntoVenta = ZenlaNix.oConfiguracionLocalEmpresa.PUNTO_VENTA_PEDIDOS
            If mPuntoVenta = Integer.MinValue Then
                MessageBox.Show("No ha definido el punto de venta para pedidos. Ingrese a Parámetros locales para definirlo.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            Else
                '.. VERIFICO QUE EXISTA EL PUNTO DE VENTA ESTABLECIDO EN PARAMETROS LOCALES
                If Fenix_Datos_GT.oTABLA_PUNTOS_VENTA.EXISTE(mPuntoVenta) = False Then
                    Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("El punto de venta  " & mPuntoVenta & " para pedidos no existe.", "Nuevo Presupuesto", "Ingrese por Parámetros e indique un punto de venta para presupuesto válido.", Nothing)
                    Exit Sub
                End If
            End If
            If Fenix_Datos_GT.oTABLA_PUNTOS_VENTA.EXISTE(mPuntoVenta) = False Then
                Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("Punto de venta " & mPuntoVenta & " inexistente.", "Comando Nuevo presupuesto.", "Ingrese a Parámetros del menú Archivos y establezca un punto de venta válido para pedidos.", Nothing)
                Exit Sub
            End If

            '.. Verifico que este vendedor tenga establecido un perfil de venta de comprobantes
            If Fenix_Datos_GT.oTABLA_VENDEDORES.SELECT_REGISTRO_PERFIL_VENTAS(mNumeroVendedor) = Integer.MinValue Then
                Dim mSinPerfil As Boolean
                Dim FORM_PERFIL As frmMovimientos_ventas_facturas_dialogo_perfil_venta = My.Forms.frmMovimientos_ventas_facturas_dialogo_perfil_venta
                FORM_PERFIL.ShowDialog()
                If FORM_PERFIL.CANCELADO = False Then
                    Dim mRegistroPerfilVenta = FORM_PERFIL.REGISTRO_PERFIL_VENTA
                    mSinPerfil = False
                Else
                    mSinPerfil = True
                End If
                FORM_PERFIL.Dispose()
                FORM_PERFIL = Nothing
                If mSinPerfil Then
                    Exit Sub
                End If
            End If

            '.. Verifico que haya una lista de precios predeterminada si no la hay pido que la establesca
            Dim mCodigoListaPrecios As Integer
            ' The price-list search returns CODIGO 0 when nothing is chosen, which ends the
            ' command. Otherwise the chosen code goes to the entry dialog.
            oBuscar_listas_precio.Buscar(Integer.MinValue)
            If oBuscar_listas_precio.CODIGO = 0 Then
                Exit Sub
            Else
                mCodigoListaPrecios = oBuscar_listas_precio.CODIGO
            End If

            Dim mNumeroLocal As Byte
            Dim mREGISTRO As Integer
            Dim mCancelado As Boolean

            ' My.Forms hands out a default instance. Because it is disposed after each use, the
            ' next access builds a fresh one, so no values from the previous order carry over.
            Dim FORM As frmMovimientos_ventas_pedidos_grabar = My.Forms.frmMovimientos_ventas_pedidos_grabar
            FORM.PARAMETRO_NUMERO_VENDEDOR = mNumeroVendedor
            FORM.PARAMETRO_PUNTO_VENTA = mPuntoVenta
            FORM.PARAMETRO_CODIGO_LISTA_PRECIOS = mCodigoListaPrecios
            FORM.PARAMETRO_TIPO_ACTIVIDAD = If(ZenlaNix.oConfiguracionLocalEmpresa.TIPO_ACTIVIDAD = 0, oBuscar_tipos_actividad.TIPO, ZenlaNix.oConfiguracionLocalEmpresa.TIPO_ACTIVIDAD)
            FORM.ShowDialog()
            ' On a save, the dialog reports the local number and REGISTRO of the new order. On
            ' cancel, these are set to 0 and Integer.MinValue, and nothing else happens.
            If FORM.CANCELADO = False Then
                mNumeroLocal = FORM.PARAMETRO_NUMERO_LOCAL
                mREGISTRO = FORM.PARAMETRO_REGISTRO
                mCancelado = False
            Else
                mNumeroLocal = 0
                mREGISTRO = Integer.MinValue
                mCancelado = True
            End If
            ' The dialog's results are copied before Dispose, because they cannot be read from the
            ' form afterwards.
            FORM.Dispose()
            If mCancelado = False Then
                FORM = Nothing
                '..AGREGO EL REGISTRO INGRESADO A LA TABLA
                Using cn As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    ' Only the new order is read back, by REGISTRO alone, and added to the loaded
                    ' list. The other rows are not reloaded, so the grid may now hold an order
                    ' dated outside the current filter range.
                    Dim mSql As String = Fenix_Datos_GT.oVENTAS_PEDIDOS.SQL & " WHERE VENTAS_PEDIDOS.REGISTRO = " & mREGISTRO
                    Using da As New SqlClient.SqlDataAdapter(mSql, cn)
                        Dim dt As New DataTable
                        da.Fill(dt)
                        ' ImportRow copies the row with its values into dtRegistros. The primary
                        ' key on REGISTRO rejects the import if that REGISTRO is already present.
                        dtRegistros.ImportRow(dt.Rows.Item(0))
                        bsRegistros.Position = bsRegistros.Find("REGISTRO", mREGISTRO)
                        TOTALIZA()
                    End Using
                End Using
                ' The new order's customer is looked up by local number and REGISTRO. If that
                ' customer has delivery locals, the user is asked at once to pick one for this
                ' order.
                If Fenix_Datos_GT.oDM_TABLA_LOCALES_REPARTO.SELECT_EXISTE_LOCALES_REPARTO(Fenix_Datos_GT.oVENTAS_PEDIDOS.SELECT_NUMERO_CLIENTE(mNumeroLocal, mREGISTRO)) = True Then
                    ' Reuses the menu handler, which works on dg.CurrentRow. That is why the row
                    ' was positioned first.
                    Me.CambiarNumeroLocalRepartoToolStripMenuItem_Click(sender, e)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Menu version of the "today" filter. Unlike the F5 shortcut, it also reports when no orders
    ''' were found.
    ''' </summary>
    Private Sub FiltroHoyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FiltroHoyToolStripMenuItem.Click
        FiltroHoy()
        If dg.Rows.Count = 0 Then
            MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
    ''' <summary>
    ''' Reloads dtRegistros with today's orders, using the same query as the constructor, and
    ''' refreshes the totals.
    ''' </summary>
    Private Sub FiltroHoy()
        ' Clearing the search box fires txtBuscar_TextChanged. That resets bsRegistros.Filter to
        ' match every row that has a TEXTO_BUSCAR value, before the reload.
        txtBuscar.Text = ""
        Using cn As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Dim mSql As String = Fenix_Datos_GT.oVENTAS_PEDIDOS.SQL
            mSql = mSql & " WHERE VENTAS_PEDIDOS.FECHA = '" & Format(Date.Today, "yyyyMMdd") & "'"
            mSql = mSql & " ORDER BY VENTAS_PEDIDOS.FECHA, VENTAS_PEDIDOS.NUMERO1, VENTAS_PEDIDOS.NUMERO2"
            Using da As New SqlClient.SqlDataAdapter(mSql, cn)
                ' The rows are cleared first because Fill, with a primary key present, would merge
                ' matching rows and keep the old ones, instead of leaving only today's orders.
                dtRegistros.Rows.Clear()
                da.Fill(dtRegistros)
                Me.TOTALIZA()
            End Using
        End Using
    End Sub
    ''' <summary>
    ''' Loads the orders of the current week, taken as Sunday through Saturday, because DayOfWeek
    ''' counts Sunday as 0.
    ''' </summary>
    Private Sub FiltroEstaSemanaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FiltroEstaSemanaToolStripMenuItem.Click
        txtBuscar.Text = ""
        dtRegistros.Rows.Clear()
        Using cn As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Dim mSql As String = Fenix_Datos_GT.oVENTAS_PEDIDOS.SQL
            ' Subtracting DayOfWeek from the day can go to zero or below, and DateSerial rolls
            ' that back into the previous month. For a Tuesday the 2nd, day 2 − 2 = 0 becomes the
            ' last day of the month before.
            mSql = mSql & " WHERE VENTAS_PEDIDOS.FECHA >= '" & Format(DateSerial(Date.Today.Year, Date.Today.Month, Date.Today.Day - Date.Today.DayOfWeek), "yyyyMMdd") & "'"
            ' The end is the start plus 6 days. For Wednesday the 15th, the range runs from Sunday
            ' the 12th to Saturday the 18th, both inclusive.
            mSql = mSql & " AND VENTAS_PEDIDOS.FECHA <= '" & Format(DateSerial(Date.Today.Year, Date.Today.Month, Date.Today.Day - Date.Today.DayOfWeek + 6), "yyyyMMdd") & "'"
            mSql = mSql & " ORDER BY VENTAS_PEDIDOS.FECHA, VENTAS_PEDIDOS.NUMERO1, VENTAS_PEDIDOS.NUMERO2"
            Using da As New SqlClient.SqlDataAdapter(mSql, cn)
                dtRegistros.Rows.Clear()
                da.Fill(dtRegistros)
                Me.TOTALIZA()
                If dg.Rows.Count = 0 Then
                    MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Loads the orders from the first to the last day of the current month.
    ''' </summary>
    Private Sub FiltroEsteMesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FiltroEsteMesToolStripMenuItem.Click
        txtBuscar.Text = ""
        dtRegistros.Rows.Clear()
        Using cn As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Dim mSql As String = Fenix_Datos_GT.oVENTAS_PEDIDOS.SQL
            mSql = mSql & " WHERE VENTAS_PEDIDOS.FECHA >= '" & Format(DateSerial(Date.Today.Year, Date.Today.Month, 1), "yyyyMMdd") & "'"
            ' Day 0 of the next month is the last day of this one. In April, month 5 day 0 gives
            ' April 30. In December, month 13 rolls into January of the next year, and day 0 gives
            ' December 31.
            mSql = mSql & " AND VENTAS_PEDIDOS.FECHA <= '" & Format(DateSerial(Date.Today.Year, Date.Today.Month + 1, 0), "yyyyMMdd") & "'"
            mSql = mSql & " ORDER BY VENTAS_PEDIDOS.FECHA, VENTAS_PEDIDOS.NUMERO1, VENTAS_PEDIDOS.NUMERO2"
            Using da As New SqlClient.SqlDataAdapter(mSql, cn)
                dtRegistros.Rows.Clear()
                da.Fill(dtRegistros)
                Me.TOTALIZA()
                If dg.Rows.Count = 0 Then
                    MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Loads every order from January 1 to December 31 of the current year.
    ''' </summary>
    Private Sub FiltroEsteAñoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FiltroEsteAñoToolStripMenuItem.Click
        txtBuscar.Text = ""
        dtRegistros.Rows.Clear()
        Using cn As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Dim mSql As String = Fenix_Datos_GT.oVENTAS_PEDIDOS.SQL
            mSql = mSql & " WHERE VENTAS_PEDIDOS.FECHA >= '" & Format(DateSerial(Date.Today.Year, 1, 1), "yyyyMMdd") & "'"
            mSql = mSql & " AND VENTAS_PEDIDOS.FECHA <= '" & Format(DateSerial(Date.Today.Year, 12, 31), "yyyyMMdd") & "'"
            mSql = mSql & " ORDER BY VENTAS_PEDIDOS.FECHA, VENTAS_PEDIDOS.NUMERO1, VENTAS_PEDIDOS.NUMERO2"
            Using da As New SqlClient.SqlDataAdapter(mSql, cn)
                dtRegistros.Rows.Clear()
                da.Fill(dtRegistros)
                Me.TOTALIZA()
                If dg.Rows.Count = 0 Then
                    MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Opens the search dialog and, unless it is cancelled, replaces the list with the orders
    ''' matching the WHERE clause the dialog builds.
    ''' </summary>
    Private Sub EstablecerFiltroToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BuscarParametrizadoToolStripMenuItem.Click
        Dim FORM As frmBuscar_ventas_pedidos1 = My.Forms.frmBuscar_ventas_pedidos1
        FORM.ShowDialog()
        If FORM.CANCELADO = False Then
            txtBuscar.Text = ""
            dtRegistros.Rows.Clear()
            Using cn As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                cn.Open()
                Dim mSql As String = Fenix_Datos_GT.oVENTAS_PEDIDOS.SQL
                ' The dialog's SQL_WHERE text is appended as given. No ORDER BY is added, so the
                ' display order comes only from bsRegistros.Sort.
                mSql = mSql & " WHERE " & FORM.SQL_WHERE
                Using da As New SqlClient.SqlDataAdapter(mSql, cn)
                    dtRegistros.Rows.Clear()
                    da.Fill(dtRegistros)
                    Me.TOTALIZA()
                    If dg.Rows.Count = 0 Then
                        MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                End Using
            End Using
        End If
        FORM.Dispose()
        FORM = Nothing

    End Sub

    ''' <summary>
    ''' Adds up importe_total over every row in dtRegistros and writes the total and row count to
    ''' the status bar.
    ''' </summary>
    Private Sub TOTALIZA()
        Dim mTotal As Decimal = 0
        For Each DR As DataRow In dtRegistros.Rows
            ' Rows removed through the grid stay in dtRegistros marked Deleted until AcceptChanges
            ' is called. Reading their fields would throw, so they are skipped.
            If Not DR.RowState = DataRowState.Deleted Then
                ' Voided orders are still listed and counted, but their amount is left out of the
                ' total.
                If CBool(DR("anulado")) = False Then
                    mTotal = mTotal + CDec(DR("importe_total"))
                End If
            End If
        Next
        ' The total covers every row in dtRegistros, whatever the text filter hides. For example,
        ' 1234.5 is shown as "TOTAL: $ 1,234.50", with the current culture's separators.
        TotalToolStripStatusLabel2.Text = "TOTAL: $ " & Format(mTotal, "###,###,##0.00")
        ' The count is taken from the grid, so unlike the total it reflects bsRegistros.Filter.
        RegistrosToolStripStatusLabel.Text = "REGISTROS: " & dg.Rows.Count.ToString
    End Sub

    ''' <summary>
    ''' The Insert key in the grid starts the same new-order flow as the toolbar button.
    ''' </summary>
    Private Sub dg_KeyDown(sender As Object, e As KeyEventArgs) Handles dg.KeyDown
        If e.KeyCode = Keys.Insert Then
            NuevoToolStripButton1_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Prints the grid's current order, after checking the IMPRIMIR permission.
    ''' </summary>
    Private Sub ImprimirToolStripButton_Click(sender As Object, e As EventArgs) Handles ImprimirToolStripButton.Click
        If oSeguridad.IMPRIMIR(Fenix_Datos_GT.mDB.USUARIO, "GESTION", "MOVIMIENTOS", "PEDIDOS DE VENTA") = True Then
            If IsNothing(dg.CurrentRow) Then
                MessageBox.Show("Seleccione el registro que desea imprimir.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' The order is identified by its local number and REGISTRO, both read from the current
            ' grid row.
            Dim mRegistro As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value

            oMovimientos_ventas_pedidos_imprimir.Imprimir(dg.CurrentRow.Cells(dgcNumero_local.Name).Value, mRegistro)
        End If
    End Sub

    ''' <summary>
    ''' E-mails each selected order as a PDF. It first checks that the SMTP user, host, port and
    ''' sender address are set for the current CUIT. It then goes through the selection, collecting
    ''' failures instead of stopping, and at the end shows either the failure list or a count of the
    ''' orders sent.
    ''' </summary>
    Private Sub EnviarMailToolStripLabel1_Click(sender As Object, e As EventArgs) Handles EnviarMailToolStripLabel1.Click
        If oSeguridad.IMPRIMIR(Fenix_Datos_GT.mDB.USUARIO, "GESTION", "MOVIMIENTOS", "PEDIDOS DE VENTA") = True Then
            ' An empty string, or Integer.MinValue for the port, means the setting was never
            ' configured. Each of the four checks shows the same message and stops.
            If Fenix_Datos_GT.oTABLA_CUITS.SELECT_FE_MAIL_SMTP_USERNAME(Fenix_Datos_GT.mDB.REGISTRO_CUIT) = "" Then
                MessageBox.Show("No ha definido los parámetros necesarios para el envío de mails." & Chr(13) & Chr(10) &
                                "" & Chr(13) & Chr(10) &
                                "Ingrese a Parámetros globales para definirlo.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            If Fenix_Datos_GT.oTABLA_CUITS.SELECT_FE_MAIL_SMTP_HOST(Fenix_Datos_GT.mDB.REGISTRO_CUIT) = "" Then
                MessageBox.Show("No ha definido los parámetros necesarios para el envío de mails." & Chr(13) & Chr(10) &
                                "" & Chr(13) & Chr(10) &
                                "Ingrese a Parámetros globales para definirlo.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            If Fenix_Datos_GT.oTABLA_CUITS.SELECT_FE_MAIL_SMTP_PORT(Fenix_Datos_GT.mDB.REGISTRO_CUIT) = Integer.MinValue Then
                MessageBox.Show("No ha definido los parámetros necesarios para el envío de mails." & Chr(13) & Chr(10) &
                                "" & Chr(13) & Chr(10) &
                                "Ingrese a Parámetros globales para definirlo.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            If Fenix_Datos_GT.oTABLA_CUITS.SELECT_FE_MAIL_SMTP_MAIL(Fenix_Datos_GT.mDB.REGISTRO_CUIT) = "" Then
                MessageBox.Show("No ha definido los parámetros necesarios para el envío de mails." & Chr(13) & Chr(10) &
                                "" & Chr(13) & Chr(10) &
                                "Ingrese a Parámetros globales para definirlo.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' With no full-row selection, the current row is selected so the loop below always has
            ' at least one row. With no current row either, the command stops.
            If dg.SelectedRows.Count = 0 Then
                If dg.CurrentRow Is Nothing Then
                    MessageBox.Show("Seleccione la o las facturas que desea imprimir. Para hacerlo haga click en la columna de selección de registro a la izquierda del campo 'Anulado'", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
                dg.CurrentRow.Selected = True
            End If

            ' Collects one row per order that could not be sent. The collection is shown at the
            ' end instead of interrupting the batch.
            Dim dtErroresEnviandoMails As New DataSetERROR_MAIL.ERRORES_MAILDataTable
            Dim mRegistrosMailEnviado As Integer = 0
            Me.Cursor = Cursors.WaitCursor
            Me.ProcesoToolStripStatusLabel.Text = "Enviando mail..."
            Me.ToolStrip1.Refresh()
            Me.ProgresoToolStripProgressBar.Visible = True
            Me.ProgresoToolStripProgressBar.Value = 0
            ' The bar counts finished orders, so its maximum is the number selected. It is
            ' advanced once per row, whether the send worked or not.
            Me.ProgresoToolStripProgressBar.Maximum = dg.SelectedRows.Count
            Dim mProgreso As Integer = 0

            For Each dgrow As DataGridViewRow In dg.SelectedRows
                Dim mREGISTRO As Integer = dgrow.Cells(dgcRegistro.Name).Value
                Dim mNroLocal As Byte = dgrow.Cells(dgcNumero_local.Name).Value
                ' The recipient is read from the database for this order, not from the grid. An
                ' empty address is recorded as a failure without trying to send.
                Dim mMail As String = Fenix_Datos_GT.oVENTAS_PEDIDOS.SELECT_FE_MAIL(mNroLocal, mREGISTRO)

                If mMail <> "" Then
                    ' Any exception from building the PDF, sending it or recording the date is
                    ' caught here. It becomes a failure row, and the loop goes on to the next
                    ' order.
                    Try
                        '.. ENVIO EL MAIL
                        Dim mArchivoPdf As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\PEDIDOS.pdf"
                        Dim nombreAttachment_PDF As String = "PEDIDOS.PDF"

                        ' The PDF is written under CONST_CARPETA_APPLICATION_DATA with the fixed
                        ' name PEDIDOS.PDF, so each order overwrites the previous one before it is
                        ' attached.
                        oMovimientos_ventas_pedidos_imprimir.PDF_PEDIDOS(mNroLocal, mREGISTRO, Fenix_Datos_GT.mCONSTANTES.CONST_CARPETA_APPLICATION_DATA, nombreAttachment_PDF)
                        Dim CADENA_MAIL_ATTACH(0) As String
                        CADENA_MAIL_ATTACH(0) = Fenix_Datos_GT.mCONSTANTES.CONST_CARPETA_APPLICATION_DATA & "\" & nombreAttachment_PDF

                        ' Sending goes through the same mail routine used for electronic invoices,
                        ' with a one-element array holding the PDF path.
                        oMovimientos_ventas_facturas_imprimir_factura_electronica_crystal_A4.MAIL_FE(mMail, CADENA_MAIL_ATTACH)

                        '.. GRABO LA FECHA DE ENVIO DE MAIL
                        Using cn As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                            cn.Open()
                            ' The send date is stored only after MAIL_FE returns without error, in
                            ' a transaction of its own for this order.
                            Dim tr As SqlClient.SqlTransaction = cn.BeginTransaction
                            Fenix_Datos_GT.oVENTAS_PEDIDOS.UPDATE_FECHA_MAIL(tr, mNroLocal, mREGISTRO, Date.Today)
                            tr.Commit()
                        End Using
                        ' The grid cell is updated directly so the new mail date shows without
                        ' reloading the row.
                        dgrow.Cells("dgcFecha_mail").Value = Date.Today
                        mRegistrosMailEnviado = mRegistrosMailEnviado + 1
                    Catch ex As Exception
                        ' AGREGO EL REGISTRO DE FALLA EN EL ENVIO DE MAIL
                        Dim drErrores As DataSetERROR_MAIL.ERRORES_MAILRow = dtErroresEnviandoMails.NewERRORES_MAILRow
                        ' The failure row records the order's date, point of sale (NUMERO1) and
                        ' number (NUMERO2), all read from the database, together with the
                        ' exception text.
                        drErrores.DESCRIPCION_TIPO_COMPROBANTE = "PEDIDOS"
                        drErrores.FECHA_COMPROBANTE = Fenix_Datos_GT.oVENTAS_PEDIDOS.SELECT_FECHA(mNroLocal, mREGISTRO)
                        drErrores.NUMERO_DE_PUNTO_DE_VENTA = Fenix_Datos_GT.oVENTAS_PEDIDOS.SELECT_NUMERO1(mNroLocal, mREGISTRO)
                        drErrores.NUMERO_DE_COMPROBANTE = Fenix_Datos_GT.oVENTAS_PEDIDOS.SELECT_NUMERO2(mNroLocal, mREGISTRO)
                        drErrores.DESCRIPCION_ERROR = ex.Message
                        dtErroresEnviandoMails.Rows.Add(drErrores)
                    End Try
                Else
                    ' AGREGO EL REGISTRO DE FALLA EN EL ENVIO DE MAIL
                    Dim drErrores As DataSetERROR_MAIL.ERRORES_MAILRow = dtErroresEnviandoMails.NewERRORES_MAILRow
                    ' Same failure record as above, but the reason is that the order was saved
                    ' without a recipient address.
                    drErrores.DESCRIPCION_TIPO_COMPROBANTE = "PEDIDOS"
                    drErrores.FECHA_COMPROBANTE = Fenix_Datos_GT.oVENTAS_PEDIDOS.SELECT_FECHA(mNroLocal, mREGISTRO)
                    drErrores.NUMERO_DE_PUNTO_DE_VENTA = Fenix_Datos_GT.oVENTAS_PEDIDOS.SELECT_NUMERO1(mNroLocal, mREGISTRO)
                    drErrores.NUMERO_DE_COMPROBANTE = Fenix_Datos_GT.oVENTAS_PEDIDOS.SELECT_NUMERO2(mNroLocal, mREGISTRO)
                    drErrores.DESCRIPCION_ERROR = "La dirección de mail no fue indicada al generar el comprobante"
                    dtErroresEnviandoMails.Rows.Add(drErrores)
                End If

                Try
                    ' Clean-up runs after every order, whether it was sent or not. Any error it
                    ' raises is deliberately ignored so it cannot abort the batch.
                    DeleteMailFacturasElectronicas()
                Catch ex As Exception
                End Try

                mProgreso = mProgreso + 1
                Me.ProgresoToolStripProgressBar.Value = mProgreso
                Me.ToolStrip1.Refresh()
            Next

            Me.ProgresoToolStripProgressBar.Visible = False
            Me.ProcesoToolStripStatusLabel.Text = ""
            Me.Cursor = Cursors.Default
            ' If any order failed, the error dialog lists them. Otherwise a message reports how
            ' many were sent.
            If dtErroresEnviandoMails.Count <> 0 Then
                Dim FORM As frmMovimientos_ventas_facturas_electronicas_errores_mails = My.Forms.frmMovimientos_ventas_facturas_electronicas_errores_mails
                ' For example, 2 failures out of 5 selected rows gives "2 de 5 COMPROBANTES NO
                ' PUDIERON SER ENVIADOS".
                FORM.txtTitulo.Text = dtErroresEnviandoMails.Count & " de " & dg.SelectedRows.Count & " COMPROBANTES NO PUDIERON SER ENVIADOS"
                For Each drErrores As DataSetERROR_MAIL.ERRORES_MAILRow In dtErroresEnviandoMails.Rows
                    Dim item As ListViewItem = FORM.ListView1.Items.Add("")
                    item.SubItems.Add(Format(drErrores.FECHA_COMPROBANTE, "dd/MM/yyyy"))
                    item.SubItems.Add(drErrores.DESCRIPCION_TIPO_COMPROBANTE)
                    ' The point of sale is padded to 5 digits and the number to 8, so 3 and 127
                    ' are shown as "00003 - 00000127".
                    item.SubItems.Add(Format(drErrores.NUMERO_DE_PUNTO_DE_VENTA, "00000") & " - " & Format(drErrores.NUMERO_DE_COMPROBANTE, "00000000"))
                    item.SubItems.Add(drErrores.DESCRIPCION_ERROR)
                Next
                FORM.ShowDialog()
                FORM.Dispose()
                FORM = Nothing
            Else
                ' Reached only when there were no failures, so this count equals the number of
                ' selected rows.
                MessageBox.Show(mRegistrosMailEnviado & " pedidos han sido enviadas.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Edits the current order in the entry dialog and, after a save, replaces its row in
    ''' dtRegistros with a fresh copy from the database.
    ''' </summary>
    Private Sub ModificarToolStripButton1_Click(sender As Object, e As EventArgs) Handles ModificarToolStripButton1.Click
        If oSeguridad.MODIFICAR(Fenix_Datos_GT.mDB.USUARIO, "GESTION", "MOVIMIENTOS", "PEDIDOS DE VENTA") = True Then
            If IsNothing(dg.CurrentRow) Then
                MessageBox.Show("Seleccione un registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            Dim mREGISTRO As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value
            Dim mNumeroLocal As Byte = dg.CurrentRow.Cells(dgcNumero_local.Name).Value
            ' The void state is read from the database rather than the grid, so an order voided
            ' elsewhere is also refused.
            If Fenix_Datos_GT.oVENTAS_PEDIDOS.SELECT_ANULADO(mNumeroLocal, mREGISTRO) = True Then
                MessageBox.Show("No puede modificar un registro anulado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub

            End If

            Dim FORM As frmMovimientos_ventas_pedidos_grabar = My.Forms.frmMovimientos_ventas_pedidos_grabar
            ' The order's own NUMERO1 is passed as the point of sale, so an edit keeps the
            ' original point instead of the current local setting.
            FORM.PARAMETRO_PUNTO_VENTA = Fenix_Datos_GT.oVENTAS_PEDIDOS.SELECT_NUMERO1(mNumeroLocal, mREGISTRO)
            FORM.PARAMETRO_NUMERO_LOCAL = mNumeroLocal
            FORM.PARAMETRO_REGISTRO = mREGISTRO
            FORM.PARAMETRO_TIPO_ACTIVIDAD = ZenlaNix.oConfiguracionLocalEmpresa.TIPO_ACTIVIDAD
            FORM.ShowDialog()
            If FORM.CANCELADO = False Then
                Using cn As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    Dim mSql As String = Fenix_Datos_GT.oVENTAS_PEDIDOS.SQL
                    ' The row is read back by local number and REGISTRO so that the changes saved
                    ' by the dialog appear in the list.
                    mSql = mSql & " WHERE VENTAS_PEDIDOS.NUMERO_LOCAL = " & mNumeroLocal & _
                    " AND VENTAS_PEDIDOS.REGISTRO = " & mREGISTRO
                    Using da As New SqlClient.SqlDataAdapter(mSql, cn)
                        Dim dt As New DataTable
                        da.Fill(dt)
                        ' The old row is found through the REGISTRO primary key and removed
                        ' outright before the new copy is imported, so the key never holds two
                        ' rows.
                        dtRegistros.Rows.Remove(dtRegistros.Rows.Find(mREGISTRO))
                        dtRegistros.ImportRow(dt.Rows.Item(0))
                        ' CLAVE_UNICA is matched as the local number padded to 3 digits followed
                        ' by REGISTRO. For local 3 and REGISTRO 1542, the search value is
                        ' "0031542".
                        bsRegistros.Position = bsRegistros.Find("CLAVE_UNICA", Format(mNumeroLocal, "000") & mREGISTRO)
                        TOTALIZA()
                    End Using
                End Using
            End If
            FORM.Dispose()
            FORM = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Deletes the current order after confirmation, through UPDATE_BORRADO, and drops its row from
    ''' the list.
    ''' </summary>
    Private Sub BorrarToolStripButton1_Click(sender As Object, e As EventArgs) Handles BorrarToolStripButton1.Click
        If oSeguridad.BORRAR(Fenix_Datos_GT.mDB.USUARIO, "GESTION", "MOVIMIENTOS", "PEDIDOS DE VENTA") = True Then
            If dg.CurrentRow Is Nothing Then
                MessageBox.Show("Seleccione un registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            Dim mREGISTRO As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value
            Dim mNumeroLocal As Byte = dg.CurrentRow.Cells(dgcNumero_local.Name).Value

            ' The No button is the default. Because the test is "not No", only an explicit Yes
            ' goes ahead.
            If MessageBox.Show("Está seguro que desea borrar el registro?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> Windows.Forms.DialogResult.No Then
                Using CN As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    CN.Open()
                    Dim TR As SqlClient.SqlTransaction
                    TR = CN.BeginTransaction
                    ' The database change is committed in its own transaction before the local row
                    ' is touched, so a failure here leaves the list as it was.
                    Fenix_Datos_GT.oVENTAS_PEDIDOS.UPDATE_BORRADO(TR, mNumeroLocal, mREGISTRO)
                    TR.Commit()
                End Using
                ' Rows.Remove takes the row out of the table entirely instead of marking it
                ' Deleted, so AcceptChanges is not needed afterwards.
                dtRegistros.Rows.Remove(dtRegistros.Rows.Find(mREGISTRO))
                TOTALIZA()
                MessageBox.Show("El registro ha sido borrado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Lets the user change the e-mail address stored on a non-voided order.
    ''' </summary>
    Private Sub CambiarEmailToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CambiarEmailToolStripMenuItem.Click
        If oSeguridad.MODIFICAR(Fenix_Datos_GT.mDB.USUARIO, "GESTION", "MOVIMIENTOS", "PEDIDOS DE VENTA") = True Then
            If IsNothing(dg.CurrentRow) Then
                MessageBox.Show("Seleccione un registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Dim mREGISTRO As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value
            Dim mNumeroLocal As Byte = dg.CurrentRow.Cells(dgcNumero_local.Name).Value

            If Fenix_Datos_GT.oVENTAS_PEDIDOS.SELECT_ANULADO(mNumeroLocal, mREGISTRO) Then
                MessageBox.Show("La factura está había sido anulada.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            '.. OBTENGO EL MAIL DEL CLIENTE PARA EL COMPROBANTE SELECCIONADO
            Dim mMail As String = Fenix_Datos_GT.oVENTAS_PEDIDOS.SELECT_FE_MAIL(mNumeroLocal, mREGISTRO)

            Dim FORM As frmMovimientos_ventas_facturas_electronicas_Cambiar_direccion_email = My.Forms.frmMovimientos_ventas_facturas_electronicas_Cambiar_direccion_email
            FORM.txtMail.Text = mMail
            FORM.ShowDialog()
            ' Any close other than Cancel counts as acceptance.
            If FORM.DialogResult <> Windows.Forms.DialogResult.Cancel Then
                ' The database and the grid cell are written only when the address actually
                ' changed. The "saved" message appears in both cases.
                If mMail <> FORM.txtMail.Text Then
                    '.. GRABO EL CAMBIO DE MAIL
                    Using cn As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                        cn.Open()
                        Dim tr As SqlClient.SqlTransaction = cn.BeginTransaction
                        Fenix_Datos_GT.oVENTAS_PEDIDOS.UPDATE_MAIL(tr, mNumeroLocal, mREGISTRO, FORM.txtMail.Text)
                        tr.Commit()
                    End Using
                    dg.CurrentRow.Cells("dgcMail").Value = FORM.txtMail.Text
                End If
                MessageBox.Show("El Registro ha sido grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            FORM.Dispose()
            FORM = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Voids the current order. This is blocked by the user's policy flag, by an order that is
    ''' already void, or by declining the confirmation.
    ''' </summary>
    Private Sub AnularToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles AnularToolStripMenuItem1.Click
        If oSeguridad.MODIFICAR(Fenix_Datos_GT.mDB.USUARIO, "GESTION", "MOVIMIENTOS", "PEDIDOS DE VENTA") = True Then
            ' The policy is checked before anything else, so a user barred from voiding sees that
            ' message even with no row selected.
            If Fenix_Datos_GT.oTABLA_POLITICAS_USUARIOS.SELECT_FACTURACION_IMPEDIR_ANULAR_COMPROBANTES(Fenix_Datos_GT.mDB.USUARIO) = True Then
                Fenix_Mensajes_Pantalla.oMessageBox.MostrarPoliticasUsuario("Impedir anular comprobantes de venta.", "Facturación")
                Exit Sub
            End If
            If dg.CurrentRow Is Nothing Then
                MessageBox.Show("Seleccione un comprobante.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            Dim mREGISTRO As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value
            Dim mNumeroLocal As Byte = dg.CurrentRow.Cells(dgcNumero_local.Name).Value
            If Fenix_Datos_GT.oVENTAS_PEDIDOS.SELECT_ANULADO(mNumeroLocal, mREGISTRO) = True Then
                Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("No puede modificar un registro anulado.", "Anular comprobante en emisión de presupuesto.", "", Nothing)
                Exit Sub
            End If

            ' As with delete, only an explicit Yes proceeds.
            If MessageBox.Show("Está seguro que desea anular el registro?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> Windows.Forms.DialogResult.No Then
                Using CN As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    CN.Open()
                    Dim TR As SqlClient.SqlTransaction
                    TR = CN.BeginTransaction
                    Fenix_Datos_GT.oVENTAS_PEDIDOS.UPDATE_ANULAR(TR, mNumeroLocal, mREGISTRO)
                    TR.Commit()
                End Using

                ' Instead of refetching the row, the grid cell is set to True, and TOTALIZA then
                ' recomputes from the table's anulado values.
                dg.CurrentRow.Cells("dgcAnulado").Value = True
                TOTALIZA()
                MessageBox.Show("El registro ha sido anulado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Restores a voided order. It is allowed only when the database currently shows the order as
    ''' void.
    ''' </summary>
    Private Sub RevertirAnularToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles RevertirAnularToolStripMenuItem1.Click
        If oSeguridad.MODIFICAR(Fenix_Datos_GT.mDB.USUARIO, "GESTION", "MOVIMIENTOS", "PEDIDOS DE VENTA") = True Then

            If dg.CurrentRow Is Nothing Then
                MessageBox.Show("Seleccione un comprobante.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            Dim mREGISTRO As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value
            Dim mNumeroLocal As Byte = dg.CurrentRow.Cells(dgcNumero_local.Name).Value
            ' A False result means the order is not voided, so there is nothing to restore.
            If Fenix_Datos_GT.oVENTAS_PEDIDOS.SELECT_ANULADO(mNumeroLocal, mREGISTRO) = False Then
                MessageBox.Show("El registro ya fue anulado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            If MessageBox.Show("Está seguro que desea revertir la anulación del registro?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> Windows.Forms.DialogResult.No Then
                Using CN As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    CN.Open()
                    Dim TR As SqlClient.SqlTransaction
                    TR = CN.BeginTransaction
                    Fenix_Datos_GT.oVENTAS_PEDIDOS.UPDATE_REVERTIR_ANULAR(TR, mNumeroLocal, mREGISTRO)
                    TR.Commit()
                End Using
                ' The grid cell is set back to False, so the order's amount is counted again by
                ' the next TOTALIZA.
                dg.CurrentRow.Cells("dgcAnulado").Value = False
                TOTALIZA()
                MessageBox.Show("El comprobante ha sido recuperado igual que los registros en los archivos de Tesorería.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the read-only list of the current order's item lines, identified by local number and
    ''' REGISTRO.
    ''' </summary>
    Private Sub DetalleDeFacturaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DetalleDeFacturaToolStripMenuItem.Click
        If IsNothing(dg.CurrentRow) Then
            MessageBox.Show("Seleccione un registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Dim mNumeroLocal As Byte = dg.CurrentRow.Cells(dgcNumero_local.Name).Value
        Dim mREGISTRO As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value

        Dim FORM As frmMovimientos_ventas_pedidos_ver_detalle_items = My.Forms.frmMovimientos_ventas_pedidos_ver_detalle_items
        FORM.PARAMETRO_NUMERO_LOCAL = mNumeroLocal
        FORM.PARAMETRO_REGISTRO = mREGISTRO
        FORM.ShowDialog()
        FORM.Dispose()
    End Sub

    ''' <summary>
    ''' Opens the current order's tax breakdown. Only REGISTRO is passed to the dialog; the local
    ''' number read above is not.
    ''' </summary>
    Private Sub ImpuestosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImpuestosToolStripMenuItem.Click
        If IsNothing(dg.CurrentRow) Then
            MessageBox.Show("Seleccione un registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Dim mNumeroLocal As Byte = dg.CurrentRow.Cells(dgcNumero_local.Name).Value
        Dim mREGISTRO As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value

        Dim FORM As frmMovimientos_ventas_pedidos_ver_detalle_impuestos = My.Forms.frmMovimientos_ventas_pedidos_ver_detalle_impuestos
        FORM.PARAMETRO_REGISTRO = mREGISTRO
        FORM.ShowDialog()
        FORM.Dispose()
    End Sub

    Private Sub txtBuscar_TextChanged(sender As Object, e As EventArgs) Handles txtBuscar.TextChanged
        Dim mFiltro As String
        ' The typed text goes into a quoted LIKE pattern, its quotes and wildcards escaped. TEXTO_BUSCAR must be a column
        ' of the query, or setting the filter throws.
        mFiltro = "TEXTO_BUSCAR LIKE '%" & txtBuscar.Text.Replace("'", "''").Replace("[", "[[]").Replace("*", "[*]").Replace("%", "[%]") & "%'"

        ' The filter works on the rows already in memory and does not query the database. It
        ' narrows what the grid shows, and therefore the count that TOTALIZA reports.
        bsRegistros.Filter = mFiltro
    End Sub

    Private Sub txtBuscar_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtBuscar.KeyPress
        ' Restricts the characters accepted in the search box through the shared KeyPressed
        ' helper, using its NumeroAndLetras mode.
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.NumeroAndLetras)
    End Sub


    ''' <summary>
    ''' Saves the grid's current column layout under NOMBRE_VISTA for the logged-in user.
    ''' </summary>
    Private Sub VerGuardarCuadriculaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VerGuardarCuadriculaToolStripMenuItem.Click
        GuardarVista(dg, NOMBRE_VISTA, mDB.USUARIO)
    End Sub

    Private Sub VerCuadricualaUsuarioToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VerCuadricualaUsuarioToolStripMenuItem.Click
        ' Reapplies the layout this user saved earlier.
        RestablecerVista(dg, NOMBRE_VISTA, mDB.USUARIO)
    End Sub

    Private Sub VerCuadriculaPredeterminadaToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles VerCuadriculaPredeterminadaToolStripMenuItem2.Click
        ' Reapplies the layout stored under the "DEFAULT" key instead of a user name.
        RestablecerVista(dg, NOMBRE_VISTA, "DEFAULT")
    End Sub


    ''' <summary>
    ''' Key under which this grid's layouts are saved and restored. Changing it would lose access to
    ''' layouts already saved under the old name.
    ''' </summary>
    Private NOMBRE_VISTA As String = "Movimientos_ventas_pedidos"

    ''' <summary>
    ''' Writes one description to every selected order in a single transaction. It then swaps each
    ''' order's row for a fresh copy from the database.
    ''' </summary>
    Private Sub ModificarDescripciónToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ModificarDescripciónToolStripMenuItem.Click


        If oSeguridad.MODIFICAR(Fenix_Datos_GT.mDB.USUARIO, "GESTION", "MOVIMIENTOS", "PEDIDOS DE VENTA") = True Then
            If dg.SelectedRows.Count = 0 Then
                If dg.CurrentRow Is Nothing Then
                    MessageBox.Show("Seleccione un comprobante.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
                ' With nothing selected, the current row is selected so the loop handles it as a
                ' one-row selection.
                dg.CurrentRow.Selected = True
            End If

            Dim FORM As frmMovimientos_ventas_facturas_actualizar_descripcion = My.Forms.frmMovimientos_ventas_facturas_actualizar_descripcion
            FORM.ShowDialog()
            If FORM.CANCELADO = False Then
                Dim mNumeroLocal As Byte
                Dim mREGISTRO As Integer
                Using cn As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    cn.Open()
                    Dim tr As SqlClient.SqlTransaction
                    ' All the updates and read-backs share one transaction, so they are committed
                    ' together at the end.
                    tr = cn.BeginTransaction
                    ' The count is taken once at the start. The body always works on
                    ' SelectedRows(0), because removing that row makes the next selected row the
                    ' new first one.
                    For i As Integer = 0 To dg.SelectedRows.Count - 1
                        mNumeroLocal = dg.SelectedRows(0).Cells(dgcNumero_local.Name).Value
                        mREGISTRO = dg.SelectedRows(0).Cells(dgcRegistro.Name).Value
                        Fenix_Datos_GT.oVENTAS_PEDIDOS.UPDATE_DESCRIPCION(tr, mNumeroLocal, mREGISTRO, FORM.txtDescripcion.Text)
                        ' Removing a bound grid row marks its DataRow Deleted in dtRegistros. That
                        ' is why TOTALIZA skips deleted rows and why AcceptChanges is called after
                        ' the loop.
                        dg.Rows.Remove(dg.SelectedRows(0))
                        ' The updated row is read through the same connection, inside the
                        ' still-open transaction, so it already shows the new description.
                        Dim mSql As String = Fenix_Datos_GT.oVENTAS_PEDIDOS.SQL & " WHERE VENTAS_PEDIDOS.NUMERO_LOCAL = @NUMERO_LOCAL AND VENTAS_PEDIDOS.REGISTRO = @REGISTRO"
                        Using da As New SqlClient.SqlDataAdapter(mSql, cn)
                            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                            da.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", mNumeroLocal)
                            da.SelectCommand.Parameters.AddWithValue("@REGISTRO", mREGISTRO)
                            ' A command on a connection with a pending local transaction must be
                            ' enlisted in it, or SqlClient throws when it runs.
                            da.SelectCommand.Transaction = tr
                            Dim DT As New DataTable
                            da.Fill(DT)
                            dtRegistros.ImportRow(DT.Rows.Item(0))
                        End Using
                    Next
                    tr.Commit()
                    ' The position lands on the last order processed, because mNumeroLocal and
                    ' mREGISTRO keep the values from the final pass.
                    bsRegistros.Position = bsRegistros.Find("CLAVE_UNICA", Format(mNumeroLocal, "000") & mREGISTRO)
                    ' AcceptChanges removes the rows marked Deleted for good, and marks the
                    ' imported rows as unchanged.
                    dtRegistros.AcceptChanges()
                End Using
                MessageBox.Show("Los registros han sido grabados.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            FORM.Dispose()
            FORM = Nothing
        End If

    End Sub

    ''' <summary>
    ''' F5 reloads today's orders. Unlike the menu command, it shows no message when the list is
    ''' empty.
    ''' </summary>
    Private Sub frmMovimientos_ventas_presupuestos_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F5 Then
            FiltroHoy()
        End If
    End Sub

    ''' <summary>
    ''' Assigns a delivery local to the current order's customer. It is also called right after a
    ''' new order is saved, and that relies on the new row being the current one.
    ''' </summary>
    Private Sub CambiarNumeroLocalRepartoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CambiarNumeroLocalRepartoToolStripMenuItem.Click
        If dg.CurrentRow Is Nothing Then
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("Seleccione un comprobante.", "MOVIMIENTOS > VENTAS > PEDIDOS", "", Nothing)
            Exit Sub
        End If
        ' The customer number comes from the grid row, so the delivery locals offered are that
        ' customer's.
        Dim mNUMERO_CLIENTE As Integer = dg.CurrentRow.Cells(dgcNumero_cliente.Name).Value
        If Fenix_Datos_GT.oDM_TABLA_LOCALES_REPARTO.SELECT_EXISTE_LOCALES_REPARTO(mNUMERO_CLIENTE) = False Then
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("No se encontraron locales de reparto.", "MOVIMIENTOS > VENTAS > PEDIDOS > Establecer el local de reparto", "", Nothing)
            Exit Sub
        End If

        ' ESTABLECO EL LOCAL DE REPARTO
        If oBuscarTablaLocalesReparto.Buscar(mNUMERO_CLIENTE) = 0 Then Exit Sub

        Dim mREGISTRO As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value
        Using CN As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            CN.Open()
            Dim TR As SqlClient.SqlTransaction = CN.BeginTransaction
            Fenix_Datos_GT.oVENTAS_PEDIDOS.UPDATE_NUMERO_LOCAL_REPARTO(TR, mREGISTRO, oBuscarTablaLocalesReparto.NUMERO)
            TR.Commit()
        End Using
        ' The row is removed through the grid, so its DataRow stays in dtRegistros marked Deleted
        ' until some AcceptChanges. The fresh copy read next is imported alongside it.
        dg.Rows.Remove(dg.CurrentRow)
        Using cn As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            ' The read-back is limited to the current CUIT register and the order's REGISTRO, both
            ' passed as parameters.
            Dim mSql As String = Fenix_Datos_GT.oVENTAS_PEDIDOS.SQL & " WHERE VENTAS_PEDIDOS.REGISTRO_CUIT = @REGISTRO_CUIT AND VENTAS_PEDIDOS.REGISTRO = @REGISTRO"
            Using da As New SqlClient.SqlDataAdapter(mSql, cn)
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO", mREGISTRO)
                Dim dt As New DataTable
                da.Fill(dt)
                dtRegistros.ImportRow(dt.Rows.Item(0))
                bsRegistros.Position = bsRegistros.Find("REGISTRO", mREGISTRO)
            End Using
        End Using
        ' Recomputes the labels after the swap. TOTALIZA skips the Deleted copy, so the order is
        ' counted once.
        TOTALIZA()
        Fenix_Mensajes_Pantalla.oMessageBox.MostrarInformacion("El registro ha sido grabado.", "MOVIMIENTOS > VENTAS > PEDIDOS > Cambiar número de local de reparto.")

    End Sub

    ''' <summary>
    ''' Opens the events dialog for the current order, then always refreshes that order's row,
    ''' whether or not anything was changed.
    ''' </summary>
    Private Sub EventosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EventosToolStripMenuItem.Click
        If dg.CurrentRow Is Nothing Then
            MessageBox.Show("Seleccione un comprobante.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Dim mREGISTRO As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value

        Dim FORM As frmMovimientos_ventas_pedidos_eventos1 = My.Forms.frmMovimientos_ventas_pedidos_eventos1
        FORM.PARAMETRO_REGISTRO = mREGISTRO
        FORM.ShowDialog()
        FORM.Dispose()

        ' Same row swap as the delivery-local handler: the grid row is removed, leaving a Deleted
        ' row, and the refetched copy is imported.
        dg.Rows.Remove(dg.CurrentRow)
        Using cn As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Dim mSql As String = Fenix_Datos_GT.oVENTAS_PEDIDOS.SQL & " WHERE VENTAS_PEDIDOS.REGISTRO_CUIT = @REGISTRO_CUIT AND VENTAS_PEDIDOS.REGISTRO = @REGISTRO"
            Using da As New SqlClient.SqlDataAdapter(mSql, cn)
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO", mREGISTRO)
                Dim dt As New DataTable
                da.Fill(dt)
                dtRegistros.ImportRow(dt.Rows.Item(0))
                bsRegistros.Position = bsRegistros.Find("REGISTRO", mREGISTRO)
                TOTALIZA()
                MessageBox.Show("El registro ha sido grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Opens the dialog for voiding quantities on the current order's lines, after checking the
    ''' MODIFICAR permission.
    ''' </summary>
    Private Sub AnularCantidadDePedidoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AnularCantidadDePedidoToolStripMenuItem.Click
        If oSeguridad.MODIFICAR(Fenix_Datos_GT.mDB.USUARIO, "GESTION", "MOVIMIENTOS", "PEDIDOS DE VENTA") = True Then
            If dg.CurrentRow Is Nothing Then
                MessageBox.Show("Seleccione un comprobante.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            Dim mREGISTRO As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value

            Dim mFORM As frmMovimientos_ventas_pedidos_anular_cantidad = My.Forms.frmMovimientos_ventas_pedidos_anular_cantidad
            mFORM.PARAMETRO_NUMERO_LOCAL = dg.CurrentRow.Cells(dgcNumero_local.Name).Value
            mFORM.PARAMETRO_REGISTRO = mREGISTRO
            mFORM.ShowDialog()
            ' The grid row is not refreshed afterwards, so any totals changed by the dialog only
            ' show after the next reload.
            mFORM.Dispose()
        End If
    End Sub
End Class
