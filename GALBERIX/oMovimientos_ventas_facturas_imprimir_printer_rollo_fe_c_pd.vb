' Prints one sales invoice as a narrow roll receipt through a System.Drawing PrintDocument, laying
' text out top to bottom with a moving vertical cursor. The constructor keeps the invoice row, the
' item and tax tables and the payments, and loads the logo once. Imprimir sends the job to the
' named printer, and PrintPageHandler draws each page. Every page repeats the logo, company and
' customer header, then continues the item list from currentItemIndex; when space runs out the
' handler sets HasMorePages and returns, and the printer calls it again. The fields
' currentItemIndex and total carry progress and the running item sum between those calls, and the
' closing block of taxes, total, payments, QR code and CAE is drawn only on the final page.
Imports Fenix_Datos_GT
Imports ZenlaNix
Imports System.Drawing.Printing

Public Class oMovimientos_ventas_facturas_imprimir_printer_rollo_fe_c_pd
    Private ReadOnly drowVENTAS_FACTURAS As DataRow
    Private ReadOnly dtVENTAS_FACTURAS_ITEMS As DataTable
    Private ReadOnly dtVENTAS_FACTURAS_IMPUESTOS As DataTable
    ''' <summary>
    ''' Payments of the invoice printed by this instance.
    ''' </summary>
    Private ReadOnly dsASIENTOS_TESORERIA As DataSetASIENTOS_TESORERIA
    ''' <summary>
    ''' Name given to PrinterSettings.PrinterName in Imprimir.
    ''' </summary>
    Private ReadOnly printerName As String
    ''' <summary>
    ''' Next item row to print; it survives between PrintPage calls so a new page resumes where the
    ''' previous one stopped, and it keeps its final value after the last page.
    ''' </summary>
    Private currentItemIndex As Integer = 0
    ''' <summary>
    ''' Sum of the items printed so far, kept between PrintPage calls like currentItemIndex.
    ''' </summary>
    Private total As Decimal = 0
    Private ReadOnly ivaGrupos As List(Of Tuple(Of String, Decimal, Decimal))
    ''' <summary>
    ''' Stays Nothing when the configured path is empty or the file does not exist, and then the
    ''' logo block is skipped on every page.
    ''' </summary>
    Private ReadOnly logoImage As Image

    '==========================
    ' CONSTRUCTOR
    '==========================
    Public Sub New(ByVal facturaRow As DataRow,
                   ByVal itemsTable As DataTable,
                   ByVal impuestosTable As DataTable,
                   ByVal Pagos As DataSetASIENTOS_TESORERIA,
                   ByVal nombreImpresora As String)

        drowVENTAS_FACTURAS = facturaRow
        dtVENTAS_FACTURAS_ITEMS = itemsTable
        dtVENTAS_FACTURAS_IMPUESTOS = impuestosTable
        dsASIENTOS_TESORERIA = Pagos
        printerName = nombreImpresora

        ' The logo is read once here, so every page reuses the same Image instead of reopening the
        ' file.
        Dim logoPath As String = oConfiguracionLocalEmpresa.PATH_LOGO_COMPROBANTES
        If Not String.IsNullOrEmpty(logoPath) AndAlso IO.File.Exists(logoPath) Then
            logoImage = Image.FromFile(logoPath)
        End If
    End Sub

    '==========================
    ' IMPRIMIR
    '==========================
    Public Sub Imprimir()
        ' pd.Print raises PrintPage once per page for as long as the handler leaves HasMorePages
        ' True; the Using disposes the document after the job.
        Using pd As New PrintDocument()
            pd.PrinterSettings.PrinterName = printerName
            AddHandler pd.PrintPage, AddressOf PrintPageHandler
            pd.Print()
        End Using
    End Sub

    Private Sub PrintPageHandler(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs)
        Dim g = e.Graphics
        ' Text starts at horizontal 0 of the page graphics, not at the left margin, while the
        ' vertical start uses the top margin.
        Dim x As Integer = 0
        Dim y As Integer

        Dim top As Integer = e.MarginBounds.Top
        Dim width As Integer = e.MarginBounds.Width
        Dim maxHeight As Integer = e.MarginBounds.Height

        ' Fonts are created per page and disposed when the handler leaves, including the early
        ' Exit Sub returns that request another page.
        Using fuenteTitulo As New Font("Calibri", 8),
              fuenteNormal As New Font("Calibri", 9),
              fuenteNormal2 As New Font("Calibri", 10),
              fuenteGrande As New Font("Calibri", 12, FontStyle.Bold),
              fuenteChica As New Font("Calibri", 9, FontStyle.Bold),
              fuenteGordo As New Font("Calibri", 10, FontStyle.Bold),
              fuenteMono As New Font("Courier New", 9),
              fuenteMonoB As New Font("Courier New", 9, FontStyle.Bold)

        Dim pincel As Brush = Brushes.Black

        ' Posición vertical para seguir escribiendo
        y = top

        ' ====================================================
        ' Función interna para dibujar y avanzar
        ' ====================================================
        Dim WriteLine As Action(Of String, Font) = Sub(texto As String, fuente As Font)
                                                       ' The lambda captures y, so each call moves the
                                                       ' shared cursor that later direct DrawString calls
                                                       ' also read.
                                                       g.DrawString(texto, fuente, pincel, x, y)
                                                       ' The advance is the font line height truncated to
                                                       ' an integer.
                                                       y += CInt(fuente.GetHeight(g))
                                                   End Sub

        ' ====================================================
        ' Logotipo centrado (si existe)
        ' ====================================================
        If logoImage IsNot Nothing Then
            ' Example: with a usable width of 280 and a 400 x 200 image, logoWidth is 140, the
            ' ratio is 2, logoHeight is 70 and logoX is (280 - 140) / 2 = 70, centring the logo.
            Dim logoWidth As Single = width * 0.5F   ' por ejemplo, ocupa el 50% del ancho útil
            Dim logoAspectRatio As Single = CSng(logoImage.Width) / CSng(logoImage.Height)
            Dim logoHeight As Single = logoWidth / logoAspectRatio
            Dim logoX As Single = x + (width - logoWidth) / 2
            Dim logoY As Single = y

            g.DrawImage(logoImage, logoX, logoY, logoWidth, logoHeight)

            ' Avanzar el cursor vertical después del logo
            y += CInt(logoHeight) + CInt(fuenteTitulo.GetHeight(g))
        End If

        ' ====================================================
        ' ENCABEZADO
        ' ====================================================
        WriteLine(oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT), fuenteGordo)
        WriteLine("C.U.I.T.: " & oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT), fuenteNormal)
        WriteLine("Ingresos Brutos: " & oTABLA_CUITS.SELECT_NUMERO_INGRESOS_BRUTOS(mDB.REGISTRO_CUIT), fuenteNormal)
        WriteLine(oTABLA_CUITS.SELECT_DOMICILIO(mDB.REGISTRO_CUIT), fuenteNormal)
        WriteLine(oTABLA_CUITS.SELECT_DOMICILIO2(mDB.REGISTRO_CUIT), fuenteNormal)
        WriteLine(oTIPOS_PROVINCIA.SELECT_NOMBRE(oTABLA_CUITS.SELECT_CODIGO_PROVINCIA(mDB.REGISTRO_CUIT)), fuenteNormal)
        WriteLine("Inicio Actividades: " & oTABLA_CUITS.SELECT_FECHA_INICIO_ACTIVIDAD(mDB.REGISTRO_CUIT).ToString("dd/MM/yyyy"), fuenteNormal)
        WriteLine(oTIPOS_CONDICION_IVA_EMPRESA.SELECT_DESCRIPCION(oTABLA_CUITS.SELECT_CONDICION_IVA(mDB.REGISTRO_CUIT)), fuenteNormal)

        ' 40 dashes in Courier New give a fixed-width separator line.
        Dim stars As String = New String("-"c, 40)
        WriteLine(stars, fuenteMono)
        WriteLine("Cod. " & oTIPOS_COMPROBANTE.SELECT_TIPO_AFIP(CShort(drowVENTAS_FACTURAS("TIPO_COMPROBANTE"))) & " - " & oTIPOS_COMPROBANTE.SELECT_DESCRIPCION(CShort(drowVENTAS_FACTURAS("TIPO_COMPROBANTE"))).ToString, fuenteNormal)
        ' "0000#" pads NUMERO1 to five digits and "00000000" pads NUMERO2 to eight, so 3 and 15
        ' print as "00003 - 00000015".
        WriteLine("Nº: " & CInt(drowVENTAS_FACTURAS("NUMERO1")).ToString("0000#") & " - " & CInt(drowVENTAS_FACTURAS("NUMERO2")).ToString("00000000"), fuenteNormal)
        Dim fechaStr As String = "Fecha: " & CDate(drowVENTAS_FACTURAS("FECHA")).ToString("dd/MM/yyyy")
        ' The time comes from F_ALTA while the date comes from FECHA; both go on one line drawn
        ' directly below.
        Dim horaStr As String = "Hora: " & CDate(drowVENTAS_FACTURAS("F_ALTA")).ToString("HH:mm:ss")

        g.DrawString(fechaStr & " " & horaStr, fuenteNormal, pincel, x, y)
        y += CInt(fuenteNormal.GetHeight(g))


        ' Each legend is printed only when the company record returns a non-empty string.
        If oTABLA_CUITS.SELECT_LEYENDA_OBLIGADA_FACTURA_A(mDB.REGISTRO_CUIT) <> "" Then WriteLine(oTABLA_CUITS.SELECT_LEYENDA_OBLIGADA_FACTURA_A(mDB.REGISTRO_CUIT), fuenteNormal)

        If oTABLA_CUITS.SELECT_LEYENDA_FACTURA1(mDB.REGISTRO_CUIT) <> "" Then WriteLine(oTABLA_CUITS.SELECT_LEYENDA_FACTURA1(mDB.REGISTRO_CUIT), fuenteNormal)

        ' The test is on a Leyenda2 column of the invoice table, but the text printed comes from
        ' the company record.
        If (drowVENTAS_FACTURAS.Table.Columns.Contains("Leyenda2")) Then WriteLine(oTABLA_CUITS.SELECT_LEYENDA_FACTURA2(mDB.REGISTRO_CUIT), fuenteNormal)

        WriteLine(New String("-"c, 40), fuenteMono)

        WriteLine(drowVENTAS_FACTURAS("NOMBRE").ToString(), fuenteNormal)
        ' When TIPO_DOCUMENTO is 99 only the customer name is printed, with no document, VAT
        ' condition or address lines.
        If CShort(drowVENTAS_FACTURAS("TIPO_DOCUMENTO")) <> 99 Then
            WriteLine(oTIPOS_DOCUMENTO.SELECT_DESCRIPCION(CType(CShort(drowVENTAS_FACTURAS("TIPO_DOCUMENTO")), mTiposGeneral.TiposDocumentoENUM)) & " " & drowVENTAS_FACTURAS("NUMERO_DOCUMENTO").ToString(), fuenteNormal)
            WriteLine(oTIPOS_CONDICION_IVA_CLIENTE.SELECT_DESCRIPCION(CType(CByte(drowVENTAS_FACTURAS("CONDICION_IVA")), mTiposGeneral.TiposCondicionIVAClientesENUM)), fuenteNormal)
            WriteLine(drowVENTAS_FACTURAS("CALLE").ToString + " Nº " + drowVENTAS_FACTURAS("NUMERO_CASA").ToString, fuenteNormal)
            WriteLine(drowVENTAS_FACTURAS("LOCALIDAD").ToString + " - " + oTIPOS_PROVINCIA.SELECT_NOMBRE(CShort(drowVENTAS_FACTURAS("CODIGO_PROVINCIA"))), fuenteNormal)
        End If

        WriteLine(New String("-"c, 40), fuenteMonoB)


        ' ====================================================
        ' ITEMS
        ' ====================================================
        WriteLine("Cantidad / Precio Unit.", fuenteChica)
        WriteLine("Descripción / % IVA", fuenteChica)
        WriteLine("Total", fuenteChica)

        ' Remembers where items start on this page, so the footer check below can tell whether any
        ' item was drawn here.
        Dim yInicioItems As Integer = y

        ' Continues from the row where the previous page stopped.
        Do While currentItemIndex < dtVENTAS_FACTURAS_ITEMS.Rows.Count
            Dim item As DataRow = dtVENTAS_FACTURAS_ITEMS.Rows(currentItemIndex)

            ' Each item needs room for three normal-font lines; with a line height of 14 that is
            ' 42 units, and an item that does not fit is left for the next page without advancing
            ' the index.
            Dim lineasNecesarias As Integer = CInt(3 * fuenteNormal.GetHeight(g))

            If y + lineasNecesarias > top + maxHeight Then
                e.HasMorePages = True
                Exit Sub
            End If

            ' ——— Línea 1 – Cantidad y precio unitario ———
            Dim cant As Decimal = CDec(item("CANTIDAD"))
            ' The unit price shown is PRECIO minus the item's discount spread over its quantity:
            ' PRECIO 100, IMPORTE_BONIFICACION 30 and CANTIDAD 3 give 90, printed as "3 x 90.00"
            ' with a line total of 270.00. A CANTIDAD of zero makes this Decimal division throw.
            Dim preciou = CDec(item("PRECIO")) - (CDec(item("IMPORTE_BONIFICACION")) / CDec(item("CANTIDAD")))
            Dim cantPrecio As String = cant.ToString("0.##") & " x " & preciou.ToString("0.00")
            WriteLine(cantPrecio, fuenteNormal)

            ' ——— Línea 2 – Descripción (máx 16 chars) y total por ítem ———
            Dim desc As String = item("DESCRIPCION").ToString().Trim()
            ' Descriptions are cut to their first 16 characters to fit the roll width.
            If desc.Length > 16 Then desc = desc.Substring(0, 16)
            WriteLine(desc, fuenteNormal)
            WriteLine("$ " & Math.Round(cant * preciou, 2).ToString("0.00"), fuenteNormal)

            ' ——— Línea 3 – Tipo Item Stock ———
            If item("TIPO_ITEM_STOCK").ToString() <> "" Then
                Dim tis As String = item("TIPO_ITEM_STOCK").ToString()
                If tis.Length > 16 Then tis = tis.Substring(0, 16)
                WriteLine(tis, fuenteNormal)
            End If

            currentItemIndex += 1
            ' The running total uses CANTIDAD times PRECIO_NETO passed with 2 to Redondeo, not the
            ' price printed above; it persists between pages like currentItemIndex.
            total += Redondeo(CDec(item("CANTIDAD")) * CDec(item("PRECIO_NETO")), 2)
        Loop

        ' The lines after the items are kept together: if they do not all fit below items printed
        ' on this page, they continue on a new page.
        Dim lineasFinales As Integer = dtVENTAS_FACTURAS_IMPUESTOS.Rows.Count + 2 * dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.Count + 9
        If y > yInicioItems AndAlso y + lineasFinales * CInt(fuenteNormal.GetHeight(g)) + 2 * CInt(fuenteGordo.GetHeight(g)) + Math.Max(100, 3 * CInt(fuenteNormal.GetHeight(g)) + CInt(fuenteTitulo.GetHeight(g))) > top + maxHeight Then
            e.HasMorePages = True
            Exit Sub
        End If

        Dim totalimpuestosinternos As Decimal = 0
        ' Each of the three internal tax amounts is printed only when non-zero, and all are summed
        ' for the grand total.
        If CDec(drowVENTAS_FACTURAS("IMPORTE_IMPUESTO_ICLYGN")) <> 0 Then
            WriteLine("ICL: $ " & CDec(drowVENTAS_FACTURAS("IMPORTE_IMPUESTO_ICLYGN")).ToString("0.00"), fuenteNormal)
            totalimpuestosinternos += CDec(drowVENTAS_FACTURAS("IMPORTE_IMPUESTO_ICLYGN"))
        End If

        If CDec(drowVENTAS_FACTURAS("IMPORTE_IMPUESTO_TH")) <> 0 Then
            WriteLine("IDC: $ " & CDec(drowVENTAS_FACTURAS("IMPORTE_IMPUESTO_TH")).ToString("0.00"), fuenteNormal)
            totalimpuestosinternos += CDec(drowVENTAS_FACTURAS("IMPORTE_IMPUESTO_TH"))
        End If

        If CDec(drowVENTAS_FACTURAS("IMPORTE_IMPUESTOS_INTERNOS")) <> 0 Then
            WriteLine("IMPUESTOS INTERNOS: $ " & CDec(drowVENTAS_FACTURAS("IMPORTE_IMPUESTOS_INTERNOS")).ToString("0.00"), fuenteNormal)
            totalimpuestosinternos += CDec(drowVENTAS_FACTURAS("IMPORTE_IMPUESTOS_INTERNOS"))
        End If

        Dim totalOtrosImpuestos As Decimal = 0
        ' Every tax row is printed regardless of amount and added to totalOtrosImpuestos.
        For Each impuestoRow As DataRow In dtVENTAS_FACTURAS_IMPUESTOS.Rows
            WriteLine(impuestoRow("DESCRIPCION").ToString() & ": $ " & CDec(impuestoRow("IMPORTE")).ToString("0.00"), fuenteNormal)
            totalOtrosImpuestos += CDec(impuestoRow("IMPORTE"))
        Next

        Dim descuento As Decimal = 0
        If CDec(drowVENTAS_FACTURAS("IMPORTE_DESCUENTO")) <> 0 Then
            WriteLine("DESCUENTO: $ " & CDec(drowVENTAS_FACTURAS("IMPORTE_DESCUENTO")).ToString("0.00"), fuenteNormal)
            descuento = CDec(drowVENTAS_FACTURAS("IMPORTE_DESCUENTO"))
        End If

        ' If the bold total lines do not fit, the next page draws the header again and, having no
        ' recorded state for them, the tax and discount lines too.
        If y + 2 * fuenteGordo.GetHeight(g) > top + maxHeight Then
            e.HasMorePages = True
            Exit Sub
        End If

        WriteLine(String.Empty, fuenteNormal)
        WriteLine("*** IMPORTE TOTAL ***", fuenteGordo)

        ' Example: items 270 plus internal taxes 10 plus other taxes 5 minus a discount of 15
        ' prints "$ 270.00".
        WriteLine("$ " & (total + totalimpuestosinternos + totalOtrosImpuestos - descuento).ToString("0.00"), fuenteGordo)

        WriteLine("", fuenteNormal)
        ' Each payment takes two lines, its detail and its amount converted by TIPO_CAMBIO,
        ' matching the 2 lines per payment reserved above.
        For index As Integer = 0 To dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.Count - 1
            Dim oASIENTOS_TESORERIA_ITEMSRow = dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.Item(index)
            WriteLine(oASIENTOS_TESORERIA_ITEMSRow.DETALLE & " :", fuenteNormal)
            WriteLine("$ " & Format(oASIENTOS_TESORERIA_ITEMSRow.IMPORTE_DEBE * oASIENTOS_TESORERIA_ITEMSRow.TIPO_CAMBIO, "#,###,###,###,##0.00"), fuenteNormal)
        Next

        ' For CONDICION_VENTA 2 the pending balance is IMPORTE_TOTAL minus other credits and cash
        ' paid: 1000 - 200 - 300 prints 500.00.
        If CByte(drowVENTAS_FACTURAS("CONDICION_VENTA")) = 2 Then
            WriteLine(oTABLA_CUITS.SELECT_LEYENDA_VENTA_CUENTA_CORRIENTE(mDB.REGISTRO_CUIT), fuenteNormal)
            WriteLine("$ " & Format(CDec(drowVENTAS_FACTURAS("IMPORTE_TOTAL")) - CDec(drowVENTAS_FACTURAS("IMPORTE_OTROS_CREDITOS")) - CDec(drowVENTAS_FACTURAS("IMPORTE_CONTADO")), "#,###,###,###,##0.00"), fuenteNormal)
        End If

        WriteLine(String.Empty, fuenteNormal)

        'QR
        Dim stringQr As String = oQr_imagen.CadenaQr(1,
        CDate(drowVENTAS_FACTURAS("FECHA")),
        oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT),
        CType(drowVENTAS_FACTURAS("NUMERO1"), Integer),
        oTIPOS_COMPROBANTE.SELECT_TIPO_AFIP(CShort(drowVENTAS_FACTURAS("TIPO_COMPROBANTE"))),
        CType(drowVENTAS_FACTURAS("NUMERO2"), Integer),
        CDec(drowVENTAS_FACTURAS("IMPORTE_TOTAL")),
        oTIPOS_MONEDA.SELECT_CODIGO_AFIP(CByte(drowVENTAS_FACTURAS("TIPO_MONEDA"))),
        CDec(drowVENTAS_FACTURAS("COTIZACION_MONEDA")),
        oTIPOS_DOCUMENTO.SELECT_TIPO_AFIP(CInt(drowVENTAS_FACTURAS("TIPO_DOCUMENTO"))),
        Long.Parse(IIf(Not IsDBNull(drowVENTAS_FACTURAS("NUMERO_DOCUMENTO")), drowVENTAS_FACTURAS("NUMERO_DOCUMENTO").ToString(), "0").ToString()),
        "E", drowVENTAS_FACTURAS("NUMERO_CAEI").ToString())

        ' Genera el Base64 desde la cadena que contiene
        Using bitmapQR As Bitmap = oQr_encoder.BitmapQR(Convert.ToBase64String(Text.Encoding.UTF8.GetBytes(stringQr)), 9)
            ' The QR payload string is UTF-8 encoded, then Base64, before being turned into a
            ' bitmap; it is drawn at 100 x 100 without moving y, so the following text sits beside
            ' it.
            g.DrawImage(bitmapQR, x, y, 100, 100)
        End Using

        ' Text starts 120 units right of the QR image, leaving a 20-unit gap beside it.
        Dim posicionDeTexto As Single = x + 120
        ' The CAE lines are printed only when the invoice table has a CAE column, and then y moves
        ' down one line.
        If drowVENTAS_FACTURAS.Table.Columns.Contains("CAE") Then
            g.DrawString("CAE Nº: " & drowVENTAS_FACTURAS("CAE").ToString(), fuenteNormal, pincel, posicionDeTexto, y)
            y += CInt(fuenteNormal.GetHeight(g))
            g.DrawString("CAE Vence: " & CDate(drowVENTAS_FACTURAS("FechaVencCAE")).ToString("dd/MM/yyyy"), fuenteNormal, pincel, posicionDeTexto, y)
        End If

        ' These lines sit two and three normal lines below the current y, so when the CAE lines
        ' were drawn they land below the expiry date.
        g.DrawString("AFIP", fuenteGrande, pincel, posicionDeTexto, y + CInt(2 * fuenteNormal.GetHeight(g)))
        g.DrawString("Comprobante Autorizado", fuenteTitulo, pincel, posicionDeTexto, y + CInt(3 * fuenteNormal.GetHeight(g)))

        ' Ends the job; no further PrintPage call follows.
        e.HasMorePages = False
        End Using
    End Sub
End Class
