' Prints a stored sales invoice on a roll printer through the VB6-compatible Printer object.
' Imprimir loads the invoice header, items, extra taxes and the payment imputations of the linked
' treasury entry into shared fields. It then picks one of four layouts from the voucher type:
' FACTURA_A, FACTURA_B, FACTURA_C or TIQUE_CF. Each layout finds the printer by name, turns the
' page scale into a grid of text lines and character columns, moves a shared PosY cursor down the
' page and calls Pagos for the payment block. Before ending the job, each layout compares its own
' running sum with the stored IMPORTE_TOTAL and cancels the whole job when the two differ.
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla
Imports ZenlaNix
Imports Fenix_Datos_GT.mTiposGeneral
''' <summary>
''' All members are Shared, so the class works as a module. The layouts read the invoice through the
''' fields set by Imprimir rather than through parameters, and each new call overwrites the data
''' left by the previous one.
''' </summary>
Class oMovimientos_ventas_facturas_imprimir_printer_rollo_factura_electronica

    ''' <summary>
    ''' Printer chosen by the current layout. Imprimir's error handler also reads it to cancel a
    ''' half-built job.
    ''' </summary>
    Shared oPrinter As Printer
    Shared dtItems As DataTable
    ''' <summary>
    ''' Header row matched by the full key in Imprimir. Every layout and Pagos read the invoice's
    ''' amounts, numbers, CAE and customer data through it.
    ''' </summary>
    Shared drowVENTAS_FACTURAS As DataRow
    Shared dtVENTAS_FACTURAS As DataTable
    Shared dtVENTAS_FACTURAS_ITEMS As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMSDataTable
    Shared dtVENTAS_FACTURAS_IMPUESTOS As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOSDataTable
    ''' <summary>
    ''' Only the imputations table is filled here. Pagos prints one pair of lines per row.
    ''' </summary>
    Shared dsASIENTOS_TESORERIA As DataSetASIENTOS_TESORERIA
    ''' <summary>
    ''' Vertical cursor in text lines, shared between a layout and Pagos. This lets the payment
    ''' block continue where the totals stopped, and the layout continues after it with the updated
    ''' value.
    ''' </summary>
    Shared PosY As Single

    ''' <summary>
    ''' Entry point. All data is loaded first, then the code dispatches by voucher type. The loads
    ''' and the Rows(0) read sit outside the Try. A database failure, or a key with no header row
    ''' (Rows(0) then throws), reaches the caller instead of the message below.
    ''' </summary>
    Shared Sub Imprimir(numero_local As Byte, registro As Integer, PrinterName As String)

        'Ventas Facturas
        dtVENTAS_FACTURAS = New DataTable
        ' Typed tables let the item and tax loops read columns such as CANTIDAD, PORCENTAJE_IVA
        ' and IMPORTE as properties.
        dtVENTAS_FACTURAS_ITEMS = New DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMSDataTable
        dtVENTAS_FACTURAS_IMPUESTOS = New DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOSDataTable
        dsASIENTOS_TESORERIA = New DataSetASIENTOS_TESORERIA

        ' Header, items and taxes are all selected by the same three-part key: company
        ' (mDB.REGISTRO_CUIT), local number and record.
        Using oDataAdapter As New SqlClient.SqlDataAdapter("SELECT * FROM VENTAS_FACTURAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", mDB.CADENA_CONEXION_SQLSERVER)
            oDataAdapter.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            oDataAdapter.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", numero_local)
            oDataAdapter.SelectCommand.Parameters.AddWithValue("@REGISTRO", registro)
            oDataAdapter.Fill(dtVENTAS_FACTURAS)
        End Using

        Using oDataAdapter As New SqlClient.SqlDataAdapter("SELECT * FROM VENTAS_FACTURAS_ITEMS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", mDB.CADENA_CONEXION_SQLSERVER)
            oDataAdapter.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            oDataAdapter.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", numero_local)
            oDataAdapter.SelectCommand.Parameters.AddWithValue("@REGISTRO", registro)
            oDataAdapter.Fill(dtVENTAS_FACTURAS_ITEMS)
        End Using

        Using oDataAdapter As New SqlClient.SqlDataAdapter("SELECT * FROM VENTAS_FACTURAS_IMPUESTOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", mDB.CADENA_CONEXION_SQLSERVER)
            oDataAdapter.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            oDataAdapter.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", numero_local)
            oDataAdapter.SelectCommand.Parameters.AddWithValue("@REGISTRO", registro)
            oDataAdapter.Fill(dtVENTAS_FACTURAS_IMPUESTOS)
        End Using

        ' Must follow the header Fill, since everything after it reads the invoice through this
        ' row.
        drowVENTAS_FACTURAS = dtVENTAS_FACTURAS.Rows(0)

        ' Payments are found through the treasury entry tied to this invoice as its sale. The
        ' imputations are then read by that entry's own local number and record, not by the
        ' invoice keys.
        Dim numero_local_asientos_tesoreria As Byte = oASIENTOS_TESORERIA.SELECT_NUMERO_LOCAL(TiposMovimientosTesoreriaENUM.VENTAS_FACTURAS, numero_local, registro)
        Dim registro_asientos_tesoreria As Integer = oASIENTOS_TESORERIA.SELECT_REGISTRO(TiposMovimientosTesoreriaENUM.VENTAS_FACTURAS, numero_local, registro)
        Using oData As New SqlClient.SqlDataAdapter("SELECT * FROM ASIENTOS_TESORERIA_IMPUTACIONES WHERE ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT = @REGISTRO_CUIT AND ASIENTOS_TESORERIA_IMPUTACIONES.NUMERO_LOCAL = @NUMERO_LOCAL AND ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO = @REGISTRO", mDB.CADENA_CONEXION_SQLSERVER)
            oData.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            oData.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", numero_local_asientos_tesoreria)
            oData.SelectCommand.Parameters.AddWithValue("@REGISTRO", registro_asientos_tesoreria)
            ' Fills the dataset's own imputations table, which is the one Pagos iterates. With no
            ' matching rows the table stays empty, and Pagos prints only the CONDICION_VENTA block
            ' when it applies.
            oData.Fill(dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES)
        End Using

        ' Only the dispatch and the layouts are guarded. Any exception inside a layout shows the
        ' message below and cancels the pending job.
        Try
            ' 5, 7, 9 and the electronic 24, 25, 26 print as A, 6, 8, 10 and 27, 28, 29 as B, and
            ' 1, 2, 3 and 30, 31, 32 as C. 38 prints a final-consumer ticket. Any other value, 4
            ' included, prints nothing and shows no message.
            Select Case oVENTAS_FACTURAS.SELECT_TIPO_COMPROBANTE(numero_local, registro)
                Case 5, 7, 9, 24, 25, 26
                    FACTURA_A(numero_local, registro, PrinterName)
                Case 6, 8, 10, 27, 28, 29
                    FACTURA_B(numero_local, registro, PrinterName)
                Case 1, 2, 3, 30, 31, 32
                    FACTURA_C(numero_local, registro, PrinterName)

                Case 38
                    TIQUE_CF(numero_local, registro, PrinterName)
                Case 4
            End Select
        Catch ex As Exception
            oMessageBox.MostrarExepcion("El comprobante no pudo imprimirse.", "MOVIMIENTOS > VENTAS > FACTURAS > IMPRIMIR > FE FORMATO TIQUE > Imprimir", ex)
            ' KillDoc throws away whatever the layout had already drawn, so a failure partway
            ' through does not print a partial receipt.
            If oPrinter IsNot Nothing Then oPrinter.KillDoc()

        End Try
    End Sub


    ''' <summary>
    ''' Layout for A invoices. Item lines show quantity, bonus-adjusted unit price, IVA percentage
    ''' and net amount. They are followed by a per-rate IVA breakdown, the fixed taxes, the extra
    ''' taxes, the total, the payments and the QR/CAE footer. The printed total adds net, IVA and
    ''' taxes, then subtracts the header discount.
    ''' </summary>
    Shared Sub FACTURA_A(numero_local As Byte, registro As Integer, PrinterName As String)

        Dim imagenImpresa As Image
        ' The logo is optional. A missing file leaves imagenImpresa as Nothing, and the logo block
        ' below is skipped. The image is disposed at the end of the method.
        If IO.File.Exists(oConfiguracionLocalEmpresa.PATH_LOGO_COMPROBANTES) Then
            imagenImpresa = Image.FromFile(oConfiguracionLocalEmpresa.PATH_LOGO_COMPROBANTES)
        Else
            imagenImpresa = Nothing
        End If

        'Items
        dtItems = New DataTable
        Using oDataAdapter As New SqlClient.SqlDataAdapter("SELECT * FROM VENTAS_FACTURAS_ITEMS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", mDB.CADENA_CONEXION_SQLSERVER)
            oDataAdapter.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            oDataAdapter.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", numero_local)
            oDataAdapter.SelectCommand.Parameters.AddWithValue("@REGISTRO", registro)
            oDataAdapter.Fill(dtItems)
        End Using


        ' PrinterName must equal a DeviceName exactly. With no match, oPrinter stays Nothing and
        ' the print fails with the message in Imprimir.
        oPrinter = Nothing
        ' Exit For keeps the first entry whose DeviceName matches.
        For Each p As Printer In Printers
            If p.DeviceName = PrinterName Then
                oPrinter = p
                Exit For
            End If
        Next

        ' Height is set before the scale is recomputed, so the line count in ScaleHeight below
        ' reflects this page length.
        oPrinter.Height = 118940
        oPrinter.FontName = "Calibri"
        oPrinter.FontSize = 8

        ' x1 is taken before either scale changes: the printable width divided by one line height,
        ' which is the page width measured in lines. The logo and QR use it as a height, so their
        ' physical height is a fixed fraction of the page width. Example: width 2000 and line
        ' height 100 give x1 = 20, so a picture half the page wide is drawn x1 / 2 = 10 lines
        ' tall.
        Dim x1 As Single = oPrinter.ScaleWidth / oPrinter.TextHeight("X")
        ' After this line, one unit down is one line of 8-point Calibri. After the next, one unit
        ' across is the width of one 'X'. TextWidth still returns original units because only the
        ' vertical scale has changed at that point. With width 2000 and an 'X' 40 wide, ScaleWidth
        ' becomes 50 columns.
        oPrinter.ScaleHeight = oPrinter.ScaleHeight / (oPrinter.TextHeight("X") * 1)
        oPrinter.ScaleWidth = oPrinter.ScaleWidth / oPrinter.TextWidth("X")
        ' x2 is the column count. The time and the amount column are placed from the right edge
        ' with it.
        Dim x2 As Single = oPrinter.ScaleWidth
        oPrinter.FontName = "Calibri"
        ' Text now prints at 10 and 9 points, but the grid stays in 8-point units, so every
        ' position below is in those lines and columns.
        oPrinter.FontSize = 10

        PosY = 0

        If Not imagenImpresa Is Nothing Then
            If oConfiguracionLocalEmpresa.IMPRIMIR_LOGO_SOBRE_FACTURA_ELECTRONICA_ROLLO_TERMICO_TAMANIO = 1 Then
                oPrinter.PaintPicture(imagenImpresa, oPrinter.ScaleWidth / 2 - (oPrinter.ScaleWidth / 2) / 2, PosY, oPrinter.ScaleWidth / 2, x1 / 2, 0, 0, Single.NaN, Single.NaN)
                PosY = (x1 / 2) + 1
            ElseIf oConfiguracionLocalEmpresa.IMPRIMIR_LOGO_SOBRE_FACTURA_ELECTRONICA_ROLLO_TERMICO_TAMANIO = 2 Then

                ' Size 2 draws the logo centred at a third of the width. The second PosY
                ' assignment replaces the first, so text starts at 2 * x1 / 3 + 1, which is 14.33
                ' with x1 = 20: one logo height plus one line below the logo's bottom edge. Any
                ' other size value draws no logo and leaves PosY at 0.
                oPrinter.PaintPicture(imagenImpresa, oPrinter.ScaleWidth / 2 - (oPrinter.ScaleWidth / 3) / 2, PosY, oPrinter.ScaleWidth / 3, x1 / 3, 0, 0, Single.NaN, Single.NaN)
                PosY = (x1 / 3) + 1
                PosY = (x1 / 3) + 1 + (x1 / 3)
            End If
        End If

        oPrinter.FontBold = True
        oPrinter.CurrentX = 1
        oPrinter.CurrentY = PosY
        ' Seller block. Each field comes from the company row for mDB.REGISTRO_CUIT, one line per
        ' field, at column 1 to leave a one-column margin.
        oPrinter.Print(oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT))
        oPrinter.FontBold = False

        oPrinter.FontName = "Calibri"
        oPrinter.FontSize = 9
        PosY += 1
        oPrinter.CurrentX = 1
        oPrinter.CurrentY = PosY
        oPrinter.Print("C.U.I.T.: " & oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT))

        PosY = PosY + 1
        oPrinter.CurrentX = 1
        oPrinter.CurrentY = PosY
        oPrinter.Print("Ingresos Brutos: " & oTABLA_CUITS.SELECT_NUMERO_INGRESOS_BRUTOS(mDB.REGISTRO_CUIT))

        PosY = PosY + 1
        oPrinter.CurrentX = 1
        oPrinter.CurrentY = PosY
        oPrinter.Print(oTABLA_CUITS.SELECT_DOMICILIO(mDB.REGISTRO_CUIT))

        PosY = PosY + 1
        oPrinter.CurrentX = 1
        oPrinter.CurrentY = PosY
        oPrinter.Print(oTABLA_CUITS.SELECT_DOMICILIO2(mDB.REGISTRO_CUIT))

        PosY = PosY + 1
        oPrinter.CurrentX = 1
        oPrinter.CurrentY = PosY
        oPrinter.Print(oTIPOS_PROVINCIA.SELECT_NOMBRE(oTABLA_CUITS.SELECT_CODIGO_PROVINCIA(mDB.REGISTRO_CUIT)))

        PosY = PosY + 1
        oPrinter.CurrentX = 1
        oPrinter.CurrentY = PosY
        oPrinter.Print("Inicio Actividades: " & Format(oTABLA_CUITS.SELECT_FECHA_INICIO_ACTIVIDAD(mDB.REGISTRO_CUIT), "dd/MM/yyyy"))

        PosY = PosY + 1
        oPrinter.CurrentX = 1
        oPrinter.CurrentY = PosY
        oPrinter.Print(oTIPOS_CONDICION_IVA_EMPRESA.SELECT_DESCRIPCION(oTABLA_CUITS.SELECT_CONDICION_IVA(mDB.REGISTRO_CUIT)))

        ' Separators switch to Courier New and back, so the following text lines return to
        ' Calibri.
        oPrinter.FontName = "Courier New"
        PosY += 1
        oPrinter.CurrentX = 1
        oPrinter.CurrentY = PosY
        ' ScaleWidth counts 'X' widths of 8-point Calibri, so this prints one dash per column of
        ' that grid, in Courier New.
        oPrinter.Print(New String("-", CInt(oPrinter.ScaleWidth)))
        oPrinter.FontName = "Calibri"

        PosY += 1
        oPrinter.CurrentX = 1
        oPrinter.CurrentY = PosY
        ' Voucher heading: the AFIP code and description of the header's TIPO_COMPROBANTE. The
        ' next line pads the point of sale to 5 digits and the number to 8. For example, NUMERO1 3
        ' and NUMERO2 125 print 00003 - 00000125.
        oPrinter.Print("Cod." & oTIPOS_COMPROBANTE.SELECT_TIPO_AFIP(drowVENTAS_FACTURAS("TIPO_COMPROBANTE")) & " - " & oTIPOS_COMPROBANTE.SELECT_DESCRIPCION(drowVENTAS_FACTURAS("TIPO_COMPROBANTE")))

        PosY += 1
        oPrinter.CurrentX = 1
        oPrinter.CurrentY = PosY
        oPrinter.Print("Nº: " & Format(drowVENTAS_FACTURAS("NUMERO1"), "00000") & " - " & Format(drowVENTAS_FACTURAS("NUMERO2"), "00000000"))

        PosY += 1
        oPrinter.CurrentX = 1
        oPrinter.CurrentY = PosY
        oPrinter.Print("Fecha: " & Format(drowVENTAS_FACTURAS("FECHA"), "dd/MM/yyyy"))

        ' The time shares the date's line, starting 14 columns from the right edge. Only the time
        ' part of F_ALTA is printed.
        oPrinter.CurrentX = x2 - 14
        oPrinter.CurrentY = PosY
        oPrinter.Print("Hora: " & Format(drowVENTAS_FACTURAS("F_ALTA"), "HH:mm:ss"))

        ' Each legend prints only when the company's text is non-empty. The header height
        ' therefore varies, which is why everything below follows PosY rather than fixed rows.
        If oTABLA_CUITS.SELECT_LEYENDA_OBLIGADA_FACTURA_A(mDB.REGISTRO_CUIT) <> "" Then
            PosY += 1
            oPrinter.CurrentX = 1
            oPrinter.CurrentY = PosY
            oPrinter.Print(oTABLA_CUITS.SELECT_LEYENDA_OBLIGADA_FACTURA_A(mDB.REGISTRO_CUIT))
        End If

        If oTABLA_CUITS.SELECT_LEYENDA_FACTURA1(mDB.REGISTRO_CUIT) <> "" Then
            PosY += 1
            oPrinter.CurrentX = 1
            oPrinter.CurrentY = PosY
            oPrinter.Print(oTABLA_CUITS.SELECT_LEYENDA_FACTURA1(mDB.REGISTRO_CUIT))
        End If

        If oTABLA_CUITS.SELECT_LEYENDA_FACTURA2(mDB.REGISTRO_CUIT) <> "" Then
            PosY += 1
            oPrinter.CurrentX = 1
            oPrinter.CurrentY = PosY
            oPrinter.Print(oTABLA_CUITS.SELECT_LEYENDA_FACTURA2(mDB.REGISTRO_CUIT))
        End If

        PosY += 1
        oPrinter.FontName = "Courier New"
        oPrinter.CurrentX = 1
        oPrinter.CurrentY = PosY
        oPrinter.Print(New String("-", CInt(oPrinter.ScaleWidth)))
        PosY += 1
        oPrinter.FontName = "Calibri"

        oPrinter.CurrentX = 1
        oPrinter.CurrentY = PosY
        ' Customer block taken from the invoice header row, not from a customer table.
        oPrinter.Print(drowVENTAS_FACTURAS("NOMBRE"))

        PosY += 1
        oPrinter.CurrentX = 1
        oPrinter.CurrentY = PosY
        ' A null NUMERO_DOCUMENTO prints as an empty string through ToString.
        oPrinter.Print(oTIPOS_DOCUMENTO.SELECT_DESCRIPCION(drowVENTAS_FACTURAS("TIPO_DOCUMENTO")) & " " & drowVENTAS_FACTURAS("NUMERO_DOCUMENTO").ToString)

        PosY += 1
        oPrinter.CurrentX = 1
        oPrinter.CurrentY = PosY
        oPrinter.Print(oTIPOS_CONDICION_IVA_CLIENTE.SELECT_DESCRIPCION(drowVENTAS_FACTURAS("CONDICION_IVA")))

        PosY += 1
        oPrinter.CurrentX = 1
        oPrinter.CurrentY = PosY
        ' Unlike B and C, this layout prints both address lines even when their columns are empty.
        oPrinter.Print(drowVENTAS_FACTURAS("CALLE").ToString & " Nº " & drowVENTAS_FACTURAS("NUMERO_CASA").ToString)

        PosY += 1
        oPrinter.CurrentX = 1
        oPrinter.CurrentY = PosY
        oPrinter.Print(drowVENTAS_FACTURAS("LOCALIDAD").ToString & " - " & oTIPOS_PROVINCIA.SELECT_NOMBRE(drowVENTAS_FACTURAS("CODIGO_PROVINCIA")))

        PosY += 1
        oPrinter.FontName = "Courier New"
        oPrinter.FontBold = True
        oPrinter.CurrentX = 1
        oPrinter.CurrentY = PosY
        oPrinter.Print(New String("-", CInt(oPrinter.ScaleWidth)))
        oPrinter.FontBold = False
        PosY += 1
        oPrinter.FontName = "Calibri"

        oPrinter.FontBold = True
        oPrinter.CurrentX = 1
        oPrinter.CurrentY = PosY
        ' Two-line column heading, matching the two lines each item uses below.
        oPrinter.Print("Cantidad/Precio Unit.")
        PosY += 1
        oPrinter.CurrentX = 1
        oPrinter.CurrentY = PosY
        oPrinter.Print("Descripcion / %IVA")
        oPrinter.FontBold = False


        ' total sums each line's net amount, CANTIDAD * PRECIO_NETO rounded to 2 decimals. It
        ' feeds both the printed total and the final check.
        Dim total As Decimal = 0
        ' Reads the typed items table filled in Imprimir. Each item takes two or three lines:
        ' quantity/price, description, and the stock type when present.
        For Each I As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMSRow In dtVENTAS_FACTURAS_ITEMS

            ' Breaks the page before an item whose first two lines would pass the last line. The
            ' later checks guard each added line. After NewPage the cursor restarts at 0.
            If PosY + 2 > oPrinter.ScaleHeight - 1 Then
                oPrinter.NewPage()
                PosY = 0
            End If

            PosY += 1
            If PosY + 1 > oPrinter.ScaleHeight - 1 Then
                oPrinter.NewPage()
                PosY = 0
            End If
            oPrinter.CurrentX = 1
            oPrinter.CurrentY = PosY
            ' The unit price is shown after spreading the bonus per unit. For example, PRECIO 100,
            ' IMPORTE_BONIFICACION 30 and CANTIDAD 3 print 90. CANTIDAD must be nonzero for this
            ' division.
            oPrinter.Print(Format(I.CANTIDAD, mVariablesGlobales.FORMATO_CANTIDAD) & "/" & Format(I.PRECIO - (I.IMPORTE_BONIFICACION / I.CANTIDAD), mVariablesGlobales.FORMATO_PRECIO))

            PosY += 1
            oPrinter.CurrentX = 1
            oPrinter.CurrentY = PosY
            ' Cut to 16 characters so the description normally ends before the IVA column at 18.
            oPrinter.Print(Microsoft.VisualBasic.Left(I.DESCRIPCION, 16))

            ' When a stock type is present it takes the next line. The IVA percent and amount then
            ' print on that line instead of the description's.
            If I.TIPO_ITEM_STOCK <> "" Then
                If PosY + 1 > oPrinter.ScaleHeight - 1 Then
                    oPrinter.NewPage()
                    PosY = 0
                End If
                PosY += 1
                oPrinter.CurrentX = 1
                oPrinter.CurrentY = PosY
                oPrinter.Print(Microsoft.VisualBasic.Left(I.TIPO_ITEM_STOCK, 16))
            End If

            oPrinter.CurrentX = 18
            oPrinter.CurrentY = PosY

            oPrinter.Print(I.PORCENTAJE_IVA.ToString)

            oPrinter.CurrentX = x2 - 11
            oPrinter.CurrentY = PosY
            ' The amount is right-aligned in the last 11 columns. Padding with 11 spaces and
            ' keeping the right 11 characters turns 1234.5 into '   1,234.50'. A formatted value
            ' longer than 11 characters loses its leftmost characters.
            oPrinter.Print(Microsoft.VisualBasic.Right(New String(" ", 11) & Format(Redondeo((I.CANTIDAD) * (I.PRECIO_NETO), 2), "###,###,##0.00"), 11))

            ' Adds the same rounded value that was printed, so the printed line amounts add up to
            ' total.
            total += Redondeo((I.CANTIDAD) * (I.PRECIO_NETO), 2)

        Next

        Dim importe_descuento As Decimal = 0
        ' The header discount prints under the items at column 18 and is subtracted from the final
        ' total. A zero discount prints nothing and subtracts nothing.
        If drowVENTAS_FACTURAS("IMPORTE_DESCUENTO") <> 0 Then
            importe_descuento = drowVENTAS_FACTURAS("IMPORTE_DESCUENTO")

            If PosY + 1 > oPrinter.ScaleHeight - 1 Then
                oPrinter.NewPage()
                PosY = 0
            End If
            PosY += 1
            oPrinter.CurrentX = 18
            oPrinter.CurrentY = PosY

            oPrinter.Print("DESCUENTO: $ " & Format(importe_descuento, "###,###,##0.00"))
        End If

        Dim total_iva As Decimal = 0
        ' Accumulates per IVA rate type. The row index is TIPO_PORCENTAJE_IVA (0 to 6), column 1
        ' holds the taxable amount and column 2 the IVA; only columns 1 and 2 are filled. A type
        ' outside 0 to 6 throws, which Imprimir turns into its error message and a cancelled job.
        Dim subtotales_netos(6, 2) As Decimal
        For Each drowIvas As DataRow In dtVENTAS_FACTURAS_ITEMS

            ' Example: two items of type 5 with IMPORTE_GRAVADO 100 and 50 and IMPORTE_IVA 21 and
            ' 10.5 leave 150 in (5, 1) and 31.5 in (5, 2).
            subtotales_netos(drowIvas("TIPO_PORCENTAJE_IVA"), 1) += drowIvas("IMPORTE_GRAVADO")
            subtotales_netos(drowIvas("TIPO_PORCENTAJE_IVA"), 2) += drowIvas("IMPORTE_IVA")

        Next

        ' Prints a three-line block for each rate with a nonzero taxable sum, in type order. A
        ' rate with IVA but no taxable amount is skipped, and its IVA is not added to total_iva.
        For i As Integer = 0 To 6
            If subtotales_netos(i, 1) <> 0 Then

                If PosY + 2 > oPrinter.ScaleHeight - 1 Then
                    oPrinter.NewPage()
                    PosY = 0
                End If
                PosY += 2
                oPrinter.CurrentX = 1
                oPrinter.CurrentY = PosY
                ' The rate's label comes from the IVA percentage table by the index i.
                oPrinter.Print("ALICUOTA: " & oTIPOS_PORCENTAJE_IVA.SELECT_DESCRIPCION(i))

                If PosY + 1 > oPrinter.ScaleHeight - 1 Then
                    oPrinter.NewPage()
                    PosY = 0
                End If
                PosY += 1
                oPrinter.CurrentX = 1
                oPrinter.CurrentY = PosY
                oPrinter.Print("SUBTOTAL NETO: $ " & Format(subtotales_netos(i, 1), "###,###,##0.00"))

                If PosY + 1 > oPrinter.ScaleHeight - 1 Then
                    oPrinter.NewPage()
                    PosY = 0
                End If
                PosY += 1
                oPrinter.CurrentX = 1
                oPrinter.CurrentY = PosY
                oPrinter.Print("IMPORTE IVA: $ " & Format(subtotales_netos(i, 2), "###,###,##0.00"))

                total_iva += subtotales_netos(i, 2)
            End If

        Next

        ' The IVA is rounded once, after summing the rates, rather than per rate.
        total_iva = Redondeo(total_iva, 2)
        'DETALLE IVA
        If PosY + 2 > oPrinter.ScaleHeight - 1 Then
            oPrinter.NewPage()
            PosY = 0
        End If
        PosY += 2
        oPrinter.CurrentX = 1
        oPrinter.CurrentY = PosY
        oPrinter.Print("IMPORTE TOTAL IVA : $ " & Format(total_iva, "###,###,##0.00"))

        'Impuestos

        Dim total_impuestos As Decimal = 0
        ' The three fixed taxes come from header columns and print only when nonzero. Each one is
        ' added to total_impuestos for the final sum.
        If drowVENTAS_FACTURAS("IMPORTE_IMPUESTO_ICLYGN") <> 0 Then

            If PosY + 1 > oPrinter.ScaleHeight - 1 Then
                oPrinter.NewPage()
                PosY = 0
            End If
            PosY += 1
            oPrinter.CurrentX = 1
            oPrinter.CurrentY = PosY
            oPrinter.Print("ICL: $ " & Format(drowVENTAS_FACTURAS("IMPORTE_IMPUESTO_ICLYGN"), "###,###,##0.00"))
            total_impuestos += drowVENTAS_FACTURAS("IMPORTE_IMPUESTO_ICLYGN")
        End If

        If drowVENTAS_FACTURAS("IMPORTE_IMPUESTO_TH") <> 0 Then

            If PosY + 1 > oPrinter.ScaleHeight - 1 Then
                oPrinter.NewPage()
                PosY = 0
            End If
            PosY += 1
            oPrinter.CurrentX = 1
            oPrinter.CurrentY = PosY
            oPrinter.Print("IDC: $ " & Format(drowVENTAS_FACTURAS("IMPORTE_IMPUESTO_TH"), "###,###,##0.00"))
            total_impuestos += drowVENTAS_FACTURAS("IMPORTE_IMPUESTO_TH")
        End If

        If drowVENTAS_FACTURAS("IMPORTE_IMPUESTOS_INTERNOS") <> 0 Then

            If PosY + 1 > oPrinter.ScaleHeight - 1 Then
                oPrinter.NewPage()
                PosY = 0
            End If
            PosY += 1
            oPrinter.CurrentX = 1
            oPrinter.CurrentY = PosY
            oPrinter.Print("IMPUESTOS INTERNOS: $ " & Format(drowVENTAS_FACTURAS("IMPORTE_IMPUESTOS_INTERNOS"), "###,###,##0.00"))
            total_impuestos += drowVENTAS_FACTURAS("IMPORTE_IMPUESTOS_INTERNOS")
        End If

        Dim total_otros_impuestos As Decimal = 0
        'IMPUESTOS ADICIONALES
        For Each drowImpuestos As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOSRow In dtVENTAS_FACTURAS_IMPUESTOS

            ' Rows with TIPO_IMPUESTO 4 are neither printed nor counted. Every other extra tax
            ' prints its own description and amount and adds to total_otros_impuestos.
            If drowImpuestos.TIPO_IMPUESTO <> 4 Then

                If PosY + 1 > oPrinter.ScaleHeight - 1 Then
                    oPrinter.NewPage()
                    PosY = 0
                End If
                PosY += 1
                oPrinter.CurrentX = 1
                oPrinter.CurrentY = PosY
                oPrinter.Print(drowImpuestos.DESCRIPCION & ": $ " & Format(drowImpuestos.IMPORTE, "###,###,##0.00"))
                ' Room is also checked after the line, so the next section may start on a fresh
                ' page.
                If PosY + 1 > oPrinter.ScaleHeight - 1 Then
                    oPrinter.NewPage()
                    PosY = 0
                End If
                total_otros_impuestos += drowImpuestos.IMPORTE
            End If
        Next

        'IMPORTE TOTAL
        If PosY + 2 > oPrinter.ScaleHeight - 1 Then
            oPrinter.NewPage()
            PosY = 0
        End If
        PosY += 2
        oPrinter.CurrentX = 1
        oPrinter.CurrentY = PosY
        ' Example: net 150, IVA 31.5, ICL 2, no other taxes and a discount of 10 print 173.50.
        oPrinter.Print("*** IMPORTE TOTAL *** $ " & Format(((total + total_iva + total_impuestos + total_otros_impuestos) - importe_descuento), "###,###,##0.00"))


        If PosY + 1 > oPrinter.ScaleHeight - 1 Then
            oPrinter.NewPage()
            PosY = 0
        End If
        ' Moves down one line and hands the cursor to Pagos, which advances PosY. The check after
        ' it reads the updated value.
        PosY += 1
        'Pagos
        Pagos()

        ' Ten lines are reserved because the footer below advances two lines and then eight, so it
        ' starts on a page with room for the whole block.
        If PosY + 10 > oPrinter.ScaleHeight - 1 Then
            oPrinter.NewPage()
            PosY = 0
        End If
        PosY += 2

        ' The QR text is built from header values and the company CUIT. A null NUMERO_DOCUMENTO is
        ' sent as "0". The text is then UTF-8 encoded and Base64-wrapped before BitmapQR renders
        ' it. The amount passed is the stored IMPORTE_TOTAL, not the sum computed in this method.
        Dim codigoqr As String = oQr_imagen.CadenaQr(1, drowVENTAS_FACTURAS("FECHA"), oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT), drowVENTAS_FACTURAS("NUMERO1"), oTIPOS_COMPROBANTE.SELECT_TIPO_AFIP(drowVENTAS_FACTURAS("TIPO_COMPROBANTE")), drowVENTAS_FACTURAS("NUMERO2"), drowVENTAS_FACTURAS("IMPORTE_TOTAL"), oTIPOS_MONEDA.SELECT_CODIGO_AFIP(drowVENTAS_FACTURAS("TIPO_MONEDA")), drowVENTAS_FACTURAS("COTIZACION_MONEDA"), oTIPOS_DOCUMENTO.SELECT_TIPO_AFIP(drowVENTAS_FACTURAS("TIPO_DOCUMENTO")), IIf(drowVENTAS_FACTURAS("NUMERO_DOCUMENTO") IsNot System.DBNull.Value, drowVENTAS_FACTURAS("NUMERO_DOCUMENTO").ToString, "0").ToString(), "E", drowVENTAS_FACTURAS("NUMERO_CAEI").ToString)
        Dim bitmapQR As Bitmap = oQr_encoder.BitmapQR(System.Convert.ToBase64String(System.Text.Encoding.UTF8.GetBytes(codigoqr)), 9)
        ' The QR fills the left half: ScaleWidth / 2 columns wide and x1 / 2 lines high from
        ' column 0. This is why the CAE text starts one column right of the middle.
        oPrinter.PaintPicture(bitmapQR, 0, PosY, oPrinter.ScaleWidth / 2, x1 / 2, 0, 0, Single.NaN, Single.NaN)


        oPrinter.CurrentX = (oPrinter.ScaleWidth / 2) + 1
        oPrinter.CurrentY = PosY
        oPrinter.Print("CAE Nº: " & drowVENTAS_FACTURAS("NUMERO_CAEI").ToString)

        oPrinter.CurrentX = (oPrinter.ScaleWidth / 2) + 1
        oPrinter.CurrentY = PosY + 1
        oPrinter.Print("CAE VENCE : " & Format(drowVENTAS_FACTURAS("FECHA_VENCE_CAEI"), "dd/MM/yyyy"))

        ' The AFIP label prints in 12-point bold, and the font then drops to 8 points for the
        ' remaining lines.
        oPrinter.FontSize = 12
        oPrinter.FontBold = True
        oPrinter.CurrentX = (oPrinter.ScaleWidth / 2) + 1
        oPrinter.CurrentY = PosY + 3
        oPrinter.Print("AFIP")
        oPrinter.FontSize = 8
        oPrinter.FontBold = False

        oPrinter.CurrentX = (oPrinter.ScaleWidth / 2) + 1
        oPrinter.CurrentY = PosY + 4
        oPrinter.Print("Comprobante Autorizado")
        PosY += 8

        ' If the footer ran past the last line, a new page is started and a single dash is printed
        ' on it.
        If PosY + 1 > oPrinter.ScaleHeight - 1 Then
            oPrinter.NewPage()
            oPrinter.Print("-")
        End If


        ' Compares the printed sum with the stored total within 0.01. For example, a sum of 181.50
        ' against IMPORTE_TOTAL 181.52 differs by 0.02, so the error is shown and KillDoc drops
        ' the whole job, QR included. Otherwise EndDoc sends it.
        If Math.Abs(total + total_iva + total_impuestos + total_otros_impuestos - importe_descuento - drowVENTAS_FACTURAS("IMPORTE_TOTAL")) > 0.01 Then
            oMessageBox.MostrarError("Error por diferencia de sumas TOTAL COMPROBANTE " & drowVENTAS_FACTURAS("IMPORTE_TOTAL").ToString & " contra suma " & (total + total_iva + total_impuestos + total_otros_impuestos - importe_descuento).ToString, "MOVIMIENTOS > FACTURACION > Imprimir factura electrónica A")
            oPrinter.KillDoc()
        Else
            oPrinter.EndDoc()
        End If
        ' The QR bitmap and logo are disposed only after EndDoc or KillDoc has closed the job.
        bitmapQR.Dispose()
        If imagenImpresa IsNot Nothing Then imagenImpresa.Dispose()


    End Sub

    ''' <summary>
    ''' Layout for B invoices. Line amounts use the bonus-adjusted PRECIO instead of the net price.
    ''' There is no per-rate IVA block, and the discount is shown grossed up by each item's IVA. A
    ''' transparency section prints the contained IVA and other indirect taxes from the header
    ''' before the QR footer.
    ''' </summary>
    Shared Sub FACTURA_B(numero_local As Byte, registro As Integer, PrinterName As String)
        'Logo

        Dim imagenImpresa As Image
        If IO.File.Exists(oConfiguracionLocalEmpresa.PATH_LOGO_COMPROBANTES) Then
            imagenImpresa = Image.FromFile(oConfiguracionLocalEmpresa.PATH_LOGO_COMPROBANTES)
        Else
            imagenImpresa = Nothing
        End If

        'Items
        dtItems = New DataTable
        Using oDataAdapter As New SqlClient.SqlDataAdapter("SELECT * FROM VENTAS_FACTURAS_ITEMS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", mDB.CADENA_CONEXION_SQLSERVER)
            oDataAdapter.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            oDataAdapter.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", numero_local)
            oDataAdapter.SelectCommand.Parameters.AddWithValue("@REGISTRO", registro)
            oDataAdapter.Fill(dtItems)
        End Using


        oPrinter = Nothing
        For Each p As Printer In Printers
            If p.DeviceName = PrinterName Then
                oPrinter = p
                Exit For
            End If
        Next

        oPrinter.Height = 118940
        oPrinter.FontName = "Calibri"
        oPrinter.FontSize = 8

        Dim x1 As Single = oPrinter.ScaleWidth / oPrinter.TextHeight("X")
        oPrinter.ScaleHeight = oPrinter.ScaleHeight / (oPrinter.TextHeight("X") * 1)
        oPrinter.ScaleWidth = oPrinter.ScaleWidth / oPrinter.TextWidth("X")
        Dim x2 As Single = oPrinter.ScaleWidth
        oPrinter.FontName = "Calibri"
        oPrinter.FontSize = 10

        PosY = 0

        If Not imagenImpresa Is Nothing Then
            If oConfiguracionLocalEmpresa.IMPRIMIR_LOGO_SOBRE_FACTURA_ELECTRONICA_ROLLO_TERMICO_TAMANIO = 1 Then
                oPrinter.PaintPicture(imagenImpresa, oPrinter.ScaleWidth / 2 - (oPrinter.ScaleWidth / 2) / 2, PosY, oPrinter.ScaleWidth / 2, x1 / 2, 0, 0, Single.NaN, Single.NaN)
                PosY = (x1 / 2) + 1
            ElseIf oConfiguracionLocalEmpresa.IMPRIMIR_LOGO_SOBRE_FACTURA_ELECTRONICA_ROLLO_TERMICO_TAMANIO = 2 Then

                oPrinter.PaintPicture(imagenImpresa, oPrinter.ScaleWidth / 2 - (oPrinter.ScaleWidth / 3) / 2, PosY, oPrinter.ScaleWidth / 3, x1 / 3, 0, 0, Single.NaN, Single.NaN)
                PosY = (x1 / 3) + 1
                PosY = (x1 / 3) + 1 + (x1 / 3)
            End If
        End If

        oPrinter.FontBold = True
        oPrinter.CurrentX = 1
        oPrinter.CurrentY = PosY
        oPrinter.Print(oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT))
        oPrinter.FontBold = False

        oPrinter.FontName = "Calibri"
        oPrinter.FontSize = 9
        PosY += 1
        oPrinter.CurrentX = 1
        oPrinter.CurrentY = PosY
        oPrinter.Print("C.U.I.T.: " & oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT))

        PosY = PosY + 1
        oPrinter.CurrentX = 1
        oPrinter.CurrentY = PosY
        oPrinter.Print("Ingresos Brutos: " & oTABLA_CUITS.SELECT_NUMERO_INGRESOS_BRUTOS(mDB.REGISTRO_CUIT))

        PosY = PosY + 1
        oPrinter.CurrentX = 1
        oPrinter.CurrentY = PosY
        oPrinter.Print(oTABLA_CUITS.SELECT_DOMICILIO(mDB.REGISTRO_CUIT))

        PosY = PosY + 1
        oPrinter.CurrentX = 1
        oPrinter.CurrentY = PosY
        oPrinter.Print(oTABLA_CUITS.SELECT_DOMICILIO2(mDB.REGISTRO_CUIT))

        PosY = PosY + 1
        oPrinter.CurrentX = 1
        oPrinter.CurrentY = PosY
        oPrinter.Print(oTIPOS_PROVINCIA.SELECT_NOMBRE(oTABLA_CUITS.SELECT_CODIGO_PROVINCIA(mDB.REGISTRO_CUIT)))

        PosY = PosY + 1
        oPrinter.CurrentX = 1
        oPrinter.CurrentY = PosY
        oPrinter.Print("Inicio Actividades: " & Format(oTABLA_CUITS.SELECT_FECHA_INICIO_ACTIVIDAD(mDB.REGISTRO_CUIT), "dd/MM/yyyy"))

        PosY = PosY + 1
        oPrinter.CurrentX = 1
        oPrinter.CurrentY = PosY
        oPrinter.Print(oTIPOS_CONDICION_IVA_EMPRESA.SELECT_DESCRIPCION(oTABLA_CUITS.SELECT_CONDICION_IVA(mDB.REGISTRO_CUIT)))


        ' Unlike the other separators, this one prints in the current Calibri font.
        PosY += 1
        oPrinter.CurrentX = 1
        oPrinter.CurrentY = PosY
        oPrinter.Print(New String("-", CInt(oPrinter.ScaleWidth)))

        PosY += 1
        oPrinter.CurrentX = 1
        oPrinter.CurrentY = PosY
        oPrinter.Print("Cod." & oTIPOS_COMPROBANTE.SELECT_TIPO_AFIP(drowVENTAS_FACTURAS("TIPO_COMPROBANTE")) & " - " & oTIPOS_COMPROBANTE.SELECT_DESCRIPCION(drowVENTAS_FACTURAS("TIPO_COMPROBANTE")))

        PosY += 1
        oPrinter.CurrentX = 1
        oPrinter.CurrentY = PosY
        oPrinter.Print("Nº: " & Format(drowVENTAS_FACTURAS("NUMERO1"), "00000") & " - " & Format(drowVENTAS_FACTURAS("NUMERO2"), "00000000"))

        PosY += 1
        oPrinter.CurrentX = 1
        oPrinter.CurrentY = PosY
        oPrinter.Print("Fecha: " & Format(drowVENTAS_FACTURAS("FECHA"), "dd/MM/yyyy"))


        oPrinter.CurrentX = x2 - 14
        oPrinter.CurrentY = PosY
        oPrinter.Print("Hora: " & Format(drowVENTAS_FACTURAS("F_ALTA"), "HH:mm:ss"))


        PosY += 1
        oPrinter.FontName = "Courier New"
        oPrinter.CurrentX = 1
        oPrinter.CurrentY = PosY
        oPrinter.Print(New String("-", CInt(oPrinter.ScaleWidth)))
        PosY += 1
        oPrinter.FontName = "Calibri"
        oPrinter.CurrentX = 1
        oPrinter.CurrentY = PosY
        oPrinter.Print(drowVENTAS_FACTURAS("NOMBRE"))


        PosY += 1
        oPrinter.CurrentX = 1
        oPrinter.CurrentY = PosY
        oPrinter.Print(oTIPOS_DOCUMENTO.SELECT_DESCRIPCION(drowVENTAS_FACTURAS("TIPO_DOCUMENTO")) & " " & drowVENTAS_FACTURAS("NUMERO_DOCUMENTO").ToString)

        PosY += 1
        oPrinter.CurrentX = 1
        oPrinter.CurrentY = PosY
        oPrinter.Print(oTIPOS_CONDICION_IVA_CLIENTE.SELECT_DESCRIPCION(drowVENTAS_FACTURAS("CONDICION_IVA")))


        ' Both address lines are skipped when TIPO_DOCUMENTO is 99. Otherwise each line prints
        ' only when its text is non-empty.
        If drowVENTAS_FACTURAS("TIPO_DOCUMENTO") <> 99 Then
            If drowVENTAS_FACTURAS("CALLE").ToString <> "" Then
                PosY += 1
                oPrinter.CurrentX = 1
                oPrinter.CurrentY = PosY
                oPrinter.Print(drowVENTAS_FACTURAS("CALLE").ToString & " Nº " & drowVENTAS_FACTURAS("NUMERO_CASA").ToString)
            End If

            If drowVENTAS_FACTURAS("LOCALIDAD").ToString <> "" Then
                PosY += 1
                oPrinter.CurrentX = 1
                oPrinter.CurrentY = PosY
                oPrinter.Print(drowVENTAS_FACTURAS("LOCALIDAD").ToString & " - " & oTIPOS_PROVINCIA.SELECT_NOMBRE(drowVENTAS_FACTURAS("CODIGO_PROVINCIA")))
            End If
        End If

        PosY += 1
        oPrinter.FontName = "Courier New"
        oPrinter.FontBold = True
        oPrinter.CurrentX = 1
        oPrinter.CurrentY = PosY
        oPrinter.Print(New String("-", CInt(oPrinter.ScaleWidth)))
        oPrinter.FontBold = False
        oPrinter.FontName = "Calibri"

        oPrinter.FontBold = True
        PosY += 1
        oPrinter.CurrentX = 1
        oPrinter.CurrentY = PosY
        oPrinter.Print("Cantidad/Precio Unit.")
        PosY += 1
        oPrinter.CurrentX = 1
        oPrinter.CurrentY = PosY
        ' No IVA column here, so the heading and item lines leave column 18 empty.
        oPrinter.Print("Descripcion")
        oPrinter.FontBold = False


        Dim total As Decimal = 0
        For Each I As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMSRow In dtVENTAS_FACTURAS_ITEMS

            ' Each item line is checked for room before it is reached, and on a new page the
            ' cursor restarts at 0.
            If PosY + 1 > oPrinter.ScaleHeight - 1 Then
                oPrinter.NewPage()
                PosY = 0
            End If
            PosY += 1
            oPrinter.CurrentX = 1
            oPrinter.CurrentY = PosY
            oPrinter.Print(Format(I.CANTIDAD, mVariablesGlobales.FORMATO_CANTIDAD) & "/" & Format((I.PRECIO - (I.IMPORTE_BONIFICACION / I.CANTIDAD)), mVariablesGlobales.FORMATO_PRECIO))


            If PosY + 1 > oPrinter.ScaleHeight - 1 Then
                oPrinter.NewPage()
                PosY = 0
            End If
            PosY += 1
            oPrinter.CurrentX = 1
            oPrinter.CurrentY = PosY
            oPrinter.Print(Microsoft.VisualBasic.Left(I.DESCRIPCION, 16))

            If I.TIPO_ITEM_STOCK <> "" Then
                If PosY + 1 > oPrinter.ScaleHeight - 1 Then
                    oPrinter.NewPage()
                    PosY = 0
                End If
                PosY += 1
                oPrinter.CurrentX = 1
                oPrinter.CurrentY = PosY
                oPrinter.Print(Microsoft.VisualBasic.Left(I.TIPO_ITEM_STOCK, 16))
            End If

            oPrinter.CurrentX = x2 - 11
            oPrinter.CurrentY = PosY

            ' The line amount is CANTIDAD times the bonus-adjusted unit price, rounded to 2
            ' decimals: 3 × (100 − 30 / 3) = 270.00.
            oPrinter.Print(Microsoft.VisualBasic.Right(New String(" ", 11) & Format(Redondeo((I.CANTIDAD) * (I.PRECIO - (I.IMPORTE_BONIFICACION / I.CANTIDAD)), 2), "###,###,##0.00"), 11))

            total += Redondeo((I.CANTIDAD) * (I.PRECIO - (I.IMPORTE_BONIFICACION / I.CANTIDAD)), 2)

        Next

        ' The discount is grossed up by each item's IVA rate. An item IMPORTE_DESCUENTO of 10 at
        ' PORCENTAJE_IVA 21 adds 12.1. It is rounded only for display; the unrounded sum is
        ' subtracted from the total and used in the check.
        Dim importe_descuento_iva As Decimal = 0
        For Each I As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMSRow In dtVENTAS_FACTURAS_ITEMS
            importe_descuento_iva += (I.IMPORTE_DESCUENTO * (100 + I.PORCENTAJE_IVA)) / 100
        Next

        If importe_descuento_iva <> 0 Then
            If PosY + 2 > oPrinter.ScaleHeight - 1 Then
                oPrinter.NewPage()
                PosY = 0
            End If
            PosY += 2
            oPrinter.CurrentX = 1
            oPrinter.CurrentY = PosY
            oPrinter.Print("DESCUENTO: $ " & Format(Redondeo(importe_descuento_iva, 2), "###,###,##0.00"))
        End If


        Dim total_impuestos As Decimal = 0
        For Each drowImpuestos As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOSRow In dtVENTAS_FACTURAS_IMPUESTOS

            ' As in A, rows with TIPO_IMPUESTO 4 are neither printed nor counted.
            If drowImpuestos.TIPO_IMPUESTO <> 4 Then

                If PosY + 1 > oPrinter.ScaleHeight - 1 Then
                    oPrinter.NewPage()
                    PosY = 0
                End If
                PosY += 1
                oPrinter.CurrentX = 1
                oPrinter.CurrentY = PosY
                oPrinter.Print(drowImpuestos.DESCRIPCION & ": $ " & Format(drowImpuestos.IMPORTE, "###,###,##0.00"))

                total_impuestos += drowImpuestos.IMPORTE
            End If
        Next

        'IMPORTE TOTAL
        If PosY + 2 > oPrinter.ScaleHeight - 1 Then
            oPrinter.NewPage()
            PosY = 0
        End If
        PosY += 2
        oPrinter.CurrentX = 1
        oPrinter.CurrentY = PosY
        ' Printed total = item sum + extra taxes − grossed-up discount. For example, 270 + 5 −
        ' 12.1 = 262.90.
        oPrinter.Print("*** IMPORTE TOTAL *** $ " & Format(((total + total_impuestos) - importe_descuento_iva), "###,###,##0.00"))


        If PosY + 1 > oPrinter.ScaleHeight - 1 Then
            oPrinter.NewPage()
            PosY = 0
        End If
        PosY += 1
        'Pagos
        Pagos()

        ' Reserves ten lines before the transparency section and QR footer that follow.
        If PosY + 10 > oPrinter.ScaleHeight - 1 Then
            oPrinter.NewPage()
            PosY = 0
        End If

        PosY += 2
        oPrinter.CurrentX = 1
        oPrinter.CurrentY = PosY
        oPrinter.Print(New String("-", CInt(oPrinter.ScaleWidth)))

        PosY += 1
        oPrinter.CurrentX = 1
        oPrinter.CurrentY = PosY
        ' Transparency block. The IVA comes straight from the header's IMPORTE_IVA. The other
        ' indirect taxes are the sum of the three fixed-tax header columns, for example 1.5 + 2 +
        ' 0.5 = 4.00. Neither value enters the check at the end.
        oPrinter.Print("Régimen de transparencia fiscal al consumidor (Ley 27.743)")

        PosY += 1
        oPrinter.CurrentX = 1
        oPrinter.CurrentY = PosY
        oPrinter.Print("IVA Contenido:  $" & Format(drowVENTAS_FACTURAS("IMPORTE_IVA"), "###,###,##0.00"))

        PosY += 1
        oPrinter.CurrentX = 1
        oPrinter.CurrentY = PosY
        oPrinter.Print("Otros Impuestos Nacionales Indirectos:  $" & Format(drowVENTAS_FACTURAS("IMPORTE_IMPUESTOS_INTERNOS") + drowVENTAS_FACTURAS("IMPORTE_IMPUESTO_ICLYGN") + drowVENTAS_FACTURAS("IMPORTE_IMPUESTO_TH"), "###,###,##0.00"))

        PosY += 2
        oPrinter.CurrentX = 1
        oPrinter.CurrentY = PosY
        oPrinter.Print(New String("-", CInt(oPrinter.ScaleWidth)))
        PosY += 2


        Dim codigoqr As String = oQr_imagen.CadenaQr(1, drowVENTAS_FACTURAS("FECHA"), oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT), drowVENTAS_FACTURAS("NUMERO1"), oTIPOS_COMPROBANTE.SELECT_TIPO_AFIP(drowVENTAS_FACTURAS("TIPO_COMPROBANTE")), drowVENTAS_FACTURAS("NUMERO2"), drowVENTAS_FACTURAS("IMPORTE_TOTAL"), oTIPOS_MONEDA.SELECT_CODIGO_AFIP(drowVENTAS_FACTURAS("TIPO_MONEDA")), drowVENTAS_FACTURAS("COTIZACION_MONEDA"), oTIPOS_DOCUMENTO.SELECT_TIPO_AFIP(drowVENTAS_FACTURAS("TIPO_DOCUMENTO")), IIf(drowVENTAS_FACTURAS("NUMERO_DOCUMENTO") IsNot System.DBNull.Value, drowVENTAS_FACTURAS("NUMERO_DOCUMENTO").ToString, "0").ToString(), "E", drowVENTAS_FACTURAS("NUMERO_CAEI").ToString)
        Dim bitmapQR As Bitmap = oQr_encoder.BitmapQR(System.Convert.ToBase64String(System.Text.Encoding.UTF8.GetBytes(codigoqr)), 9)
        ' QR and CAE lines are placed as in A, side by side from the current cursor.
        oPrinter.PaintPicture(bitmapQR, 0, PosY, oPrinter.ScaleWidth / 2, x1 / 2, 0, 0, Single.NaN, Single.NaN)


        oPrinter.CurrentX = (oPrinter.ScaleWidth / 2) + 1
        oPrinter.CurrentY = PosY
        oPrinter.Print("CAE Nº: " & drowVENTAS_FACTURAS("NUMERO_CAEI").ToString)

        oPrinter.CurrentX = (oPrinter.ScaleWidth / 2) + 1
        oPrinter.CurrentY = PosY + 1
        oPrinter.Print("CAE VENCE : " & Format(drowVENTAS_FACTURAS("FECHA_VENCE_CAEI"), "dd/MM/yyyy"))

        oPrinter.FontSize = 12
        oPrinter.FontBold = True
        oPrinter.CurrentX = (oPrinter.ScaleWidth / 2) + 1
        oPrinter.CurrentY = PosY + 3
        oPrinter.Print("AFIP")
        oPrinter.FontSize = 8
        oPrinter.FontBold = False

        oPrinter.CurrentX = (oPrinter.ScaleWidth / 2) + 1
        oPrinter.CurrentY = PosY + 4
        oPrinter.Print("Comprobante Autorizado")
        PosY += 8

        If PosY + 1 > oPrinter.ScaleHeight - 1 Then
            oPrinter.NewPage()
            oPrinter.Print("-")
        End If


        ' The tolerance here is 0.1, wider than A's 0.01. A mismatch shows the error and cancels
        ' the job.
        If Math.Abs((total + total_impuestos - importe_descuento_iva) - drowVENTAS_FACTURAS("IMPORTE_TOTAL")) > 0.1 Then
            oMessageBox.MostrarError("Error por diferencia de sumas TOTAL COMPROBANTE " & drowVENTAS_FACTURAS("IMPORTE_TOTAL").ToString & " contra suma " & ((total + total_impuestos) - importe_descuento_iva).ToString, "MOVIMIENTOS > FACTURACION > Imprimir factura electrónica B")
            oPrinter.KillDoc()
        Else
            oPrinter.EndDoc()
        End If
        bitmapQR.Dispose()
        If imagenImpresa IsNot Nothing Then imagenImpresa.Dispose()

    End Sub

    ''' <summary>
    ''' Layout for C invoices. Line amounts use PRECIO without any bonus adjustment. A percentage
    ''' discount from the header is applied to each item's total minus its fixed per-unit taxes, and
    ''' the printed total is the item sum minus that discount. There is no IVA breakdown, and the
    ''' CAE lines print above the QR rather than beside it.
    ''' </summary>
    Shared Sub FACTURA_C(numero_local As Byte, registro As Integer, PrinterName As String)


        Dim imagenImpresa As Image
        If IO.File.Exists(oConfiguracionLocalEmpresa.PATH_LOGO_COMPROBANTES) Then
            imagenImpresa = Image.FromFile(oConfiguracionLocalEmpresa.PATH_LOGO_COMPROBANTES)
        Else
            imagenImpresa = Nothing
        End If

        'Items
        dtItems = New DataTable
        Using oDataAdapter As New SqlClient.SqlDataAdapter("SELECT * FROM VENTAS_FACTURAS_ITEMS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", mDB.CADENA_CONEXION_SQLSERVER)
            oDataAdapter.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            oDataAdapter.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", numero_local)
            oDataAdapter.SelectCommand.Parameters.AddWithValue("@REGISTRO", registro)
            oDataAdapter.Fill(dtItems)
        End Using


        oPrinter = Nothing
        For Each p As Printer In Printers
            If p.DeviceName = PrinterName Then
                oPrinter = p
                Exit For
            End If
        Next

        oPrinter.Height = 118940
        oPrinter.FontName = "Calibri"
        oPrinter.FontSize = 8

        Dim x1 As Single = oPrinter.ScaleWidth / oPrinter.TextHeight("X")
        oPrinter.ScaleHeight = oPrinter.ScaleHeight / (oPrinter.TextHeight("X") * 1)
        oPrinter.ScaleWidth = oPrinter.ScaleWidth / oPrinter.TextWidth("X")
        Dim x2 As Single = oPrinter.ScaleWidth
        oPrinter.FontName = "Calibri"
        oPrinter.FontSize = 10

        PosY = 0

        If Not imagenImpresa Is Nothing Then
            If oConfiguracionLocalEmpresa.IMPRIMIR_LOGO_SOBRE_FACTURA_ELECTRONICA_ROLLO_TERMICO_TAMANIO = 1 Then
                oPrinter.PaintPicture(imagenImpresa, oPrinter.ScaleWidth / 2 - (oPrinter.ScaleWidth / 2) / 2, PosY, oPrinter.ScaleWidth / 2, x1 / 2, 0, 0, Single.NaN, Single.NaN)
                PosY = (x1 / 2) + 1
            ElseIf oConfiguracionLocalEmpresa.IMPRIMIR_LOGO_SOBRE_FACTURA_ELECTRONICA_ROLLO_TERMICO_TAMANIO = 2 Then

                oPrinter.PaintPicture(imagenImpresa, oPrinter.ScaleWidth / 2 - (oPrinter.ScaleWidth / 3) / 2, PosY, oPrinter.ScaleWidth / 3, x1 / 3, 0, 0, Single.NaN, Single.NaN)
                PosY = (x1 / 3) + 1
                PosY = (x1 / 3) + 1 + (x1 / 3)
            End If
        End If

        oPrinter.FontBold = True
        oPrinter.CurrentX = 1
        oPrinter.CurrentY = PosY
        oPrinter.Print(oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT))
        oPrinter.FontBold = False

        oPrinter.FontName = "Calibri"
        oPrinter.FontSize = 9
        PosY += 1
        oPrinter.CurrentX = 1
        oPrinter.CurrentY = PosY
        oPrinter.Print("C.U.I.T.: " & oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT))

        PosY = PosY + 1
        oPrinter.CurrentX = 1
        oPrinter.CurrentY = PosY
        oPrinter.Print("Ingresos Brutos: " & oTABLA_CUITS.SELECT_NUMERO_INGRESOS_BRUTOS(mDB.REGISTRO_CUIT))

        PosY = PosY + 1
        oPrinter.CurrentX = 1
        oPrinter.CurrentY = PosY
        oPrinter.Print(oTABLA_CUITS.SELECT_DOMICILIO(mDB.REGISTRO_CUIT))

        PosY = PosY + 1
        oPrinter.CurrentX = 1
        oPrinter.CurrentY = PosY
        oPrinter.Print(oTABLA_CUITS.SELECT_DOMICILIO2(mDB.REGISTRO_CUIT))

        PosY = PosY + 1
        oPrinter.CurrentX = 1
        oPrinter.CurrentY = PosY
        oPrinter.Print(oTIPOS_PROVINCIA.SELECT_NOMBRE(oTABLA_CUITS.SELECT_CODIGO_PROVINCIA(mDB.REGISTRO_CUIT)))

        PosY = PosY + 1
        oPrinter.CurrentX = 1
        oPrinter.CurrentY = PosY
        oPrinter.Print("Inicio Actividades: " & Format(oTABLA_CUITS.SELECT_FECHA_INICIO_ACTIVIDAD(mDB.REGISTRO_CUIT), "dd/MM/yyyy"))

        PosY = PosY + 1
        oPrinter.CurrentX = 1
        oPrinter.CurrentY = PosY
        oPrinter.Print(oTIPOS_CONDICION_IVA_EMPRESA.SELECT_DESCRIPCION(oTABLA_CUITS.SELECT_CONDICION_IVA(mDB.REGISTRO_CUIT)))

        PosY += 1
        oPrinter.FontName = "Courier New"
        oPrinter.CurrentX = 1
        oPrinter.CurrentY = PosY
        oPrinter.Print(New String("-", CInt(oPrinter.ScaleWidth)))
        PosY += 1
        oPrinter.FontName = "Calibri"
        oPrinter.CurrentX = 1
        oPrinter.CurrentY = PosY
        oPrinter.Print("Cod." & oTIPOS_COMPROBANTE.SELECT_TIPO_AFIP(drowVENTAS_FACTURAS("TIPO_COMPROBANTE")) & " - " & oTIPOS_COMPROBANTE.SELECT_DESCRIPCION(drowVENTAS_FACTURAS("TIPO_COMPROBANTE")))

        PosY += 1
        oPrinter.CurrentX = 1
        oPrinter.CurrentY = PosY
        oPrinter.Print("Nº: " & Format(drowVENTAS_FACTURAS("NUMERO1"), "00000") & " - " & Format(drowVENTAS_FACTURAS("NUMERO2"), "00000000"))

        PosY += 1
        oPrinter.CurrentX = 1
        oPrinter.CurrentY = PosY
        oPrinter.Print("Fecha: " & Format(drowVENTAS_FACTURAS("FECHA"), "dd/MM/yyyy"))


        oPrinter.CurrentX = x2 - 14
        oPrinter.CurrentY = PosY
        oPrinter.Print("Hora: " & Format(drowVENTAS_FACTURAS("F_ALTA"), "HH:mm:ss"))

        PosY += 1
        oPrinter.FontName = "Courier New"
        oPrinter.CurrentX = 1
        oPrinter.CurrentY = PosY
        oPrinter.Print(New String("-", CInt(oPrinter.ScaleWidth)))
        PosY += 1
        oPrinter.FontName = "Calibri"
        oPrinter.CurrentX = 1
        oPrinter.CurrentY = PosY
        oPrinter.Print(drowVENTAS_FACTURAS("NOMBRE"))

        PosY += 1
        oPrinter.CurrentX = 1
        oPrinter.CurrentY = PosY
        oPrinter.Print(oTIPOS_DOCUMENTO.SELECT_DESCRIPCION(drowVENTAS_FACTURAS("TIPO_DOCUMENTO")) & " " & drowVENTAS_FACTURAS("NUMERO_DOCUMENTO").ToString)

        PosY += 1
        oPrinter.CurrentX = 1
        oPrinter.CurrentY = PosY
        oPrinter.Print(oTIPOS_CONDICION_IVA_CLIENTE.SELECT_DESCRIPCION(drowVENTAS_FACTURAS("CONDICION_IVA")))

        ' The street line prints when the street or house number is non-empty, and the locality
        ' line when LOCALIDAD is non-empty, whatever the document type.
        If drowVENTAS_FACTURAS("CALLE").ToString & drowVENTAS_FACTURAS("NUMERO_CASA").ToString <> "" Then
            PosY += 1
            oPrinter.CurrentX = 1
            oPrinter.CurrentY = PosY
            oPrinter.Print(drowVENTAS_FACTURAS("CALLE").ToString & " Nº " & drowVENTAS_FACTURAS("NUMERO_CASA").ToString)
        End If

        If drowVENTAS_FACTURAS("LOCALIDAD").ToString <> "" Then
            PosY += 1
            oPrinter.CurrentX = 1
            oPrinter.CurrentY = PosY
            oPrinter.Print(drowVENTAS_FACTURAS("LOCALIDAD").ToString & " - " & oTIPOS_PROVINCIA.SELECT_NOMBRE(drowVENTAS_FACTURAS("CODIGO_PROVINCIA")))
        End If

        PosY += 1
        oPrinter.FontName = "Courier New"
        oPrinter.FontBold = True
        oPrinter.CurrentX = 1
        oPrinter.CurrentY = PosY
        oPrinter.Print(New String("-", CInt(oPrinter.ScaleWidth)))
        oPrinter.FontBold = False
        PosY += 1
        oPrinter.FontName = "Calibri"

        oPrinter.FontBold = True
        oPrinter.CurrentX = 1
        oPrinter.CurrentY = PosY
        oPrinter.Print("Cantidad/Precio Unit.")
        PosY += 1
        oPrinter.CurrentX = 1
        oPrinter.CurrentY = PosY
        oPrinter.Print("Descripcion")
        ' Unlike A and B, this layout advances one more line after the heading, so the first item
        ' starts one line lower.
        PosY += 1
        oPrinter.FontBold = False


        Dim total As Decimal = 0

        For Each I As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMSRow In dtVENTAS_FACTURAS_ITEMS

            If PosY + 2 > oPrinter.ScaleHeight - 1 Then
                oPrinter.NewPage()
                PosY = 0
            End If
            PosY += 1
            If PosY > oPrinter.ScaleHeight - 1 Then
                oPrinter.NewPage()
                PosY = 1
            End If
            oPrinter.CurrentX = 1
            oPrinter.CurrentY = PosY
            ' Prices print without the bonus adjustment used by A and B.
            oPrinter.Print(Format(I.CANTIDAD, mVariablesGlobales.FORMATO_CANTIDAD) & "/" & Format(I.PRECIO, mVariablesGlobales.FORMATO_PRECIO))

            PosY += 1
            If PosY > oPrinter.ScaleHeight - 1 Then
                oPrinter.NewPage()
                PosY = 1
            End If
            oPrinter.CurrentX = 1
            oPrinter.CurrentY = PosY
            oPrinter.Print(Microsoft.VisualBasic.Left(I.DESCRIPCION, 16))

            If I.TIPO_ITEM_STOCK <> "" Then
                If PosY + 1 > oPrinter.ScaleHeight - 1 Then
                    oPrinter.NewPage()
                    PosY = 0
                End If
                PosY += 1
                oPrinter.CurrentX = 1
                oPrinter.CurrentY = PosY
                oPrinter.Print(Microsoft.VisualBasic.Left(I.TIPO_ITEM_STOCK, 16))
            End If


            oPrinter.CurrentX = x2 - 11
            oPrinter.CurrentY = PosY

            ' The line amount is CANTIDAD × PRECIO rounded to 2 decimals, right-aligned in 11
            ' columns.
            oPrinter.Print(Microsoft.VisualBasic.Right(New String(" ", 11) & Format(Redondeo((I.CANTIDAD) * (I.PRECIO), 2), "###,###,##0.00"), 11))

            total += Redondeo((I.CANTIDAD) * (I.PRECIO), 2)

        Next

        Dim importe_descuento As Decimal = 0

        ' importe_descuento takes the header's PORCENTAJE_DESCUENTO value as is. The number
        ' printed at column 18 and applied below is that percentage.
        If drowVENTAS_FACTURAS("PORCENTAJE_DESCUENTO") <> 0 Then

            If PosY + 2 > oPrinter.ScaleHeight - 1 Then
                oPrinter.NewPage()
                PosY = 0
            End If
            PosY += 1
            If PosY > oPrinter.ScaleHeight - 1 Then
                oPrinter.NewPage()
                PosY = 1
            End If


            importe_descuento = drowVENTAS_FACTURAS("PORCENTAJE_DESCUENTO")


            oPrinter.CurrentX = 18
            oPrinter.CurrentY = PosY

            oPrinter.Print(Format(importe_descuento, "###,###,##0.00"))
        End If

        Dim total_iva As Decimal = 0
        ' Applies the percentage to each item's IMPORTE_TOTAL less CANTIDAD times its three fixed
        ' per-unit taxes, so those taxes are not discounted. Example: IMPORTE_TOTAL 121, CANTIDAD
        ' 2, fixed taxes 0.5 per unit and 10% give (121 − 1) × 10 / 100 = 12. The result goes into
        ' total_iva, prints at column 18 and is subtracted from the total.
        If importe_descuento <> 0 Then

            For Each I As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMSRow In dtVENTAS_FACTURAS_ITEMS

                total_iva = total_iva + ((((((I.IMPORTE_TOTAL) - ((I.CANTIDAD * (I.IMPUESTO_INTERNO_FIJO + I.IMPUESTO_ICLYGN + I.IMPUESTO_TH)))) * importe_descuento)) / 100))
            Next

            If PosY + 1 > oPrinter.ScaleHeight - 1 Then
                oPrinter.NewPage()
                PosY = 0
            End If
            PosY += 1
            oPrinter.CurrentX = 18
            oPrinter.CurrentY = PosY
            oPrinter.Print(Format(total_iva, "###,###,##0.00"))
        End If

        'IMPORTE TOTAL
        If PosY + 2 > oPrinter.ScaleHeight - 1 Then
            oPrinter.NewPage()
            PosY = 0
        End If
        PosY += 2
        oPrinter.CurrentX = 1
        oPrinter.CurrentY = PosY
        ' Printed total = item sum − discount amount, for example 242 − 12 = 230.00. With no
        ' discount, total_iva stays 0 and the total equals the item sum.
        oPrinter.Print("IMPORTE TOTAL : $ " & Format(((total) - (total_iva)), "###,###,##0.00"))


        If PosY + 2 > oPrinter.ScaleHeight - 1 Then
            oPrinter.NewPage()
            PosY = 0
        End If
        PosY += 1
        'Pagos
        Pagos()

        If PosY + 10 > oPrinter.ScaleHeight - 1 Then
            oPrinter.NewPage()
            PosY = 0
        End If

        If PosY + 10 > oPrinter.ScaleHeight - 1 Then
            oPrinter.NewPage()
            PosY = 0
        End If


        PosY += 2
        oPrinter.CurrentX = 1
        oPrinter.CurrentY = PosY
        ' CAE number and expiry print on two lines at the left, and the cursor then moves below
        ' them to place the QR.
        oPrinter.Print("CAE: " & drowVENTAS_FACTURAS("NUMERO_CAEI").ToString)

        oPrinter.CurrentX = 1
        oPrinter.CurrentY = PosY + 1
        oPrinter.Print("CAE VENCE : " & Format(drowVENTAS_FACTURAS("FECHA_VENCE_CAEI"), "dd/MM/yyyy"))
        PosY += 2

        Dim codigoqr As String = oQr_imagen.CadenaQr(1, drowVENTAS_FACTURAS("FECHA"), oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT), drowVENTAS_FACTURAS("NUMERO1"), oTIPOS_COMPROBANTE.SELECT_TIPO_AFIP(drowVENTAS_FACTURAS("TIPO_COMPROBANTE")), drowVENTAS_FACTURAS("NUMERO2"), drowVENTAS_FACTURAS("IMPORTE_TOTAL"), oTIPOS_MONEDA.SELECT_CODIGO_AFIP(drowVENTAS_FACTURAS("TIPO_MONEDA")), drowVENTAS_FACTURAS("COTIZACION_MONEDA"), oTIPOS_DOCUMENTO.SELECT_TIPO_AFIP(drowVENTAS_FACTURAS("TIPO_DOCUMENTO")), IIf(drowVENTAS_FACTURAS("NUMERO_DOCUMENTO") IsNot System.DBNull.Value, drowVENTAS_FACTURAS("NUMERO_DOCUMENTO").ToString, "0").ToString(), "E", drowVENTAS_FACTURAS("NUMERO_CAEI").ToString)
        Dim bitmapQR As Bitmap = oQr_encoder.BitmapQR(System.Convert.ToBase64String(System.Text.Encoding.UTF8.GetBytes(codigoqr)), 9)
        ' The QR is drawn under the CAE lines, with the AFIP label three lines down beside it.
        oPrinter.PaintPicture(bitmapQR, 0, PosY, oPrinter.ScaleWidth / 2, x1 / 2, 0, 0, Single.NaN, Single.NaN)

        oPrinter.FontSize = 12
        oPrinter.FontBold = True
        oPrinter.CurrentX = (oPrinter.ScaleWidth / 2) + 1
        oPrinter.CurrentY = PosY + 3
        oPrinter.Print("AFIP")
        oPrinter.FontSize = 8
        oPrinter.FontBold = False

        oPrinter.CurrentX = (oPrinter.ScaleWidth / 2) + 1
        oPrinter.CurrentY = PosY + 4
        oPrinter.Print("Comprobante Autorizado")
        PosY += 8

        If PosY + 1 > oPrinter.ScaleHeight - 1 Then
            oPrinter.NewPage()
            oPrinter.Print("-")
        End If

        ' Same 0.1 tolerance as B, against total minus the discount amount.
        If Math.Abs((total - total_iva) - drowVENTAS_FACTURAS("IMPORTE_TOTAL")) > 0.1 Then
            oMessageBox.MostrarError("Error por diferencia de sumas TOTAL COMPROBANTE " & drowVENTAS_FACTURAS("IMPORTE_TOTAL").ToString & " contra suma " & (total - total_iva).ToString, "MOVIMIENTOS > FACTURACION > Imprimir factura electrónica C")
            oPrinter.KillDoc()
        Else
            oPrinter.EndDoc()
        End If
        bitmapQR.Dispose()
        If imagenImpresa IsNot Nothing Then imagenImpresa.Dispose()

    End Sub

    ''' <summary>
    ''' Final-consumer ticket. It has no logo, fixed header rows and CONSUMIDOR FINAL in place of
    ''' customer data. Items use bonus-adjusted prices, followed by a total, the payments, the CAE
    ''' lines and a small fixed-size QR. The page is 200 times the printer's current height, and the
    ''' item sum must equal IMPORTE_TOTAL exactly before the job prints.
    ''' </summary>
    Shared Sub TIQUE_CF(numero_local As Byte, registro As Integer, PrinterName As String)
        'Items
        dtItems = New DataTable
        Using oDataAdapter As New SqlClient.SqlDataAdapter("SELECT * FROM VENTAS_FACTURAS_ITEMS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", mDB.CADENA_CONEXION_SQLSERVER)
            oDataAdapter.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            oDataAdapter.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", numero_local)
            oDataAdapter.SelectCommand.Parameters.AddWithValue("@REGISTRO", registro)
            oDataAdapter.Fill(dtItems)
        End Using


        oPrinter = Nothing
        For Each p As Printer In Printers
            If p.DeviceName = PrinterName Then
                oPrinter = p
                Exit For
            End If
        Next

        Dim altoHoja As Integer = oPrinter.Height
        ' Reads the current height and multiplies it by 200 before rescaling, so ScaleHeight below
        ' counts lines on that longer page.
        oPrinter.Height = (altoHoja * 200)

        oPrinter.FontName = "Calibri"
        oPrinter.FontSize = 8

        ' Same line/column grid as the other layouts. No x1 is taken because the QR here has a
        ' fixed size.
        oPrinter.ScaleHeight = oPrinter.ScaleHeight / (oPrinter.TextHeight("X") * 1)
        oPrinter.ScaleWidth = oPrinter.ScaleWidth / oPrinter.TextWidth("X")

        Dim x2 As Single = oPrinter.ScaleWidth
        oPrinter.FontName = "Calibri"
        oPrinter.FontSize = 10
        oPrinter.FontBold = True
        ' The header uses fixed rows 0 to 17, with row 1 left blank after the name, and does no
        ' page-break checks. PosY is set only when the item list starts.
        oPrinter.CurrentX = 1
        oPrinter.CurrentY = 0
        oPrinter.Print(oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT))
        oPrinter.FontBold = False

        oPrinter.FontName = "Calibri"
        oPrinter.FontSize = 9

        oPrinter.CurrentX = 1
        oPrinter.CurrentY = 2
        oPrinter.Print("C.U.I.T.: " & oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT))

        oPrinter.CurrentX = 1
        oPrinter.CurrentY = 3
        oPrinter.Print("Ingresos Brutos: " & oTABLA_CUITS.SELECT_NUMERO_INGRESOS_BRUTOS(mDB.REGISTRO_CUIT))

        oPrinter.CurrentX = 1
        oPrinter.CurrentY = 4
        oPrinter.Print(oTABLA_CUITS.SELECT_DOMICILIO(mDB.REGISTRO_CUIT))

        oPrinter.CurrentX = 1
        oPrinter.CurrentY = 5
        oPrinter.Print(oTABLA_CUITS.SELECT_DOMICILIO2(mDB.REGISTRO_CUIT))

        oPrinter.CurrentX = 1
        oPrinter.CurrentY = 6
        oPrinter.Print(oTIPOS_PROVINCIA.SELECT_NOMBRE(oTABLA_CUITS.SELECT_CODIGO_PROVINCIA(mDB.REGISTRO_CUIT)))

        oPrinter.CurrentX = 1
        oPrinter.CurrentY = 7
        oPrinter.Print("Inicio Actividades: " & Format(oTABLA_CUITS.SELECT_FECHA_INICIO_ACTIVIDAD(mDB.REGISTRO_CUIT), "dd/MM/yyyy"))

        oPrinter.CurrentX = 1
        oPrinter.CurrentY = 8
        oPrinter.Print(oTIPOS_CONDICION_IVA_EMPRESA.SELECT_DESCRIPCION(oTABLA_CUITS.SELECT_CONDICION_IVA(mDB.REGISTRO_CUIT)))

        oPrinter.FontName = "Courier New"
        oPrinter.CurrentX = 1
        oPrinter.CurrentY = 9
        oPrinter.Print(New String("-", CInt(oPrinter.ScaleWidth)))
        oPrinter.FontName = "Calibri"


        oPrinter.CurrentX = 1
        oPrinter.CurrentY = 10
        oPrinter.Print("Cod." & oTIPOS_COMPROBANTE.SELECT_TIPO_AFIP(drowVENTAS_FACTURAS("TIPO_COMPROBANTE")) & " - " & oTIPOS_COMPROBANTE.SELECT_DESCRIPCION(drowVENTAS_FACTURAS("TIPO_COMPROBANTE")))

        oPrinter.CurrentX = 1
        oPrinter.CurrentY = 11
        oPrinter.Print("Nº: " & Format(drowVENTAS_FACTURAS("NUMERO1"), "00000") & " - " & Format(drowVENTAS_FACTURAS("NUMERO2"), "00000000"))

        oPrinter.CurrentX = 1
        oPrinter.CurrentY = 12
        oPrinter.Print("Fecha: " & Format(drowVENTAS_FACTURAS("FECHA"), "dd/MM/yyyy"))

        oPrinter.CurrentX = x2 - 14
        oPrinter.CurrentY = 12
        oPrinter.Print("Hora: " & Format(drowVENTAS_FACTURAS("F_ALTA"), "HH:mm:ss"))

        oPrinter.FontName = "Courier New"
        oPrinter.CurrentX = 1
        oPrinter.CurrentY = 13
        oPrinter.Print(New String("-", CInt(oPrinter.ScaleWidth)))
        oPrinter.FontName = "Calibri"

        oPrinter.CurrentX = 1
        oPrinter.CurrentY = 14
        oPrinter.Print("CONSUMIDOR FINAL")

        oPrinter.FontName = "Courier New"
        oPrinter.FontBold = True
        oPrinter.CurrentX = 1
        oPrinter.CurrentY = 15
        oPrinter.Print(New String("-", CInt(oPrinter.ScaleWidth)))
        oPrinter.FontBold = False
        oPrinter.FontName = "Calibri"

        oPrinter.FontBold = True
        oPrinter.CurrentX = 1
        oPrinter.CurrentY = 16
        oPrinter.Print("Cantidad/Precio Unit.")
        oPrinter.CurrentX = 1
        oPrinter.CurrentY = 17
        oPrinter.Print("Descripcion")
        oPrinter.FontBold = False

        ' The cursor starts at the last heading row, so the first item prints on row 18.
        PosY = 17

        Dim total As Decimal = 0
        For Each I As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMSRow In dtVENTAS_FACTURAS_ITEMS
            PosY += 1
            If PosY > oPrinter.ScaleHeight - 1 Then
                oPrinter.NewPage()
                PosY = 1
            End If
            oPrinter.CurrentX = 1
            oPrinter.CurrentY = PosY
            oPrinter.Print(Format(I.CANTIDAD, mVariablesGlobales.FORMATO_CANTIDAD) & "/" & Format(I.PRECIO - (I.IMPORTE_BONIFICACION / I.CANTIDAD), mVariablesGlobales.FORMATO_PRECIO))

            PosY += 1
            If PosY > oPrinter.ScaleHeight - 1 Then
                oPrinter.NewPage()
                PosY = 1
            End If
            oPrinter.CurrentX = 1
            oPrinter.CurrentY = PosY
            oPrinter.Print(Microsoft.VisualBasic.Left(I.DESCRIPCION, 16))

            oPrinter.CurrentX = x2 - 11
            oPrinter.CurrentY = PosY
            ' The amount is right-aligned in the last 11 columns on the description line, using
            ' the same bonus-adjusted price as the unit price above.
            oPrinter.Print(Microsoft.VisualBasic.Right(New String(" ", 11) & Format(Redondeo((I.CANTIDAD) * (I.PRECIO - (I.IMPORTE_BONIFICACION / I.CANTIDAD)), 2), "###,###,##0.00"), 11))

            total += Redondeo((I.CANTIDAD) * (I.PRECIO - (I.IMPORTE_BONIFICACION / I.CANTIDAD)), 2)
        Next

        PosY = PosY + 2
        If PosY > oPrinter.ScaleHeight - 1 Then
            oPrinter.NewPage()
            PosY = 1
        End If
        oPrinter.CurrentX = 1
        oPrinter.CurrentY = PosY
        ' Label and amount print on separate lines. The amount is the rounded item sum, with no
        ' taxes or discount added or subtracted.
        oPrinter.Print("IMPORTE TOTAL :")


        PosY += 1
        If PosY > oPrinter.ScaleHeight - 1 Then
            oPrinter.NewPage()
            PosY = 1
        End If
        oPrinter.CurrentX = 1
        oPrinter.CurrentY = PosY
        oPrinter.Print("$ " & Format(total, "###,###,##0.00"))

        PosY += 1
        If PosY > oPrinter.ScaleHeight - 1 Then
            oPrinter.NewPage()
            PosY = 1
        End If
        'Pagos
        Pagos()

        PosY += 2
        If PosY > oPrinter.ScaleHeight - 1 Then
            oPrinter.NewPage()
            PosY = 1
        End If
        oPrinter.CurrentX = 1
        oPrinter.CurrentY = PosY
        oPrinter.Print("")


        PosY += 1
        If PosY > oPrinter.ScaleHeight - 1 Then
            oPrinter.NewPage()
            PosY = 1
        End If
        oPrinter.CurrentX = 1
        oPrinter.CurrentY = PosY
        oPrinter.Print("CAE Nº: " & drowVENTAS_FACTURAS("NUMERO_CAEI").ToString)
        PosY += 1
        If PosY > oPrinter.ScaleHeight - 1 Then
            oPrinter.NewPage()
            PosY = 1
        End If
        oPrinter.CurrentX = 1
        oPrinter.CurrentY = PosY
        oPrinter.Print("CAE VENCE : " & Format(drowVENTAS_FACTURAS("FECHA_VENCE_CAEI"), "dd/MM/yyyy"))

        PosY += 1
        If PosY > oPrinter.ScaleHeight - 1 Then
            oPrinter.NewPage()
            PosY = 1
        End If

        'Código QR

        Dim tipoComprobante As Short = drowVENTAS_FACTURAS("TIPO_COMPROBANTE")
        ' These locals hold the voucher type, its AFIP code, the CAE number and its expiry. The QR
        ' call below reads the same columns from the header row directly.
        Dim codigoComprobante = oTIPOS_COMPROBANTE.SELECT_TIPO_AFIP(drowVENTAS_FACTURAS("TIPO_COMPROBANTE"))
        Dim numeroCAI As String = drowVENTAS_FACTURAS("NUMERO_CAEI").ToString
        Dim fechaVencimientoCAI As Date = drowVENTAS_FACTURAS("FECHA_VENCE_CAEI")


        Dim codigoqr As String = oQr_imagen.CadenaQr(1, drowVENTAS_FACTURAS("FECHA"), oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT), drowVENTAS_FACTURAS("NUMERO1"), oTIPOS_COMPROBANTE.SELECT_TIPO_AFIP(drowVENTAS_FACTURAS("TIPO_COMPROBANTE")), drowVENTAS_FACTURAS("NUMERO2"), drowVENTAS_FACTURAS("IMPORTE_TOTAL"), oTIPOS_MONEDA.SELECT_CODIGO_AFIP(drowVENTAS_FACTURAS("TIPO_MONEDA")), drowVENTAS_FACTURAS("COTIZACION_MONEDA"), oTIPOS_DOCUMENTO.SELECT_TIPO_AFIP(drowVENTAS_FACTURAS("TIPO_DOCUMENTO")), IIf(drowVENTAS_FACTURAS("NUMERO_DOCUMENTO") IsNot System.DBNull.Value, drowVENTAS_FACTURAS("NUMERO_DOCUMENTO").ToString, "0").ToString(), "E", drowVENTAS_FACTURAS("NUMERO_CAEI").ToString)
        Dim bitmapQR As Bitmap = oQr_encoder.BitmapQR(System.Convert.ToBase64String(System.Text.Encoding.UTF8.GetBytes(codigoqr)), 9)
        ' The QR is fixed at 20 columns by 5 lines at the left margin, and the cursor then moves 6
        ' lines past its top.
        oPrinter.PaintPicture(bitmapQR, 0, PosY, 20, 5, 0, 0, Single.NaN, Single.NaN)

        PosY = PosY + 6
        If PosY > oPrinter.ScaleHeight - 1 Then
            oPrinter.NewPage()
            PosY = 1
        End If
        oPrinter.CurrentX = 1
        oPrinter.CurrentY = PosY
        ' Prints a single '.' one line below the QR area before the job is closed.
        oPrinter.Print(".")

        ' Exact comparison with no tolerance. total is a sum of values rounded to 2 decimals, so a
        ' stored IMPORTE_TOTAL of 100.00 against a sum of 99.99 cancels the job.
        If total <> CDec(drowVENTAS_FACTURAS("IMPORTE_TOTAL")) Then
            oMessageBox.MostrarError("Error por diferencia de sumas TOTAL COMPROBANTE " & drowVENTAS_FACTURAS("IMPORTE_TOTAL").ToString & " contra suma " & total.ToString, "MOVIMIENTOS > FACTURACION > Imprimir factura electrónica A")
            oPrinter.KillDoc()
        Else
            oPrinter.EndDoc()
        End If
        bitmapQR.Dispose()
    End Sub

    ''' <summary>
    ''' Prints the payment block at the shared cursor using the shared printer and header row, so it
    ''' runs correctly only from a layout after oPrinter and PosY are set. Each imputation takes two
    ''' lines after a blank one: its DETALLE, then IMPORTE_DEBE × TIPO_CAMBIO. For example, 10 × 850
    ''' prints $ 8,500.00.
    ''' </summary>
    Private Shared Sub Pagos()


        For i As Integer = 0 To dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.Count - 1


            Dim registro As DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONESRow
            registro = dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES(i)

            PosY += 2
            If PosY > oPrinter.ScaleHeight - 1 Then
                oPrinter.NewPage()
                PosY = 1
            End If
            oPrinter.CurrentX = 1
            oPrinter.CurrentY = PosY
            oPrinter.Print(registro.DETALLE & " :")

            PosY += 1
            If PosY > oPrinter.ScaleHeight - 1 Then
                oPrinter.NewPage()
                PosY = 1
            End If
            oPrinter.CurrentX = 1
            oPrinter.CurrentY = PosY
            oPrinter.Print("$ " & Format(((registro.IMPORTE_DEBE) * (registro.TIPO_CAMBIO)), "#,###,###,###,##0.00"))

        Next

        ' When CONDICION_VENTA is 2, adds the company's legend from
        ' SELECT_LEYENDA_VENTA_CUENTA_CORRIENTE and, on the next line, IMPORTE_TOTAL −
        ' IMPORTE_OTROS_CREDITOS − IMPORTE_CONTADO. For example, 1000 − 200 − 300 prints $ 500.00.
        If CByte(drowVENTAS_FACTURAS("CONDICION_VENTA")) = 2 Then

            PosY += 2
            If PosY > oPrinter.ScaleHeight - 1 Then
                oPrinter.NewPage()
                PosY = 1
            End If
            oPrinter.CurrentX = 1
            oPrinter.CurrentY = PosY

            oPrinter.Print(oTABLA_CUITS.SELECT_LEYENDA_VENTA_CUENTA_CORRIENTE(mDB.REGISTRO_CUIT))
            PosY += 1
            If PosY > oPrinter.ScaleHeight - 1 Then
                oPrinter.NewPage()
                PosY = 1
            End If
            oPrinter.CurrentX = 1
            oPrinter.CurrentY = PosY
            oPrinter.Print("$ " & Format(CDec(drowVENTAS_FACTURAS("IMPORTE_TOTAL")) - CDec(drowVENTAS_FACTURAS("IMPORTE_OTROS_CREDITOS")) - CDec(drowVENTAS_FACTURAS("IMPORTE_CONTADO")), "#,###,###,###,##0.00"))


        End If

    End Sub

End Class
