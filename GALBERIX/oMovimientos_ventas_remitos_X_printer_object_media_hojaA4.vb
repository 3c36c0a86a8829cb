' Prints a remito on the default printer as two identical copies on each sheet, one in the top
' half and one in the bottom half. Imprimir loads the remito's item rows into a shared table,
' picks the printer and rescales its coordinates into text rows and character columns, then hands
' control to ImprimirDetalles. ImprimirDetalles walks the items, calls Encabezado to start each
' page, and ends the document. The printer, half-page offset, last item row, item table and page
' counter are shared fields, so Imprimir must run before the other two and every call reuses the
' same state.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.oTABLA_CUITS
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6

Public Class oMovimientos_ventas_remitos_X_printer_object_media_hojaA4
    ''' <summary>
    ''' Left margin in character columns once Imprimir has rescaled the printer; every X position
    ''' and ruled line is offset from it, and the layout's right edge is MargenX + 102.
    ''' </summary>
    Private Shared MargenX As Integer = 2
    Private Shared oPrinter As Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6.Printer
    ''' <summary>
    ''' Vertical offset of the bottom copy: half the rescaled page height, added to a Y to repeat
    ''' the same drawing in the lower half.
    ''' </summary>
    Private Shared ScaleHeight2 As Single
    ''' <summary>
    ''' Last row usable for items in each half, four rows short of the half-page so the footer rule
    ''' at MaximoY + 1 and the footer text at MaximoY + 2 still fit.
    ''' </summary>
    Private Shared MaximoY As Single
    Private Shared dtItems As DataTable
    ''' <summary>
    ''' Page number shown in the footer; ImprimirDetalles resets it to zero and Encabezado
    ''' increments it before drawing each page.
    ''' </summary>
    Private Shared pagina As Integer = 0

    Public Shared Sub Imprimir(ByVal numero_local As Byte, ByVal registro As Integer)

        dtItems = New DataTable
        ' All columns are loaded, but ImprimirDetalles reads only CODIGO, DESCRIPCION and CANTIDAD
        ' from each row.
        Using adapter As New SqlClient.SqlDataAdapter("SELECT * FROM VENTAS_REMITOS_ITEMS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            adapter.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            adapter.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", numero_local)
            adapter.SelectCommand.Parameters.AddWithValue("@REGISTRO", registro)
            adapter.Fill(dtItems)
        End Using


        ' A new PrinterSettings reports the default printer's name, which the loop matches against
        ' the Printers collection to get a Printer object with the VB6-style drawing methods.
        Dim MyPrinterSettings As New System.Drawing.Printing.PrinterSettings

        For Each oITem As Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6.Printer In Printers
            If oITem.DeviceName = MyPrinterSettings.PrinterName Then
                oPrinter = oITem
                Exit For
            End If
        Next
        oPrinter.FontName = "Courier New"
        oPrinter.FontSize = 8
        oPrinter.FontBold = True
        ' After rescaling, one vertical unit is 1.5 line heights of 8-point bold Courier New and
        ' one horizontal unit is one character width, so the rest of the class places text by row
        ' and column.
        oPrinter.ScaleHeight = oPrinter.ScaleHeight / (oPrinter.TextHeight("X") * 1.5)
        oPrinter.ScaleWidth = oPrinter.ScaleWidth / (oPrinter.TextWidth("X"))
        ' For example, a page rescaled to 70 rows gives ScaleHeight2 = 35 and MaximoY = 31, so
        ' each copy gets item rows 11 to 31, that is 21 items per page.
        ScaleHeight2 = oPrinter.ScaleHeight / 2
        MaximoY = (oPrinter.ScaleHeight / 2) - 4

        ImprimirDetalles(numero_local, registro)

    End Sub

    Private Shared Sub Encabezado(ByVal numero_local As Byte, ByVal registro As Integer)

        pagina = pagina + 1

        oPrinter.FontName = "Courier New"
        oPrinter.FontSize = 10
        oPrinter.FontBold = True

        oPrinter.CurrentX = MargenX + 1
        oPrinter.CurrentY = 1
        ' Company name for the current CUIT register, at 10 points, once per copy.
        oPrinter.Print(SELECT_NOMBRE(mDB.REGISTRO_CUIT))

        oPrinter.CurrentX = MargenX + 1
        oPrinter.CurrentY = ScaleHeight2 + 1
        oPrinter.Print(SELECT_NOMBRE(mDB.REGISTRO_CUIT))


        ' The 7-point font set here stays in effect for the rest of the header and for the item
        ' lines, since ImprimirDetalles does not change it.
        oPrinter.FontName = "Courier New"
        oPrinter.FontSize = 7
        oPrinter.FontBold = True

        ' Box outline around rows 1 to 6 of each copy, split by the horizontal rule at row 3.
        oPrinter.Line(MargenX, 1, MargenX + 102, 6, -1, True, False)
        oPrinter.Line(MargenX, ScaleHeight2 + 1, MargenX + 102, ScaleHeight2 + 1 + 6, -1, True, False)

        oPrinter.Line(MargenX, 3, MargenX + 102, 3, -1, False, False)
        oPrinter.Line(MargenX, ScaleHeight2 + 3, MargenX + 102, ScaleHeight2 + 3, -1, False, False)

        oPrinter.CurrentX = MargenX + 1
        oPrinter.CurrentY = 2
        oPrinter.Print("FECHA: " + Format(oVENTAS_REMITOS.SELECT_FECHA(numero_local, registro), "dd/MM/yyyy"))
        oPrinter.CurrentX = MargenX + 1
        oPrinter.CurrentY = ScaleHeight2 + 2
        oPrinter.Print("FECHA: " + Format(oVENTAS_REMITOS.SELECT_FECHA(numero_local, registro), "dd/MM/yyyy"))

        Dim TEXTO As String = "Nº DE REMITO: " + oVENTAS_REMITOS.SELECT_LETRA(numero_local, registro) + " " + Format(oVENTAS_REMITOS.SELECT_NUMERO1(numero_local, registro), "00000") + " - " + Format(oVENTAS_REMITOS.SELECT_NUMERO2(numero_local, registro), "00000000")

        ' Right-aligns by subtracting the text width from MargenX + 99, so the number ends at
        ' column 101 whatever its length.
        oPrinter.CurrentX = MargenX + 99 - oPrinter.TextWidth(TEXTO)
        oPrinter.CurrentY = 2
        oPrinter.Print(TEXTO)

        oPrinter.CurrentX = MargenX + 99 - oPrinter.TextWidth(TEXTO)
        oPrinter.CurrentY = ScaleHeight2 + 2
        oPrinter.Print(TEXTO)

        oPrinter.CurrentX = MargenX + 1
        oPrinter.CurrentY = 3
        oPrinter.Print("NOMBRE O RAZON SOCIAL: " + Left(oVENTAS_REMITOS.SELECT_NOMBRE(numero_local, registro), 30))
        oPrinter.CurrentX = MargenX + 1
        oPrinter.CurrentY = ScaleHeight2 + 3
        oPrinter.Print("NOMBRE O RAZON SOCIAL: " + Left(oVENTAS_REMITOS.SELECT_NOMBRE(numero_local, registro), 30))

        ' The column-60 field on row 3 depends on the destination type. A client number equal to
        ' Integer.MinValue is treated as absent and prints nothing, and for Almacen the same
        ' client-number field is used as the key to look up the warehouse description.
        Select Case oVENTAS_REMITOS.SELECT_TIPO_DESTINATARIO(numero_local, registro)
            Case mTiposGeneral.TiposDestinatarioRemitosVentaENUM.Cliente
                If oVENTAS_REMITOS.SELECT_NUMERO_CLIENTE(numero_local, registro) <> Integer.MinValue Then
                    oPrinter.CurrentX = MargenX + 60
                    oPrinter.CurrentY = 3
                    oPrinter.Print("Nº CLIENTE: " & oVENTAS_REMITOS.SELECT_NUMERO_CLIENTE(numero_local, registro))

                    oPrinter.CurrentX = MargenX + 60
                    oPrinter.CurrentY = ScaleHeight2 + 3
                    oPrinter.Print("Nº CLIENTE: " & oVENTAS_REMITOS.SELECT_NUMERO_CLIENTE(numero_local, registro))
                End If

            Case mTiposGeneral.TiposDestinatarioRemitosVentaENUM.Almacen
                oPrinter.CurrentX = MargenX + 60
                oPrinter.CurrentY = 3
                oPrinter.Print("ALMACEN: " + oTABLA_ALMACENES.SELECT_DESCRIPCION(oVENTAS_REMITOS.SELECT_NUMERO_CLIENTE(numero_local, registro)))

                oPrinter.CurrentX = MargenX + 60
                oPrinter.CurrentY = ScaleHeight2 + 3
                oPrinter.Print("ALMACEN: " + oTABLA_ALMACENES.SELECT_DESCRIPCION(oVENTAS_REMITOS.SELECT_NUMERO_CLIENTE(numero_local, registro)))


            Case mTiposGeneral.TiposDestinatarioRemitosVentaENUM.ConsumoInterno
                oPrinter.CurrentX = MargenX + 60
                oPrinter.CurrentY = 3
                oPrinter.Print("DETINATARIO: CONSUMO INTERNO")

                oPrinter.CurrentX = MargenX + 60
                oPrinter.CurrentY = ScaleHeight2 + 3
                oPrinter.Print("DETINATARIO: CONSUMO INTERNO")

        End Select
        Dim DIRECCION_DESTINO As String = ""

        ' Street, house number, floor and apartment are joined with no separators between them; if
        ' all are empty the address stays blank.
        If (oVENTAS_REMITOS.SELECT_CALLE(numero_local, registro) + oVENTAS_REMITOS.SELECT_NUMERO_CASA(numero_local, registro) + oVENTAS_REMITOS.SELECT_PISO(numero_local, registro) + oVENTAS_REMITOS.SELECT_DPTO(numero_local, registro) <> "") Then
            DIRECCION_DESTINO = oVENTAS_REMITOS.SELECT_CALLE(numero_local, registro) + oVENTAS_REMITOS.SELECT_NUMERO_CASA(numero_local, registro) + oVENTAS_REMITOS.SELECT_PISO(numero_local, registro) + oVENTAS_REMITOS.SELECT_DPTO(numero_local, registro)
        End If


        oPrinter.CurrentX = MargenX + 1
        oPrinter.CurrentY = 4
        oPrinter.Print("DIRECCION: " + DIRECCION_DESTINO)
        oPrinter.CurrentX = MargenX + 1
        oPrinter.CurrentY = ScaleHeight2 + 4
        oPrinter.Print("DIRECCION: " + DIRECCION_DESTINO)

        oPrinter.CurrentX = MargenX + 60
        oPrinter.CurrentY = 4
        oPrinter.Print("LOCALIDAD: " + oVENTAS_REMITOS.SELECT_LOCALIDAD(numero_local, registro))
        oPrinter.CurrentX = MargenX + 60
        oPrinter.CurrentY = ScaleHeight2 + 4
        oPrinter.Print("LOCALIDAD: " + oVENTAS_REMITOS.SELECT_LOCALIDAD(numero_local, registro))

        oPrinter.CurrentX = MargenX + 1
        oPrinter.CurrentY = 5
        oPrinter.Print("DESCRIPCION: " + oVENTAS_REMITOS.SELECT_DESCRIPCION(numero_local, registro))
        oPrinter.CurrentX = MargenX + 1
        oPrinter.CurrentY = ScaleHeight2 + 5
        oPrinter.Print("DESCRIPCION: " + oVENTAS_REMITOS.SELECT_DESCRIPCION(numero_local, registro))

        oPrinter.CurrentX = MargenX + 1
        oPrinter.CurrentY = 7
        oPrinter.Print("                             COMPROBANTE NO VALIDO COMO FACTURA                                     ")
        oPrinter.CurrentX = MargenX + 1
        oPrinter.CurrentY = ScaleHeight2 + 7
        oPrinter.Print("                             COMPROBANTE NO VALIDO COMO FACTURA                                     ")

        ' Outlined box in colour &H80000011 around rows 8 to 10, framing the column headings
        ' printed on row 9.
        oPrinter.Line(MargenX, 8, MargenX + 102, 10, &H80000011, True, False)
        oPrinter.Line(MargenX, ScaleHeight2 + 8, MargenX + 102, ScaleHeight2 + 10, &H80000011, True, False)

        oPrinter.CurrentX = MargenX + 1
        oPrinter.CurrentY = 9
        oPrinter.Print("CODIGO        DESCRIPCION                                                                   CANTIDAD")
        oPrinter.CurrentX = MargenX + 1
        oPrinter.CurrentY = ScaleHeight2 + 9
        oPrinter.Print("CODIGO        DESCRIPCION                                                                   CANTIDAD")

        ' Rule under the last item row, separating the items from the footer.
        oPrinter.Line(MargenX, MaximoY + 1, MargenX + 102, MaximoY + 1, -1, False, False)
        oPrinter.Line(MargenX, ScaleHeight2 + MaximoY + 1, MargenX + 102, ScaleHeight2 + MaximoY + 1, -1, False, False)

        Dim TEXTO_PAGINA As String = "Nº DE PAGINA: " + pagina.ToString

        ' Page number right-aligned to end at column MargenX + 100 on the footer row.
        oPrinter.CurrentX = MargenX + 1 + 99 - oPrinter.TextWidth(TEXTO_PAGINA)
        oPrinter.CurrentY = MaximoY + 2
        oPrinter.Print(TEXTO_PAGINA)
        oPrinter.CurrentX = MargenX + 1 + 99 - oPrinter.TextWidth(TEXTO_PAGINA)
        oPrinter.CurrentY = ScaleHeight2 + MaximoY + 2
        oPrinter.Print(TEXTO_PAGINA)


        oPrinter.CurrentX = MargenX + 1
        oPrinter.CurrentY = MaximoY + 2
        oPrinter.Print("VENDEDOR: ")
        oPrinter.CurrentX = MargenX + 1
        oPrinter.CurrentY = ScaleHeight2 + MaximoY + 2
        oPrinter.Print("VENDEDOR: ")

        ' The "VENDEDOR: " label is always printed; the seller's name follows at column 17 only
        ' when the seller number is not Integer.MinValue.
        If oVENTAS_REMITOS.SELECT_NUMERO_VENDEDOR(numero_local, registro) <> Integer.MinValue Then
            oPrinter.CurrentX = MargenX + 1 + 16
            oPrinter.CurrentY = MaximoY + 2
            oPrinter.Print(oTABLA_VENDEDORES.SELECT_NOMBRE(oVENTAS_REMITOS.SELECT_NUMERO_VENDEDOR(numero_local, registro)))
            oPrinter.CurrentX = MargenX + 1 + 16
            oPrinter.CurrentY = ScaleHeight2 + MaximoY + 2
            oPrinter.Print(oTABLA_VENDEDORES.SELECT_NOMBRE(oVENTAS_REMITOS.SELECT_NUMERO_VENDEDOR(numero_local, registro)))
        End If


    End Sub

    Private Shared Sub ImprimirDetalles(ByVal numero_local As Byte, ByVal registro As Integer)
        Dim fila As Integer = 0
        Dim drItem As DataRow
        ' Starting y past MaximoY makes the first item trigger the header.
        Dim y As Single = MaximoY + 1

        pagina = 0

        Do While fila <= dtItems.Rows.Count - 1
            drItem = dtItems.Rows(fila)


            ' A page break happens whenever the next row would pass MaximoY. NewPage is skipped
            ' while pagina is 0 because the first page is already open.
            If y > MaximoY Then
                If pagina <> 0 Then
                    oPrinter.NewPage()
                End If
                Encabezado(numero_local, registro)
                ' Items start at row 11, just below the heading box that ends at row 10.
                y = 11
            End If

            oPrinter.CurrentX = MargenX + 1
            oPrinter.CurrentY = y
            oPrinter.Print(drItem("CODIGO").ToString)
            oPrinter.CurrentX = MargenX + 1
            oPrinter.CurrentY = ScaleHeight2 + y
            oPrinter.Print(drItem("CODIGO").ToString)

            oPrinter.CurrentX = MargenX + 1 + 14
            oPrinter.CurrentY = y
            ' Descriptions are cut to 30 characters so they stay clear of the quantity column.
            oPrinter.Print(Left(drItem("DESCRIPCION").ToString, 30))
            oPrinter.CurrentX = MargenX + 1 + 14
            oPrinter.CurrentY = ScaleHeight2 + y
            oPrinter.Print(Left(drItem("DESCRIPCION").ToString, 30))

            ' The quantity is padded on the left to a 12-character field whose right edge is
            ' column MargenX + 100. For example, 1234.5 formats as "1,234.50" (separators follow
            ' the current culture) and gets four leading spaces.
            oPrinter.CurrentX = MargenX + 1 + 99 - oPrinter.TextWidth(Space(12))
            oPrinter.CurrentY = y
            oPrinter.Print(Right(Space(12) + Format(drItem("CANTIDAD"), "###,###,##0.00"), 12))
            oPrinter.CurrentX = MargenX + 1 + 99 - oPrinter.TextWidth(Space(12))
            oPrinter.CurrentY = ScaleHeight2 + y
            oPrinter.Print(Right(Space(12) + Format(drItem("CANTIDAD"), "###,###,##0.00"), 12))

            fila = fila + 1
            y = y + 1


        Loop

        ' Finishes the print job. With no item rows the loop never runs, so no header or item is
        ' drawn before this call.
        oPrinter.EndDoc()

    End Sub

End Class
