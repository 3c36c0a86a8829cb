' Lets the user pick active locals from TABLA_LOCALES and push a chosen set of tables to each
' local's own SQL Server database through the APAREO_ routines. The constructor fills the list
' view with one row per local. Transmitir asks which tables to send, then walks the checked rows
' and calls ActualizarTablas for each one. ActualizarTablas holds one transaction on the central
' connection and one on the local connection and hands both to every routine. The Transmitir
' button's visibility doubles as a busy flag: while it is hidden, closing is blocked, and hiding
' the Cancel button stops the loop after the current local.
Imports Fenix_Datos_GT.mDB
Imports System.Data.SqlClient
Imports System.Net.NetworkInformation
Imports Fenix_Datos_GT.oTABLA_LOCALES
Imports Fenix_Mensajes_Pantalla.oMessageBox
Imports Fenix_Datos_GT.Module1
Imports Fenix_Encripta_Lib.Module1
Imports GALBERIX.oArchivos_subir_tablas_por_apareo

Public Class frmArchivos_subir_tablas_por_apareo

    Private SQL_INSERT As String

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Using da As SqlDataAdapter = New SqlDataAdapter(SQL & " WHERE NUMERO <> 0 AND ACTIVO = 1 ORDER BY NUMERO", CADENA_CONEXION_SQLSERVER)
            Dim dt As DataTable

            dt = New DataTable

            da.Fill(dt)

            For c As Integer = 0 To dt.Rows.Count - 1
                Dim dr As DataRow
                Dim li As ListViewItem

                dr = dt.Rows(c)

                ' The first column is left blank for the check box, so NUMERO lands in
                ' SubItems(1). The transmit and ping loops read it from there.
                li = lv.Items.Add("")
                li.SubItems.Add(dr("NUMERO").ToString)
                li.SubItems.Add(dr("DESCRIPCION").ToString)
                li.SubItems.Add(dr("SERVIDOR_SQLSERVER").ToString)
                li.SubItems.Add(dr("INSTANCIA_SQLSERVER").ToString)
                li.SubItems.Add(dr("NOMBRE_BASE_DATOS_SQLSERVER").ToString)
                li.SubItems.Add(dr("LOGIN_NAME_SQLSERVER").ToString)
                li.SubItems.Add(dr("PASSWORD_SQLSERVER").ToString)
                li.SubItems.Add(dr("FECHA_ACTUALIZACION_TABLAS").ToString)
                ' This empty cell is the status column, later filled with "Ok", ping results or
                ' error text.
                li.SubItems.Add("")

                ' Only locals with a server name start checked, because a row without one has
                ' nothing to connect to.
                If Not dr("SERVIDOR_SQLSERVER").ToString = "" Then
                    li.Checked = True
                End If

            Next c

        End Using

    End Sub


    Private Sub frmArchivos_descargar_tablas_por_apareo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Index 0 makes ActualizarTablas pass False as actualizo_todo to the matching routines;
        ' any other index passes True.
        Me.TipoActualizacionToolStripDropDownButton1.SelectedIndex = 0
    End Sub

    Private Sub SalirToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripButton1.Click

        ' Leaving is ignored while a transfer runs, because the Transmitir button is hidden for
        ' the whole loop.
        If Me.TransmitirToolStripButton2.Visible Then
            cmdSalir_Click(sender, e)
        End If

    End Sub

    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    Private Sub CancelarToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelarToolStripButton1.Click

        ' The transfer is not interrupted here. The hidden button is polled by the Transmitir loop
        ' between locals, so the current local always finishes first.
        Me.CancelarToolStripButton1.Visible = False

        MessageBox.Show("Aguarde que se concluya la operación en curso.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)

    End Sub

    Private Sub frmArchivos_sincronizar_tablas_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Blocks closing while the Transmitir button is hidden, meaning a transfer is still in
        ' progress.
        If Not Me.TransmitirToolStripButton2.Visible Then

            MessageBox.Show("No puede salir hasta que se te concluya la transmisión.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.Cancel = True

        End If

    End Sub

    ''' <summary>
    ''' Builds the local's connection string from its TABLA_LOCALES row, then runs each requested
    ''' table routine inside paired transactions. The local transaction commits first and the
    ''' central one second, and only after both is the update date recorded centrally. Any failure
    ''' rolls back both transactions and is rethrown to the caller.
    ''' </summary>
    Private Sub ActualizarTablas(ByVal numero_local As Byte, ByVal Tablas As String())
        Dim CADENA_CONEXION_LOCAL As String = Nothing

        Dim fecha_actualizacion_tablas As Date
        Dim actualizo_todo As Boolean

        If Me.TipoActualizacionToolStripDropDownButton1.SelectedIndex = 0 Then
            actualizo_todo = False
        Else
            actualizo_todo = True
        End If

        Using cn As SqlConnection = New SqlConnection(CADENA_CONEXION_SQLSERVER)
            Dim rd As SqlDataReader

            cn.Open()

            Using cmd As SqlCommand = New SqlCommand("SELECT * FROM TABLA_LOCALES WHERE NUMERO = @NUMERO", cn)

                cmd.Parameters.AddWithValue("@NUMERO", numero_local)
                rd = cmd.ExecuteReader

                ' If no row matches, CADENA_CONEXION_LOCAL stays Nothing, and opening the local
                ' connection later throws into the outer Catch.
                If rd.Read Then
                    ' A named instance is appended as SERVER\INSTANCE; an empty instance leaves
                    ' only the server name. The stored password is passed through DesencriptaDES
                    ' before use.
                    CADENA_CONEXION_LOCAL = (New SqlConnectionStringBuilder With {.DataSource = rd("SERVIDOR_SQLSERVER").ToString & If(rd("INSTANCIA_SQLSERVER").ToString = "", "", "\" & rd("INSTANCIA_SQLSERVER").ToString), .InitialCatalog = rd("NOMBRE_BASE_DATOS_SQLSERVER").ToString, .UserID = rd("LOGIN_NAME_SQLSERVER").ToString, .Password = DesencriptaDES(rd("PASSWORD_SQLSERVER").ToString, KeyDES, KeyDES)}).ConnectionString
                End If

                rd.Close()

            End Using

        End Using

        Using CN_SQLSERVER As SqlConnection = New SqlConnection(CADENA_CONEXION_SQLSERVER)
            Dim TRS_SQLSERVER As SqlTransaction

            CN_SQLSERVER.Open()

            TRS_SQLSERVER = CN_SQLSERVER.BeginTransaction

            Try

                Using CN_SQLSERVER_LOCAL As SqlConnection = New SqlConnection(CADENA_CONEXION_LOCAL)
                    Dim TRS_SQLSERVER_LOCAL As SqlTransaction

                    CN_SQLSERVER_LOCAL.Open()

                    TRS_SQLSERVER_LOCAL = CN_SQLSERVER_LOCAL.BeginTransaction

                    Try

                        ' Table names not listed in the Select Case are skipped silently.
                        ' TIPOS_MONEDA and TABLA_CONSTANTES are the only routines called without
                        ' actualizo_todo.
                        For Each TABLA As String In Tablas

                            Select Case TABLA
                                Case "TABLA_ITEMS_VENTA"
                                    APAREO_TABLA_ITEMS_VENTA(TRS_SQLSERVER, TRS_SQLSERVER_LOCAL, actualizo_todo)
                                Case "TABLA_FAMILIAS_ITEMS"
                                    APAREO_TABLA_FAMILIAS_ITEMS(TRS_SQLSERVER, TRS_SQLSERVER_LOCAL, actualizo_todo)
                                Case "TABLA_CLIENTES"
                                    APAREO_TABLA_CLIENTES(TRS_SQLSERVER, TRS_SQLSERVER_LOCAL, actualizo_todo)
                                Case "TABLA_LISTAS_PRECIOS"
                                    APAREO_TABLA_LISTAS_PRECIO(TRS_SQLSERVER, TRS_SQLSERVER_LOCAL, actualizo_todo)
                                Case "TABLA_ALMACENES"
                                    APAREO_TABLA_ALMACENES(TRS_SQLSERVER, TRS_SQLSERVER_LOCAL, actualizo_todo)
                                Case "TABLA_MEDIOS_PAGO"
                                    APAREO_TABLA_MEDIOS_PAGO(TRS_SQLSERVER, TRS_SQLSERVER_LOCAL, actualizo_todo)
                                Case "TABLA_CUENTAS_TESORERIA"
                                    APAREO_TABLA_CUENTAS_TESORERIA(TRS_SQLSERVER, TRS_SQLSERVER_LOCAL, actualizo_todo)
                                Case "TABLA_IMPUESTOS_VENTAS"
                                    APAREO_TABLA_IMPUESTOS_VENTAS(TRS_SQLSERVER, TRS_SQLSERVER_LOCAL, actualizo_todo)
                                Case "TABLA_CUENTAS_COSTOS"
                                    APAREO_TABLA_CUENTAS_COSTOS(TRS_SQLSERVER, TRS_SQLSERVER_LOCAL, actualizo_todo)
                                Case "TABLA_CENTROS_COSTO"
                                    APAREO_TABLA_CENTROS_COSTO(TRS_SQLSERVER, TRS_SQLSERVER_LOCAL, actualizo_todo)
                                Case "TABLA_ACTIVIDADES"
                                    APAREO_TABLA_ACTIVIDADES(TRS_SQLSERVER, TRS_SQLSERVER_LOCAL, actualizo_todo)
                                Case "TABLA_PUNTOS_VENTA"
                                    APAREO_TABLA_PUNTOS_VENTA(TRS_SQLSERVER, TRS_SQLSERVER_LOCAL, actualizo_todo)
                                Case "TABLA_CAJAS_MEDIOS_PAGO"
                                    APAREO_TABLA_CAJAS_MEDIOS_PAGO(TRS_SQLSERVER, TRS_SQLSERVER_LOCAL, actualizo_todo)
                                Case "TIPOS_MONEDA"
                                    APAREO_TIPOS_MONEDA(TRS_SQLSERVER, TRS_SQLSERVER_LOCAL)
                                Case "TABLA_CONSTANTES"
                                    APAREO_TABLA_CONSTANTES(TRS_SQLSERVER, TRS_SQLSERVER_LOCAL)
                            End Select


                        Next

                        ' The same timestamp is written to the local database here and to the
                        ' central one after commit, so both sides hold an identical value.
                        fecha_actualizacion_tablas = Now

                        ' This UPDATE runs on the local connection inside the local transaction.
                        ' It is rolled back together with the table data if anything fails.
                        Using cmd As SqlCommand = New SqlCommand("
                     UPDATE TABLA_LOCALES 
                     SET 
                     FECHA_ACTUALIZACION_TABLAS = @FECHA_ACTUALIZACION_TABLAS 
                     WHERE NUMERO = @NUMERO", TRS_SQLSERVER_LOCAL.Connection, TRS_SQLSERVER_LOCAL)

                            cmd.Parameters.AddWithValue("@NUMERO", numero_local)
                            cmd.Parameters.AddWithValue("@FECHA_ACTUALIZACION_TABLAS", fecha_actualizacion_tablas)

                            cmd.ExecuteNonQuery()

                        End Using

                    Catch ex As Exception
                        Try
                            ' Both transactions are rolled back here. A rollback error is
                            ' swallowed so that the original exception is the one rethrown.
                            TRS_SQLSERVER_LOCAL.Rollback()
                            TRS_SQLSERVER.Rollback()
                        Catch ex2 As Exception

                        End Try

                        Throw ex
                    End Try

                    ' Reached only when every routine and the date update succeeded.
                    TRS_SQLSERVER_LOCAL.Commit()

                End Using

            Catch ex As Exception
                Try
                    ' This also catches failures opening the local connection. Rolling back again
                    ' after the inner Catch already did so may itself throw, which is ignored.
                    TRS_SQLSERVER.Rollback()
                Catch ex2 As Exception

                End Try

                Throw ex
            End Try

            TRS_SQLSERVER.Commit()

            ' Runs only after both commits, so the central date never claims an update that was
            ' rolled back.
            Call UPDATE_FECHA_ACTUALIZACION_TABLAS(numero_local, fecha_actualizacion_tablas)

        End Using

    End Sub

    Private Sub TransmitirToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransmitirToolStripButton2.Click
        Dim hubo_error As Boolean = False
        Dim tablas As String() = Nothing

        With frmArchivos_descargas_tablas_menu_apareo
            .ShowDialog()

            If Not .CANCELADO Then
                ' With zero checked tables this becomes ReDim tables(-1), an empty array. The
                ' Count = 0 test below catches that case, while Nothing means the dialog was
                ' cancelled.
                ReDim Preserve tablas(.lv.CheckedItems.Count - 1)

                For c As Integer = 0 To .lv.CheckedItems.Count - 1
                    ' SubItems(1) of the dialog's rows holds the table names matched by the Select
                    ' Case in ActualizarTablas.
                    tablas(c) = .lv.CheckedItems.Item(c).SubItems(1).Text
                Next
            End If

            .Dispose()
        End With

        If tablas Is Nothing Then
            Exit Sub
        End If

        If tablas.Count = 0 Then
            Exit Sub
        End If


        Me.PBToolStripProgressBar1.Minimum = 0
        ' The progress bar counts locals, not tables. For example, 3 checked locals give a range
        ' of 0 to 3, advanced by one after each local.
        Me.PBToolStripProgressBar1.Maximum = Me.lv.CheckedItems.Count
        Me.TransmitirToolStripButton2.Visible = False
        Me.TransmitirToolStripButton2.Enabled = False
        Me.CancelarToolStripButton1.Visible = True
        Me.SalirToolStripButton1.Enabled = False
        Me.ToolStrip1.Refresh()
        Me.Cursor = Cursors.WaitCursor

        For c As Integer = 0 To Me.lv.CheckedItems.Count - 1
            Dim li As ListViewItem
            Dim Numero As Byte

            li = Me.lv.CheckedItems.Item(c)
            li.Selected = True
            ' NUMERO must fit in a Byte (0 to 255). This parse sits outside the Try, so a larger
            ' value ends the handler before the buttons are restored.
            Numero = Byte.Parse(li.SubItems(1).Text)

            Try
                ActualizarTablas(Numero, tablas)

                li.SubItems(Me.dgcEstado.Index).Text = "Ok"
                ' hubo_error is set True after a successful local and False after a failed one. A
                ' False value stops the loop at the first failure and suppresses the completion
                ' message.
                hubo_error = True

                ' Reads the date back from the central table so the row shows what was actually
                ' stored.
                li.SubItems(Me.dgcFecha_actualizacion_tablas.Index).Text = SELECT_FECHA_ACTUALIZACION_TABLAS(Numero).ToString

            Catch ex As Exception
                MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                li.SubItems(Me.dgcEstado.Index).Text = ex.Message
                hubo_error = False
            End Try

            If Not hubo_error Then
                Exit For
            End If

            Me.PBToolStripProgressBar1.Value = c + 1
            ' Lets the Cancel click be processed between locals, since the whole transfer runs on
            ' the UI thread.
            Application.DoEvents()

            If Not Me.CancelarToolStripButton1.Visible Then
                Exit For
            End If
        Next c

        Me.PBToolStripProgressBar1.Value = 0
        Me.TransmitirToolStripButton2.Visible = True
        Me.TransmitirToolStripButton2.Enabled = True
        Me.CancelarToolStripButton1.Visible = False
        Me.SalirToolStripButton1.Enabled = True
        Me.Cursor = Cursors.Default

        ' The completion message appears only when the last processed local succeeded.
        If hubo_error Then
            MostrarInformacion("Proceso concluído.", "ARCHIVOS > DESCARGAR TABLAS POR APAREO")
        End If

    End Sub

    Private Sub TodoToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TodoToolStripButton2.Click
        For Each li As ListViewItem In lv.Items
            ' Like the constructor, this checks only rows with a server name and leaves the other
            ' rows as they are.
            If Not li.SubItems(Me.dgcServidor_sqlserver.Index).Text = "" Then
                li.Checked = True
            End If
        Next
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click

        For Each li As ListViewItem In lv.Items
            li.Checked = False
        Next

    End Sub

    Private Sub PingToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PingToolStripButton2.Click

        For c As Integer = 0 To Me.lv.CheckedItems.Count - 1
            Dim li As ListViewItem
            Dim Numero As Byte

            li = Me.lv.CheckedItems.Item(c)
            li.Selected = True
            Numero = Byte.Parse(li.SubItems(1).Text)

            Try
                ' Pings the server name alone, without the instance. The result reflects network
                ' reachability only, not SQL Server availability.
                If My.Computer.Network.Ping(li.SubItems(Me.dgcServidor_sqlserver.Index).Text) Then

                    li.SubItems(Me.dgcEstado.Index).Text = "Ping Ok"

                Else

                    li.SubItems(Me.dgcEstado.Index).Text = "Ping Error!"

                End If

                ' Also refreshes the displayed update date from the central table for each checked
                ' local.
                li.SubItems(Me.dgcFecha_actualizacion_tablas.Index).Text = SELECT_FECHA_ACTUALIZACION_TABLAS(Numero).ToString
            Catch exPingException As PingException
                ' A PingException, for example from an unresolvable host name, is reported per
                ' row, and the loop continues with the next local.
                MessageBox.Show(exPingException.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                li.SubItems(Me.dgcEstado.Index).Text = exPingException.Message
            Catch ex As Exception
                MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                li.SubItems(Me.dgcEstado.Index).Text = ex.Message
            End Try
        Next c

    End Sub

End Class
