' Prints an electronic invoice as a receipt-roll ticket through System.Drawing.Printing. The
' constructor takes the invoice row, its item and extra-tax tables, its payments and a printer
' name, and loads an optional logo. Imprimir sends a PrintDocument whose PrintPage handler draws
' the whole ticket. Each page redraws the company and invoice header from the top. Item rows
' resume at currentItemIndex and add into totalSinIVA, both kept across pages, and the handler
' sets HasMorePages when the next item or the closing block does not fit. The closing block holds
' IVA per rate, other taxes, the computed total, payments, the account balance, a QR image and the
' CAE.
Imports System.Drawing.Printing
Imports Fenix_Datos_GT
Imports ZenlaNix
Imports Fenix_Datos_GT.DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMSDataTable
Imports Fenix_Datos_GT.DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONESDataTable

Public Class oMovimientos_ventas_facturas_imprimir_printer_rollo_fe_a_pd
    ''' <summary>
    ''' Invoice header row; its columns (FECHA, NUMERO1, NUMERO2, IMPORTE_TOTAL and others) are read
    ''' directly by name while drawing.
    ''' </summary>
    Private ReadOnly drowVENTAS_FACTURAS As DataRow
    ''' <summary>
    ''' Item rows; the IVA summary casts them to VENTAS_FACTURAS_ITEMSRow, so this must be that
    ''' typed table.
    ''' </summary>
    Private ReadOnly dtVENTAS_FACTURAS_ITEMS As DataTable
    ''' <summary>
    ''' Extra tax rows, each printed as DESCRIPCION and IMPORTE and added to the total.
    ''' </summary>
    Private ReadOnly dtVENTAS_FACTURAS_IMPUESTOS As DataTable
    ''' <summary>
    ''' Payments of the invoice printed by this instance.
    ''' </summary>
    Private ReadOnly dsASIENTOS_TESORERIA As Fenix_Datos_GT.DataSetASIENTOS_TESORERIA
    Private ReadOnly printerName As String
    Private currentItemIndex As Integer = 0 ' Índice para rastrear el progreso
    ''' <summary>
    ''' Sum of the items printed so far, kept between PrintPage calls like currentItemIndex.
    ''' </summary>
    Private totalSinIVA As Decimal = 0
    Private ReadOnly ivaGrupos As List(Of Tuple(Of String, Decimal, Decimal))
    ''' <summary>
    ''' Nothing when no logo path is configured or the file is missing; the header then starts with
    ''' the company name.
    ''' </summary>
    Private ReadOnly logoImage As Image


    Public Sub New(facturaRow As DataRow, itemsTable As DataTable, impuestosTable As DataTable, Pagos As DataSetASIENTOS_TESORERIA, nombreImpresora As String)
        drowVENTAS_FACTURAS = facturaRow
        dtVENTAS_FACTURAS_ITEMS = itemsTable
        dtVENTAS_FACTURAS_IMPUESTOS = impuestosTable
        dsASIENTOS_TESORERIA = Pagos
        printerName = nombreImpresora

        ' Cargar logo si existe
        Dim logoPath As String = oConfiguracionLocalEmpresa.PATH_LOGO_COMPROBANTES
        If Not String.IsNullOrEmpty(logoPath) AndAlso System.IO.File.Exists(logoPath) Then
            ' Loaded once here and drawn again on every page the handler prints.
            logoImage = Image.FromFile(logoPath)
        End If
    End Sub

    Public Sub Imprimir()
        ' PrintDocument raises PrintPage once per page for as long as the handler leaves
        ' HasMorePages True; the document is disposed once Print returns.
        Using printDoc As New PrintDocument()
            printDoc.PrinterSettings.PrinterName = printerName
            AddHandler printDoc.PrintPage, AddressOf PrintPageHandler
            printDoc.Print()
        End Using
    End Sub

    Private Sub PrintPageHandler(sender As Object, e As PrintPageEventArgs)
        ' Configuración inicial
        Dim grafico As Graphics = e.Graphics
        ' Every page restarts at the top margin, so the header below is repeated on each page of a
        ' long ticket.
        Dim yPosition As Integer = e.MarginBounds.Top
        ' Text is drawn from the page's left edge, not the left margin.
        Dim xPosition As Integer = 0
        Dim printWidth As Integer = e.MarginBounds.Width
        Dim printHeight As Integer = e.MarginBounds.Height

        ' Fuentes
        Using fontSizeSmall As New Font("Calibri", 8),
              fontSizeMedium As New Font("Calibri", 9),
              fontSizeLarge As New Font("Calibri", 10),
              fontSizeTitle As New Font("Calibri", 12, FontStyle.Bold),
              fontTitleLeft As New Font("Calibri", 9, FontStyle.Bold),
              fontTitleCenter As New Font("Calibri", 10, FontStyle.Bold),
              ConsolasFont As New Font("Courier New", 9),
              ConsolasBoldFont As New Font("Courier New", 9, FontStyle.Bold)

        Dim textBrush As Brush = Brushes.Black

        '''''''''''''' LOGO
        yPosition = e.MarginBounds.Top
        ' The lambda captures yPosition, so each call draws at the current height and moves it
        ' down by that font's line height; every later block relies on this to stack lines.
        Dim EscribirLinea As Action(Of String, Font) = Sub(texto As String, fuente As Font)
                                                           grafico.DrawString(texto, fuente, textBrush, xPosition, yPosition)
                                                           yPosition += CInt(fuente.GetHeight(grafico))
                                                       End Sub


        '''''''''''''''' ENCABEZADO '''''''''''''''''''
        If logoImage IsNot Nothing Then
            ' The logo takes half the print width and keeps its aspect ratio: a 400x200 image on a
            ' 280-wide area is drawn 140x70, centred at x = 70, and y then moves down 70 plus one
            ' small-font line.
            Dim maxLogoWidth As Single = printWidth * 0.5F
            Dim aspectRatio As Single = CSng(logoImage.Width) / CSng(logoImage.Height)
            Dim scaledWidth As Single = maxLogoWidth
            Dim scaledHeight As Single = scaledWidth / aspectRatio

            ' Centrar el logo
            Dim logoX As Single = xPosition + (printWidth - scaledWidth) / 2
            grafico.DrawImage(logoImage, logoX, yPosition, scaledWidth, scaledHeight)
            yPosition += CInt(scaledHeight) + CInt(fontSizeSmall.GetHeight(grafico))
        End If


        ' Company name, tax numbers, address, province, start date and IVA condition all come from
        ' oTABLA_CUITS for the company record mDB.REGISTRO_CUIT.
        EscribirLinea(oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT), fontTitleCenter)
        EscribirLinea("C.U.I.T.: " & oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT), fontSizeMedium)
        EscribirLinea("Ingresos Brutos: " & oTABLA_CUITS.SELECT_NUMERO_INGRESOS_BRUTOS(mDB.REGISTRO_CUIT), fontSizeMedium)
        EscribirLinea(oTABLA_CUITS.SELECT_DOMICILIO(mDB.REGISTRO_CUIT), fontSizeMedium)
        EscribirLinea(oTABLA_CUITS.SELECT_DOMICILIO2(mDB.REGISTRO_CUIT), fontSizeMedium)
        EscribirLinea(oTIPOS_PROVINCIA.SELECT_NOMBRE(oTABLA_CUITS.SELECT_CODIGO_PROVINCIA(mDB.REGISTRO_CUIT)), fontSizeMedium)
        EscribirLinea("Inicio Actividades: " & oTABLA_CUITS.SELECT_FECHA_INICIO_ACTIVIDAD(mDB.REGISTRO_CUIT).ToString("dd/MM/yyyy"), fontSizeMedium)
        EscribirLinea(oTIPOS_CONDICION_IVA_EMPRESA.SELECT_DESCRIPCION(oTABLA_CUITS.SELECT_CONDICION_IVA(mDB.REGISTRO_CUIT)), fontSizeMedium)

        '''''''''''''''' TIPO DE COMPROBANTE '''''''''''''''''''

        Dim linea As String = New String("-"c, 40)
        EscribirLinea(linea, ConsolasFont)

        EscribirLinea("Cod. " & Fenix_Datos_GT.oTIPOS_COMPROBANTE.SELECT_TIPO_AFIP(drowVENTAS_FACTURAS("TIPO_COMPROBANTE")) & " - " & Fenix_Datos_GT.oTIPOS_COMPROBANTE.SELECT_DESCRIPCION(drowVENTAS_FACTURAS("TIPO_COMPROBANTE")).ToString, fontSizeMedium)
        ' Point of sale padded to five digits and number to eight, so NUMERO1 = 3 and NUMERO2 =
        ' 125 print "Nº: 00003 - 00000125".
        EscribirLinea("Nº: " & CInt(drowVENTAS_FACTURAS("NUMERO1")).ToString("0000#") & " - " & CInt(drowVENTAS_FACTURAS("NUMERO2")).ToString("00000000"), fontSizeMedium)

        Dim fecha As String = "Fecha: " & CDate(drowVENTAS_FACTURAS("FECHA")).ToString("dd/MM/yyyy")
        ' The time comes from F_ALTA, while the date comes from FECHA.
        Dim hora As String = "Hora: " & CDate(drowVENTAS_FACTURAS("F_ALTA")).ToString("HH:mm:ss")

        ' Date and time share one line: the date is drawn at the left, the time right-aligned by
        ' its measured width, and y is advanced by hand because EscribirLinea would step down
        ' after the first string.
        grafico.DrawString(fecha, fontSizeMedium, textBrush, xPosition, yPosition)
        Dim anchoHora As Single = grafico.MeasureString(hora, fontSizeMedium).Width
        grafico.DrawString(hora, fontSizeMedium, textBrush, xPosition + printWidth - anchoHora, yPosition)
        yPosition += CInt(fontSizeMedium.GetHeight(grafico))

        ''''''''''''''''' LEYENDAS OBLIGADO Y FACTURA ''''''''''''''''
        If oTABLA_CUITS.SELECT_LEYENDA_OBLIGADA_FACTURA_A(mDB.REGISTRO_CUIT) <> "" Then
            EscribirLinea(oTABLA_CUITS.SELECT_LEYENDA_OBLIGADA_FACTURA_A(mDB.REGISTRO_CUIT), fontSizeMedium)
        End If

        If oTABLA_CUITS.SELECT_LEYENDA_FACTURA1(mDB.REGISTRO_CUIT) <> "" Then
            EscribirLinea(oTABLA_CUITS.SELECT_LEYENDA_FACTURA1(mDB.REGISTRO_CUIT), fontSizeMedium)
        End If

        ' The company's second legend is printed whenever the invoice row's table has a Leyenda2
        ' column, even when that legend is empty.
        If drowVENTAS_FACTURAS.Table.Columns.Contains("Leyenda2") Then
            EscribirLinea(oTABLA_CUITS.SELECT_LEYENDA_FACTURA2(mDB.REGISTRO_CUIT), fontSizeMedium)
        End If


        '''''''''''''''' LA LINEA VUELVE A IMPRIMIRSE PORQUE MAS ABAJO LAS LETRAS ''''''''''''
        ''''''''''''''' SON MAS GRANDES Y TAPAN LA LINEA ANTERIOR
        EscribirLinea(New String("-"c, 40), ConsolasFont)

        ' ''''''' DATOS DEL CLIENTE '''''''''''
        EscribirLinea(drowVENTAS_FACTURAS("NOMBRE").ToString, fontSizeMedium)
        ' Customer block: name, document type and number, IVA condition, street address, then
        ' locality and province.
        EscribirLinea(oTIPOS_DOCUMENTO.SELECT_DESCRIPCION(drowVENTAS_FACTURAS("TIPO_DOCUMENTO")) & " " & drowVENTAS_FACTURAS("NUMERO_DOCUMENTO").ToString, fontSizeMedium)
        EscribirLinea(oTIPOS_CONDICION_IVA_CLIENTE.SELECT_DESCRIPCION(drowVENTAS_FACTURAS("CONDICION_IVA")), fontSizeMedium)
        EscribirLinea(drowVENTAS_FACTURAS("CALLE").ToString & " Nº " & drowVENTAS_FACTURAS("NUMERO_CASA").ToString, fontSizeMedium)
        EscribirLinea(drowVENTAS_FACTURAS("LOCALIDAD").ToString & " - " & oTIPOS_PROVINCIA.SELECT_NOMBRE(drowVENTAS_FACTURAS("CODIGO_PROVINCIA")), fontSizeMedium)

        ''''''''''''''''' DETALLE DE PRODUCTOS '''''''''''
        EscribirLinea(New String("-"c, 40), ConsolasBoldFont)
        EscribirLinea("Cantidad / Precio Unit.", fontTitleLeft)
        EscribirLinea("Descripción / % IVA", fontTitleLeft)
        EscribirLinea("Total", fontTitleLeft)

        ' Remembers where items start on this page, so the closing-block check can tell whether
        ' any item was printed here.
        Dim yInicioItems As Integer = yPosition
        ' Resumes from the item left pending by the previous page; on a page where all items are
        ' already printed the loop does not run.
        While currentItemIndex < dtVENTAS_FACTURAS_ITEMS.Rows.Count
            Dim item As DataRow = dtVENTAS_FACTURAS_ITEMS.Rows(currentItemIndex)

            ' Room for one item is reserved as three medium lines before it is drawn; if they
            ' would pass the bottom margin the page ends and the item is printed whole on the next
            ' page.
            Dim lineHeight As Integer = 3 * fontSizeMedium.GetHeight(grafico) ' Altura para 3 líneas

            ' Verifica si el contenido cabe en el espacio restante de la página
            If yPosition + lineHeight > e.MarginBounds.Top + e.MarginBounds.Height Then
                ' No hay suficiente espacio para este grupo de líneas
                e.HasMorePages = True
                Return
            End If

            ' Si hay espacio, imprime las líneas para este ítem
            Dim cantidad As Decimal = CDec(item("CANTIDAD"))
            ' Unit price shown is PRECIO less the per-unit share of IMPORTE_BONIFICACION: PRECIO
            ' 100, bonus 30, quantity 3 gives 90. A zero CANTIDAD makes this Decimal division
            ' throw DivideByZeroException.
            Dim precioSinIVA As Decimal = CDec(item("PRECIO")) - (CDec(item("IMPORTE_BONIFICACION")) / CDec(item("CANTIDAD")))

            ' Línea 1: Cantidad x Precio Unitario
            Dim linea1 As String = cantidad.ToString("0.##") & " x " & precioSinIVA.ToString("0.00")
            EscribirLinea(linea1, fontSizeMedium)

            ' Línea 2: Descripción y % IVA
            Dim descripcion As String = item("DESCRIPCION").ToString.Trim
            ' Descriptions are cut to 16 characters to fit the roll: "Aceite de girasol 900ml"
            ' prints as "Aceite de giraso".
            If descripcion.Length > 16 Then
                descripcion = descripcion.Substring(0, 16)
            End If

            EscribirLinea(descripcion & " " & item("PORCENTAJE_IVA").ToString & "%", fontSizeMedium)

            ' Line total is quantity times the shown unit price, rounded to cents: 3 x 90 prints
            ' "$ 270.00".
            EscribirLinea("$ " & Math.Round(cantidad * precioSinIVA, 2).ToString("0.00"), fontSizeMedium)

            ' Items with a non-empty TIPO_ITEM_STOCK get a fourth line with their TipoItem text,
            ' also cut to 16 characters.
            If item("TIPO_ITEM_STOCK").ToString <> "" Then
                Dim tipoItem As String = item("TipoItem").ToString

                If tipoItem.Length > 16 Then
                    tipoItem = tipoItem.Substring(0, 16)
                End If

                EscribirLinea(tipoItem, fontSizeMedium)
            End If
            ' The index advances only after the item's lines are drawn, so a page break never
            ' splits an item.
            currentItemIndex += 1
            ' The running total adds CANTIDAD times PRECIO_NETO, rounded to 2 places, not the
            ' displayed line total; it is the net base of the final IMPORTE TOTAL.
            totalSinIVA += Redondeo(CDec(item("CANTIDAD")) * CDec(item("PRECIO_NETO")), 2)
        End While

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '''''''''''''''''' MAGIC ''''''''''''''''''''''''''''
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Dim ivaTotal2 As Decimal = 0

        ' Indexed by TIPO_PORCENTAJE_IVA from 0 to 6; column 1 sums IMPORTE_GRAVADO and column 2
        ' sums IMPORTE_IVA, column 0 is not used.
        Dim ivaArray(6, 2) As Decimal '' bulto de iva
        For i = 0 To 6
            ivaArray(i, 1) = 0
            ivaArray(i, 2) = 0
        Next

        ' An empty filter returns every item sorted by PORCENTAJE_IVA; the sums cover all items,
        ' not just those on this page, and are rebuilt on each page that gets this far.
        Dim dataRows() As DataRow = dtVENTAS_FACTURAS_ITEMS.Select("", "PORCENTAJE_IVA")

        Dim Contador As Integer
        For Contador = 0 To dataRows.Count - 1
            Dim filaItem As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMSRow

            filaItem = dataRows(Contador)


            ' A TIPO_PORCENTAJE_IVA outside 0 to 6 throws IndexOutOfRangeException.
            ivaArray(filaItem.TIPO_PORCENTAJE_IVA, 1) = ivaArray(filaItem.TIPO_PORCENTAJE_IVA, 1) + filaItem.IMPORTE_GRAVADO
            ivaArray(filaItem.TIPO_PORCENTAJE_IVA, 2) = ivaArray(filaItem.TIPO_PORCENTAJE_IVA, 2) + filaItem.IMPORTE_IVA

        Next

        ' The lines after the items are kept together: if they do not all fit below items printed
        ' on this page, they continue on a new page.
        Dim lineasFinales As Integer = 4 * Enumerable.Range(0, 7).Count(Function(t) ivaArray(t, 1) <> 0) + dtVENTAS_FACTURAS_IMPUESTOS.Rows.Count + 2 * dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.Count + 10
        ' The estimate counts 4 lines per rate with a net amount, 1 per extra tax, 2 per payment
        ' and 10 more, plus the two total lines and the taller of 100 units or the QR-side text: 2
        ' rates, 1 tax and 1 payment give 21 lines. The check is skipped on a page with no items,
        ' so a closing block moved to a fresh page is printed there.
        If yPosition > yInicioItems AndAlso yPosition + lineasFinales * CInt(fontSizeMedium.GetHeight(grafico)) + 2 * CInt(fontTitleCenter.GetHeight(grafico)) + Math.Max(100, 4 * CInt(fontSizeMedium.GetHeight(grafico)) + CInt(fontSizeSmall.GetHeight(grafico))) > e.MarginBounds.Top + e.MarginBounds.Height Then
            e.HasMorePages = True
            Return
        End If
        For i = 0 To 6

            ' A rate is listed only when its summed net amount is non-zero; its IVA also counts
            ' toward the total only in that case.
            If ivaArray(i, 1) <> 0 Then

                EscribirLinea(String.Empty, fontSizeMedium)
                EscribirLinea("ALÍCUOTA: " & oTIPOS_PORCENTAJE_IVA.SELECT_DESCRIPCION(i), fontSizeMedium)
                EscribirLinea("SUBTOTAL NETO: $ " & ivaArray(i, 1).ToString("0.00"), fontSizeMedium)
                EscribirLinea("IMPORTE IVA: $ " & ivaArray(i, 2).ToString("0.00"), fontSizeMedium)

                ivaTotal2 += ivaArray(i, 2)
            End If
        Next
        ' The IVA total is rounded to cents before printing and before it enters the invoice
        ' total.
        ivaTotal2 = Math.Round(ivaTotal2, 2)
        EscribirLinea("IMPORTE TOTAL IVA: $ " & ivaTotal2.ToString("0.00"), fontSizeMedium)

        ''''''''''''''' OTROS IMPUESTOS '''''''''''
        Dim totalImpuestosInternos As Decimal = 0

        ' Each fixed tax column is printed and added to totalImpuestosInternos only when non-zero.
        If CDec(drowVENTAS_FACTURAS("IMPORTE_IMPUESTO_ICLYGN")) <> 0 Then
            EscribirLinea("ICL: $ " & CType(drowVENTAS_FACTURAS("IMPORTE_IMPUESTO_ICLYGN"), Decimal).ToString("0.00"), fontSizeMedium)
            totalImpuestosInternos += CDec(drowVENTAS_FACTURAS("IMPORTE_IMPUESTO_ICLYGN"))
        End If

        If CDec(drowVENTAS_FACTURAS("IMPORTE_IMPUESTO_TH")) <> 0 Then
            EscribirLinea("IDC: $ " & CType(drowVENTAS_FACTURAS("IMPORTE_IMPUESTO_TH"), Decimal).ToString("0.00"), fontSizeMedium)
            totalImpuestosInternos += CDec(drowVENTAS_FACTURAS("IMPORTE_IMPUESTO_TH"))
        End If

        If CDec(drowVENTAS_FACTURAS("IMPORTE_IMPUESTOS_INTERNOS")) <> 0 Then ' IMPUESTOS INTERNOS'
            EscribirLinea("IMPUESTOS INTERNOS: $ " & CType(drowVENTAS_FACTURAS("IMPORTE_IMPUESTOS_INTERNOS"), Decimal).ToString("0.00"), fontSizeMedium)
            totalImpuestosInternos += CDec(drowVENTAS_FACTURAS("IMPORTE_IMPUESTOS_INTERNOS"))
        End If

        Dim otrosImpuestos As Decimal = 0
        ' Every extra-tax row is printed, zero amounts included, and summed into otrosImpuestos.
        For Each dr As DataRow In dtVENTAS_FACTURAS_IMPUESTOS.Rows
            EscribirLinea(dr("DESCRIPCION").ToString & ": $ " & CType(dr("IMPORTE"), Decimal).ToString("0.00"), fontSizeMedium)
            otrosImpuestos += CDec(dr("IMPORTE"))
        Next


        ''''''''''''''''' IMPORTE TOTAL ''''''''''''''''''
        Dim descuento As Decimal = 0
        If CDec(drowVENTAS_FACTURAS("IMPORTE_DESCUENTO")) <> 0 Then
            EscribirLinea("DESCUENTO: $ " & CType(drowVENTAS_FACTURAS("IMPORTE_DESCUENTO"), Decimal).ToString("0.00"), fontSizeMedium)
            descuento = CDec(drowVENTAS_FACTURAS("IMPORTE_DESCUENTO"))
        End If

        ' Room is checked again for the two large total lines; if short, the page ends.
        If yPosition + 2 * fontTitleCenter.GetHeight(grafico) > e.MarginBounds.Top + e.MarginBounds.Height Then
            ' No hay suficiente espacio para este grupo de líneas
            e.HasMorePages = True
            Return
        End If
        EscribirLinea(String.Empty, fontSizeMedium)
        EscribirLinea("*** IMPORTE TOTAL ***", fontTitleCenter)
        ' The total is recomputed here rather than read from IMPORTE_TOTAL: 270 net + 56.70 IVA +
        ' 0 fixed taxes + 5 other taxes − 10 discount prints "$ 321.70".
        EscribirLinea("$ " & CType(totalSinIVA + ivaTotal2 + totalImpuestosInternos + otrosImpuestos - descuento, Decimal).ToString("0.00"), fontTitleCenter)

        EscribirLinea("", fontSizeMedium)

        ''''''''''''' IMPUTACION DEL TICKET '''''''''''''
        For i = 0 To dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.Count - 1

            Dim dr As Fenix_Datos_GT.DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONESRow
            dr = dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES(i)

            EscribirLinea(dr.DETALLE & " :", fontSizeMedium)
            ' Each payment is IMPORTE_DEBE converted by TIPO_CAMBIO and shown with group
            ' separators from the current culture: 1000 x 1.5 prints "$ 1,500.00" under an English
            ' culture.
            EscribirLinea("$ " & Format(dr.IMPORTE_DEBE * dr.TIPO_CAMBIO, "#,###,###,###,##0.00"), fontSizeMedium)

        Next


        ''''''''''''''''' LEYENDA VENTA CUENTA CORRIENTE '''''''''''''''''
        If CByte(drowVENTAS_FACTURAS("CONDICION_VENTA")) = Fenix_Datos_GT.mTiposGeneral.TiposCondicionVentaENUM.CUENTA_CORRIENTE Then
            EscribirLinea(oTABLA_CUITS.SELECT_LEYENDA_VENTA_CUENTA_CORRIENTE(mDB.REGISTRO_CUIT), fontSizeMedium)
            EscribirLinea("$ " & Format(CDec(drowVENTAS_FACTURAS("IMPORTE_TOTAL")) - CDec(drowVENTAS_FACTURAS("IMPORTE_OTROS_CREDITOS")) - CDec(drowVENTAS_FACTURAS("IMPORTE_CONTADO")), "#,###,###,###,##0.00"), fontSizeMedium)
        End If

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ''''''''''''''''' AGREGAR QR O CODIGO ESTATICO '''''''
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''
        EscribirLinea(String.Empty, fontSizeMedium)
        ' The QR data uses the stored IMPORTE_TOTAL and the AFIP codes for voucher, currency and
        ' document type, not the total printed above.
        Dim cadena As String = oQr_imagen.CadenaQr(1,
                                          drowVENTAS_FACTURAS("FECHA"),
                                          oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT),
                                          drowVENTAS_FACTURAS("NUMERO1"),
                                          oTIPOS_COMPROBANTE.SELECT_TIPO_AFIP(drowVENTAS_FACTURAS("TIPO_COMPROBANTE")),
                                          drowVENTAS_FACTURAS("NUMERO2"),
                                          drowVENTAS_FACTURAS("IMPORTE_TOTAL"),
                                          oTIPOS_MONEDA.SELECT_CODIGO_AFIP(drowVENTAS_FACTURAS("TIPO_MONEDA")),
                                          drowVENTAS_FACTURAS("COTIZACION_MONEDA"),
                                          oTIPOS_DOCUMENTO.SELECT_TIPO_AFIP(drowVENTAS_FACTURAS("TIPO_DOCUMENTO")),
                                          Long.Parse(IIf(drowVENTAS_FACTURAS("NUMERO_DOCUMENTO") IsNot DBNull.Value, drowVENTAS_FACTURAS("NUMERO_DOCUMENTO").ToString, "0").ToString),
                                          "E",
                                          drowVENTAS_FACTURAS("NUMERO_CAEI").ToString)

        ' The QR string is UTF-8 encoded and then Base64 encoded before being turned into a
        ' bitmap.
        Using imagen As Bitmap = oQr_encoder.BitmapQR(Convert.ToBase64String(System.Text.Encoding.UTF8.GetBytes(cadena)), 9)

            ' The QR is drawn 100 by 100 at the current height, and y is not advanced, so the CAE
            ' and AFIP text start on the same line to its right.
            grafico.DrawImage(imagen, xPosition, yPosition, 100, 100)
        End Using

        ''''''''''''''''''''''''''''''''''''''''''''''''
        Dim xCAE As Single = xPosition + 120
        ' CAE lines appear only when the row's table has a CAE column; FechaVencCAE then has to
        ' hold a date or CDate throws.
        If drowVENTAS_FACTURAS.Table.Columns.Contains("CAE") Then
            grafico.DrawString("CAE Nº: " & drowVENTAS_FACTURAS("CAE").ToString, fontSizeMedium, textBrush, xCAE, yPosition)
            yPosition += CInt(fontSizeMedium.GetHeight(grafico))
            grafico.DrawString("CAE Vence: " & CDate(drowVENTAS_FACTURAS("FechaVencCAE")).ToString("dd/MM/yyyy"), fontSizeMedium, textBrush, xCAE, yPosition)
        End If

        ' Placed two and three medium lines below the current height, whether or not the CAE lines
        ' were drawn.
        grafico.DrawString("AFIP", fontSizeTitle, textBrush, xCAE, yPosition + CInt(2 * fontSizeMedium.GetHeight(grafico)))
        grafico.DrawString("Comprobante Autorizado", fontSizeSmall, textBrush, xCAE, yPosition + CInt(3 * fontSizeMedium.GetHeight(grafico)))
        ' Reaching this point ends the print job.
        e.HasMorePages = False
        End Using
    End Sub

End Class
