' Loads one VENTAS_FACTURAS row and prints from it, on the fiscal printer, a DNF document in which
' the customer acknowledges owing the credit part of the sale (total minus cash) and signs for it.
' The single shared method drives the module-level driver oDriverImpresoraFiscal in a fixed order:
' create, Comenzar, CancelarTodo, status request and check, point-of-sale query, open DNF, text
' lines, close DNF, then Finalizar and Dispose. Any failed step returns False. Exceptions from the
' setup steps are shown to the user first, and a Finally block releases the driver on every exit
' from CancelarTodo onward.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.oTIPOS_COMPROBANTE
Imports Fenix_Mensajes_Pantalla.oMessageBox

Public Class oMovimientos_ventas_facturas_imprimir_comprobante_ctacte_fiscal
    Public Shared Function ImprimirConstanciaDNF(ByVal numero_local As Byte, ByVal registro As Integer) As Boolean
        Dim dt As New DataTable()
        ' The sale is selected by the shared REGISTRO_CUIT together with the local number and
        ' record passed in, and all three values are sent as SQL parameters.
        Using da As New SqlDataAdapter("SELECT * FROM VENTAS_FACTURAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
            da.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", numero_local)
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO", registro)
            da.Fill(dt)
        End Using

        ' The first row is taken without a check. If no sale matches, Rows(0) throws before the
        ' printer is touched.
        Dim dr As DataRow = dt.Rows(0)

        '------------------------------------------
        'conexión controlador impresora fiscal
        Try
            ' Driver creation and Comenzar sit before the guarded block. A failure in either shows
            ' the exception with hints about drivers, cables and the serial port, then returns
            ' False.
            oDriverImpresoraFiscal = GetObjectImpresoraFiscal()
        Catch ex As Exception
            MostrarExepcion("Error al intentar iniciar objeto Impresora Fiscal (GetObjectImpresoraFiscal).", "Imprimir Constancia de venta en cuenta corriente en controlador fiscal.", ex, "Verifique si se han instalado los OCX y si la impresora conicide con el driver configurado." & vbCrLf & "Verifique las conexiones de los cables, la impresora debe estar encedida, y el puerto serial debe estar habilitado y funcionando.")
            Return False
        End Try
        Try
            oDriverImpresoraFiscal.Comenzar()
        Catch ex As Exception
            MostrarExepcion("Error al intentar la conexión con la impresora fiscal", "Método Comenzar de driver fiscal en Imprimir Contancia de venta en cuenta correinte en controlador fiscal.", ex, "Verifique las conexiones a la impresora y si ha especificado el controlador y parámetros correctos en la sección Imprsora fiscal del menú Parámetros en Archivos.")
            Return False
        End Try

        ' From here on, every return, whether successful or not, passes through the Finally. That
        ' block calls Finalizar and Dispose if the driver reference is still set.
        Try
        Try
            oDriverImpresoraFiscal.CancelarTodo()
        Catch ex As Exception
            MostrarExepcion("Error al intentar cancelar todo.", "Método CancelarTodo de driver fiscal en Imprimir comprobante de venta en cuenta corriente.", ex, "Verifique las conexiones a la impresora y si ha especificado el controlador y parámetros correctos en la sección Imprsora fiscal del menú Parámetros en Archivos.")
            Return False
        End Try

        Try
            oDriverImpresoraFiscal.EnviarSolicitudDeEstado()
        Catch ex As Exception
            MostrarExepcion("Error al intentar la conexión con la impresora fiscal", "EnviarSolicitudDeEstado en Imprimir comprobante A", ex, "Verifique las conexiones a la impresora y si ha especificado el controlador y parámetros correctos en la sección Imprsora fiscal del menú Parámetros en Archivos.")
            Return False
        End Try

        ' EnviarSolicitudDeEstado is checked only for exceptions. Whether the printer reported a
        ' good state is read afterwards through comando_ok, and DescripcionEstado supplies the
        ' message shown when it did not.
        If Not oDriverImpresoraFiscal.comando_ok() Then
            MostrarError(oDriverImpresoraFiscal.DescripcionEstado(), "MOVIMIENTOS > FACTURACION > Imprimir DNF de venta en cuenta corriente.", "", Nothing)
            Return False
        End If

        Try
            ' The returned value is not used, so this step stops printing only when the call
            ' throws.
            oDriverImpresoraFiscal.NumeroPuntoDeVenta()
        Catch ex As Exception
            MostrarExepcion("No se pudo obtener el número de punto de venta.", "VENTAS > FACTURAS > ImprimirConstanciaVentaCtacteDNF", ex, Nothing)
            Return False
        End Try

        ' From the open call onward, driver methods signal failure by returning False, and this
        ' method then returns False without showing a message of its own.
        If Not oDriverImpresoraFiscal.EnviarAbrirDNF() Then
            Return False
        End If

        If Not oDriverImpresoraFiscal.EnviarTextoNoFiscal("FECHA COMPROBANTE: " & Format(dr.Item("FECHA"), "dd/MM/yyyy")) Then
            Return False
        End If

        ' Example: NUMERO1 3 and NUMERO2 1234 are padded to "00003-00001234", after the short
        ' description that SELECT_DESCRIPCION_CORTA returns for the voucher type.
        If Not oDriverImpresoraFiscal.EnviarTextoNoFiscal("N* DE COMPROBANTE: " & SELECT_DESCRIPCION_CORTA(CInt(dr.Item("TIPO_COMPROBANTE"))) & " " & Format(dr.Item("NUMERO1"), "00000") & "-" & Format(dr.Item("NUMERO2"), "00000000")) Then
            Return False
        End If

        ' The name is cut to 20 characters and the client number to 6. With the 9-character prefix
        ' and 5-character separator, the line is at most 40 characters.
        If Not oDriverImpresoraFiscal.EnviarTextoNoFiscal("CLIENTE: " & Left(dr.Item("NOMBRE").ToString, 20) & " N*: " & Left(dr.Item("NUMERO_CLIENTE").ToString, 6)) Then
            Return False
        End If

        If Not oDriverImpresoraFiscal.EnviarTextoNoFiscal(".") Then
            Return False
        End If

        ' Each fixed text line is exactly 40 characters, padded with doubled spaces, matching the
        ' 40-character chunks used below for the amount in words.
        If Not oDriverImpresoraFiscal.EnviarTextoNoFiscal("Reconozco  adeudar el  importe que surge") Then
            Return False
        End If

        If Not oDriverImpresoraFiscal.EnviarTextoNoFiscal("del  presente  comprobante,  el que sera") Then
            Return False
        End If

        If Not oDriverImpresoraFiscal.EnviarTextoNoFiscal("debitado en mi  cta.  que  abonare segun") Then
            Return False
        End If

        If Not oDriverImpresoraFiscal.EnviarTextoNoFiscal("las condiciones pactadas.") Then
            Return False
        End If

        If Not oDriverImpresoraFiscal.EnviarTextoNoFiscal(".") Then
            Return False
        End If

        ' The printed amount is the unpaid part, IMPORTE_TOTAL minus IMPORTE_CONTADO. For example,
        ' 1500 minus 400 prints "Importe: 1100.00" with two decimals.
        If Not oDriverImpresoraFiscal.EnviarTextoNoFiscal("Importe: " & Format(CDec(dr.Item("IMPORTE_TOTAL")) - CDec(dr.Item("IMPORTE_CONTADO")), "0.00")) Then
            Return False
        End If

        ' The same difference goes through Module2.MontoLetras, wrapped in a prefix and suffix.
        ' The resulting text can exceed one line, so it is split below.
        Dim texto1 As String = "Son pesos: " & Module2.MontoLetras(CDec(dr.Item("IMPORTE_TOTAL")) - CDec(dr.Item("IMPORTE_CONTADO"))) & ".--"
        Dim linea_texto As String = ""
        Dim i As Integer
        ' Wraps by character, not by word: every time 40 characters accumulate they are sent and
        ' the buffer is cleared. A 95-character text therefore goes out as lines of 40, 40 and 15,
        ' and a word may be split across two lines.
        For i = 0 To texto1.Length - 1
            linea_texto &= texto1.Substring(i, 1)
            If linea_texto.Length = 40 Then
                If Not oDriverImpresoraFiscal.EnviarTextoNoFiscal(linea_texto) Then
                    Return False
                End If
                linea_texto = ""
            End If
        Next
        ' Sends the leftover characters. The buffer is reset at 40, so it is always under 40 here,
        ' and a text whose length is a multiple of 40 leaves nothing to send.
        If linea_texto.Length > 0 And linea_texto.Length < 40 Then
            If Not oDriverImpresoraFiscal.EnviarTextoNoFiscal(linea_texto) Then
                Return False
            End If
        End If

        ' Four single-dot lines leave room above the signature rule that follows.
        If Not oDriverImpresoraFiscal.EnviarTextoNoFiscal(".") Then
            Return False
        End If

        If Not oDriverImpresoraFiscal.EnviarTextoNoFiscal(".") Then
            Return False
        End If

        If Not oDriverImpresoraFiscal.EnviarTextoNoFiscal(".") Then
            Return False
        End If

        If Not oDriverImpresoraFiscal.EnviarTextoNoFiscal(".") Then
            Return False
        End If

        If Not oDriverImpresoraFiscal.EnviarTextoNoFiscal("     ------------------------------     ") Then
            Return False
        End If

        If Not oDriverImpresoraFiscal.EnviarTextoNoFiscal("                Aclaracion              ") Then
            Return False
        End If

        If Not oDriverImpresoraFiscal.EnviarCerrarDNF() Then
            Return False
        End If

        ' On the normal path the driver is released here and set to Nothing, so the Finally finds
        ' nothing left to clean up.
        oDriverImpresoraFiscal.Finalizar()
        oDriverImpresoraFiscal.Dispose()
        oDriverImpresoraFiscal = Nothing
        Return True
        Finally
            ' Cleanup after an early return. Errors from Finalizar are swallowed so that Dispose
            ' still runs and the shared reference is cleared.
            If oDriverImpresoraFiscal IsNot Nothing Then
                Try
                    oDriverImpresoraFiscal.Finalizar()
                Catch ex As Exception
                End Try
                oDriverImpresoraFiscal.Dispose()
                oDriverImpresoraFiscal = Nothing
            End If
        End Try
    End Function
End Class
