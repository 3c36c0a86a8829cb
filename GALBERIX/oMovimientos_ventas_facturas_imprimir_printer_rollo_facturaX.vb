' Prints a sales invoice as a ticket on a named roll printer, and shows a current-account sale
' receipt through a Crystal report. For the ticket, Imprimir loads the invoice header, items,
' taxes and the treasury imputations linked to the invoice into shared fields. ImprimeTiqueX then
' draws the ticket row by row and calls Pagos for the payment lines, and both read and advance the
' shared PosY cursor. The ticket job is ended only when the summed item lines match the stored
' invoice total within 0.1; otherwise it is cancelled. The report class fills two copies of the
' invoice row, adds barcode fields to each, and shows the layout for letter A or B in a modal
' viewer.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Mensajes_Pantalla.oMessageBox
Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT.DataSetVENTAS_FACTURAS
Imports Fenix_Datos_GT.mVariablesGlobales
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6
Imports Fenix_Datos_GT.DataSetASIENTOS_TESORERIA
Imports Fenix_Facturacion_Electronica
Imports ZenlaNix
Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' All state is Shared, so one print at a time: a second call overwrites the invoice rows, the
''' printer and the cursor used by the first.
''' </summary>
Class oMovimientos_ventas_facturas_imprimir_printer_rollo_facturaX
    ''' <summary>
    ''' Printer chosen by ImprimeTiqueX; Imprimir's handler uses it to cancel the job after a
    ''' failure.
    ''' </summary>
    Private Shared oPrinter As Printer
    Private Shared dtItems As DataTable
    ''' <summary>
    ''' First row of dtVENTAS_FACTURAS, set by Imprimir; ImprimeTiqueX and Pagos read the header
    ''' fields from it, so Imprimir must run before either of them.
    ''' </summary>
    Private Shared drowVENTAS_FACTURAS As DataRow

    Private Shared dtVENTAS_FACTURAS As DataTable
    Private Shared dtVENTAS_FACTURAS_ITEMS As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMSDataTable
    Private Shared dtVENTAS_FACTURAS_IMPUESTOS As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOSDataTable
    Private Shared dsASIENTOS_TESORERIA As DataSetASIENTOS_TESORERIA
    ''' <summary>
    ''' Current row on the page, in text-line units once ImprimeTiqueX rescales the printer;
    ''' ImprimeTiqueX and Pagos each add to it before printing and reset it to 0 after every
    ''' NewPage.
    ''' </summary>
    Private Shared PosY As Single

    'Agregado 12/7/2014
    Public Shared Sub ImprimirTiqueRolloConEncabezadoRolloAncho(ByVal numero_local As Byte, ByVal registro As Integer, ByVal PrinterName As String)
        ' True selects the header with logo and company data.
        Imprimir(numero_local, registro, True, PrinterName)
    End Sub
    Public Shared Sub ImprimirTiqueRolloAnchoSinMebrete(ByVal numero_local As Byte, ByVal registro As Integer, ByVal PrinterName As String)
        ' False skips the logo and company block, so the ticket starts at the invoice number.
        Imprimir(numero_local, registro, False, PrinterName)
    End Sub
    ''' <summary>
    ''' Loads every table the ticket needs into the shared fields and only then prints, so
    ''' ImprimeTiqueX and Pagos find the data already in place.
    ''' </summary>
    Private Shared Sub Imprimir(ByVal numero_local As Byte, ByVal registro As Integer, ByVal membrete As Boolean, ByVal PrinterName As String)

        dtVENTAS_FACTURAS = New DataTable
        dtVENTAS_FACTURAS_ITEMS = New DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMSDataTable
        dtVENTAS_FACTURAS_IMPUESTOS = New DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOSDataTable
        dsASIENTOS_TESORERIA = New DataSetASIENTOS_TESORERIA

        Using da As New SqlClient.SqlDataAdapter("SELECT * FROM VENTAS_FACTURAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", CADENA_CONEXION_SQLSERVER)
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
            da.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", numero_local)
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO", registro)
            da.Fill(dtVENTAS_FACTURAS)
        End Using
        Using da As New SqlClient.SqlDataAdapter("SELECT * FROM VENTAS_FACTURAS_ITEMS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", CADENA_CONEXION_SQLSERVER)
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
            da.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", numero_local)
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO", registro)
            da.Fill(dtVENTAS_FACTURAS_ITEMS)
        End Using
        Using da As New SqlClient.SqlDataAdapter("SELECT * FROM VENTAS_FACTURAS_IMPUESTOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", CADENA_CONEXION_SQLSERVER)
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
            da.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", numero_local)
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO", registro)
            da.Fill(dtVENTAS_FACTURAS_IMPUESTOS)
        End Using

        ' With no matching invoice this throws before the Try, so the error goes to the caller and
        ' no message is shown.
        drowVENTAS_FACTURAS = dtVENTAS_FACTURAS.Rows(0)

        ' The treasury entry has its own local and record numbers, looked up from the invoice's
        ' pair; the imputation query below filters by these, not by the invoice keys.
        Dim score As Byte = oASIENTOS_TESORERIA.SELECT_NUMERO_LOCAL(TiposMovimientosTesoreriaENUM.VENTAS_FACTURAS, numero_local, registro)
        Dim sreg As Integer = oASIENTOS_TESORERIA.SELECT_REGISTRO(TiposMovimientosTesoreriaENUM.VENTAS_FACTURAS, numero_local, registro)
        Using da As New SqlClient.SqlDataAdapter("SELECT * " & _
            "FROM ASIENTOS_TESORERIA_IMPUTACIONES " & _
            "WHERE ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT = @REGISTRO_CUIT" & _
            " AND ASIENTOS_TESORERIA_IMPUTACIONES.NUMERO_LOCAL = @NUMERO_LOCAL" & _
            " AND ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO = @REGISTRO", CADENA_CONEXION_SQLSERVER)
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
            da.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", score)
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO", sreg)
            da.Fill(dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES)
        End Using
        ' Only printing is inside the Try; a failure shows the message and cancels any job already
        ' begun, so no partial ticket is sent.
        Try
            ImprimeTiqueX(numero_local, registro, membrete, PrinterName)


        Catch ex As Exception
            MostrarExepcion("El comprobante no pudo imprimirse.", "MOVIMIENTOS > VENTAS > FACTURAS > IMPRIMIR > FE FORMATO TIQUE > Imprimir", ex, Nothing)
            If oPrinter IsNot Nothing Then oPrinter.KillDoc()
        End Try
    End Sub

    ''' <summary>
    ''' Public, but it reads drowVENTAS_FACTURAS, dtVENTAS_FACTURAS_ITEMS and dsASIENTOS_TESORERIA,
    ''' which only Imprimir fills. Called alone, it uses whatever an earlier Imprimir call left
    ''' there.
    ''' </summary>
    Public Shared Sub ImprimeTiqueX(ByVal numero_local As Byte, ByVal registro As Integer, ByVal membrete As Boolean, ByVal PrinterName As String)

        Dim oImagen As Image
        ' A missing logo file is not an error; the header is then printed without a picture.
        If IO.File.Exists(oConfiguracionLocalEmpresa.PATH_LOGO_COMPROBANTES) Then
            oImagen = Image.FromFile(oConfiguracionLocalEmpresa.PATH_LOGO_COMPROBANTES)
        Else
            oImagen = Nothing
        End If

        dtItems = New DataTable
        Using oda As New SqlClient.SqlDataAdapter("SELECT * FROM VENTAS_FACTURAS_ITEMS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", CADENA_CONEXION_SQLSERVER)
            oda.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
            oda.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", numero_local)
            oda.SelectCommand.Parameters.AddWithValue("@REGISTRO", registro)
            oda.Fill(dtItems)
        End Using

        ' Match is by exact DeviceName; when none matches, the logo is released and the exception
        ' goes to Imprimir's handler.
        oPrinter = Nothing
        For Each oPrint As Printer In Printers
            If oPrint.DeviceName = PrinterName Then
                oPrinter = oPrint
                Exit For
            End If
        Next
        If oPrinter Is Nothing Then
            If Not oImagen Is Nothing Then oImagen.Dispose()
            Throw New InvalidOperationException("No se encontró la impresora " & PrinterName)
        End If


        oPrinter.Height = 118940

        oPrinter.FontName = "Calibri"

        oPrinter.FontSize = 8
        'esto es para saber el alto de un renglon 
        Dim PosY3 As Single = oPrinter.ScaleWidth / oPrinter.TextHeight("X")

        ' From here one vertical unit is one text line and one horizontal unit is one character
        ' width of "X" at Calibri 8, so CurrentY counts rows and ancho counts characters.
        oPrinter.ScaleHeight = oPrinter.ScaleHeight / (oPrinter.TextHeight("X") * 1)
        oPrinter.ScaleWidth = oPrinter.ScaleWidth / oPrinter.TextWidth("X")
        Dim ancho As Single = oPrinter.ScaleWidth

        PosY = 0
        If membrete = True Then
            If Not oImagen Is Nothing Then
                ' Left edge at width/2 - width/4 = width/4 with width/2 as picture width centres
                ' it. If the paper is 40 line heights wide, the logo takes 20 rows and the text
                ' starts at row 21.
                oPrinter.PaintPicture(oImagen, oPrinter.ScaleWidth / 2 - (oPrinter.ScaleWidth / 2) / 2, PosY, oPrinter.ScaleWidth / 2, PosY3 / 2, 0, 0)
                PosY = PosY3 / 2 + 1
            End If
            oPrinter.FontBold = True
            oPrinter.CurrentX = 1
            oPrinter.CurrentY = PosY
            oPrinter.Print(oTABLA_CUITS.SELECT_NOMBRE(REGISTRO_CUIT))

            oPrinter.FontBold = False
            PosY += 1
            oPrinter.CurrentX = 1
            oPrinter.CurrentY = PosY
            oPrinter.Print("C.U.I.T.: " & oTABLA_CUITS.SELECT_CUIT(REGISTRO_CUIT))

            PosY += 1
            oPrinter.CurrentX = 1
            oPrinter.CurrentY = PosY
            oPrinter.Print(oTABLA_CUITS.SELECT_DOMICILIO(REGISTRO_CUIT))


            PosY += 1
            oPrinter.CurrentX = 1
            oPrinter.CurrentY = PosY
            oPrinter.Print(oTABLA_CUITS.SELECT_DOMICILIO2(REGISTRO_CUIT))
            PosY += 1
            oPrinter.CurrentX = 1
            oPrinter.CurrentY = PosY
            oPrinter.Print(oTIPOS_PROVINCIA.SELECT_NOMBRE(oTABLA_CUITS.SELECT_CODIGO_PROVINCIA(REGISTRO_CUIT)))
            PosY += 1
            oPrinter.CurrentX = 1
            oPrinter.CurrentY = PosY
            ' The ScaleWidth value sets the dash count, so the rule spans the full roll width in
            ' characters.
            oPrinter.Print(New String("-", oPrinter.ScaleWidth))
        End If
        PosY += 1
        oPrinter.CurrentX = 1
        oPrinter.CurrentY = PosY
        ' Point of sale padded to 5 digits and number to 8, e.g. 3 and 1234 give "00003 -
        ' 00001234".
        oPrinter.Print("Nº CPTE: " & Microsoft.VisualBasic.Format(CInt(drowVENTAS_FACTURAS("NUMERO1")), "00000") & " - " & Microsoft.VisualBasic.Format(CInt(drowVENTAS_FACTURAS("NUMERO2")), "00000000"))

        PosY += 1
        oPrinter.CurrentX = 1
        oPrinter.CurrentY = PosY
        oPrinter.Print("Fecha: " & Microsoft.VisualBasic.Format(CDate(drowVENTAS_FACTURAS("FECHA")), "dd/MM/yyyy"))

        ' Right-aligns the time on the same row as the date by starting it one text width before
        ' the right edge.
        oPrinter.CurrentX = ancho - oPrinter.TextWidth("Hora: " & Microsoft.VisualBasic.Format(CDate(drowVENTAS_FACTURAS("F_ALTA")), "HH:mm:ss"))
        oPrinter.CurrentY = PosY
        oPrinter.Print("Hora: " & Microsoft.VisualBasic.Format(CDate(drowVENTAS_FACTURAS("F_ALTA")), "HH:mm:ss"))

        PosY += 1
        oPrinter.CurrentX = 1
        oPrinter.CurrentY = PosY
        oPrinter.Print(drowVENTAS_FACTURAS("NOMBRE"))
        PosY += 1
        oPrinter.CurrentX = 1
        oPrinter.CurrentY = PosY
        oPrinter.Print(oTIPOS_DOCUMENTO.SELECT_DESCRIPCION(CShort(drowVENTAS_FACTURAS("TIPO_DOCUMENTO"))) & " " & drowVENTAS_FACTURAS("NUMERO_DOCUMENTO").ToString)


        PosY += 1
        oPrinter.CurrentX = 1
        oPrinter.CurrentY = PosY
        oPrinter.Print(New String("-", oPrinter.ScaleWidth))

        PosY += 1
        oPrinter.FontBold = True
        oPrinter.CurrentX = 1
        oPrinter.CurrentY = PosY
        oPrinter.Print("Cantidad/Precio Unit.")
        PosY += 1
        oPrinter.CurrentX = 1
        oPrinter.CurrentY = PosY
        oPrinter.Print("Descripcion")
        PosY += 1
        oPrinter.FontBold = False


        Dim totalitems As Decimal = 0
        ' Each item takes two rows, so a new page starts when two more rows would pass the bottom.
        For inx As Integer = 0 To dtVENTAS_FACTURAS_ITEMS.Count - 1
            Dim drow As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMSRow = dtVENTAS_FACTURAS_ITEMS.Item(inx)

            If PosY + 2 > oPrinter.ScaleHeight Then
                oPrinter.NewPage()
                PosY = 0
            End If
            PosY += 1
            oPrinter.CurrentX = 1
            oPrinter.CurrentY = PosY
            ' Unit price is net of the line bonus spread per unit: CANTIDAD 2, PRECIO 100,
            ' IMPORTE_BONIFICACION 10 prints 95.
            oPrinter.Print(Microsoft.VisualBasic.Format(drow.CANTIDAD, FORMATO_CANTIDAD) & "/" & Microsoft.VisualBasic.Format(drow.PRECIO - (drow.IMPORTE_BONIFICACION / drow.CANTIDAD), FORMATO_PRECIO))
            PosY += 1
            oPrinter.CurrentX = 1
            oPrinter.CurrentY = PosY
            ' Description is cut to 16 characters so it does not run into the amount column.
            oPrinter.Print(Microsoft.VisualBasic.Left(drow.DESCRIPCION, 16))
            oPrinter.CurrentX = ancho - 11
            oPrinter.CurrentY = PosY
            ' Amount right-aligned in an 11-character column at the right edge: padding with 11
            ' spaces and keeping the last 11 characters. For the example above the column shows "
            ' 190.00".
            oPrinter.Print(Microsoft.VisualBasic.Right(New String(" ", 11) & Microsoft.VisualBasic.Format(Redondeo(drow.CANTIDAD * (drow.PRECIO - (drow.IMPORTE_BONIFICACION / drow.CANTIDAD)), 2), "###,###,##0.00"), 11))

            'calculo  total de items     
            totalitems += Redondeo(drow.CANTIDAD * (drow.PRECIO - (drow.IMPORTE_BONIFICACION / drow.CANTIDAD)), 2)

        Next

        'calculo el total de descuento
        Dim TotalDescuento As Decimal = 0
        For inx As Integer = 0 To dtVENTAS_FACTURAS_ITEMS.Count - 1
            Dim drow As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMSRow = dtVENTAS_FACTURAS_ITEMS.Item(inx)
            ' Each item's discount is grossed up by its VAT rate: 10 at 21% adds 12.10.
            TotalDescuento += drow.IMPORTE_DESCUENTO * (100 + drow.PORCENTAJE_IVA) / 100
        Next


        ' Zero prints nothing; a positive sum prints as DESCUENTO and a negative sum as a RECARGO
        ' shown positive.
        If TotalDescuento <> 0 Then
            If PosY + 1 > oPrinter.ScaleHeight Then
                oPrinter.NewPage()
                PosY = 0
            End If
            PosY += 1
            If TotalDescuento > 0 Then
                oPrinter.CurrentX = 1
                oPrinter.CurrentY = PosY
                oPrinter.Print("DESCUENTO: $ " & Microsoft.VisualBasic.Format(Redondeo(TotalDescuento, 2), "###,###,##0.00"))
            Else
                oPrinter.CurrentX = 1
                oPrinter.CurrentY = PosY
                oPrinter.Print("RECARGO: $ " & Microsoft.VisualBasic.Format(Redondeo(TotalDescuento * -1, 2), "###,###,##0.00"))
            End If
        End If

        If PosY + 2 > oPrinter.ScaleHeight Then
            oPrinter.NewPage()
            PosY = 0
        End If
        PosY += 2

        oPrinter.CurrentX = 1
        oPrinter.CurrentY = PosY
        ' The total is the line amounts minus the grossed-up discount; a surcharge (negative)
        ' therefore raises it.
        oPrinter.Print("TOTAL: $ " & Microsoft.VisualBasic.Format(totalitems - TotalDescuento, "###,###,##0.00"))

        If PosY + 1 > oPrinter.ScaleHeight Then
            oPrinter.NewPage()
            PosY = 0
        End If
        PosY += 1

        ' Pagos continues from the current PosY and leaves it after its last line.
        Pagos()

        ' When the cursor ends within two rows of the page bottom, a single dot is printed four
        ' rows further down.
        If PosY + 2 >= oPrinter.ScaleHeight Then
            PosY += 4
            oPrinter.CurrentX = 1
            oPrinter.CurrentY = PosY
            oPrinter.Print(".")
        End If


        'Control de sumas
        If Math.Abs(totalitems - TotalDescuento - CDec(drowVENTAS_FACTURAS("IMPORTE_TOTAL"))) > 0.1 Then
            MostrarError("Error por diferencia de sumas TOTAL COMPROBANTE " & drowVENTAS_FACTURAS("IMPORTE_TOTAL").ToString & " contra suma " & (totalitems - TotalDescuento).ToString, "MOVIMIENTOS > FACTURACION > Imprimir factura electrónica A", "", Nothing)
            oPrinter.KillDoc()
        Else
            oPrinter.EndDoc()
        End If
        ' Logo released only on this normal path; the exception path does not reach it.
        If Not oImagen Is Nothing Then oImagen.Dispose()

    End Sub

    ''' <summary>
    ''' Appends payment lines after the total, using the shared invoice row, imputations and cursor
    ''' that Imprimir and ImprimeTiqueX set.
    ''' </summary>
    Private Shared Sub Pagos()

        'asientos imputaciones ---------------------------------------------------------------
        For inx As Integer = 0 To dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.Count - 1
            Dim drow As DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONESRow = dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES(inx)
            ' Each imputation needs a blank row plus two text rows, hence the check for three
            ' rows.
            If PosY + 3 > oPrinter.ScaleHeight Then
                oPrinter.NewPage()
                PosY = 0
            End If
            PosY += 2
            oPrinter.CurrentX = 1
            oPrinter.CurrentY = PosY
            oPrinter.Print(drow.DETALLE & " :")
            PosY += 1
            oPrinter.CurrentX = 1
            oPrinter.CurrentY = PosY
            ' Amount shown in local currency: IMPORTE_DEBE 100 at TIPO_CAMBIO 1 prints "$ 100.00".
            oPrinter.Print("$ " & Microsoft.VisualBasic.Format(drow.IMPORTE_DEBE * drow.TIPO_CAMBIO, "#,###,###,###,##0.00"))
        Next
        'fin imputaciones ---------------------------------------------------------------

        'condicion: cta. cte. ---------------------------------------------------------------
        If CByte(drowVENTAS_FACTURAS("CONDICION_VENTA")) = oLISTAS.EnumCondicionVenta.CuentaCorriente Then
            If PosY + 3 > oPrinter.ScaleHeight Then
                oPrinter.NewPage()
                PosY = 0
            End If
            PosY += 2
            oPrinter.CurrentX = 1
            oPrinter.CurrentY = PosY
            oPrinter.Print(oTABLA_CUITS.SELECT_LEYENDA_VENTA_CUENTA_CORRIENTE(REGISTRO_CUIT))
            PosY += 1
            oPrinter.CurrentX = 1
            oPrinter.CurrentY = PosY
            ' Balance left on account is total minus other credits minus cash: 1000 - 200 - 300
            ' prints "$ 500.00".
            oPrinter.Print("$ " & Microsoft.VisualBasic.Format(CDec(drowVENTAS_FACTURAS("IMPORTE_TOTAL")) - CDec(drowVENTAS_FACTURAS("IMPORTE_OTROS_CREDITOS")) - CDec(drowVENTAS_FACTURAS("IMPORTE_CONTADO")), "#,###,###,###,##0.00"))
        End If
        'fin cta. cte. ---------------------------------------------------------------

    End Sub

