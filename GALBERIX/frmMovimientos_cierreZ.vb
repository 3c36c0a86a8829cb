' Runs the fiscal printer's Z closure and X report from a form, and records the Z closure in the
' database. The Z path gets the driver, starts it and cancels anything pending, reads the
' point-of-sale number and the printer date, then issues the closure and reads its counters and
' totals. It then releases the driver and writes the closure plus point-of-sale updates in one SQL
' transaction before calling ControlCierreZ and closing the form. The failure paths from the start
' call onward release the driver through LiberarDriver. The click handler disables the form while
' this runs and reports any exception that CierreZ rethrows.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports ZenlaNix
Imports Fenix_Mensajes_Pantalla

Public Class frmMovimientos_cierreZ
    ''' <summary>
    ''' F9, F10 and Escape call the same handlers as the toolbar buttons, passing sender and e
    ''' through unchanged.
    ''' </summary>
    Private Sub frmMovimientos_cierreZ_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.F9
                CierreXToolStripButton2_Click(sender, e)
            Case Keys.F10
                CierreZToolStripButton1_Click(sender, e)
            Case Keys.Escape
                SalirToolStripButton1_Click(sender, e)
        End Select
    End Sub

    ''' <summary>
    ''' Point-of-sale number read from the printer in CierreZ. It is the key for every point-of-sale
    ''' table read and update that follows.
    ''' </summary>
    Private NUMERO1 As Integer
    ''' <summary>
    ''' Value returned by the closure INSERT, handed to ControlCierreZ once the transaction commits.
    ''' </summary>
    Private REGISTRO_CIERRE_Z As Integer

    Private Sub CierreZ()

        ' Read once at the start and stored with the closure record.
        Dim TIPO_ACTIVIDAD = oConfiguracionLocalEmpresa.TIPO_ACTIVIDAD

        Dim FECHA_Z As Date
        Dim PV_FechaUltimo As Integer
        Dim PV_FechaAnteriorUltimo As Integer


        Dim Z_NUMERO As Integer
        Dim Z_ULTIMO_NUMERO_DF_BC As Integer
        Dim Z_ULTIMO_NUMERO_DF_A As Integer
        Dim Z_ULTIMO_NUMERO_NC_BC As Integer
        Dim Z_ULTIMO_NUMERO_NC_A As Integer
        Dim Z_CANTIDAD_DF As Integer
        Dim Z_CANTIDAD_DF_BC As Integer
        Dim Z_CANTIDAD_DF_A As Integer
        Dim Z_CANTIDAD_NC As Integer
        Dim Z_CANTIDAD_NC_BC As Integer
        Dim Z_CANTIDAD_NC_A As Integer
        Dim Z_IMPORTE_TOTAL_DF As Decimal
        Dim Z_IMPORTE_TOTAL_DF_IVA As Decimal
        Dim Z_IMPORTE_TOTAL_DF_II As Decimal
        Dim Z_IMPORTE_TOTAL_DF_PER As Decimal
        Dim Z_IMPORTE_TOTAL_DF_TRI As Decimal

        Dim Z_IMPORTE_TOTAL_NC As Decimal
        Dim Z_IMPORTE_TOTAL_NC_IVA As Decimal
        Dim Z_IMPORTE_TOTAL_NC_II As Decimal
        Dim Z_IMPORTE_TOTAL_NC_PER As Decimal
        Dim Z_IMPORTE_TOTAL_NC_TRI As Decimal

        ' Once obtained, the driver must be released on every exit path. The success path
        ' finalizes and disposes it inline, and the others call LiberarDriver.
        Dim mClassFiscal As EvriRex.ClassFiscal
        Try
            mClassFiscal = mDriverIF.GetObjectImpresoraFiscal()
        Catch ex As Exception
            oMessageBox.MostrarExepcion("No se pudo inicializar el controlador de la impresora fiscal.", "CierreZ", ex, Nothing)
            ' Nothing to release here, since no driver object was obtained.
            Exit Sub
        End Try


        Try
            mClassFiscal.Comenzar()
            mClassFiscal.CancelarTodo()
        Catch ex As Exception
            ' Comenzar or CancelarTodo failed, so the driver is finalized and disposed before
            ' leaving.
            LiberarDriver(mClassFiscal)
            oMessageBox.MostrarExepcion("No se pudo realizar el cierre Z.", "oHerramientasCierreZ", ex, Nothing)
            Exit Sub
        End Try

        'Obtengo el número de punto de venta
        Try
            NUMERO1 = mClassFiscal.NumeroPuntoDeVenta()
        Catch ex As Exception
            oMessageBox.MostrarExepcion("No se pudo completar el comando", "CierreZ", ex, "Verifique las conexiones a la impresora y si ha especificado el controlador y parámetros correctos en la sección Imprsora fiscal del menú Parámetros en Archivos.")
            LiberarDriver(mClassFiscal)
            Exit Sub
        End Try

        'Obtengo la fecha del equipo
        Try
            ' Date request and read are separate calls. If either throws, the computer's date is
            ' used instead, so this step never aborts the closure.
            mClassFiscal.EnviarObtenerFecha()
            FECHA_Z = mClassFiscal.Respuesta_EnviarObtenerFecha()
        Catch ex As Exception
            'Muestro lo obtenido de la computadora.
            FECHA_Z = Date.Today
        End Try

        Dim CIERRE_OK As Boolean
        Try
            ' A failure here is not shown locally: the driver is released and the exception is
            ' rethrown for the click handler. A False result without an exception releases the
            ' driver and leaves the form open with no message.
            CIERRE_OK = mClassFiscal.CierreZ()
        Catch ex As Exception
            LiberarDriver(mClassFiscal)
            Throw
        End Try
        If CIERRE_OK Then

            'Recupero la información del cierre de la impresora fiscal
            Try
                ' All values are read in one block after CierreZ returned True. Any failure
                ' discards them all and writes nothing to the database.
                Z_NUMERO = mClassFiscal.RespuestaCierreZ_Numero()
                Z_ULTIMO_NUMERO_DF_BC = mClassFiscal.Respuesta_CierreZ_Ultimo_numero_df_bc()
                Z_ULTIMO_NUMERO_DF_A = mClassFiscal.Respuesta_CierreZ_Ultimo_numero_df_a()
                Z_ULTIMO_NUMERO_NC_BC = mClassFiscal.Respuesta_CierreZ_Ultimo_numero_nc_bc()
                Z_ULTIMO_NUMERO_NC_A = mClassFiscal.Respuesta_CierreZ_Ultimo_numero_nc_a()
                Z_CANTIDAD_NC = mClassFiscal.Respuesta_CierreZ_Cantidad_nc()
                Z_CANTIDAD_DF_BC = mClassFiscal.Respuesta_CierreZ_Cantidad_df_bc()
                Z_CANTIDAD_DF_A = mClassFiscal.Respuesta_CierreZ_Cantidad_df_a()
                Z_CANTIDAD_DF = mClassFiscal.Respuesta_CierreZ_Cantidad_df()
                Z_CANTIDAD_NC_BC = mClassFiscal.Respuesta_CierreZ_Cantidad_nc_bc()
                Z_CANTIDAD_NC_A = mClassFiscal.Respuesta_CierreZ_Cantidad_nc_a()
                Z_IMPORTE_TOTAL_DF = mClassFiscal.Respuesta_CierreZ_Importe_total_facturado_df()
                Z_IMPORTE_TOTAL_DF_IVA = mClassFiscal.Respuesta_CierreZ_Importe_total_iva_df()
                Z_IMPORTE_TOTAL_DF_II = mClassFiscal.Respuesta_CierreZ_Importe_total_impuestos_internos_df()
                Z_IMPORTE_TOTAL_DF_PER = mClassFiscal.Respuesta_CierreZ_Importe_total_percepciones_df()
                Z_IMPORTE_TOTAL_DF_TRI = mClassFiscal.Respuesta_CierreZ_Importe_total_tributos_df()

                Z_IMPORTE_TOTAL_NC = mClassFiscal.Respuesta_CierreZ_Importe_total_facturado_nc()
                Z_IMPORTE_TOTAL_NC_IVA = mClassFiscal.Respuesta_CierreZ_Importe_total_iva_nc()
                Z_IMPORTE_TOTAL_NC_II = mClassFiscal.Respuesta_CierreZ_Importe_total_impuestos_internos_nc()
                Z_IMPORTE_TOTAL_NC_PER = mClassFiscal.Respuesta_CierreZ_Importe_total_percepciones_nc()
                Z_IMPORTE_TOTAL_NC_TRI = mClassFiscal.Respuesta_CierreZ_Importe_total_tributos_nc()

            Catch ex As Exception
                oMessageBox.MostrarExepcion("No se pudieron leer los totales del cierre Z.", "CierreZ", ex, Nothing)
                LiberarDriver(mClassFiscal)
                Exit Sub
            End Try

            Try
                ' A failure here is only reported, and disposal and the database writes still go
                ' ahead.
                mClassFiscal.Finalizar()
            Catch ex As Exception
                oMessageBox.MostrarExepcion("Error al intentar finalizar el driver fiscal.", "MOVIMIENTOS > CIERRE Z > Cierre Z", ex, "Haga click en aceptar para continuar.")
            End Try

            mClassFiscal.Dispose()
            mClassFiscal = Nothing

            PV_FechaAnteriorUltimo = oTABLA_PUNTOS_VENTA.SELECT_ANTERIOR_ULTIMO_REGISTRO(NUMERO1)
            PV_FechaUltimo = oTABLA_PUNTOS_VENTA.SELECT_ULTIMO_REGISTRO(NUMERO1)

            Using cnn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                cnn.Open()
                Dim trans = cnn.BeginTransaction
                ' The argument order lists TRI before II and PER, unlike the read order above, and
                ' must match INSERT's parameters. The insert and both updates share trans, so
                ' nothing is durable until Commit. If any of them throws, the Using block disposes
                ' the connection uncommitted and the exception reaches the click handler.
                REGISTRO_CIERRE_Z = oPUNTOS_VENTAS_CIERRES_Z.INSERT(trans, mDB.P_NUMERO_LOCAL,
                        TiposComprobanteENUM.RemitoInterno, TiposAltaCierreZ.ManualRemitoInterno, FECHA_Z, NUMERO1,
                        Z_NUMERO, Z_ULTIMO_NUMERO_DF_BC, Z_ULTIMO_NUMERO_DF_A, Z_ULTIMO_NUMERO_NC_BC, Z_ULTIMO_NUMERO_NC_A,
                        PV_FechaAnteriorUltimo, PV_FechaUltimo, Z_CANTIDAD_DF, Z_CANTIDAD_DF_BC, Z_CANTIDAD_DF_A, Z_CANTIDAD_NC,
                        Z_CANTIDAD_NC_BC, Z_CANTIDAD_NC_A, Z_IMPORTE_TOTAL_DF, Z_IMPORTE_TOTAL_DF_IVA, Z_IMPORTE_TOTAL_DF_TRI,
                        Z_IMPORTE_TOTAL_DF_II, Z_IMPORTE_TOTAL_DF_PER, Z_IMPORTE_TOTAL_NC, Z_IMPORTE_TOTAL_NC_IVA, Z_IMPORTE_TOTAL_NC_TRI,
                        Z_IMPORTE_TOTAL_NC_II, Z_IMPORTE_TOTAL_NC_PER, TIPO_ACTIVIDAD)
                oTABLA_PUNTOS_VENTA.UPDATE_ANTERIOR_ULTIMO_REGISTRO(trans, NUMERO1, PV_FechaUltimo)
                oTABLA_PUNTOS_VENTA.UPDATE_FECHA_CIERREZ(trans, NUMERO1, Date.Now)
                trans.Commit()
            End Using
            ' Runs only after a successful commit, with the id of the inserted record.
            oMovimientos_cierreZ.ControlCierreZ(mDB.P_NUMERO_LOCAL, REGISTRO_CIERRE_Z)
            Me.Close()
        Else
            ' The printer reported the closure as not done, so only the driver is released.
            LiberarDriver(mClassFiscal)
        End If
    End Sub

    Private Sub CierreZToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CierreZToolStripButton1.Click
        ' The form stays disabled for the whole closure, and the Finally block restores it even
        ' when CierreZ throws.
        Me.Cursor = Cursors.WaitCursor
        Me.Enabled = False
        Try
            CierreZ()
        Catch ex As Exception
            oMessageBox.MostrarExepcion("No se pudo realizar el cierre Z.", "CierreZ", ex, Nothing)
        Finally
            Me.Enabled = True
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub SalirToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripButton1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Has no Handles clause, so within this file it is reached only through the F9 key.
    ''' </summary>
    Private Sub CierreXToolStripButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim mClassFiscal As EvriRex.ClassFiscal
        Try
            mClassFiscal = mDriverIF.GetObjectImpresoraFiscal()
        Catch ex As Exception
            oMessageBox.MostrarExepcion("No se pudo inicializar el controlador de la impresora fiscal.", "CierreZ", ex, "Verifique las conexiones de los cables, la impresora debe estar encedida, y el puerto serial debe estar habilitado y funcionando.")
            Exit Sub
        End Try

        Dim FUNCION_OK As Boolean = False

        ' The body runs once: success sets FUNCION_OK, and failure leaves the method, so there is
        ' no retry.
        Do
            Try
                mClassFiscal.Comenzar()
                FUNCION_OK = True
            Catch ex As Exception
                oMessageBox.MostrarExepcion("Error al intentar la conexión con la impresora fiscal. ", "Comenzar", ex, "Verifique las conexiones cableadas de su impresora fiscal, las luces de encendido y estado de online y reintente.")
                LiberarDriver(mClassFiscal)
                Exit Sub
            End Try
        Loop Until FUNCION_OK

        Try
            mClassFiscal.CierreX()
            ' A confirmation appears only when comando_ok is set. Otherwise nothing is shown.
            If mClassFiscal.comando_ok Then
                MessageBox.Show("Comando concluído.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            oMessageBox.MostrarExepcion("Error al intentar la conexión con la impresora fiscal. ", "CierreX", ex, "Verifique las conexiones cableadas de su impresora fiscal, las luces de encendido y estado de online y reintente.")
        End Try

        ' Runs after both success and failure of CierreX. Finalizar is outside any Try, so an
        ' exception from it propagates out of this handler.
        mClassFiscal.Finalizar()
        mClassFiscal.Dispose()
        mClassFiscal = Nothing
    End Sub

    ''' <summary>
    ''' Shared cleanup that swallows Finalizar errors so Dispose always runs. Callers do not use the
    ''' object afterwards.
    ''' </summary>
    Private Sub LiberarDriver(ByVal mClassFiscal As EvriRex.ClassFiscal)
        Try
            mClassFiscal.Finalizar()
        Catch ex As Exception
        End Try
        mClassFiscal.Dispose()
    End Sub

End Class
