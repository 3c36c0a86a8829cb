' Prints a sale invoice on an A4 sheet as two identical copies, one in the upper half and one in
' the lower half, using the VB6-compatible Printer object. The public entry method loads the
' invoice's item rows into a shared table, finds the printer by name, sets a character-based
' coordinate scale and computes MaximoY, then hands off to the item loop. The item loop prints the
' rows and calls the header routine at the start of each page. It ends with the totals block and
' EndDoc. All state lives in Shared fields, so these steps must run in this order and only one
' print can run at a time.
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6
Imports Fenix_Datos_GT

Class oMovimientos_ventas_facturas_imprimir_facturaX_printer_object_A4

    ''' <summary>
    ''' Left margin in character columns; every box and rule spans MargenX to MargenX + 102, and
    ''' text starts at MargenX + 1.
    ''' </summary>
    Private Shared MargenX As Integer = 2
    ''' <summary>
    ''' Page counter. The item loop resets it to zero, and the header increments and prints it; zero
    ''' also tells the loop that no page has been started yet.
    ''' </summary>
    Private Shared pagina As Integer = 0
    Private Shared oPrinter As Printer
    ''' <summary>
    ''' Last usable item row of one half of the sheet, in scaled row units. The lower copy is drawn
    ''' at an offset of MaximoY + 6, and the footer rows sit at MaximoY to MaximoY + 3.
    ''' </summary>
    Private Shared MaximoY As Single


    ''' <summary>
    ''' Item rows of the invoice being printed, filled by the entry method and read by the item
    ''' loop.
    ''' </summary>
    Private Shared dtItems As DataTable

    ''' <summary>
    ''' The invoice is identified by mDB.REGISTRO_CUIT together with numero_local and registro; the
    ''' same pair selects the item rows here and the header and total values read later.
    ''' </summary>
    Public Shared Sub ImprimirA4EcoVerticalPrinterObject(ByVal numero_local As Byte, ByVal registro As Integer, ByVal PrinterName As String)

        ' A new table on each call keeps rows from a previously printed invoice from piling up in
        ' the shared field.
        dtItems = New DataTable

        Using da As New SqlDataAdapter("SELECT * FROM VENTAS_FACTURAS_ITEMS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            da.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", numero_local)
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO", registro)
            da.Fill(dtItems)
        End Using

        ' The printer is matched by exact DeviceName. If no name matches, nothing is printed.
        oPrinter = Nothing
        For Each pk As Printer In Printers
            If pk.DeviceName = PrinterName Then
                oPrinter = pk
                Exit For
            End If
        Next
        ' When no installed printer has exactly that DeviceName, an InvalidOperationException is
        ' raised before any font or scale is set.
        If oPrinter Is Nothing Then
            Throw New InvalidOperationException("No se encontró la impresora " & PrinterName)
        End If

        ' The font must be set before the scale is computed, because TextHeight and TextWidth
        ' below measure with it; Courier New is monospaced, so one character width fits every
        ' column.
        oPrinter.FontName = "Courier New"
        oPrinter.FontSize = 8
        oPrinter.FontBold = True

        ' arreglo de TWIPS, en fuente de 8 pitch
        oPrinter.ScaleHeight = oPrinter.ScaleHeight / (oPrinter.TextHeight("X") * 1.5F)
        oPrinter.ScaleWidth = oPrinter.ScaleWidth / oPrinter.TextWidth("X")

        ' This is half of the rows minus 8. With 53.3 rows, MaximoY = 26.67 - 8 = 18.67, so items
        ' fit on rows 9 to 18 of each copy and the lower copy starts at row 24.67.
        MaximoY = (oPrinter.ScaleHeight / 2) - 8

        ImprimirComprobanteVentaTipo1001Copias(numero_local, registro)

    End Sub

    ''' <summary>
    ''' Draws the frame of one page for both copies: company name, a boxed date and voucher-number
    ''' line, the customer line, the column titles, the rule above the footer, the page number and
    ''' the seller. Each element printed at row y is printed again at (MaximoY + 6) + y.
    ''' </summary>
    Private Shared Sub ImprimirComprobanteVentaTipo1001Encabezado(ByVal numero_local As Byte, ByVal registro As Integer)

        Dim ILinea As String

        ' The page is counted before it is printed, so the first header shows 1.
        pagina = pagina + 1

        ' NOMBRE
        oPrinter.FontBold = True
        oPrinter.CurrentX = (MargenX + 1)
        oPrinter.CurrentY = 0
        oPrinter.Print(oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT))
        oPrinter.CurrentX = (MargenX + 1)
        oPrinter.CurrentY = MaximoY + 6
        oPrinter.Print(oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT))
        oPrinter.FontBold = False

        ' LINEA DE RECUADRO PRIMERA LINEA
        oPrinter.Line(MargenX, 1, (MargenX + 102), 5, -1, True, False)
        oPrinter.Line(MargenX, (MaximoY + 6) + 1, (MargenX + 102), ((MaximoY + 6) + 5), -1, True, False)
        ' LINEA PRIMERA LINEA
        oPrinter.Line(MargenX, 3, (MargenX + 102), 3, -1, False, False)
        oPrinter.Line(MargenX, ((MaximoY + 6) + 3), (MargenX + 102), ((MaximoY + 6) + 3), -1, False, False)

        ' FECHA
        oPrinter.CurrentX = (MargenX + 1)
        oPrinter.CurrentY = 2
        oPrinter.Print("FECHA: " & Format(oVENTAS_FACTURAS.SELECT_FECHA(numero_local, registro), "dd/MM/yyyy"))
        oPrinter.CurrentX = (MargenX + 1)
        oPrinter.CurrentY = (MaximoY + 6) + 2
        oPrinter.Print("FECHA: " & Format(oVENTAS_FACTURAS.SELECT_FECHA(numero_local, registro), "dd/MM/yyyy"))

        ' Nº DE COMPROBANTE
        ILinea = "Nº DE COMPROBANTE: " & oVENTAS_FACTURAS.SELECT_LETRA(numero_local, registro) & " " & Format(oVENTAS_FACTURAS.SELECT_NUMERO1(numero_local, registro), "00000") & " - " & Format(oVENTAS_FACTURAS.SELECT_NUMERO2(numero_local, registro), "00000000")
        ' Right-aligns the text: subtracting its width in character units from MargenX + 99 makes
        ' it end at that column.
        oPrinter.CurrentX = (MargenX + 99) - oPrinter.TextWidth(ILinea)
        oPrinter.CurrentY = 2
        oPrinter.Print(ILinea)
        oPrinter.CurrentX = (MargenX + 99) - oPrinter.TextWidth(ILinea)
        oPrinter.CurrentY = (MaximoY + 6) + 2
        oPrinter.Print(ILinea)

        ' NOMBRE
        Dim ILinea2 As String

        ILinea2 = ""
        ' The address is added only when street, number, floor, apartment and locality are not all
        ' empty; the first four parts are joined with no separator.
        If oVENTAS_FACTURAS.SELECT_CALLE(numero_local, registro) & oVENTAS_FACTURAS.SELECT_NUMERO_CASA(numero_local, registro) & oVENTAS_FACTURAS.SELECT_PISO(numero_local, registro) & oVENTAS_FACTURAS.SELECT_DPTO(numero_local, registro) & oVENTAS_FACTURAS.SELECT_LOCALIDAD(numero_local, registro) <> "" Then
            ILinea2 = oVENTAS_FACTURAS.SELECT_CALLE(numero_local, registro) & oVENTAS_FACTURAS.SELECT_NUMERO_CASA(numero_local, registro) & oVENTAS_FACTURAS.SELECT_PISO(numero_local, registro) & oVENTAS_FACTURAS.SELECT_DPTO(numero_local, registro) & " LOCALIDAD: " & oVENTAS_FACTURAS.SELECT_LOCALIDAD(numero_local, registro)
        End If

        oPrinter.CurrentX = (MargenX + 1)
        oPrinter.CurrentY = 4
        oPrinter.Print("NOMBRE O RAZON SOCIAL: " & oVENTAS_FACTURAS.SELECT_NOMBRE(numero_local, registro) & "     " & ILinea2)
        oPrinter.CurrentX = (MargenX + 1)
        oPrinter.CurrentY = (MaximoY + 6) + 4
        oPrinter.Print("NOMBRE O RAZON SOCIAL: " & oVENTAS_FACTURAS.SELECT_NOMBRE(numero_local, registro) & "     " & ILinea2)

        ' LINEA DE RECUADRO SEGUNDA LINEA
        oPrinter.Line(MargenX, 6, (MargenX + 102), 8, &H80000011, True, False)
        oPrinter.Line(MargenX, ((MaximoY + 6) + 6), (MargenX + 102), ((MaximoY + 6) + 8), &H80000011, True, False)

        ' ZONA DE ITEMS
        oPrinter.CurrentX = (MargenX + 1)
        oPrinter.CurrentY = 7
        ' The title positions match the item loop: code at MargenX + 1, description at MargenX +
        ' 15, and quantity, price and total ending at MargenX + 74, + 86 and + 100.
        oPrinter.Print("CODIGO        DESCRIPCION                                        CANTIDAD      PRECIO          TOTAL")
        oPrinter.CurrentX = (MargenX + 1)
        oPrinter.CurrentY = (MaximoY + 6) + 7
        oPrinter.Print("CODIGO        DESCRIPCION                                        CANTIDAD      PRECIO          TOTAL")

        ' LINEA ITEMS
        oPrinter.Line(MargenX, MaximoY + 1, (MargenX + 102), (MaximoY + 1), -1, False, False)
        oPrinter.Line(MargenX, (MaximoY + 6) + (MaximoY + 1), (MargenX + 102), ((MaximoY + 6) + (MaximoY + 1)), -1, False, False)

        ' Nº DE PAGINA
        Dim ILinea3 As String
        ILinea3 = "Nº DE PAGINA: " & pagina.ToString

        oPrinter.CurrentX = (MargenX + 1 + 99) - oPrinter.TextWidth(ILinea3)
        oPrinter.CurrentY = MaximoY + 3
        oPrinter.Print(ILinea3)
        oPrinter.CurrentX = (MargenX + 1 + 99) - oPrinter.TextWidth(ILinea3)
        oPrinter.CurrentY = ((MaximoY + 6) + MaximoY) + 3
        oPrinter.Print(ILinea3)

        ' VENDEDOR
        oPrinter.CurrentX = (MargenX + 1)
        oPrinter.CurrentY = MaximoY + 3
        oPrinter.Print("VENDEDOR: ")
        oPrinter.CurrentX = (MargenX + 1)
        oPrinter.CurrentY = ((MaximoY + 6) + MaximoY) + 3
        oPrinter.Print("VENDEDOR: ")

        ' When the seller number is Integer.MinValue, no name is looked up and only the label is
        ' printed.
        If oVENTAS_FACTURAS.SELECT_NUMERO_VENDEDOR(numero_local, registro) <> Integer.MinValue Then

            ' The seller name starts 16 columns to the right of the label.
            oPrinter.CurrentX = (MargenX + 1 + 16)
            oPrinter.CurrentY = MaximoY + 3
            oPrinter.Print(oTABLA_VENDEDORES.SELECT_NOMBRE(oVENTAS_FACTURAS.SELECT_NUMERO_VENDEDOR(numero_local, registro)))
            oPrinter.CurrentX = (MargenX + 1 + 16)
            oPrinter.CurrentY = ((MaximoY + 6) + MaximoY) + 3
            oPrinter.Print(oTABLA_VENDEDORES.SELECT_NOMBRE(oVENTAS_FACTURAS.SELECT_NUMERO_VENDEDOR(numero_local, registro)))

        End If

    End Sub

    ''' <summary>
    ''' Prints every item row in both copies, starting a new page with a fresh header whenever the
    ''' next row would pass MaximoY. It then prints the totals, cash and balance block in the footer
    ''' rows, starting one more page if the last items reach the footer.
    ''' </summary>
    Private Shared Sub ImprimirComprobanteVentaTipo1001Copias(ByVal numero_local As Byte, ByVal registro As Integer)

        Dim I As Integer
        Dim Total As Decimal

        Dim YEniMaximoY As Single

        Dim row As DataRow

        ' LINEAS
        I = 0
        Total = 0
        ' Starting just above MaximoY makes the first pass through the loop print the first
        ' header.
        YEniMaximoY = (MaximoY + 1)
        pagina = 0
        ' Do ... Loop While runs the body before testing the count, so at least one item row is
        ' required; with an empty table Rows(0) raises an exception before anything is printed.
        Do
            row = dtItems.Rows(I)
            ' A row is printed while YEniMaximoY is at most MaximoY. With MaximoY 18.67, rows go
            ' on rows 9 to 18, and the eleventh row (Y = 19) starts a new page.
            If YEniMaximoY > MaximoY Then
                ' pagina is still 0 before the first header, so only the later pages call NewPage.
                If pagina <> 0 Then
                    oPrinter.NewPage()
                End If
                ImprimirComprobanteVentaTipo1001Encabezado(numero_local, registro)
                ' Item rows begin on row 9, just below the title box that ends on row 8.
                YEniMaximoY = 9
            End If
            oPrinter.CurrentX = (MargenX + 1)
            oPrinter.CurrentY = YEniMaximoY
            ' CODIGO
            oPrinter.Print(row.Item("CODIGO").ToString)
            oPrinter.CurrentX = (MargenX + 1)
            oPrinter.CurrentY = (MaximoY + 6) + YEniMaximoY
            ' CODIGO
            oPrinter.Print(row.Item("CODIGO").ToString)

            oPrinter.CurrentX = (MargenX + 1 + 14)
            oPrinter.CurrentY = YEniMaximoY
            ' DESCRIPCION
            oPrinter.Print(Left(row.Item("DESCRIPCION").ToString, 30))
            oPrinter.CurrentX = (MargenX + 1 + 14)
            oPrinter.CurrentY = (MaximoY + 6) + YEniMaximoY
            ' DESCRIPCION
            oPrinter.Print(Left(row.Item("DESCRIPCION").ToString, 30))

            ' Subtracting the width of 11 spaces places an 11-character field that ends at MargenX
            ' + 74.
            oPrinter.CurrentX = ((MargenX + 1 + 73) - oPrinter.TextWidth(Space(11)))
            oPrinter.CurrentY = YEniMaximoY
            ' CANTIDAD
            oPrinter.Print(Right(Space(11) & Format(row.Item("CANTIDAD"), "###,###,##0.00"), 11))
            oPrinter.CurrentX = ((MargenX + 1 + 73) - oPrinter.TextWidth(Space(11)))
            oPrinter.CurrentY = (MaximoY + 6) + YEniMaximoY
            ' CANTIDAD
            oPrinter.Print(Right(Space(11) & Format(row.Item("CANTIDAD"), "###,###,##0.00"), 11))

            oPrinter.CurrentX = ((MargenX + 1 + 85) - oPrinter.TextWidth(Space(11)))
            oPrinter.CurrentY = YEniMaximoY
            ' PRECIO
            oPrinter.Print(Right(Space(11) & Format(row.Item("PRECIO"), "###,###,##0.00"), 11))
            oPrinter.CurrentX = ((MargenX + 1 + 85) - oPrinter.TextWidth(Space(11)))
            oPrinter.CurrentY = (MaximoY + 6) + YEniMaximoY
            ' PRECIO
            oPrinter.Print(Right(Space(11) & Format(row.Item("PRECIO"), "###,###,##0.00"), 11))

            ' The total field is 12 characters wide, one more than the other amounts, and ends at
            ' MargenX + 100.
            oPrinter.CurrentX = ((MargenX + 1 + 99) - oPrinter.TextWidth(Space(12)))
            oPrinter.CurrentY = YEniMaximoY
            ' IMPORTE_TOTAL
            oPrinter.Print(Right(Space(12) & Format(row.Item("IMPORTE_TOTAL"), "###,###,##0.00"), 12))
            oPrinter.CurrentX = ((MargenX + 1 + 99) - oPrinter.TextWidth(Space(12)))
            oPrinter.CurrentY = (MaximoY + 6) + YEniMaximoY
            ' IMPORTE_TOTAL
            oPrinter.Print(Right(Space(12) & Format(row.Item("IMPORTE_TOTAL"), "###,###,##0.00"), 12))

            ' TOTAL
            Total = Total + CDec(row.Item("IMPORTE_TOTAL"))

            ' Total collects each row's IMPORTE_TOTAL, added just above, and is the figure shown
            ' on the TOTAL line; CDec raises an exception on a null amount.
            I = I + 1
            YEniMaximoY = YEniMaximoY + 1
        Loop While I <= dtItems.Rows.Count - 1

        ' The footer starts on row MaximoY, so a page whose last item reached row MaximoY - 1 or
        ' later gets a new page and header. With MaximoY 18.67, Y of 18 or 19 after the loop
        ' triggers this, and Y of 17 does not.
        If YEniMaximoY > MaximoY - 1 Then
            oPrinter.NewPage()
            ImprimirComprobanteVentaTipo1001Encabezado(numero_local, registro)
        End If

        ' LINEAS DE TOTALES
        oPrinter.Line(MargenX, (MaximoY), (MargenX + 102), (MaximoY), -1, False, False)
        oPrinter.Line(MargenX, (MaximoY + 6) + (MaximoY), (MargenX + 102), ((MaximoY + 6) + (MaximoY)), -1, False, False)
        oPrinter.Line(MargenX, MaximoY + 1, (MargenX + 102), (MaximoY + 1), -1, False, False)
        oPrinter.Line(MargenX, ((MaximoY + 6) + MaximoY) + 1, (MargenX + 102), ((MaximoY + 6) + MaximoY + 1), -1, False, False)
        oPrinter.Line(MargenX, MaximoY + 2, (MargenX + 102), (MaximoY + 2), -1, False, False)
        oPrinter.Line(MargenX, ((MaximoY + 6) + MaximoY) + 2, (MargenX + 102), ((MaximoY + 6) + MaximoY + 2), -1, False, False)

        ' TOTAL
        oPrinter.CurrentX = (MargenX + 1)
        oPrinter.CurrentY = MaximoY
        oPrinter.Print("TOTAL")
        oPrinter.CurrentX = (MargenX + 1)
        oPrinter.CurrentY = ((MaximoY + 6) + MaximoY)
        oPrinter.Print("TOTAL")

        ' Right-aligned to end at MargenX + 100. This prints the sum of the item amounts, not the
        ' stored invoice total.
        oPrinter.CurrentX = (MargenX + 1 + 99) - oPrinter.TextWidth(Format(Total, "###,###,##0.00"))
        oPrinter.CurrentY = MaximoY
        oPrinter.Print(Format(Total, "###,###,##0.00"))
        oPrinter.CurrentX = (MargenX + 1 + 99) - oPrinter.TextWidth(Format(Total, "###,###,##0.00"))
        oPrinter.CurrentY = ((MaximoY + 6) + MaximoY)
        oPrinter.Print(Format(Total, "###,###,##0.00"))

        ' CONTADO
        oPrinter.CurrentX = (MargenX + 1)
        oPrinter.CurrentY = MaximoY + 1
        oPrinter.Print("CONTADO")
        oPrinter.CurrentX = (MargenX + 1)
        oPrinter.CurrentY = ((MaximoY + 6) + MaximoY) + 1
        oPrinter.Print("CONTADO")

        ' The cash amount is read from the stored invoice and right-aligned in the same way as the
        ' total.
        oPrinter.CurrentX = (MargenX + 1 + 99) - oPrinter.TextWidth(Format(oVENTAS_FACTURAS.SELECT_IMPORTE_CONTADO(numero_local, registro), "###,###,##0.00"))
        oPrinter.CurrentY = MaximoY + 1
        oPrinter.Print(Format(oVENTAS_FACTURAS.SELECT_IMPORTE_CONTADO(numero_local, registro), "###,###,##0.00"))
        oPrinter.CurrentX = (MargenX + 1 + 99) - oPrinter.TextWidth(Format(oVENTAS_FACTURAS.SELECT_IMPORTE_CONTADO(numero_local, registro), "###,###,##0.00"))
        oPrinter.CurrentY = ((MaximoY + 6) + MaximoY) + 1
        oPrinter.Print(Format(oVENTAS_FACTURAS.SELECT_IMPORTE_CONTADO(numero_local, registro), "###,###,##0.00"))

        ' CUENTA CORRIENTE
        If oVENTAS_FACTURAS.SELECT_IMPORTE_TOTAL(numero_local, registro) > oVENTAS_FACTURAS.SELECT_IMPORTE_CONTADO(numero_local, registro) Then
            oPrinter.CurrentX = (MargenX + 1)
            oPrinter.CurrentY = MaximoY + 2
            oPrinter.Print("SALDO EN CUENTA CORRIENTE")
            oPrinter.CurrentX = (MargenX + 1)
            oPrinter.CurrentY = ((MaximoY + 6) + MaximoY) + 2
            oPrinter.Print("SALDO EN CUENTA CORRIENTE")

            oPrinter.CurrentX = (MargenX + 1 + 99) - oPrinter.TextWidth(Format(oVENTAS_FACTURAS.SELECT_IMPORTE_TOTAL(numero_local, registro) - oVENTAS_FACTURAS.SELECT_IMPORTE_CONTADO(numero_local, registro), "###,###,##0.00"))
            oPrinter.CurrentY = MaximoY + 2
            oPrinter.Print(Format(oVENTAS_FACTURAS.SELECT_IMPORTE_TOTAL(numero_local, registro) - oVENTAS_FACTURAS.SELECT_IMPORTE_CONTADO(numero_local, registro), "###,###,##0.00"))
            oPrinter.CurrentX = (MargenX + 1 + 99) - oPrinter.TextWidth(Format(oVENTAS_FACTURAS.SELECT_IMPORTE_TOTAL(numero_local, registro) - oVENTAS_FACTURAS.SELECT_IMPORTE_CONTADO(numero_local, registro), "###,###,##0.00"))
            oPrinter.CurrentY = ((MaximoY + 6) + MaximoY) + 2
            oPrinter.Print(Format(oVENTAS_FACTURAS.SELECT_IMPORTE_TOTAL(numero_local, registro) - oVENTAS_FACTURAS.SELECT_IMPORTE_CONTADO(numero_local, registro), "###,###,##0.00"))

            ' LINEA TOTAL
            oPrinter.Line(MargenX, MaximoY + 3, (MargenX + 102), MaximoY + 3, -1, False, False)
            oPrinter.Line(MargenX, ((MaximoY + 6) + MaximoY) + 3, (MargenX + 102), ((MaximoY + 6) + MaximoY) + 3, -1, False, False)

        End If

        ' CONTROLAMOS EL FIN DEL DOCUMENTO
        oPrinter.EndDoc()

    End Sub

End Class
