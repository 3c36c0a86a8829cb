' Prints a current-account debt acknowledgement slip for one sales invoice on the default printer,
' using the VB6 Printer compatibility object. Imprimir hands off to ImprimirComprobante, which
' loads the invoice row and its treasury imputations into shared fields. ImprimeComprobanteCtaCte
' then loads the items, selects the printer and rescales its coordinates to text rows and
' character columns. It prints the company header, the invoice and customer data, the amount owed
' in figures and in words, and a signature line. All state passes between the methods through
' shared fields, so each print overwrites the data left by the previous one.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Datos_GT.mInstruccionesSistema
Imports Fenix_Mensajes_Pantalla

Imports System.Data.SqlClient
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility
Imports System.Drawing.Printing

Class oMovimientos_ventas_facturas_imprimir_printer_rollo_comprobante_ctacte

    ''' <summary>
    ''' Picked again on each print as the entry of VB6.Printers whose DeviceName equals the default
    ''' printer's name.
    ''' </summary>
    Private Shared oPrinter As VB6.Printer
    Private Shared dtItems As DataTable
    Private Shared drowVENTAS_FACTURAS As DataRow
    Private Shared dtVENTAS_FACTURAS As DataTable
    Private Shared dtVENTAS_FACTURAS_ITEMS As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMSDataTable
    Private Shared dtVENTAS_FACTURAS_IMPUESTOS As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOSDataTable
    Private Shared dsASIENTOS_TESORERIA As DataSetASIENTOS_TESORERIA

    ''' <summary>
    ''' Current row in text-line units after the rescaling, advanced by one for each printed line in
    ''' the body.
    ''' </summary>
    Private Shared PosY As Single


    Public Shared Sub Imprimir(ByVal numero_local As Byte, ByVal registro As Integer)

        ImprimirComprobante(numero_local, registro)

    End Sub

    ''' <summary>
    ''' Precondition: an invoice with this REGISTRO_CUIT, local and registro must exist, because an
    ''' empty result makes Rows(0) throw, and that happens outside the Try below.
    ''' </summary>
    Private Shared Sub ImprimirComprobante(ByVal numero_local As Byte, ByVal registro As Integer)

        dtVENTAS_FACTURAS = New DataTable
        dsASIENTOS_TESORERIA = New DataSetASIENTOS_TESORERIA


        Using sqladapter As New SqlDataAdapter("SELECT * FROM VENTAS_FACTURAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", CADENA_CONEXION_SQLSERVER)
            sqladapter.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
            sqladapter.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", numero_local)
            sqladapter.SelectCommand.Parameters.AddWithValue("@REGISTRO", registro)
            sqladapter.Fill(dtVENTAS_FACTURAS)
        End Using

        drowVENTAS_FACTURAS = dtVENTAS_FACTURAS.Rows(0)

        ' The treasury entry keys are looked up from the movement type VentasFacturas plus the
        ' invoice key, then used to fetch that entry's imputations.
        Dim numero_local_ASIENTOS_TESORERIA As Byte = oASIENTOS_TESORERIA.SELECT_NUMERO_LOCAL(TiposMovimientosTesoreriaENUM.VentasFacturas, numero_local, registro)
        Dim registro_ASIENTOS_TESORERIA As Integer = oASIENTOS_TESORERIA.SELECT_REGISTRO(TiposMovimientosTesoreriaENUM.VentasFacturas, numero_local, registro)

        Using sqladapter As New SqlDataAdapter("SELECT * FROM ASIENTOS_TESORERIA_IMPUTACIONES WHERE ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT = @REGISTRO_CUIT AND ASIENTOS_TESORERIA_IMPUTACIONES.NUMERO_LOCAL = @NUMERO_LOCAL AND ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO = @REGISTRO", CADENA_CONEXION_SQLSERVER)
            sqladapter.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
            sqladapter.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", numero_local_ASIENTOS_TESORERIA)
            sqladapter.SelectCommand.Parameters.AddWithValue("@REGISTRO", registro_ASIENTOS_TESORERIA)
            sqladapter.Fill(dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES)
        End Using


        ' Only errors raised while printing are caught and reported through oMessageBox; errors
        ' from the loading queries above propagate to the caller.
        Try

            ImprimeComprobanteCtaCte(numero_local, registro)

        Catch ex As Exception

            oMessageBox.MostrarExepcion("El comprobante no pudo imprimirse.", "MOVIMIENTOS > VENTAS > FACTURAS > IMPRIMIR > FE FORMATO TIQUE > Imprimir", ex, Nothing)
            Exit Sub

        End Try

    End Sub

    Private Shared Sub ImprimeComprobanteCtaCte(ByVal numero_local As Byte, ByVal registro As Integer)

        dtItems = New DataTable

        Using sqladapter As New SqlDataAdapter("SELECT * FROM VENTAS_FACTURAS_ITEMS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", CADENA_CONEXION_SQLSERVER)
            sqladapter.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
            sqladapter.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", numero_local)
            sqladapter.SelectCommand.Parameters.AddWithValue("@REGISTRO", registro)
            sqladapter.Fill(dtItems)
        End Using

        Dim prtPrinterDefault As New PrinterSettings

        ' Matching is by name only; if nothing matches, oPrinter keeps whatever it held before.
        For Each prtPrinter As VB6.Printer In VB6.Printers
            If prtPrinter.DeviceName = prtPrinterDefault.PrinterName Then
                oPrinter = prtPrinter
                Exit For
            End If
        Next

        oPrinter.FontName = "Calibri"
        oPrinter.FontSize = 8.0!

        ' Dividing the scale by the size of "X" in 8-pt Calibri makes one unit equal one text line
        ' vertically and one character horizontally; for example, a width of 3000 with an "X"
        ' width of 75 gives ScaleWidth 40, so the 40-character lines below span the paper.
        oPrinter.ScaleHeight = oPrinter.ScaleHeight / (oPrinter.TextHeight("X") * 1.0!)
        oPrinter.ScaleWidth = oPrinter.ScaleWidth / oPrinter.TextWidth("X")

        PosY = 0.0!

        ' Width in characters. "Hora: HH:mm:ss" is 14 characters, hence AnchoTotal - 14 below to
        ' end it at the right edge.
        Dim AnchoTotal As Single = oPrinter.ScaleWidth

        '-----------------------------------------------------------encabezado
        oPrinter.FontName = "Calibri"
        oPrinter.FontSize = 10.0!
        oPrinter.FontBold = True
        oPrinter.CurrentX = 1.0!
        oPrinter.CurrentY = 0.0!
        ' The header uses fixed rows 0, 2, 4, 5 and 6 rather than PosY.
        oPrinter.Print(oTABLA_CUITS.SELECT_NOMBRE(REGISTRO_CUIT))

        oPrinter.FontBold = False
        oPrinter.FontName = "Calibri"
        oPrinter.FontSize = 9.0!


        oPrinter.CurrentX = 1.0!
        oPrinter.CurrentY = 2.0!
        oPrinter.Print("C.U.I.T.: " & oTABLA_CUITS.SELECT_CUIT(REGISTRO_CUIT))

        oPrinter.CurrentX = 1.0!
        oPrinter.CurrentY = 4.0!
        oPrinter.Print(oTABLA_CUITS.SELECT_DOMICILIO(REGISTRO_CUIT))

        oPrinter.CurrentX = 1.0!
        oPrinter.CurrentY = 5.0!
        oPrinter.Print(oTABLA_CUITS.SELECT_DOMICILIO2(REGISTRO_CUIT))

        oPrinter.CurrentX = 1.0!
        oPrinter.CurrentY = 6.0!
        oPrinter.Print(oTIPOS_PROVINCIA.SELECT_NOMBRE(oTABLA_CUITS.SELECT_CODIGO_PROVINCIA(REGISTRO_CUIT)))

        '----------------------------------fin encabezado
        '---------------------------- fecha, forma de pago y numero de comprobante
        oPrinter.FontName = "Courier New"
        oPrinter.CurrentX = 1.0!
        oPrinter.CurrentY = 7.0!
        ' Courier New is monospaced, so ScaleWidth dashes, rounded by CInt, draw a full-width
        ' rule.
        oPrinter.Print(New String("-"c, CInt(oPrinter.ScaleWidth)))

        PosY = 8.0!

        oPrinter.CurrentX = 1.0!
        oPrinter.CurrentY = PosY
        ' Point of sale and number are zero-padded, for example 3 and 1234 print as "Nº CPTE:
        ' 00003 - 00001234".
        oPrinter.Print("Nº CPTE: " & Format(CInt(drowVENTAS_FACTURAS("NUMERO1")), "00000") & " - " & Format(CInt(drowVENTAS_FACTURAS("NUMERO2")), "00000000"))

        oPrinter.CurrentX = 1.0!
        oPrinter.CurrentY = 9.0!
        oPrinter.Print("Fecha: " & Format(CDate(drowVENTAS_FACTURAS("FECHA")), "dd/MM/yyyy"))

        oPrinter.CurrentX = AnchoTotal - 14.0!
        oPrinter.CurrentY = 9.0!
        oPrinter.Print("Hora: " & Format(CDate(drowVENTAS_FACTURAS("F_ALTA")), "HH:mm:ss"))

        oPrinter.FontName = "Calibri"

        oPrinter.CurrentX = 1.0!
        oPrinter.CurrentY = 10.0!
        oPrinter.Print(drowVENTAS_FACTURAS("NOMBRE"))

        oPrinter.CurrentX = 1.0!
        oPrinter.CurrentY = 11.0!
        ' TIPO_DOCUMENTO is converted to Short for the description lookup, and the document number
        ' is appended after a space.
        oPrinter.Print(oTIPOS_DOCUMENTO.SELECT_DESCRIPCION(CType(drowVENTAS_FACTURAS("TIPO_DOCUMENTO"), Short)) & " " & drowVENTAS_FACTURAS("NUMERO_DOCUMENTO").ToString)
        oPrinter.FontName = "Courier New"

        oPrinter.CurrentX = 1.0!
        oPrinter.CurrentY = 12.0!
        oPrinter.Print(New String("-"c, CInt(oPrinter.ScaleWidth)))

        '----------------lineas de items encabezado
        oPrinter.FontName = "Courier New"
        oPrinter.FontBold = True

        oPrinter.CurrentX = 1.0!
        oPrinter.CurrentY = 13.0!
        oPrinter.Print(New String("-"c, CInt(oPrinter.ScaleWidth)))
        oPrinter.FontBold = False
        oPrinter.FontName = "Calibri"
        ' PosY restarts at 13 and every later line is placed relative to it, so inserting a line
        ' here shifts everything below it.
        PosY = 13.0!

        PosY = PosY + 1.0!

        oPrinter.CurrentX = 1.0!
        oPrinter.CurrentY = PosY
        oPrinter.Print("")

        PosY = PosY + 1.0!

        oPrinter.CurrentX = 1.0!
        oPrinter.CurrentY = PosY
        ' The wording is padded with spaces so each fixed line has about the 40-character width of
        ' the slip.
        oPrinter.Print("Reconozco  adeudar el  importe que surge")

        PosY = PosY + 1.0!

        oPrinter.CurrentX = 1.0!
        oPrinter.CurrentY = PosY
        oPrinter.Print("del  presente  comprobante,  el que sera")

        PosY = PosY + 1.0!

        oPrinter.CurrentX = 1.0!
        oPrinter.CurrentY = PosY
        oPrinter.Print("debitado en mi  cta.  que  abonare según")

        PosY = PosY + 1.0!

        oPrinter.CurrentX = 1.0!
        oPrinter.CurrentY = PosY
        oPrinter.Print("las condiciones pactadas.")
        PosY = PosY + 1.0!

        oPrinter.CurrentX = 1.0!
        oPrinter.CurrentY = PosY
        ' The amount owed is the part not paid in cash, IMPORTE_TOTAL minus IMPORTE_CONTADO; for
        ' example, 1500 minus 500 prints "Importe: 1000.00", with the decimal separator taken from
        ' the current culture.
        oPrinter.Print("Importe: " & Format(CDec(drowVENTAS_FACTURAS("IMPORTE_TOTAL")) - CDec(drowVENTAS_FACTURAS("IMPORTE_CONTADO")), "0.00"))
        ' The same difference is converted to words by Module2.MontoLetras, and ".--" is appended
        ' after it.
        Dim strDes As String = "Son pesos: " & Module2.MontoLetras((CDec(drowVENTAS_FACTURAS("IMPORTE_TOTAL")) - CDec(drowVENTAS_FACTURAS("IMPORTE_CONTADO")))) & ".--"
        PosY = PosY + 1.0!

        oPrinter.CurrentX = 1.0!
        oPrinter.CurrentY = PosY
        oPrinter.Print(strDes)

        PosY = PosY + 1.0!
        oPrinter.CurrentX = 1.0!
        oPrinter.CurrentY = PosY
        oPrinter.Print("")

        PosY = PosY + 1.0!
        oPrinter.FontName = "Courier New"
        oPrinter.CurrentX = 1.0!
        oPrinter.CurrentY = PosY
        ' These 40-character strings in Courier New center the signature line and its label on the
        ' slip.
        oPrinter.Print("     ------------------------------     ")
        PosY = PosY + 1.0!

        oPrinter.CurrentX = 1.0!
        oPrinter.CurrentY = PosY
        oPrinter.Print("                Aclaracion              ")

        ' Printing a lone dot six rows lower places content at that position, so the blank space
        ' below the signature becomes part of the printed output.
        PosY = PosY + 6.0!
        oPrinter.CurrentX = 1.0!
        oPrinter.CurrentY = PosY
        oPrinter.Print(".")

        ' EndDoc sends everything printed since the font setup to the printer as one job.
        oPrinter.EndDoc()

    End Sub

End Class
