' Pulls the chosen reference tables from the central SQL Server into the local one for the current
' store number, and records when that happened. The load handler shows the last recorded update
' date. The download handler asks a selection dialog which tables to bring, then runs one APAREO_
' routine per table while one transaction is open on each server. During a download the Descargar
' button is hidden, and the closing and exit handlers treat that hidden state as the busy flag.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla
Imports GALBERIX.oArchivos_subir_tablas_por_apareo

Public Class frmArchivos_descargar_tablas_por_apareo

    Dim SQL_INSERT As String

    Private Sub frmArchivos_descargar_tablas_por_apareo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Index 0 is the quick update; any other index makes the download handler pass True as the
        ' matching flag to the per-table routines.
        TipoActualizacionToolStripDropDownButton1.SelectedIndex = 0 '"1 - Actualización rápida"

        ' The date lookup is repeated on each of the next two lines, so three queries run. The
        ' days shown are the whole days between the stored date and the local clock.
        If Fenix_Datos_GT.oTABLA_LOCALES.SELECT_FECHA_ACTUALIZACION_TABLAS(Fenix_Datos_GT.mDB.P_NUMERO_LOCAL) <> Nothing Then
            txtFecha_actualizacion.Text = Fenix_Datos_GT.oTABLA_LOCALES.SELECT_FECHA_ACTUALIZACION_TABLAS(Fenix_Datos_GT.mDB.P_NUMERO_LOCAL).ToString
            txtHace_tantos_dias.Text = (DateDiff(DateInterval.Day, Fenix_Datos_GT.oTABLA_LOCALES.SELECT_FECHA_ACTUALIZACION_TABLAS(Fenix_Datos_GT.mDB.P_NUMERO_LOCAL), Date.Now)).ToString + " días."
        Else
            txtFecha_actualizacion.Text = "No disponible o nunca actualizado"
            txtHace_tantos_dias.Text = "? días"
        End If

    End Sub

    Private Sub SalirToolStripButton1_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton1.Click

        ' Exit is honoured only when no download is in progress, which is when the Descargar
        ' button is showing.
        If DescargarToolStripButton2.Visible Then
            cmdSalir_Click(sender, e)
        End If

    End Sub

    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    Private Sub CancelarToolStripButton1_Click(sender As Object, e As EventArgs) Handles CancelarToolStripButton1.Click
        ' This puts back the idle button layout and tells the user to wait; the download loop
        ' itself receives no signal from here.
        DescargarToolStripButton2.Visible = True
        CancelarToolStripButton1.Visible = False
        MessageBox.Show("Aguarde que se concluya la operación en curso.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub frmArchivos_sincronizar_tablas_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' A hidden Descargar button marks a transfer in progress, so closing is refused until the
        ' download handler shows it again.
        If DescargarToolStripButton2.Visible = False Then
            MessageBox.Show("No puede salir hasta que se te concluya la transmisión.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.Cancel = True
        End If

    End Sub

    Private Sub DescargarToolStripButton2_Click(sender As Object, e As EventArgs) Handles DescargarToolStripButton2.Click

        Dim TABLAS_SELECCIONADAS_ARRAY() As String ' array tablas seleccioonadas
        Dim DESCARGA_ES_CORRECTA As Boolean = False

        Dim TabActualizaPorApareo As Boolean

        ' Any choice other than the first entry switches the per-table routines to matching mode.
        If TipoActualizacionToolStripDropDownButton1.SelectedIndex = 0 Then
            ' usuario eligió "1 - Actualización rápida"
            TabActualizaPorApareo = False
        Else
            TabActualizaPorApareo = True
        End If

        ' The selection dialog is used through its default instance and is disposed at the end of
        ' this block, whether or not the user cancelled.
        With frmArchivos_descargas_tablas_menu_apareo

            .ShowDialog()

            If .CANCELADO = False Then
                ' se recogen las tablas seleccionadas

                ReDim Preserve TABLAS_SELECCIONADAS_ARRAY(.lv.CheckedItems.Count - 1)

                For i = 0 To .lv.CheckedItems.Count - 1
                    TABLAS_SELECCIONADAS_ARRAY(i) = .lv.CheckedItems(i).SubItems(1).Text
                Next

                Me.PBToolStripProgressBar1.Minimum = 0
                Me.PBToolStripProgressBar1.Maximum = .lv.CheckedItems.Count

                ' Hiding Descargar is the busy flag the closing and exit handlers read. The
                ' refresh below repaints the toolbar before the blocking work starts.
                DescargarToolStripButton2.Visible = False
                DescargarToolStripButton2.Enabled = False
                CancelarToolStripButton1.Visible = True
                SalirToolStripButton1.Enabled = False

                ToolStrip1.Refresh()

                Cursor = Cursors.WaitCursor

                Try
                    ' Both transactions stay open across every table. A failure anywhere skips
                    ' both commits, and the pending transactions roll back when the Using blocks
                    ' dispose their connections.
                    Using cnn_cent As New SqlConnection(oDBCentral.CADENA_CONEXION_SQLSERVER_CENTRAL)

                        cnn_cent.Open()
                        Dim tran_cent As SqlTransaction = cnn_cent.BeginTransaction

                        Using cnn_local As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)

                            cnn_local.Open()
                            Dim tran_local As SqlTransaction = cnn_local.BeginTransaction

                            For Each NOMBRE_TABLA_SELECCIONADA In TABLAS_SELECCIONADAS_ARRAY

                                ' Names not listed here are skipped without notice. The last two
                                ' tables are copied without the quick/matching flag.
                                Select Case NOMBRE_TABLA_SELECCIONADA

                                    Case "TABLA_ITEMS_VENTA"
                                        APAREO_TABLA_ITEMS_VENTA(tran_cent, tran_local, TabActualizaPorApareo)

                                    Case "TABLA_FAMILIAS_ITEMS"
                                        APAREO_TABLA_FAMILIAS_ITEMS(tran_cent, tran_local, TabActualizaPorApareo)

                                    Case "TABLA_CLIENTES"
                                        APAREO_TABLA_CLIENTES(tran_cent, tran_local, TabActualizaPorApareo)

                                    Case "TABLA_LISTAS_PRECIOS"
                                        APAREO_TABLA_LISTAS_PRECIO(tran_cent, tran_local, TabActualizaPorApareo)

                                    Case "TABLA_ALMACENES"
                                        APAREO_TABLA_ALMACENES(tran_cent, tran_local, TabActualizaPorApareo)

                                    Case "TABLA_MEDIOS_PAGO"
                                        APAREO_TABLA_MEDIOS_PAGO(tran_cent, tran_local, TabActualizaPorApareo)

                                    Case "TABLA_CUENTAS_TESORERIA"
                                        APAREO_TABLA_CUENTAS_TESORERIA(tran_cent, tran_local, TabActualizaPorApareo)

                                    Case "TABLA_IMPUESTOS_VENTAS"
                                        APAREO_TABLA_IMPUESTOS_VENTAS(tran_cent, tran_local, TabActualizaPorApareo)

                                    Case "TABLA_CUENTAS_COSTOS"
                                        APAREO_TABLA_CUENTAS_COSTOS(tran_cent, tran_local, TabActualizaPorApareo)

                                    Case "TABLA_CENTROS_COSTO"
                                        APAREO_TABLA_CENTROS_COSTO(tran_cent, tran_local, TabActualizaPorApareo)

                                    Case "TABLA_ACTIVIDADES"
                                        APAREO_TABLA_ACTIVIDADES(tran_cent, tran_local, TabActualizaPorApareo)

                                    Case "TABLA_PUNTOS_VENTA"
                                        APAREO_TABLA_PUNTOS_VENTA(tran_cent, tran_local, TabActualizaPorApareo)

                                    Case "TABLA_CAJAS_MEDIOS_PAGO"
                                        APAREO_TABLA_CAJAS_MEDIOS_PAGO(tran_cent, tran_local, TabActualizaPorApareo)

                                    Case "TIPOS_MONEDA"
                                        APAREO_TIPOS_MONEDA(tran_cent, tran_local)

                                    Case "TABLA_CONSTANTES"
                                        APAREO_TABLA_CONSTANTES(tran_cent, tran_local)

                                End Select
                            Next

                            ' tomo la fecha y hora del servidor local (porque el server central podria estar en otro huso horario o sobre otro sistema que no sea windows...)
                            oTABLA_LOCALES.UPDATE_FECHA_ACTUALIZACION_TABLAS(Fenix_Datos_GT.mDB.P_NUMERO_LOCAL, Date.Now)
                            ' The central record is given the value just written locally, read
                            ' back, so both servers hold the same timestamp.
                            oSERVIDOR_CENTRAL_TABLA_LOCALES.UPDATE_FECHA_ACTUALIZACION_TABLAS(Fenix_Datos_GT.mDB.P_NUMERO_LOCAL, Fenix_Datos_GT.oTABLA_LOCALES.SELECT_FECHA_ACTUALIZACION_TABLAS(Fenix_Datos_GT.mDB.P_NUMERO_LOCAL))

                            ' The local transaction commits first, inside its Using block; the
                            ' central one commits only afterwards, once the local connection has
                            ' been disposed.
                            tran_local.Commit()

                        End Using

                        tran_cent.Commit()

                        ' This is set only after both commits succeed, and it decides, once the
                        ' dialog is disposed, whether to report success and close the form.
                        DESCARGA_ES_CORRECTA = True

                    End Using

                Catch ex As Exception
                    ' Exceptions from either server land here, and the UI is restored below in
                    ' both outcomes.
                    MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    DESCARGA_ES_CORRECTA = False

                End Try

                PBToolStripProgressBar1.Value = 0

                DescargarToolStripButton2.Visible = True
                DescargarToolStripButton2.Enabled = True
                CancelarToolStripButton1.Visible = False
                SalirToolStripButton1.Enabled = True

                Cursor = Cursors.Default

            End If
            .Dispose()
        End With

        If DESCARGA_ES_CORRECTA Then
            oMessageBox.MostrarInformacion("Proceso concluído.", "ARCHIVOS > DESCARGAR TABLAS POR APAREO")
            ' Closing works here because Descargar was made visible again above, so the closing
            ' handler does not block it.
            Me.Close()
        End If

    End Sub

End Class