End Class

''' <summary>
''' Builds the data for the current-account receipt and shows it in a Crystal report viewer.
''' </summary>
Public Class oMovimientos_ventas_facturas_imprimir_crystal_comprobante_ctacte

    Public Shared Sub Imprimir(ByVal numero_local As Byte, ByVal registro As Integer)

        Dim tipo_comprobante As Short
        Dim descripcion As String 'DESCRIPCION DE LA PROXIMA FACTURA
        Dim numero_comprobante As String 'NUMERO DE LA PROXIMA FACTURA
        Dim fecha_proximo_vencimiento As Date

        Dim codigo_barra_mas_digito As String
        Dim codigo_barra_codificado_digito As String

        'ds
        Dim ds As New DataSetMovimientos_ventas_facturas_imprimir_factura_electronica
        Dim rpt As ReportDocument

        Using cn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER)
            cn.Open()

            Using cm As New SqlClient.SqlCommand("SELECT * FROM VENTAS_FACTURAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT" & _
            " AND NUMERO_LOCAL = @NUMERO_LOCAL" & _
            " AND REGISTRO = @REGISTRO", cn)
                cm.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                cm.Parameters.AddWithValue("@NUMERO_LOCAL", numero_local)
                cm.Parameters.AddWithValue("@REGISTRO", registro)

                ' Read is not checked; with no matching invoice the Item access below throws.
                Dim dr As SqlClient.SqlDataReader = cm.ExecuteReader
                dr.Read()

                tipo_comprobante = CType(dr.Item("TIPO_COMPROBANTE"), Short)
                descripcion = oTIPOS_COMPROBANTE.SELECT_TIPO_AFIP(CType(dr.Item("tipo_comprobante"), Short))
                Dim signo_comprobante As Integer = oTIPOS_COMPROBANTE.SELECT_SIGNO(tipo_comprobante)
                Dim letra As String = dr.Item("letra").ToString 'Aqui no puede estar la LETRA de la AFIP es el tipo de comprobante
                numero_comprobante = CType(dr.Item("NUMERO1"), Integer)
                fecha_proximo_vencimiento = Nothing

                ' The barcode text and its encoded form are computed once here and copied into
                ' both copy rows below.
                codigo_barra_mas_digito = "" & CODIGO_BARRAS_FE_VERIFICADOR("")
                codigo_barra_codificado_digito = oBarcode.Codificado20F5(codigo_barra_mas_digito)


                ' The reader must be closed before the adapters below run commands on the same
                ' connection, as ADO.NET allows one open reader per connection by default.
                dr.Close()
            End Using

            Using da As New SqlClient.SqlDataAdapter("SELECT *, 1 AS COPIA FROM VENTAS_FACTURAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT" & _
                                                        " AND NUMERO_LOCAL = @NUMERO_LOCAL" & _
                                                        " AND REGISTRO = @REGISTRO", cn)
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                da.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", numero_local)
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO", registro)
                ' COPIA 1 marks the first copy; Rows.Count - 1 targets the row this Fill just
                ' added, which has no barcode columns from the database.
                da.Fill(ds.COPIAS_VENTAS_FACTURAS)
                ds.COPIAS_VENTAS_FACTURAS.Rows(ds.COPIAS_VENTAS_FACTURAS.Rows.Count - 1).Item("codigo_barra_mas_digito") = codigo_barra_mas_digito
                ds.COPIAS_VENTAS_FACTURAS.Rows(ds.COPIAS_VENTAS_FACTURAS.Rows.Count - 1).Item("codigo_barra_codificado") = codigo_barra_codificado_digito
            End Using


            ' Se duplica la tupa para imprimir la copia
            Using da As New SqlClient.SqlDataAdapter("SELECT *, 2 AS COPIA FROM VENTAS_FACTURAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT" & _
                                                        " AND NUMERO_LOCAL = @NUMERO_LOCAL" & _
                                                        " AND REGISTRO = @REGISTRO", cn)
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                da.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", numero_local)
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO", registro)
                ' The same invoice row again with COPIA 2, so the report prints two copies from
                ' two rows.
                da.Fill(ds.COPIAS_VENTAS_FACTURAS)
                ds.COPIAS_VENTAS_FACTURAS.Rows(ds.COPIAS_VENTAS_FACTURAS.Rows.Count - 1).Item("codigo_barra_mas_digito") = codigo_barra_mas_digito
                ds.COPIAS_VENTAS_FACTURAS.Rows(ds.COPIAS_VENTAS_FACTURAS.Rows.Count - 1).Item("codigo_barra_codificado") = codigo_barra_codificado_digito
            End Using

        End Using

        'DESENTROLLO SEGUN LA LETRA A o B 
        rpt = Nothing
        'A o B
        If oVENTAS_FACTURAS.SELECT_LETRA(numero_local, registro) = "A" Then
            rpt = New crConstancia_venta_venta_cuenta_corrienteA
        Else
            rpt = New crConstancia_venta_venta_cuenta_corrienteB
        End If

        rpt.Refresh()
        ' The report reads the in-memory table filled above instead of querying for it.
        rpt.Database.Tables("COPIAS_VENTAS_FACTURAS").SetDataSource(ds.Tables("COPIAS_VENTAS_FACTURAS"))

        'SI PUEDO CONECTAR CON EL SERVIDOR
        rpt.DataSourceConnections(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
        rpt.DataSourceConnections(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)
        rpt.VerifyDatabase()

        ' The total is read again from the database and converted to words in upper case.
        rpt.SetParameterValue("MONTO_LETRAS", Module2.MontoLetras(oVENTAS_FACTURAS.SELECT_IMPORTE_TOTAL(numero_local, registro)).ToUpper)
        rpt.SetParameterValue("INCLUIR_DETALLE", True)
        rpt.SetParameterValue("DECIMALES_PRECIO", DECIMALES_PRECIO)
        rpt.SetParameterValue("DECIMALES_CANTIDAD", DECIMALES_CANTIDAD)

        frmReportesViewer.crv.ReportSource = rpt
        frmReportesViewer.Text = "CONSTANCIA DE VENTA EN CUENTA CORRIENTE"
        ' Modal: the report and viewer are disposed only after the user closes the window.
        frmReportesViewer.ShowDialog()
        frmReportesViewer.Dispose()
        rpt.Close()
        rpt.Dispose()
    End Sub

End Class
