Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.oTABLA_CUITS
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6

''' <summary>
''' Prints one delivery note (remito X) on plain paper using the whole sheet, one copy per sheet.
''' Same layout as oMovimientos_ventas_remitos_X_printer_object_media_hojaA4, without the second
''' half. All state is Shared, so only one print job can run at a time.
''' </summary>
Public Class oMovimientos_ventas_remitos_X_hoja_completa
    Private Shared MargenX As Integer = 2
    Private Shared oPrinter As Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6.Printer
    Private Shared MaximoY As Single
    Private Shared dtItems As DataTable
    Private Shared pagina As Integer = 0

    ''' <summary>
    ''' Loads the note's item lines, selects the default printer, sets up a character-grid scale
    ''' and prints the note.
    ''' </summary>
    Public Shared Sub ImprimirHojaLisa(ByVal numero_local As Byte, ByVal registro As Integer)

        dtItems = New DataTable
        Using adapter As New SqlClient.SqlDataAdapter("SELECT * FROM VENTAS_REMITOS_ITEMS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            adapter.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            adapter.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", numero_local)
            adapter.SelectCommand.Parameters.AddWithValue("@REGISTRO", registro)
            adapter.Fill(dtItems)
        End Using

        Dim MyPrinterSettings As New System.Drawing.Printing.PrinterSettings

        ' A new PrinterSettings holds the default printer's name.
        oPrinter = Nothing
        For Each oITem As Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6.Printer In Printers
            If oITem.DeviceName = MyPrinterSettings.PrinterName Then
                oPrinter = oITem
                Exit For
            End If
        Next

        If oPrinter Is Nothing Then
            oMessageBox.MostrarError("No hay una impresora predeterminada.", "MOVIMIENTOS > VENTAS > REMITOS > Imprimir", "", Nothing)
            Exit Sub
        End If

        ' The font is set before scaling: one vertical unit is 1.5 text lines and one horizontal
        ' unit is one character of this 8 pt bold Courier.
        oPrinter.FontName = "Courier New"
        oPrinter.FontSize = 8
        oPrinter.FontBold = True
        oPrinter.ScaleHeight = oPrinter.ScaleHeight / (oPrinter.TextHeight("X") * 1.5)
        oPrinter.ScaleWidth = oPrinter.ScaleWidth / (oPrinter.TextWidth("X"))
        ' Keeps 4 rows at the bottom of the sheet for the footer.
        MaximoY = oPrinter.ScaleHeight - 4

        ImprimirDetalles(numero_local, registro)

    End Sub

    Private Shared Sub Imprimir_texto(ByVal x As Single, ByVal y As Single, ByVal texto As String)
        oPrinter.CurrentX = x
        oPrinter.CurrentY = y
        oPrinter.Print(texto)
    End Sub

    Private Shared Sub Encabezado(ByVal numero_local As Byte, ByVal registro As Integer)

        pagina = pagina + 1

        oPrinter.FontName = "Courier New"
        oPrinter.FontSize = 10
        oPrinter.FontBold = True

        Imprimir_texto(MargenX + 1, 1, SELECT_NOMBRE(mDB.REGISTRO_CUIT))

        oPrinter.FontName = "Courier New"
        oPrinter.FontSize = 7
        oPrinter.FontBold = True

        oPrinter.Line(MargenX, 1, MargenX + 102, 6, -1, True, False)
        oPrinter.Line(MargenX, 3, MargenX + 102, 3, -1, False, False)

        Imprimir_texto(MargenX + 1, 2, "FECHA: " + Format(oVENTAS_REMITOS.SELECT_FECHA(numero_local, registro), "dd/MM/yyyy"))

        Dim TEXTO As String = "Nº DE REMITO: " + oVENTAS_REMITOS.SELECT_LETRA(numero_local, registro) + " " + Format(oVENTAS_REMITOS.SELECT_NUMERO1(numero_local, registro), "00000") + " - " + Format(oVENTAS_REMITOS.SELECT_NUMERO2(numero_local, registro), "00000000")

        Imprimir_texto(MargenX + 99 - oPrinter.TextWidth(TEXTO), 2, TEXTO)

        Imprimir_texto(MargenX + 1, 3, "NOMBRE O RAZON SOCIAL: " + Left(oVENTAS_REMITOS.SELECT_NOMBRE(numero_local, registro), 30))

        Select Case oVENTAS_REMITOS.SELECT_TIPO_DESTINATARIO(numero_local, registro)
            Case mTiposGeneral.TiposDestinatarioRemitosVentaENUM.Cliente
                If oVENTAS_REMITOS.SELECT_NUMERO_CLIENTE(numero_local, registro) <> Integer.MinValue Then
                    Imprimir_texto(MargenX + 60, 3, "Nº CLIENTE: " & oVENTAS_REMITOS.SELECT_NUMERO_CLIENTE(numero_local, registro))
                End If

            Case mTiposGeneral.TiposDestinatarioRemitosVentaENUM.Almacen
                Imprimir_texto(MargenX + 60, 3, "ALMACEN: " + oTABLA_ALMACENES.SELECT_DESCRIPCION(oVENTAS_REMITOS.SELECT_NUMERO_CLIENTE(numero_local, registro)))

            Case mTiposGeneral.TiposDestinatarioRemitosVentaENUM.ConsumoInterno
                Imprimir_texto(MargenX + 60, 3, "DETINATARIO: CONSUMO INTERNO")

        End Select

        Dim DIRECCION_DESTINO As String = oVENTAS_REMITOS.SELECT_CALLE(numero_local, registro) + oVENTAS_REMITOS.SELECT_NUMERO_CASA(numero_local, registro) + oVENTAS_REMITOS.SELECT_PISO(numero_local, registro) + oVENTAS_REMITOS.SELECT_DPTO(numero_local, registro)

        Imprimir_texto(MargenX + 1, 4, "DIRECCION: " + DIRECCION_DESTINO)
        Imprimir_texto(MargenX + 60, 4, "LOCALIDAD: " + oVENTAS_REMITOS.SELECT_LOCALIDAD(numero_local, registro))
        Imprimir_texto(MargenX + 1, 5, "DESCRIPCION: " + oVENTAS_REMITOS.SELECT_DESCRIPCION(numero_local, registro))
        Imprimir_texto(MargenX + 1, 7, "                             COMPROBANTE NO VALIDO COMO FACTURA                                     ")

        ' Shaded band behind the column titles printed at row 9.
        oPrinter.Line(MargenX, 8, MargenX + 102, 10, &H80000011, True, False)

        Imprimir_texto(MargenX + 1, 9, "CODIGO        DESCRIPCION                                                                   CANTIDAD")

        oPrinter.Line(MargenX, MaximoY + 1, MargenX + 102, MaximoY + 1, -1, False, False)

        Dim TEXTO_PAGINA As String = "Nº DE PAGINA: " + pagina.ToString

        Imprimir_texto(MargenX + 1 + 99 - oPrinter.TextWidth(TEXTO_PAGINA), MaximoY + 2, TEXTO_PAGINA)
        Imprimir_texto(MargenX + 1, MaximoY + 2, "VENDEDOR: ")

        If oVENTAS_REMITOS.SELECT_NUMERO_VENDEDOR(numero_local, registro) <> Integer.MinValue Then
            Imprimir_texto(MargenX + 1 + 16, MaximoY + 2, oTABLA_VENDEDORES.SELECT_NOMBRE(oVENTAS_REMITOS.SELECT_NUMERO_VENDEDOR(numero_local, registro)))
        End If

    End Sub

    ''' <summary>
    ''' Items fill rows 11 to MaximoY of each sheet; a new sheet with its header starts when full.
    ''' </summary>
    Private Shared Sub ImprimirDetalles(ByVal numero_local As Byte, ByVal registro As Integer)
        ' y starts past MaximoY so the first item (or an empty note) prints the first header.
        Dim y As Single = MaximoY + 1

        pagina = 0

        If dtItems.Rows.Count = 0 Then
            Encabezado(numero_local, registro)
        End If

        For Each drItem As DataRow In dtItems.Rows
            If y > MaximoY Then
                If pagina <> 0 Then
                    oPrinter.NewPage()
                End If
                Encabezado(numero_local, registro)
                y = 11
            End If

            Imprimir_texto(MargenX + 1, y, drItem("CODIGO").ToString)
            Imprimir_texto(MargenX + 1 + 14, y, Left(drItem("DESCRIPCION").ToString, 30))
            ' The quantity is right-aligned in a 12-character field ending at column MargenX+100.
            Imprimir_texto(MargenX + 1 + 99 - oPrinter.TextWidth(Space(12)), y, Right(Space(12) + Format(drItem("CANTIDAD"), "###,###,##0.00"), 12))

            y = y + 1
        Next

        ' EndDoc sends all the pages to the printer as a single job.
        oPrinter.EndDoc()

    End Sub

End Class
