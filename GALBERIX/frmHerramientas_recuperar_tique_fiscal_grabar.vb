' Shows one queued sale invoice row, picked by local number and record number, and on confirmation
' copies it into the invoice table, marks the queue row as processed and applies the row's voucher
' amounts on the central server. The caller sets the two PARAMETRO fields before showing the form.
' Load reads that queue row to fill the read-only text boxes. The recover button checks for
' duplicates, asks for confirmation, runs the local transaction and then retries the central
' update until it succeeds. OPCION tells the caller which button hid the form.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmHerramientas_recuperar_tique_fiscal_grabar

    ''' <summary>
    ''' Only "CANCELAR" or "RECUPERAR" is assigned here, just before Me.Hide, so the caller reads it
    ''' once the form is hidden.
    ''' </summary>
    Public OPCION As String

    ''' <summary>
    ''' Both PARAMETRO fields must be set before the form loads, because Load and every query in the
    ''' recover click filter by them.
    ''' </summary>
    Public PARAMETRO_NUMERO_LOCAL_COLA_VENTAS_FACTURAS As Byte
    Public PARAMETRO_REGISTRO_COLA_VENTAS_FACTURAS As Integer

    ''' <summary>
    ''' Matches on REGISTRO_CUIT as well as local and record, so the same record number under
    ''' another registration is never shown; if no row matches, every text box stays empty.
    ''' </summary>
    Private Sub frmHerramientas_recuperar_cae_grabar_Load(sender As Object, e As EventArgs) Handles Me.Load

        Using oConsultaBaseLocal As New SqlConnection(CADENA_CONEXION_SQLSERVER)
            oConsultaBaseLocal.Open()

            Using oCommandBaseLocal As SqlCommand = New SqlCommand("SELECT * FROM COLA_VENTAS_FACTURAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", oConsultaBaseLocal)

                oCommandBaseLocal.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                oCommandBaseLocal.Parameters.AddWithValue("@NUMERO_LOCAL", PARAMETRO_NUMERO_LOCAL_COLA_VENTAS_FACTURAS)
                oCommandBaseLocal.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO_COLA_VENTAS_FACTURAS)

                Dim oReaderBaseLocal As SqlDataReader

                oReaderBaseLocal = oCommandBaseLocal.ExecuteReader()
                If (oReaderBaseLocal.Read() = True) Then

                    txtTipo_comprobante.Text = oReaderBaseLocal("TIPO_COMPROBANTE").ToString
                    txtFecha.Text = Format(CDate(oReaderBaseLocal("FECHA")), "dd/MM/yyyy")
                    txtDescripcion_tipo_comprobante.Text = oTIPOS_COMPROBANTE.SELECT_DESCRIPCION(CInt(oReaderBaseLocal("TIPO_COMPROBANTE")))
                    ' Pads with zeros, so NUMERO1 7 shows as "00007" and NUMERO2 123 as
                    ' "00000123".
                    txtNumero_punto_venta.Text = Format(CInt(oReaderBaseLocal("NUMERO1")), "00000")
                    txtNumero_comprobante.Text = Format(CInt(oReaderBaseLocal("NUMERO2")), "00000000")

                    txtNumero_cliente.Text = oReaderBaseLocal("NUMERO_CLIENTE").ToString
                    txtNombre.Text = oReaderBaseLocal("NOMBRE").ToString
                    txtCondicion_iva.Text = oTIPOS_CONDICION_IVA_CLIENTE.SELECT_DESCRIPCION(CType(CByte(oReaderBaseLocal("CONDICION_IVA")), mTiposGeneral.TiposCondicionIVAClientesENUM))
                    ' An amount of 1234.5 shows as "1,234.50".
                    txtTotal.Text = Format(CDec(oReaderBaseLocal("IMPORTE_TOTAL")), "#,###,##0.00")

                End If
                oReaderBaseLocal.Close()
            End Using
        End Using

    End Sub

    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click

        OPCION = "CANCELAR"
        Me.Hide()

    End Sub

    ''' <summary>
    ''' Validates, asks for confirmation, then writes locally and centrally in two separate
    ''' transactions.
    ''' </summary>
    Private Sub cmdRecuperar_Click(sender As Object, e As EventArgs) Handles cmdRecuperarCAE.Click

        Dim TIPO_COMPROBANTE As Short
        Dim NUMERO1 As Short
        Dim NUMERO2 As Integer
        Dim FECHA As DateTime
        Dim REGISTRO_ASIENTO_TESORERIA As Integer
        Dim oDataSetASIENTOS_TESORERIA_VALES_COMPRA As DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_VALES_COMPRADataTable
        Dim Resultado As Boolean


        ' The key fields are read again through the queue object rather than taken from the text
        ' boxes; they feed the duplicate check and the log message.
        TIPO_COMPROBANTE = oCOLA_VENTAS_FACTURAS.SELECT_TIPO_COMPROBANTE(PARAMETRO_NUMERO_LOCAL_COLA_VENTAS_FACTURAS, PARAMETRO_REGISTRO_COLA_VENTAS_FACTURAS)
        NUMERO1 = oCOLA_VENTAS_FACTURAS.SELECT_NUMERO1(PARAMETRO_NUMERO_LOCAL_COLA_VENTAS_FACTURAS, PARAMETRO_REGISTRO_COLA_VENTAS_FACTURAS)
        NUMERO2 = oCOLA_VENTAS_FACTURAS.SELECT_NUMERO2(PARAMETRO_NUMERO_LOCAL_COLA_VENTAS_FACTURAS, PARAMETRO_REGISTRO_COLA_VENTAS_FACTURAS)
        FECHA = oCOLA_VENTAS_FACTURAS.SELECT_FECHA(PARAMETRO_NUMERO_LOCAL_COLA_VENTAS_FACTURAS, PARAMETRO_REGISTRO_COLA_VENTAS_FACTURAS)

        ' Finds the treasury entry tied to this queue row, whose voucher rows are loaded next with
        ' the same local number.
        REGISTRO_ASIENTO_TESORERIA = oCOLA_ASIENTOS_TESORERIA.SELECT_REGISTRO(mTiposGeneral.TiposMovimientosTesoreriaENUM.TABLA_COLA_FACTURAS, PARAMETRO_NUMERO_LOCAL_COLA_VENTAS_FACTURAS, PARAMETRO_REGISTRO_COLA_VENTAS_FACTURAS)

        oDataSetASIENTOS_TESORERIA_VALES_COMPRA = oCOLA_ASIENTOS_TESORERIA_VALES_COMPRA.SELECT_ASIENTOS_TESORERIA_VALES_COMPRA(PARAMETRO_NUMERO_LOCAL_COLA_VENTAS_FACTURAS, REGISTRO_ASIENTO_TESORERIA)

        ' The duplicate check uses the type, both numbers and only the year of FECHA, and it runs
        ' before any confirmation or write.
        If oVENTAS_FACTURAS.EXISTE(TIPO_COMPROBANTE, NUMERO1, NUMERO2, FECHA.Year) = True Then
            oMessageBox.MostrarError("Imposible completar la operación ya que se encontró el comprobante y esta acción dejaría el registro duplicado.", "HERRAMIENTAS > RECUPERAR TIQUE > Recupear", "Consulte al soporte técnico del software.", Nothing)
            Exit Sub
        End If
        If oMessageBox.MostrarPregunta("Está seguro que desea recuperar y grabar el registro en la tabla de facturas ?", "HERRAMIENTAS > VENTAS > RECUPERACION FACTURA ELECTRONICA > Borrar", MessageBoxDefaultButton.Button2, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        Using oConsultaBaseLocal As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            oConsultaBaseLocal.Open()

            ' The insert and the processed mark share this transaction, so neither is committed
            ' until the commit below.
            Dim oTransactionBaseLocal As SqlTransaction = oConsultaBaseLocal.BeginTransaction

            oVENTAS_FACTURAS.INSERT_FROM_COLA_VENTAS_FACTURAS(oTransactionBaseLocal, PARAMETRO_NUMERO_LOCAL_COLA_VENTAS_FACTURAS, PARAMETRO_REGISTRO_COLA_VENTAS_FACTURAS, "", Date.MinValue, Application.ProductVersion)
            oCOLA_VENTAS_FACTURAS.UPDATE_BORRADO_TRUE(oTransactionBaseLocal, PARAMETRO_NUMERO_LOCAL_COLA_VENTAS_FACTURAS, PARAMETRO_REGISTRO_COLA_VENTAS_FACTURAS, mTiposGeneral.TiposEstadoColaENUM.Procesado)

            If oDataSetASIENTOS_TESORERIA_VALES_COMPRA.Count > 0 Then

                ' Each pass opens a new central connection and transaction and applies every
                ' voucher row, so a failed pass leaves its own transaction uncommitted before the
                ' next try.
                Do
                    Try
                        Using oConsultaCentralValesCompra As New SqlConnection(oDBCentral.CADENA_CONEXION_SQLSERVER_CENTRAL)
                        oConsultaCentralValesCompra.Open()

                        Dim oTransactionCentralValesCompra As SqlTransaction = oConsultaCentralValesCompra.BeginTransaction
                        For Each oRowASIENTOS_TESORERIA_VALES_COMPRADataTable As DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_VALES_COMPRARow In oDataSetASIENTOS_TESORERIA_VALES_COMPRA
                            oVALES_COMPRA.UPDATE_IMPORTE_USADO(oTransactionCentralValesCompra, oRowASIENTOS_TESORERIA_VALES_COMPRADataTable.REGISTRO_VALE_COMPRA, oRowASIENTOS_TESORERIA_VALES_COMPRADataTable.IMPORTE)
                        Next

                        oTransactionCentralValesCompra.Commit()
                        oConsultaCentralValesCompra.Close()
                        End Using

                        ' The log is written only after the central commit succeeded.
                        oMessageBox.GrabarArchivoLog("Log de control", "Los importes usado de vales de compra del tique " & NUMERO1.ToString("00000") & " - " & NUMERO2.ToString("00000000") & " han sido actualizados.", "MOVIMIENTOS > PUNTOS DE VENTA > Grabar", System.Windows.Forms.DialogResult.OK)
                        Resultado = True

                    Catch ex As Exception
                        Resultado = False
                        ' Yes repeats the loop. No runs End, which ends the application before the
                        ' local transaction below is committed.
                        If oMessageBox.MostrarErrorReintentoSiNo("ERROR CRITICO: Falló la operación de actualizar Vales de Compra en Servidor Central." & vbCrLf & "No será posible emitir contravale. Tome nota del tique/factura de venta y comuníquelo a administración de inmediato." & vbCrLf & vbCrLf & "Excepción: " & ex.Message, "PUNTO DE VENTA > TIQUES > GRABAR > Grabando baja de tique de compra.", MessageBoxDefaultButton.Button1) = System.Windows.Forms.DialogResult.No Then
                            End
                        End If
                    End Try
                Loop While Resultado = False

            End If

            ' The local commit runs only when there were no voucher rows or after the central
            ' update succeeded.
            oTransactionBaseLocal.Commit()

        End Using

        ' This is set only after both commits, so the caller sees RECUPERAR only when the row was
        ' written.
        OPCION = "RECUPERAR"

        oMessageBox.MostrarInformacion("El registro ha sido recuperado.", "HERRAMIENTAS > RECUPERAR TIQUE > Recuperar")

        ' The form is hidden, not closed, so the caller can still read OPCION.
        Me.Hide()

    End Sub

End Class
