' Builds the printable electronic invoice for one sale, identified by a local number and a record
' number under the shared REGISTRO_CUIT, and delivers it as a viewer preview, a PDF file,
' fixed-width text files, or an email. ImprimirFacturaElectronicaCrearReport does the main work.
' It reads the VENTAS_FACTURAS row, derives the barcode and QR image path, and fills a typed
' dataset with one row per copy plus the tax lines. It then picks a Crystal report by invoice
' letter and sets its parameters. Imprimir and the three PDF_FE_ methods differ only in the copy
' count they ask for and in what they do with the returned report. GenerarFacturaElectronicaTXT
' reads the same invoice and its items to write three ASCII files and returns their paths, the
' kind of array MAIL_FE sends as attachments.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Fenix_Datos_GT
Imports AlsaTro

''' <summary>
''' Every member is Shared, so the class keeps no per-instance state and callers use it through the
''' class name; every query and lookup is scoped by the module-level REGISTRO_CUIT rather than by a
''' parameter.
''' </summary>
Class oMovimientos_ventas_facturas_imprimir_factura_electronica_crystal_A4
    ''' <summary>Firma que cierra el cuerpo de los correos de factura electrónica.</summary>
    Private Const CONST_FIRMA_MAILS As String = "Este correo fue generado automáticamente; por favor no lo responda."
    ''' <summary>
    ''' Shows the report in the shared viewer form through a modal ShowDialog, which blocks until
    ''' the user closes it. Only after that are the form disposed and the report closed, because the
    ''' viewer needs the report open while it is displayed. PrinterName only becomes the report's
    ''' default printer; printing happens only if the user prints from the viewer.
    ''' </summary>
    Public Shared Sub Imprimir(ByVal numero_local As Byte, ByVal registro As Integer, ByVal copias As Integer, ByVal PrinterName As String)

        Dim reporte As ReportDocument = ImprimirFacturaElectronicaCrearReport(numero_local, registro, copias, PrinterName)
        frmReportesViewer.crv.ReportSource = reporte
        frmReportesViewer.Text = "FACTURA ELECTRÓNICA"
        frmReportesViewer.ShowDialog()
        frmReportesViewer.Dispose()
        reporte.Close()

    End Sub

    ''' <summary>
    ''' Returns a configured ReportDocument for one invoice. The steps run in a fixed order on one
    ''' open connection: read the header, build the delivery-note text, add one dataset row per
    ''' copy, then add and sign the tax rows. The connection closes before the QR path and report
    ''' setup, which use only values already read. copias decides how many copy rows exist; the
    ''' report later hides copy 3 unless triplicate printing is enabled for the CUIT. The caller
    ''' owns the returned report and must Close it.
    ''' </summary>
    Public Shared Function ImprimirFacturaElectronicaCrearReport(ByVal numero_local As Byte, ByVal registro As Integer, ByVal copias As Integer, ByVal PrinterName As String) As ReportDocument
        Dim Fecha As Date
        Dim Numero1 As Integer
        Dim TIPO_COMPROBANTE As Short
        Dim TIPO_COMPROBANTE_AFIP As Integer
        Dim TIPO_DOCUMENTO_AFIP As Integer

        Dim NUMERO_DOCUMENTO_CLIENTE As Long

        ' Fixed text passed as one of the QR image path arguments; nothing in this method changes
        ' it.
        Dim TextoE_O_I As String = "E"

        ' Multiplier returned by oTIPOS_COMPROBANTE.SELECT_SIGNO for the invoice type; every tax
        ' amount in the dataset is multiplied by it at the end of the database block.
        Dim EMISOR_RECEPTOR_SIGNO As Integer

        Dim letra As String

        Dim PUNTO_VENTA_AFIP As Integer
        Dim NUMERO_COMPROBANTE_AFIP As Integer

        Dim Importe_Total As Decimal

        Dim Cotizacion_Moneda As Decimal
        Dim numero_caei As String
        Dim fecha_vence_caei As Date

        Dim CODIGO_DE_BARRAS As String
        Dim CODIGO_DE_BARRA_MAS_DIGITO As String
        Dim CODIGO_DE_BARRA_CODIFICADO As String

        Dim REMITOS As String

        Dim DsMovimientos_ventas_facturas_imprimir_factura_electronica As New DataSetMovimientos_ventas_facturas_imprimir_factura_electronica
        Dim imageURL As String

        Dim reporte As ReportDocument

        ' All reads in this method share this connection. Each reader is closed before the next
        ' command runs on it, which a connection without multiple active result sets requires.
        Using conexion As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER())

            conexion.Open()

            Using Comando_SELECT As New SqlClient.SqlCommand("SELECT * FROM VENTAS_FACTURAS WHERE REGISTRO_CUIT = " & REGISTRO_CUIT & " AND NUMERO_LOCAL = " & numero_local & " AND REGISTRO = " & registro, conexion)
                Dim reader_SELECT_VENTAS_FACTURAS As SqlClient.SqlDataReader
                reader_SELECT_VENTAS_FACTURAS = Comando_SELECT.ExecuteReader

                ' Reads the single invoice row selected by the three key columns; every header
                ' value below comes from this row.
                reader_SELECT_VENTAS_FACTURAS.Read()

                Fecha = reader_SELECT_VENTAS_FACTURAS.Item("FECHA")
                Numero1 = reader_SELECT_VENTAS_FACTURAS.Item("NUMERO1")
                TIPO_COMPROBANTE = reader_SELECT_VENTAS_FACTURAS.Item("TIPO_COMPROBANTE")
                ' The internal voucher type is mapped to its AFIP code, which feeds both the
                ' barcode (two digits) and the QR image path.
                TIPO_COMPROBANTE_AFIP = oTIPOS_COMPROBANTE.SELECT_TIPO_AFIP(reader_SELECT_VENTAS_FACTURAS.Item("tipo_comprobante"))
                TIPO_DOCUMENTO_AFIP = oTIPOS_DOCUMENTO.SELECT_TIPO_AFIP(reader_SELECT_VENTAS_FACTURAS.Item("TIPO_DOCUMENTO"))
                ' A missing customer document number becomes 0, so the Long value can still be
                ' passed to the QR image path.
                If reader_SELECT_VENTAS_FACTURAS.Item("NUMERO_DOCUMENTO") IsNot DBNull.Value Then
                    NUMERO_DOCUMENTO_CLIENTE = reader_SELECT_VENTAS_FACTURAS.Item("NUMERO_DOCUMENTO")
                Else
                    NUMERO_DOCUMENTO_CLIENTE = 0
                End If
                EMISOR_RECEPTOR_SIGNO = oTIPOS_COMPROBANTE.SELECT_SIGNO(TIPO_COMPROBANTE)
                letra = reader_SELECT_VENTAS_FACTURAS.Item("letra").ToString
                ' PUNTO_VENTA_AFIP and Numero1 both come from NUMERO1. The first goes into the
                ' barcode and the second into the QR path.
                PUNTO_VENTA_AFIP = reader_SELECT_VENTAS_FACTURAS.Item("NUMERO1")
                NUMERO_COMPROBANTE_AFIP = reader_SELECT_VENTAS_FACTURAS.Item("NUMERO2")
                numero_caei = reader_SELECT_VENTAS_FACTURAS.Item("numero_caei").ToString
                fecha_vence_caei = reader_SELECT_VENTAS_FACTURAS.Item("fecha_vence_caei")
                Cotizacion_Moneda = reader_SELECT_VENTAS_FACTURAS.Item("COTIZACION_MONEDA")
                Importe_Total = reader_SELECT_VENTAS_FACTURAS.Item("IMPORTE_TOTAL")

                ' Concatenates the CUIT text, the AFIP type as two digits, the point of sale as
                ' five digits, the CAEI text and its expiry as eight digits (yyyyMMdd). For
                ' example, type 6 and point of sale 3 contribute "06" and "00003". Only these
                ' formatted parts have fixed widths, so the total length depends on the CUIT and
                ' CAEI strings.
                CODIGO_DE_BARRAS = oTABLA_CUITS.SELECT_CUIT(REGISTRO_CUIT) & _
                    Format(TIPO_COMPROBANTE_AFIP, "00") & _
                    Format(PUNTO_VENTA_AFIP, "00000") & _
                    numero_caei & _
                    Format(fecha_vence_caei, "yyyyMMdd")
                ' CODIGO_BARRAS_FE_VERIFICADOR computes the verifier over the whole assembled
                ' string, and its result is appended. oBarcode.Codificado20F5 then encodes that
                ' full string, and the report receives both the plain and the encoded forms.
                CODIGO_DE_BARRA_MAS_DIGITO = CODIGO_DE_BARRAS & CODIGO_BARRAS_FE_VERIFICADOR(CODIGO_DE_BARRAS)
                CODIGO_DE_BARRA_CODIFICADO = oBarcode.Codificado20F5(CODIGO_DE_BARRA_MAS_DIGITO)

                ' Closed explicitly so the same connection can run the delivery-note query that
                ' follows.
                reader_SELECT_VENTAS_FACTURAS.Close()

            End Using


            ' Collects the delivery notes linked to this invoice through VENTAS_FACTURAS_REMITOS.
            ' GROUP BY keeps each note once even if it is linked several times. ORDER BY date,
            ' letter and numbers makes the first and last rows the earliest and latest notes for
            ' the range text.
            Dim strCommand_SELECT_remitos As String = "SELECT VENTAS_REMITOS.FECHA, VENTAS_REMITOS.LETRA, VENTAS_REMITOS.NUMERO1, VENTAS_REMITOS.NUMERO2 FROM VENTAS_FACTURAS_REMITOS INNER JOIN VENTAS_REMITOS ON VENTAS_REMITOS.REGISTRO_CUIT = VENTAS_FACTURAS_REMITOS.REGISTRO_CUIT AND VENTAS_REMITOS.NUMERO_LOCAL = VENTAS_FACTURAS_REMITOS.NUMERO_LOCAL_REMITO AND VENTAS_REMITOS.REGISTRO = VENTAS_FACTURAS_REMITOS.REGISTRO_REMITO WHERE VENTAS_FACTURAS_REMITOS.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND VENTAS_FACTURAS_REMITOS.NUMERO_LOCAL = " & numero_local & " AND VENTAS_FACTURAS_REMITOS.REGISTRO = " & registro & " GROUP BY VENTAS_REMITOS.FECHA, VENTAS_REMITOS.LETRA, VENTAS_REMITOS.NUMERO1, VENTAS_REMITOS.NUMERO2 ORDER BY VENTAS_REMITOS.FECHA, VENTAS_REMITOS.LETRA, VENTAS_REMITOS.NUMERO1, VENTAS_REMITOS.NUMERO2"
            Using adaptador_SELECT_remitos = New SqlClient.SqlDataAdapter(strCommand_SELECT_remitos, conexion)
                Dim dt_remitos As New DataTable()
                adaptador_SELECT_remitos.Fill(dt_remitos)
                ' Three cases. With two or more notes the text is a range, e.g. "DESDE R
                ' 00001-00000012 HASTA R 00001-00000020". One note gives just "R 00001-00000012".
                ' None gives an empty string, so the REMITOS parameter always gets a value.
                If dt_remitos.Rows.Count > 1 Then
                    Dim CantidadRemitos As Integer = dt_remitos.Rows.Count
                    REMITOS = "DESDE " & dt_remitos.Rows(0).Item("letra").ToString & " " & Format(dt_remitos.Rows(0).Item("numero1"), "00000") & "-" & Format(dt_remitos.Rows(0).Item("numero2"), "00000000")
                    REMITOS = REMITOS & " HASTA " & dt_remitos.Rows(CantidadRemitos - 1).Item("letra").ToString & " " & Format(dt_remitos.Rows(CantidadRemitos - 1).Item("numero1"), "00000") & "-" & Format(dt_remitos.Rows(CantidadRemitos - 1).Item("numero2"), "00000000")
                ElseIf dt_remitos.Rows.Count = 1 Then
                    REMITOS = dt_remitos.Rows(0).Item("letra").ToString & " " & Format(dt_remitos.Rows(0).Item("numero1"), "00000") & "-" & Format(dt_remitos.Rows(0).Item("numero2"), "00000000")
                Else
                    REMITOS = ""
                End If
            End Using


            ' Each pass re-reads the invoice row with a literal COPIA column equal to i and
            ' appends it to COPIAS_VENTAS_FACTURAS. With copias = 3 the table ends with rows
            ' carrying COPIA 1, 2 and 3, and with copias below 1 it stays empty. Because the key
            ' selects one invoice, Rows.Count - 1 is the row this pass just added, and the barcode
            ' values computed above are written onto it.
            For i = 1 To copias Step 1
                Using adaptador_SELECT_COPIAS_VENTAS_FACTURAS As New SqlClient.SqlDataAdapter("SELECT *, " & i.ToString.Trim & " AS COPIA FROM VENTAS_FACTURAS WHERE REGISTRO_CUIT = " & REGISTRO_CUIT & " AND NUMERO_LOCAL = " & numero_local & " AND REGISTRO = " & registro, conexion)
                    adaptador_SELECT_COPIAS_VENTAS_FACTURAS.Fill(DsMovimientos_ventas_facturas_imprimir_factura_electronica.COPIAS_VENTAS_FACTURAS)
                    DsMovimientos_ventas_facturas_imprimir_factura_electronica.COPIAS_VENTAS_FACTURAS.Rows(DsMovimientos_ventas_facturas_imprimir_factura_electronica.COPIAS_VENTAS_FACTURAS.Rows.Count - 1).Item("codigo_barra_mas_digito") = CODIGO_DE_BARRA_MAS_DIGITO
                    DsMovimientos_ventas_facturas_imprimir_factura_electronica.COPIAS_VENTAS_FACTURAS.Rows(DsMovimientos_ventas_facturas_imprimir_factura_electronica.COPIAS_VENTAS_FACTURAS.Rows.Count - 1).Item("codigo_barra_codificado") = CODIGO_DE_BARRA_CODIFICADO
                End Using
            Next

            'facturas A duplicado o triplicado, cargar el array para los impuestos, porque aparecera en el reporte, porque respeto la estructura del informe original
            If letra = "A" Then
                ' Only for letter A, the item VAT is summed once per rate, and a dataset row is
                ' added only when the sum exists and is nonzero. SUM is NULL when no item has that
                ' rate, hence the DBNull check before CDec. The negative RENGLON values -21, -10
                ' and -27 tag these computed rows within VENTAS_FACTURAS_IMPUESTOS.
                Using ComandoIvaTasa21 As New SqlClient.SqlCommand("SELECT SUM(IMPORTE_IVA) FROM VENTAS_FACTURAS_ITEMS WHERE REGISTRO_CUIT = " & REGISTRO_CUIT & " AND NUMERO_LOCAL = " & numero_local & " AND REGISTRO = " & registro & " AND TIPO_PORCENTAJE_IVA = " & mTiposGeneral.TiposPorcentajeIvaENUM.IVA_21, conexion)
                    Dim readerIva21 As SqlClient.SqlDataReader

                    readerIva21 = ComandoIvaTasa21.ExecuteReader
                    If readerIva21.Read Then
                        If readerIva21.Item(0) IsNot DBNull.Value Then
                            If CDec(readerIva21.Item(0)) <> 0 Then
                                Dim rowVentasFacturasImpuestos As DataSetMovimientos_ventas_facturas_imprimir_factura_electronica.VENTAS_FACTURAS_IMPUESTOSRow = DsMovimientos_ventas_facturas_imprimir_factura_electronica.VENTAS_FACTURAS_IMPUESTOS.NewVENTAS_FACTURAS_IMPUESTOSRow

                                rowVentasFacturasImpuestos.RENGLON = -21
                                rowVentasFacturasImpuestos.DESCRIPCION = "IVA 21%"
                                rowVentasFacturasImpuestos.IMPORTE = readerIva21.Item(0)

                                DsMovimientos_ventas_facturas_imprimir_factura_electronica.VENTAS_FACTURAS_IMPUESTOS.Rows.Add(rowVentasFacturasImpuestos)
                            End If
                        End If
                    End If
                    readerIva21.Close()
                End Using
                ' Same pattern for the 10.5% rate, tagged RENGLON -10. Items at other rates
                ' contribute nothing here.
                Using ComandoIvaTasa105 As New SqlClient.SqlCommand("SELECT SUM(IMPORTE_IVA) FROM VENTAS_FACTURAS_ITEMS WHERE REGISTRO_CUIT = " & REGISTRO_CUIT & " AND NUMERO_LOCAL = " & numero_local & " AND REGISTRO = " & registro & " AND TIPO_PORCENTAJE_IVA = " & mTiposGeneral.TiposPorcentajeIvaENUM.IVA_105, conexion)
                    Dim readerIva105 As SqlClient.SqlDataReader
                    readerIva105 = ComandoIvaTasa105.ExecuteReader

                    If readerIva105.Read Then
                        If readerIva105.Item(0) IsNot DBNull.Value Then
                            If CDec(readerIva105.Item(0)) <> 0 Then
                                Dim rowVentasFacturasImpuestos As DataSetMovimientos_ventas_facturas_imprimir_factura_electronica.VENTAS_FACTURAS_IMPUESTOSRow = DsMovimientos_ventas_facturas_imprimir_factura_electronica.VENTAS_FACTURAS_IMPUESTOS.NewVENTAS_FACTURAS_IMPUESTOSRow

                                rowVentasFacturasImpuestos.RENGLON = -10
                                rowVentasFacturasImpuestos.DESCRIPCION = "IVA 10.5%"
                                rowVentasFacturasImpuestos.IMPORTE = readerIva105.Item(0)

                                DsMovimientos_ventas_facturas_imprimir_factura_electronica.VENTAS_FACTURAS_IMPUESTOS.Rows.Add(rowVentasFacturasImpuestos)
                            End If
                        End If
                    End If
                    readerIva105.Close()

                End Using
                ' The 27% rate, tagged RENGLON -27. All computed rows are in the table before the
                ' stored tax rows are appended below, so the later sign loop covers them too.
                Using ComandoIvaTasa27 As New SqlClient.SqlCommand("SELECT SUM(IMPORTE_IVA) FROM VENTAS_FACTURAS_ITEMS WHERE REGISTRO_CUIT = " & REGISTRO_CUIT & " AND NUMERO_LOCAL = " & numero_local & " AND REGISTRO = " & registro & " AND TIPO_PORCENTAJE_IVA = " & mTiposGeneral.TiposPorcentajeIvaENUM.IVA_27, conexion)
                    Dim readerIva27 As SqlClient.SqlDataReader
                    readerIva27 = ComandoIvaTasa27.ExecuteReader

                    If readerIva27.Read Then
                        If readerIva27.Item(0) IsNot DBNull.Value Then
                            If CDec(readerIva27.Item(0)) <> 0 Then
                                Dim rowVentasFacturasImpuestos As DataSetMovimientos_ventas_facturas_imprimir_factura_electronica.VENTAS_FACTURAS_IMPUESTOSRow = DsMovimientos_ventas_facturas_imprimir_factura_electronica.VENTAS_FACTURAS_IMPUESTOS.NewVENTAS_FACTURAS_IMPUESTOSRow

                                rowVentasFacturasImpuestos.RENGLON = -27
                                rowVentasFacturasImpuestos.DESCRIPCION = "IVA 27%"
                                rowVentasFacturasImpuestos.IMPORTE = readerIva27.Item(0)

                                DsMovimientos_ventas_facturas_imprimir_factura_electronica.VENTAS_FACTURAS_IMPUESTOS.Rows.Add(rowVentasFacturasImpuestos)
                            End If
                        End If
                    End If
                    readerIva27.Close()
                End Using
            End If

            ' Appends the tax rows stored for this invoice to the same table, after any computed
            ' VAT rows, for every letter.
            Using AdaptadorVENTAS_FACTURAS_IMPUESTOS As New SqlClient.SqlDataAdapter("SELECT * FROM VENTAS_FACTURAS_IMPUESTOS WHERE REGISTRO_CUIT = " & REGISTRO_CUIT & " AND NUMERO_LOCAL = " & numero_local & " AND REGISTRO = " & registro, conexion)
                AdaptadorVENTAS_FACTURAS_IMPUESTOS.Fill(DsMovimientos_ventas_facturas_imprimir_factura_electronica.VENTAS_FACTURAS_IMPUESTOS)
            End Using
            ' Applied once, after both sources have filled the table, so computed and stored rows
            ' are signed alike. For example, with a multiplier of -1 an amount of 210.00 becomes
            ' -210.00. Moving this loop before either fill would leave those rows unsigned.
            For Each Fila As DataSetMovimientos_ventas_facturas_imprimir_factura_electronica.VENTAS_FACTURAS_IMPUESTOSRow In DsMovimientos_ventas_facturas_imprimir_factura_electronica.VENTAS_FACTURAS_IMPUESTOS
                Fila.IMPORTE *= EMISOR_RECEPTOR_SIGNO
            Next
        End Using

        ' Runs after the connection is closed and uses only header values read earlier. The
        ' currency is fixed as "PES", while the stored exchange rate is passed as read.
        imageURL = oQr_imagen.ImagePath(1, Fecha, oTABLA_CUITS.SELECT_CUIT(REGISTRO_CUIT), Numero1, TIPO_COMPROBANTE_AFIP, NUMERO_COMPROBANTE_AFIP, Importe_Total, "PES", Cotizacion_Moneda, TIPO_DOCUMENTO_AFIP, NUMERO_DOCUMENTO_CLIENTE, TextoE_O_I, numero_caei)

        reporte = Nothing

        ' The report class depends only on the invoice letter: A, B and C each have their own QR
        ' layout.
        If letra = "A" Then
            reporte = New crFacturaFE_A_QR
        ElseIf letra = "B" Then
            reporte = New crFacturaFE_B_QR
        ElseIf letra = "C" Then
            reporte = New crFacturaFE_C_QR
        End If
        ' Refresh is called on the fresh report before any data source, connection or parameter is
        ' set.
        reporte.Refresh()

        ' The main report takes its rows from the copy table built above, one row per COPIA value.
        reporte.Database.Tables("COPIAS_VENTAS_FACTURAS").SetDataSource(DsMovimientos_ventas_facturas_imprimir_factura_electronica.Tables("COPIAS_VENTAS_FACTURAS"))

        If letra = "A" Then
            ' Only the letter A layout sets the connection and logon of an OBSERVACIONES
            ' subreport; that subreport reads from the database rather than from the dataset.
            reporte.Subreports("OBSERVACIONES").DataSourceConnections().Item(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
            reporte.Subreports("OBSERVACIONES").DataSourceConnections().Item(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)
        End If
        'factura C no tiene impuestos
        If letra <> "C" Then
            ' Receives the tax table already signed, including the computed VAT rows when the
            ' letter is A.
            reporte.Subreports("VENTAS_FACTURAS_IMPUESTOS").SetDataSource(DsMovimientos_ventas_facturas_imprimir_factura_electronica.Tables("VENTAS_FACTURAS_IMPUESTOS"))
        End If

        ' The main report's first database connection and logon are set before VerifyDatabase, and
        ' parameters are assigned after it.
        reporte.DataSourceConnections().Item(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
        reporte.DataSourceConnections().Item(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)
        reporte.VerifyDatabase()
        ' Carries the delivery-note text built earlier, possibly empty.
        reporte.SetParameterValue("REMITOS", REMITOS)

        ' For these nine internal voucher types, NUMERO_CBU and ALIAS_CBU are read from the CUIT
        ' settings. For any other type both are set to empty strings, so every parameter gets a
        ' value on both branches.
        If TIPO_COMPROBANTE = 108 Or TIPO_COMPROBANTE = 111 Or TIPO_COMPROBANTE = 114 Or _
            TIPO_COMPROBANTE = 109 Or TIPO_COMPROBANTE = 112 Or TIPO_COMPROBANTE = 115 Or _
            TIPO_COMPROBANTE = 110 Or TIPO_COMPROBANTE = 113 Or TIPO_COMPROBANTE = 116 Then
            reporte.SetParameterValue("NUMERO_CBU", oTABLA_CUITS.SELECT_NUMERO_CBU(REGISTRO_CUIT))
            reporte.SetParameterValue("ALIAS_CBU", oTABLA_CUITS.SELECT_ALIAS_CBU(REGISTRO_CUIT))
        Else
            reporte.SetParameterValue("NUMERO_CBU", "")
            reporte.SetParameterValue("ALIAS_CBU", "")
        End If

        ' Currency and decimal settings come from shared globals, not from the invoice row.
        reporte.SetParameterValue("TIPO_MONEDA_LOCAL", MONEDA_LOCAL)
        reporte.SetParameterValue("DECIMALES_PRECIO", DECIMALES_PRECIO)
        reporte.SetParameterValue("DECIMALES_CANTIDAD", DECIMALES_CANTIDAD)

        reporte.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        ' When triplicate printing is off for the CUIT, the filter keeps only COPIA 1 and 2. For
        ' example, PDF_FE_C asks for 3 copies but then renders only two; with 2 copies the filter
        ' changes nothing.
        If Not oTABLA_CUITS.SELECT_TRIPLICADO(REGISTRO_CUIT) Then
            reporte.RecordSelectionFormula = "{COPIAS_VENTAS_FACTURAS.COPIA} < 3"
        End If

        reporte.SetParameterValue("imageURL", imageURL)

        ' Only sets the default printer on the report; printing is left to the caller or the
        ' viewer.
        reporte.PrintOptions.PrinterName = PrinterName

        Return reporte

    End Function

    ''' <summary>
    ''' Builds the report with 3 copy rows and exports it as PDF to Carpeta joined with
    ''' NombreArchivo by a backslash, so a trailing backslash in Carpeta produces a doubled
    ''' separator. Finally closes the report whether the export succeeds or throws, and any
    ''' exception still reaches the caller.
    ''' </summary>
    Public Shared Sub PDF_FE_C(ByVal numero_local As Byte, ByVal registro As Integer, ByVal Carpeta As String, ByVal NombreArchivo As String, ByVal PrinterName As String)
        Dim reporte As ReportDocument = ImprimirFacturaElectronicaCrearReport(numero_local, registro, 3, PrinterName)

        Try
            Dim DiskFileDestinationOptions As New CrystalDecisions.Shared.DiskFileDestinationOptions
            Dim PdfRtfWordFormatOptions As New CrystalDecisions.Shared.PdfRtfWordFormatOptions

            DiskFileDestinationOptions.DiskFileName = Carpeta & "\" & NombreArchivo
            With reporte.ExportOptions
                .ExportDestinationType = ExportDestinationType.DiskFile
                .ExportFormatType = ExportFormatType.PortableDocFormat
                .DestinationOptions = DiskFileDestinationOptions
                .FormatOptions = PdfRtfWordFormatOptions
            End With
            ' Export uses the destination and format options assigned just above; the target file
            ' is created or replaced by the export.
            reporte.Export()
        Catch ex As Exception
            Throw ex
        Finally
            reporte.Close()
        End Try

        reporte = Nothing
    End Sub
    ''' <summary>
    ''' Same export as PDF_FE_C but with 2 copy rows, so the triplicate filter in the report has no
    ''' effect.
    ''' </summary>
    Public Shared Sub PDF_FE_B(ByVal numero_local As Byte, ByVal registro As Integer, ByVal Carpeta As String, ByVal NombreArchivo As String, ByVal PrinterName As String)
        Dim reporte As ReportDocument = ImprimirFacturaElectronicaCrearReport(numero_local, registro, 2, PrinterName)

        Try
            Dim DiskFileDestinationOptions As New CrystalDecisions.Shared.DiskFileDestinationOptions
            Dim PdfRtfWordFormatOptions As New CrystalDecisions.Shared.PdfRtfWordFormatOptions

            DiskFileDestinationOptions.DiskFileName = Carpeta & "\" & NombreArchivo
            With reporte.ExportOptions
                .ExportDestinationType = ExportDestinationType.DiskFile
                .ExportFormatType = ExportFormatType.PortableDocFormat
                .DestinationOptions = DiskFileDestinationOptions
                .FormatOptions = PdfRtfWordFormatOptions
            End With
            reporte.Export()
        Catch ex As Exception
            Throw ex
        Finally
            reporte.Close()
        End Try

        reporte = Nothing
    End Sub

    ''' <summary>
    ''' Same steps as PDF_FE_B, with 2 copy rows; the report layout still follows the invoice's own
    ''' letter, not the method name.
    ''' </summary>
    Public Shared Sub PDF_FE_A(ByVal numero_local As Byte, ByVal registro As Integer, ByVal Carpeta As String, ByVal NombreArchivo As String, ByVal PrinterName As String)
        Dim reporte As ReportDocument = ImprimirFacturaElectronicaCrearReport(numero_local, registro, 2, PrinterName)

        Try
            Dim DiskFileDestinationOptions As New CrystalDecisions.Shared.DiskFileDestinationOptions
            Dim PdfRtfWordFormatOptions As New CrystalDecisions.Shared.PdfRtfWordFormatOptions

            DiskFileDestinationOptions.DiskFileName = Carpeta & "\" & NombreArchivo
            With reporte.ExportOptions
                .ExportDestinationType = ExportDestinationType.DiskFile
                .ExportFormatType = ExportFormatType.PortableDocFormat
                .DestinationOptions = DiskFileDestinationOptions
                .FormatOptions = PdfRtfWordFormatOptions
            End With
            reporte.Export()
        Catch ex As Exception
            Throw ex
        Finally
            reporte.Close()
        End Try

        reporte = Nothing
    End Sub
    ''' <summary>
    ''' Writes three ASCII files into Carpeta whose names are a prefix plus the invoice date as
    ''' yyyyMM, with no extension. Each writer is opened with append False, so generating another
    ''' invoice from the same month replaces the earlier files. Emitter and header records are
    ''' written without a line end, while detail records end each line. Returns the three full paths
    ''' in the order emitter, header, detail.
    ''' </summary>
    Public Shared Function GenerarFacturaElectronicaTXT(ByVal numero_local As Byte, ByVal registro As Long, ByVal Carpeta As String) As String()
        Using conexion As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER())
            conexion.Open()
            Using ComandoSELECT_VENTAS_FACTURAS As New SqlClient.SqlCommand("SELECT * FROM VENTAS_FACTURAS WHERE REGISTRO_CUIT = " & REGISTRO_CUIT & " AND NUMERO_LOCAL = " & numero_local & " AND REGISTRO = " & registro, conexion)
                Dim ReaderSELECT_VENTAS_FACTURAS As SqlClient.SqlDataReader
                ReaderSELECT_VENTAS_FACTURAS = ComandoSELECT_VENTAS_FACTURAS.ExecuteReader
                ReaderSELECT_VENTAS_FACTURAS.Read()

                'CAB_ORIG_EMISOR
                Dim NombreArchivoCAB_ORIG_EMISOR As String
                ' For example, an invoice dated in the sixth month of a year gives
                ' "CAB_ORIG_EMISOR_" followed by the four-digit year and "06".
                NombreArchivoCAB_ORIG_EMISOR = "CAB_ORIG_EMISOR_" & Format(ReaderSELECT_VENTAS_FACTURAS.Item("fecha"), "yyyyMM")
                Dim Cab_Orig_Emisor_TIPO_REGISTRO As String
                Cab_Orig_Emisor_TIPO_REGISTRO = "1"
                Dim Cab_Orig_Emisor_CUIT As String
                Cab_Orig_Emisor_CUIT = oTABLA_CUITS.SELECT_CUIT(REGISTRO_CUIT)
                Dim Cab_Orig_Emisor_RAZON_SOCIAL As String
                ' Appending spaces and then keeping the left n characters yields exactly n
                ' characters. "ABC" becomes "ABC" plus 27 spaces, while a 40-character name loses
                ' its last 10. The padded fields below use the same idiom so each column starts at
                ' a fixed position.
                Cab_Orig_Emisor_RAZON_SOCIAL = Microsoft.VisualBasic.Left(oTABLA_CUITS.SELECT_NOMBRE(REGISTRO_CUIT) & Space(30), 30)

                Dim Cab_Orig_Emisor_INGRESOS_BRUTOS As String
                Cab_Orig_Emisor_INGRESOS_BRUTOS = Microsoft.VisualBasic.Left(oTABLA_CUITS.SELECT_NUMERO_INGRESOS_BRUTOS(REGISTRO_CUIT) & Space(30), 30)

                Dim Cab_Orig_Emisor_MODALIDAD_DE_LIQUIDACION_IVA As String
                ' Constant values: "01" and "IVA RESPONSABLE INSCRIPTO". The text is 25 characters
                ' long, so padding to 27 adds two trailing spaces.
                Cab_Orig_Emisor_MODALIDAD_DE_LIQUIDACION_IVA = "01"

                Dim Cab_Orig_Emisor_CONDICION_EMISOR_TXT As String
                Cab_Orig_Emisor_CONDICION_EMISOR_TXT = Microsoft.VisualBasic.Left("IVA RESPONSABLE INSCRIPTO" & Space(27), 27)

                Dim Cab_Orig_Emisor_DOMICILIO_COMERCIAL_FECHA As String
                Cab_Orig_Emisor_DOMICILIO_COMERCIAL_FECHA = Format(oTABLA_CUITS.SELECT_FECHA_INICIO_ACTIVIDAD(REGISTRO_CUIT), "yyyyMMdd")

                Dim Cab_Orig_Emisor_DOMICILIO_COMERCIAL_CALLE As String
                Cab_Orig_Emisor_DOMICILIO_COMERCIAL_CALLE = Microsoft.VisualBasic.Left(oTABLA_CUITS.SELECT_CALLE(REGISTRO_CUIT) & Space(30), 30)

                Dim Cab_Orig_Emisor_DOMICILIO_COMERCIAL_NUMERO As String
                Cab_Orig_Emisor_DOMICILIO_COMERCIAL_NUMERO = Microsoft.VisualBasic.Left(oTABLA_CUITS.SELECT_NUMERO_CASA(REGISTRO_CUIT) & Space(6), 6)

                Dim Cab_Orig_Emisor_DOMICILIO_COMERCIAL_PISO As String

                Cab_Orig_Emisor_DOMICILIO_COMERCIAL_PISO = Microsoft.VisualBasic.Left(oTABLA_CUITS.SELECT_TABLA_CUITS_PISO(REGISTRO_CUIT) & Space(5), 5)

                Dim Cab_Orig_Emisor_DOMICILIO_COMERCIAL_DPTO As String
                Cab_Orig_Emisor_DOMICILIO_COMERCIAL_DPTO = Microsoft.VisualBasic.Left(oTABLA_CUITS.SELECT_DPTO(REGISTRO_CUIT) & Space(5), 5)

                Dim Cab_Orig_Emisor_DOMICILIO_COMERCIAL_UNIDAD As String
                ' The unit field is always five blanks; no CUIT setting feeds it.
                Cab_Orig_Emisor_DOMICILIO_COMERCIAL_UNIDAD = Space(5)

                Dim Cab_Orig_Emisor_DOMICILIO_COMERCIAL_TORRE As String
                Cab_Orig_Emisor_DOMICILIO_COMERCIAL_TORRE = Microsoft.VisualBasic.Left(oTABLA_CUITS.SELECT_TORRE(REGISTRO_CUIT) & Space(5), 5)

                Dim Cab_Orig_Emisor_DOMICILIO_COMERCIAL_MANZANA As String
                Cab_Orig_Emisor_DOMICILIO_COMERCIAL_MANZANA = Microsoft.VisualBasic.Left(oTABLA_CUITS.SELECT_TABLA_CUITS_MANZANA(REGISTRO_CUIT) & Space(5), 5)

                Dim Cab_Orig_Emisor_DOMICILIO_COMERCIAL_PROVINCIA As String
                ' The CUIT's internal province code is mapped to its AFIP code and written as two
                ' digits.
                Cab_Orig_Emisor_DOMICILIO_COMERCIAL_PROVINCIA = Format(oTIPOS_PROVINCIA.SELECT_CODIGO_AFIP(oTABLA_CUITS.SELECT_CODIGO_PROVINCIA(REGISTRO_CUIT)), "00")

                Dim Cab_Orig_Emisor_DOMICILIO_COMERCIAL_CP As String
                Cab_Orig_Emisor_DOMICILIO_COMERCIAL_CP = Microsoft.VisualBasic.Left(oTABLA_CUITS.SELECT_CP(REGISTRO_CUIT) & Space(8), 8)

                Dim Cab_Orig_Emisor_DOMICILIO_COMERCIAL_LOCALIDAD As String
                Cab_Orig_Emisor_DOMICILIO_COMERCIAL_LOCALIDAD = Microsoft.VisualBasic.Left(oTABLA_CUITS.SELECT_LOCALIDAD(REGISTRO_CUIT) & Space(25), 25)

                ' Encoding.ASCII writes any non-ASCII character, such as an accented letter, as
                ' '?'. One character stays one byte, so the fixed widths are preserved.
                Dim sw_CAB_ORIG_EMISOR As New System.IO.StreamWriter(Carpeta & "\" & NombreArchivoCAB_ORIG_EMISOR, False, System.Text.Encoding.ASCII)

                ' Fields are written back to back with no separators, so this write order defines
                ' the column layout; reordering or resizing a field shifts every later column.
                sw_CAB_ORIG_EMISOR.Write(Cab_Orig_Emisor_TIPO_REGISTRO) '1
                sw_CAB_ORIG_EMISOR.Write(Cab_Orig_Emisor_CUIT) '2
                sw_CAB_ORIG_EMISOR.Write(Cab_Orig_Emisor_RAZON_SOCIAL) '3
                sw_CAB_ORIG_EMISOR.Write(Cab_Orig_Emisor_INGRESOS_BRUTOS) '4
                sw_CAB_ORIG_EMISOR.Write(Cab_Orig_Emisor_MODALIDAD_DE_LIQUIDACION_IVA) '5
                sw_CAB_ORIG_EMISOR.Write(Cab_Orig_Emisor_CONDICION_EMISOR_TXT)
                sw_CAB_ORIG_EMISOR.Write(Cab_Orig_Emisor_DOMICILIO_COMERCIAL_FECHA)
                sw_CAB_ORIG_EMISOR.Write(Cab_Orig_Emisor_DOMICILIO_COMERCIAL_CALLE)
                sw_CAB_ORIG_EMISOR.Write(Cab_Orig_Emisor_DOMICILIO_COMERCIAL_NUMERO)
                sw_CAB_ORIG_EMISOR.Write(Cab_Orig_Emisor_DOMICILIO_COMERCIAL_PISO)
                sw_CAB_ORIG_EMISOR.Write(Cab_Orig_Emisor_DOMICILIO_COMERCIAL_DPTO)
                sw_CAB_ORIG_EMISOR.Write(Cab_Orig_Emisor_DOMICILIO_COMERCIAL_UNIDAD)
                sw_CAB_ORIG_EMISOR.Write(Cab_Orig_Emisor_DOMICILIO_COMERCIAL_TORRE)
                sw_CAB_ORIG_EMISOR.Write(Cab_Orig_Emisor_DOMICILIO_COMERCIAL_MANZANA)
                sw_CAB_ORIG_EMISOR.Write(Cab_Orig_Emisor_DOMICILIO_COMERCIAL_PROVINCIA)
                sw_CAB_ORIG_EMISOR.Write(Cab_Orig_Emisor_DOMICILIO_COMERCIAL_CP)
                sw_CAB_ORIG_EMISOR.Write(Cab_Orig_Emisor_DOMICILIO_COMERCIAL_LOCALIDAD)
                sw_CAB_ORIG_EMISOR.Close()

                ''CAB_ORIG_CBTE
                Dim EMISOR_RECEPTOR_SIGNO As Integer
                ' The sign is looked up again from the invoice type and applied to every amount in
                ' the header and detail files.
                EMISOR_RECEPTOR_SIGNO = oTIPOS_COMPROBANTE.SELECT_SIGNO(ReaderSELECT_VENTAS_FACTURAS.Item("tipo_comprobante"))

                Dim NombreArchivoCAB_ORIG_CBTE As String
                NombreArchivoCAB_ORIG_CBTE = "CAB_ORIG_CBTE_" & Format(ReaderSELECT_VENTAS_FACTURAS.Item("fecha"), "yyyyMM")

                Dim Cab_Orig_Cbte_TIPO_REGISTRO As String
                Cab_Orig_Cbte_TIPO_REGISTRO = "2"

                Dim Cab_Orig_Cbte_ORIGEN_TIPO_REGISTRO As String
                Cab_Orig_Cbte_ORIGEN_TIPO_REGISTRO = "ORIGINAL"

                Dim Cab_Orig_Cbte_FECHA As String
                Cab_Orig_Cbte_FECHA = Format(ReaderSELECT_VENTAS_FACTURAS.Item("fecha"), "yyyyMMdd")

                Dim Cab_Orig_Cbte_TIPO_COMPROBANTE As String
                Cab_Orig_Cbte_TIPO_COMPROBANTE = Format(oTIPOS_COMPROBANTE.SELECT_TIPO_AFIP(ReaderSELECT_VENTAS_FACTURAS.Item("tipo_comprobante")), "00")

                Dim Cab_Orig_Cbte_LETRA As String
                Cab_Orig_Cbte_LETRA = oTIPOS_COMPROBANTE.SELECT_LETRA(ReaderSELECT_VENTAS_FACTURAS.Item("tipo_comprobante"))

                Dim Cab_Orig_Cbte_PUNTO_VENTA_NUMERO As String
                Cab_Orig_Cbte_PUNTO_VENTA_NUMERO = Format(ReaderSELECT_VENTAS_FACTURAS.Item("numero1"), "00000")

                ' DESDE and HASTA both come from NUMERO2, so the range always covers a single
                ' voucher, e.g. "00000045" twice.
                Dim Cab_Orig_Cbte_COMPROBANTE_NUMERO_DESDE As String
                Cab_Orig_Cbte_COMPROBANTE_NUMERO_DESDE = Format(ReaderSELECT_VENTAS_FACTURAS.Item("numero2"), "00000000")

                Dim Cab_Orig_Cbte_COMPROBANTE_NUMERO_HASTA As String
                Cab_Orig_Cbte_COMPROBANTE_NUMERO_HASTA = Format(ReaderSELECT_VENTAS_FACTURAS.Item("numero2"), "00000000")

                Dim Cab_Orig_Cbte_CODIGO_DOCUMENTO_IDENTIFICATORIO As String
                Cab_Orig_Cbte_CODIGO_DOCUMENTO_IDENTIFICATORIO = Format(oTIPOS_DOCUMENTO.SELECT_TIPO_AFIP(ReaderSELECT_VENTAS_FACTURAS.Item("tipo_documento")), "00")

                Dim Cab_Orig_Cbte_NUMERO_IDENTIFICACION_DEL_COMPRADOR As String
                ' Only truncated to 11 characters, not padded, so its width follows the length of
                ' the stored number.
                Cab_Orig_Cbte_NUMERO_IDENTIFICACION_DEL_COMPRADOR = Microsoft.VisualBasic.Left(ReaderSELECT_VENTAS_FACTURAS.Item("numero_documento").ToString, 11)

                Dim Cab_Orig_Cbte_APELLIDO_Y_NOMBRE_O_RAZON_SOCIAL_DEL_COMPRADOR As String
                Cab_Orig_Cbte_APELLIDO_Y_NOMBRE_O_RAZON_SOCIAL_DEL_COMPRADOR = Microsoft.VisualBasic.Left(ReaderSELECT_VENTAS_FACTURAS.Item("nombre").ToString & Space(30), 30)

                Dim Cab_Orig_Cbte_SITUACION_FRENTE_AL_IVA_DEL_COMPRADOR As String
                Cab_Orig_Cbte_SITUACION_FRENTE_AL_IVA_DEL_COMPRADOR = Format(oTIPOS_CONDICION_IVA_CLIENTE.SELECT_TIPO_AFIP(ReaderSELECT_VENTAS_FACTURAS.Item("condicion_iva")), "00")

                Dim Cab_Orig_Cbte_DOMICILIO_DEL_COMPRADOR_CALLE As String
                Cab_Orig_Cbte_DOMICILIO_DEL_COMPRADOR_CALLE = Microsoft.VisualBasic.Left(ReaderSELECT_VENTAS_FACTURAS.Item("calle").ToString & Space(30), 30)

                Dim Cab_Orig_Cbte_DOMICILIO_DEL_COMPRADOR_NUMERO As String
                Cab_Orig_Cbte_DOMICILIO_DEL_COMPRADOR_NUMERO = Microsoft.VisualBasic.Left(ReaderSELECT_VENTAS_FACTURAS.Item("numero_casa").ToString & Space(4), 4)

                Dim Cab_Orig_Cbte_DOMICILIO_DEL_COMPRADOR_PISO As String
                Cab_Orig_Cbte_DOMICILIO_DEL_COMPRADOR_PISO = Microsoft.VisualBasic.Left(ReaderSELECT_VENTAS_FACTURAS.Item("piso").ToString & Space(6), 6)

                Dim Cab_Orig_Cbte_DOMICILIO_DEL_COMPRADOR_DEPTO As String
                Cab_Orig_Cbte_DOMICILIO_DEL_COMPRADOR_DEPTO = Space(5)

                Dim Cab_Orig_Cbte_DOMICILIO_DEL_COMPRADOR_UNIDAD As String
                Cab_Orig_Cbte_DOMICILIO_DEL_COMPRADOR_UNIDAD = Space(5)

                Dim Cab_Orig_Cbte_DOMICILIO_DEL_COMPRADOR_TORRE As String
                Cab_Orig_Cbte_DOMICILIO_DEL_COMPRADOR_TORRE = Space(5)

                Dim Cab_Orig_Cbte_DOMICILIO_DEL_COMPRADOR_MANZANA As String
                Cab_Orig_Cbte_DOMICILIO_DEL_COMPRADOR_MANZANA = Space(5)

                Dim Cab_Orig_Cbte_DOMICILIO_DEL_COMPRADOR_PROVINCIA As String
                Cab_Orig_Cbte_DOMICILIO_DEL_COMPRADOR_PROVINCIA = Format(oTIPOS_PROVINCIA.SELECT_CODIGO_AFIP(ReaderSELECT_VENTAS_FACTURAS.Item("codigo_provincia")), "00")

                Dim Cab_Orig_Cbte_DOMICILIO_DEL_COMPRADOR_CP As String
                Cab_Orig_Cbte_DOMICILIO_DEL_COMPRADOR_CP = Microsoft.VisualBasic.Left(ReaderSELECT_VENTAS_FACTURAS.Item("cp").ToString & Space(8), 8)

                Dim Cab_Orig_Cbte_DOMICILIO_DEL_COMPRADOR_LOCALIDAD As String
                Cab_Orig_Cbte_DOMICILIO_DEL_COMPRADOR_LOCALIDAD = Microsoft.VisualBasic.Left(ReaderSELECT_VENTAS_FACTURAS.Item("localidad").ToString & Space(25), 25)

                Dim Cab_Orig_Cbte_IMPORTE_TOTAL As String
                ' The signed amount is formatted with 13 integer digits and two decimals before
                ' SinSeparadorDecimal. For example, 1234.5 gives "0000000001234.50" with the
                ' current culture's decimal separator, and a multiplier of -1 adds a leading minus
                ' sign, making the text one character longer.
                Cab_Orig_Cbte_IMPORTE_TOTAL = SinSeparadorDecimal(Format(EMISOR_RECEPTOR_SIGNO * CDec(ReaderSELECT_VENTAS_FACTURAS.Item("importe_total")), "0000000000000.00"))

                Dim Cab_Orig_Cbte_IMPORTE_TOTAL_CONCEPTOS_NO_ALCANZADOS As String
                ' The concepts not reached, VAT perception, uncategorised perception, other
                ' national, IIBB, municipal and internal tax fields are written as formatted
                ' zeros.
                Cab_Orig_Cbte_IMPORTE_TOTAL_CONCEPTOS_NO_ALCANZADOS = SinSeparadorDecimal(Format(0, "0000000000000.00"))

                Dim Cab_Orig_Cbte_IMPORTE_NETO_GRAVADO As String
                Cab_Orig_Cbte_IMPORTE_NETO_GRAVADO = SinSeparadorDecimal(Format(EMISOR_RECEPTOR_SIGNO * CDec(ReaderSELECT_VENTAS_FACTURAS.Item("importe_gravado")), "0000000000000.00"))

                Dim Cab_Orig_Cbte_IMPORTE_EXENTO As String
                Cab_Orig_Cbte_IMPORTE_EXENTO = SinSeparadorDecimal(Format(EMISOR_RECEPTOR_SIGNO * CDec(ReaderSELECT_VENTAS_FACTURAS.Item("importe_iva")), "0000000000000.00"))

                Dim Cab_Orig_Cbte_IMPORTE_PERCEPCION_RETENCION_DE_IVA As String
                Cab_Orig_Cbte_IMPORTE_PERCEPCION_RETENCION_DE_IVA = SinSeparadorDecimal(Format(0, "0000000000000.00"))

                Dim Cab_Orig_Cbte_IMPORTE_NETO_NO_GRAVADO As String
                Cab_Orig_Cbte_IMPORTE_NETO_NO_GRAVADO = SinSeparadorDecimal(Format(EMISOR_RECEPTOR_SIGNO * CDec(ReaderSELECT_VENTAS_FACTURAS.Item("importe_exento")), "0000000000000.00"))

                Dim Cab_Orig_Cbte_PERCEPCION_NO_CATEGORIZADOS As String
                Cab_Orig_Cbte_PERCEPCION_NO_CATEGORIZADOS = SinSeparadorDecimal(Format(0, "0000000000000.00"))

                Dim Cab_Orig_Cbte_IMPORTE_DE_OTROS_IMPUESTOS_NACIONALES_INDIRECTOS As String
                Cab_Orig_Cbte_IMPORTE_DE_OTROS_IMPUESTOS_NACIONALES_INDIRECTOS = SinSeparadorDecimal(Format(0, "0000000000000.00"))

                Dim Cab_Orig_Cbte_IMPORTE_IIBB As String
                Cab_Orig_Cbte_IMPORTE_IIBB = SinSeparadorDecimal(Format(0, "0000000000000.00"))

                Dim Cab_Orig_Cbte_IMPORTE_PERCEPCION_DE_IMPUESTOS_MUNICIPALES As String
                Cab_Orig_Cbte_IMPORTE_PERCEPCION_DE_IMPUESTOS_MUNICIPALES = SinSeparadorDecimal(Format(0, "0000000000000.00"))

                Dim Cab_Orig_Cbte_IMPORTE_IMPUESTOS_INTERNOS As String
                Cab_Orig_Cbte_IMPORTE_IMPUESTOS_INTERNOS = SinSeparadorDecimal(Format(0, "0000000000000.00"))

                Dim Cab_Orig_Cbte_CODIGO_DE_MONEDA As String
                ' The currency code "PES" and the 10-character exchange-rate text are fixed and do
                ' not use the invoice's COTIZACION_MONEDA.
                Cab_Orig_Cbte_CODIGO_DE_MONEDA = "PES" '3

                Dim Cab_Orig_Cbte_TIPO_DE_CAMBIO As String
                Cab_Orig_Cbte_TIPO_DE_CAMBIO = "0001000000" '10

                Dim Cab_Orig_Cbte_CANTIDAD_DE_ALICUOTAS_DE_IVA As String
                Cab_Orig_Cbte_CANTIDAD_DE_ALICUOTAS_DE_IVA = " " '1 Debemos poner un espacio porque luego siempre le sumamos 15 espacios y los codigos de operaciones que usamos siempre son 15 espacios, entonces aca no deja lugar para verificar si es un codigo de operacion

                Dim Cab_Orig_Cbte_CODIGO_DE_OPERACION As String
                ' The helper opens its own connection because this method's reader is still open
                ' on the shared one. The count is formatted with "0", so 2 becomes "2".
                Cab_Orig_Cbte_CODIGO_DE_OPERACION = Format(ORIGINAL_ELECTRONICOCantidadAlicuotasIVA(ReaderSELECT_VENTAS_FACTURAS.Item("NUMERO_LOCAL"), ReaderSELECT_VENTAS_FACTURAS.Item("registro")), "0")

                Dim Cab_Orig_Cbte_CAEA As String
                ' CAEA is cut to 14 characters without padding, and its expiry date follows as
                ' eight digits.
                Cab_Orig_Cbte_CAEA = Microsoft.VisualBasic.Left(ReaderSELECT_VENTAS_FACTURAS.Item("numero_caei").ToString, 14)

                Dim Cab_Orig_Cbte_FECHA_DE_VENCIMIENTO_DEL_CAEA As String
                Cab_Orig_Cbte_FECHA_DE_VENCIMIENTO_DEL_CAEA = Format(ReaderSELECT_VENTAS_FACTURAS.Item("fecha_vence_caei"), "yyyyMMdd")

                ' The trailer is written as one string: "  ;" twice and then two spaces, eight
                ' characters in all.
                Dim CAB_ORIG_CBTE_CAMPO_EN_BLANCO_1 As String = "  ;"
                Dim CAB_ORIG_CBTE_CAMPO_EN_BLANCO_2 As String = "  ;"
                Dim CAB_ORIG_CBTE_FIN_DEL_REGISTRO As String = "  "

                Dim sw_CAB_ORIG_CBTE As New System.IO.StreamWriter(Carpeta & "\" & NombreArchivoCAB_ORIG_CBTE, False, System.Text.Encoding.ASCII)

                sw_CAB_ORIG_CBTE.Write(Cab_Orig_Cbte_TIPO_REGISTRO)
                sw_CAB_ORIG_CBTE.Write(Cab_Orig_Cbte_ORIGEN_TIPO_REGISTRO)
                sw_CAB_ORIG_CBTE.Write(Cab_Orig_Cbte_FECHA)
                sw_CAB_ORIG_CBTE.Write(Cab_Orig_Cbte_TIPO_COMPROBANTE)
                sw_CAB_ORIG_CBTE.Write(Cab_Orig_Cbte_LETRA)
                sw_CAB_ORIG_CBTE.Write(Cab_Orig_Cbte_PUNTO_VENTA_NUMERO)
                sw_CAB_ORIG_CBTE.Write(Cab_Orig_Cbte_COMPROBANTE_NUMERO_DESDE)
                sw_CAB_ORIG_CBTE.Write(Cab_Orig_Cbte_COMPROBANTE_NUMERO_HASTA)
                sw_CAB_ORIG_CBTE.Write(Cab_Orig_Cbte_CODIGO_DOCUMENTO_IDENTIFICATORIO)
                sw_CAB_ORIG_CBTE.Write(Cab_Orig_Cbte_NUMERO_IDENTIFICACION_DEL_COMPRADOR)
                sw_CAB_ORIG_CBTE.Write(Cab_Orig_Cbte_APELLIDO_Y_NOMBRE_O_RAZON_SOCIAL_DEL_COMPRADOR)
                sw_CAB_ORIG_CBTE.Write(Cab_Orig_Cbte_SITUACION_FRENTE_AL_IVA_DEL_COMPRADOR)
                sw_CAB_ORIG_CBTE.Write(Cab_Orig_Cbte_DOMICILIO_DEL_COMPRADOR_CALLE)
                sw_CAB_ORIG_CBTE.Write(Cab_Orig_Cbte_DOMICILIO_DEL_COMPRADOR_NUMERO)
                sw_CAB_ORIG_CBTE.Write(Cab_Orig_Cbte_DOMICILIO_DEL_COMPRADOR_PISO)
                sw_CAB_ORIG_CBTE.Write(Cab_Orig_Cbte_DOMICILIO_DEL_COMPRADOR_DEPTO)
                sw_CAB_ORIG_CBTE.Write(Cab_Orig_Cbte_DOMICILIO_DEL_COMPRADOR_UNIDAD)
                sw_CAB_ORIG_CBTE.Write(Cab_Orig_Cbte_DOMICILIO_DEL_COMPRADOR_TORRE)
                sw_CAB_ORIG_CBTE.Write(Cab_Orig_Cbte_DOMICILIO_DEL_COMPRADOR_MANZANA)
                sw_CAB_ORIG_CBTE.Write(Cab_Orig_Cbte_DOMICILIO_DEL_COMPRADOR_PROVINCIA)
                sw_CAB_ORIG_CBTE.Write(Cab_Orig_Cbte_DOMICILIO_DEL_COMPRADOR_CP)
                sw_CAB_ORIG_CBTE.Write(Cab_Orig_Cbte_DOMICILIO_DEL_COMPRADOR_LOCALIDAD)
                sw_CAB_ORIG_CBTE.Write(Cab_Orig_Cbte_IMPORTE_TOTAL)
                sw_CAB_ORIG_CBTE.Write(Cab_Orig_Cbte_IMPORTE_TOTAL_CONCEPTOS_NO_ALCANZADOS)
                sw_CAB_ORIG_CBTE.Write(Cab_Orig_Cbte_IMPORTE_NETO_GRAVADO)
                sw_CAB_ORIG_CBTE.Write(Cab_Orig_Cbte_IMPORTE_EXENTO)
                sw_CAB_ORIG_CBTE.Write(Cab_Orig_Cbte_IMPORTE_PERCEPCION_RETENCION_DE_IVA)
                sw_CAB_ORIG_CBTE.Write(Cab_Orig_Cbte_IMPORTE_NETO_NO_GRAVADO)
                sw_CAB_ORIG_CBTE.Write(Cab_Orig_Cbte_PERCEPCION_NO_CATEGORIZADOS)
                sw_CAB_ORIG_CBTE.Write(Cab_Orig_Cbte_IMPORTE_DE_OTROS_IMPUESTOS_NACIONALES_INDIRECTOS)
                sw_CAB_ORIG_CBTE.Write(Cab_Orig_Cbte_IMPORTE_IIBB)
                sw_CAB_ORIG_CBTE.Write(Cab_Orig_Cbte_IMPORTE_PERCEPCION_DE_IMPUESTOS_MUNICIPALES)
                sw_CAB_ORIG_CBTE.Write(Cab_Orig_Cbte_IMPORTE_IMPUESTOS_INTERNOS)
                sw_CAB_ORIG_CBTE.Write(Cab_Orig_Cbte_CODIGO_DE_MONEDA)
                sw_CAB_ORIG_CBTE.Write(Cab_Orig_Cbte_TIPO_DE_CAMBIO)
                sw_CAB_ORIG_CBTE.Write(Cab_Orig_Cbte_CANTIDAD_DE_ALICUOTAS_DE_IVA)
                sw_CAB_ORIG_CBTE.Write(Cab_Orig_Cbte_CODIGO_DE_OPERACION)
                sw_CAB_ORIG_CBTE.Write(Cab_Orig_Cbte_CAEA)
                sw_CAB_ORIG_CBTE.Write(Cab_Orig_Cbte_FECHA_DE_VENCIMIENTO_DEL_CAEA)
                sw_CAB_ORIG_CBTE.Write(CAB_ORIG_CBTE_CAMPO_EN_BLANCO_1 & CAB_ORIG_CBTE_CAMPO_EN_BLANCO_2 & CAB_ORIG_CBTE_FIN_DEL_REGISTRO)
                sw_CAB_ORIG_CBTE.Close()

                ''DET_ORIG_CBTE
                Dim NombreArchivoDET_ORIG_CBTE As String
                ' The file name is taken from the invoice date before the reader closes. The
                ' reader must be closed before the items command runs on the same connection.
                NombreArchivoDET_ORIG_CBTE = "DET_ORIG_CBTE_" & Format(ReaderSELECT_VENTAS_FACTURAS.Item("fecha"), "yyyyMM")
                ReaderSELECT_VENTAS_FACTURAS.Close()

                ' Opened before the items query, so the file exists, possibly empty, even when the
                ' invoice has no items.
                Dim sw_DET_ORIG_CBTE As New System.IO.StreamWriter(Carpeta & "\" & NombreArchivoDET_ORIG_CBTE, False, System.Text.Encoding.ASCII)

                Using ComandoSELECT_VENTAS_FACTURAS_ITEMS As New SqlClient.SqlCommand("SELECT * FROM VENTAS_FACTURAS_ITEMS WHERE REGISTRO_CUIT = " & REGISTRO_CUIT & " AND NUMERO_LOCAL = " & numero_local & " AND REGISTRO = " & registro, conexion)
                    Dim reader_SELECT_VENTAS_FACTURAS_ITEMS As SqlClient.SqlDataReader
                    reader_SELECT_VENTAS_FACTURAS_ITEMS = ComandoSELECT_VENTAS_FACTURAS_ITEMS.ExecuteReader

                    ' Each item becomes one record terminated by WriteLine, unlike the
                    ' single-record header files.
                    While reader_SELECT_VENTAS_FACTURAS_ITEMS.Read
                        Dim Det_Orig_Cbte_TIPO_REGISTRO As String
                        Det_Orig_Cbte_TIPO_REGISTRO = "3"

                        Dim Det_Orig_Cbte_DESCRIPCION_DE_LA_OPERACION_OSERVACIONES As String
                        Det_Orig_Cbte_DESCRIPCION_DE_LA_OPERACION_OSERVACIONES = Microsoft.VisualBasic.Left(reader_SELECT_VENTAS_FACTURAS_ITEMS.Item("descripcion").ToString & Space(100), 100)

                        Dim Det_Orig_Cbte_CANTIDAD_DE_UNIDADES_EN_CASO_DE_EMISION_DE_MEMO_CREDITO_O_DEBITO As String
                        ' The signed quantity has 7 integer and 5 decimal digits; for example, 3
                        ' formats as "0000003.00000" before SinSeparadorDecimal.
                        Det_Orig_Cbte_CANTIDAD_DE_UNIDADES_EN_CASO_DE_EMISION_DE_MEMO_CREDITO_O_DEBITO = SinSeparadorDecimal(Format(EMISOR_RECEPTOR_SIGNO * CDec(reader_SELECT_VENTAS_FACTURAS_ITEMS.Item("cantidad")), "0000000.00000"))

                        Dim Det_Orig_Cbte_CODIGO_DE_UNIDAD_DE_MEDIDA_CON_LA_QUE_SE_OPTIENE_EL_IMPORTE_UNITARIO_DEL_ITEM As String
                        Det_Orig_Cbte_CODIGO_DE_UNIDAD_DE_MEDIDA_CON_LA_QUE_SE_OPTIENE_EL_IMPORTE_UNITARIO_DEL_ITEM = Format(reader_SELECT_VENTAS_FACTURAS_ITEMS.Item("tipo_unidad_medida"), "00")

                        Dim Det_Orig_Cbte_IMPORTE_UNITARIO_EN_LA_CANTIDAD_DE_MEDIDA_INDICADA_POR_EL_CAMPO_NUMERO_12 As String
                        ' The unit price is not multiplied by the sign and has three decimals,
                        ' unlike the two-decimal amounts.
                        Det_Orig_Cbte_IMPORTE_UNITARIO_EN_LA_CANTIDAD_DE_MEDIDA_INDICADA_POR_EL_CAMPO_NUMERO_12 = SinSeparadorDecimal(Format(CDec(reader_SELECT_VENTAS_FACTURAS_ITEMS.Item("precio")), "0000000000000.000"))

                        Dim Det_Orig_Cbte_IMPORTE_BONIFICACION_ANTERIOR_AL_IVA As String
                        Det_Orig_Cbte_IMPORTE_BONIFICACION_ANTERIOR_AL_IVA = SinSeparadorDecimal(Format(EMISOR_RECEPTOR_SIGNO * CDec(reader_SELECT_VENTAS_FACTURAS_ITEMS.Item("importe_bonificacion")), "0000000000000.00"))

                        Dim Det_Orig_Cbte_IMPORTE_DE_IMPUESTOS_INTERNOS_QUE_GRAVAN_EL_PRODUCTO As String
                        ' This zero uses 14 integer digits, one more than the header amounts, as
                        ' do SUBTOTAL and IMPORTE_IVA below.
                        Det_Orig_Cbte_IMPORTE_DE_IMPUESTOS_INTERNOS_QUE_GRAVAN_EL_PRODUCTO = SinSeparadorDecimal(Format(0, "00000000000000.00"))

                        Dim Det_Orig_Cbte_SUBTOTAL As String
                        ' Subtotal is price times sign times quantity minus sign times discount.
                        ' For example, price 100, quantity 3, discount 20 and sign 1 give 300 - 20
                        ' = 280, formatted "00000000000280.00"; sign -1 gives -280.
                        Det_Orig_Cbte_SUBTOTAL = SinSeparadorDecimal(Format((CDec(reader_SELECT_VENTAS_FACTURAS_ITEMS.Item("precio")) * EMISOR_RECEPTOR_SIGNO * CDec(reader_SELECT_VENTAS_FACTURAS_ITEMS.Item("cantidad"))) - (EMISOR_RECEPTOR_SIGNO * CDec(reader_SELECT_VENTAS_FACTURAS_ITEMS.Item("importe_bonificacion"))), "00000000000000.00"))

                        Dim Det_Orig_Cbte_ALICUOTAS_IVA_NUMERIC_5_DOS_DECIMALES As String
                        ' The VAT rate is written with two integer and two decimal digits, so 21
                        ' gives "21.00" and 10.5 gives "10.50" before SinSeparadorDecimal.
                        Det_Orig_Cbte_ALICUOTAS_IVA_NUMERIC_5_DOS_DECIMALES = SinSeparadorDecimal(Format(CDec(reader_SELECT_VENTAS_FACTURAS_ITEMS.Item("porcentaje_iva")), "00.00"))

                        Dim Det_Orig_Cbte_IMPORTE_IVA As String
                        Det_Orig_Cbte_IMPORTE_IVA = SinSeparadorDecimal(Format(EMISOR_RECEPTOR_SIGNO * CDec(reader_SELECT_VENTAS_FACTURAS_ITEMS.Item("importe_iva")), "00000000000000.00"))

                        Dim Det_Orig_Cbte_CODIGO_DE_OPERACION As String
                        ' The item's rate type picks the code: "E" for IVA_EXENTO, "N" for
                        ' IVA_NO_GRAVADO and "G" for any other rate.
                        Det_Orig_Cbte_CODIGO_DE_OPERACION = IIf(CByte(reader_SELECT_VENTAS_FACTURAS_ITEMS.Item("TIPO_PORCENTAJE_IVA")) = TiposPorcentajeIvaENUM.IVA_EXENTO, "E", IIf(CByte(reader_SELECT_VENTAS_FACTURAS_ITEMS.Item("TIPO_PORCENTAJE_IVA")) = TiposPorcentajeIvaENUM.IVA_NO_GRAVADO, "N", "G")).ToString
                        sw_DET_ORIG_CBTE.Write(Det_Orig_Cbte_TIPO_REGISTRO)
                        sw_DET_ORIG_CBTE.Write(Det_Orig_Cbte_DESCRIPCION_DE_LA_OPERACION_OSERVACIONES)
                        sw_DET_ORIG_CBTE.Write(Det_Orig_Cbte_CANTIDAD_DE_UNIDADES_EN_CASO_DE_EMISION_DE_MEMO_CREDITO_O_DEBITO)
                        sw_DET_ORIG_CBTE.Write(Det_Orig_Cbte_CODIGO_DE_UNIDAD_DE_MEDIDA_CON_LA_QUE_SE_OPTIENE_EL_IMPORTE_UNITARIO_DEL_ITEM)
                        sw_DET_ORIG_CBTE.Write(Det_Orig_Cbte_IMPORTE_UNITARIO_EN_LA_CANTIDAD_DE_MEDIDA_INDICADA_POR_EL_CAMPO_NUMERO_12)
                        sw_DET_ORIG_CBTE.Write(Det_Orig_Cbte_IMPORTE_BONIFICACION_ANTERIOR_AL_IVA)
                        sw_DET_ORIG_CBTE.Write(Det_Orig_Cbte_IMPORTE_DE_IMPUESTOS_INTERNOS_QUE_GRAVAN_EL_PRODUCTO)
                        sw_DET_ORIG_CBTE.Write(Det_Orig_Cbte_SUBTOTAL)
                        sw_DET_ORIG_CBTE.Write(Det_Orig_Cbte_ALICUOTAS_IVA_NUMERIC_5_DOS_DECIMALES)
                        sw_DET_ORIG_CBTE.Write(Det_Orig_Cbte_IMPORTE_IVA)
                        sw_DET_ORIG_CBTE.WriteLine(Det_Orig_Cbte_CODIGO_DE_OPERACION)
                    End While
                    reader_SELECT_VENTAS_FACTURAS_ITEMS.Close()
                End Using

                ' Closed only after the item loop, so every detail line is flushed to disk before
                ' the paths are returned.
                sw_DET_ORIG_CBTE.Close()

                ' The order of the returned paths is emitter, header, then detail, matching the
                ' order in which the files were written.
                Return {Carpeta & "\" & NombreArchivoCAB_ORIG_EMISOR, Carpeta & "\" & NombreArchivoCAB_ORIG_CBTE, Carpeta & "\" & NombreArchivoDET_ORIG_CBTE}
            End Using
        End Using
    End Function

    ''' <summary>
    ''' SMTP user, password, host, port, SSL flag, sender address, sender name, subject and body all
    ''' come from the current CUIT's settings. The body gets four line breaks and the fixed
    ''' signature appended. The given address and attachment paths are passed to oMail.Send
    ''' unchanged.
    ''' </summary>
    Public Shared Sub MAIL_FE(ByVal email As String, ByVal archivos_adjuntos() As String)
        oMail.Send(oTABLA_CUITS.SELECT_FE_MAIL_SMTP_USERNAME(REGISTRO_CUIT), oTABLA_CUITS.SELECT_FE_MAIL_SMTP_PASSWORD(REGISTRO_CUIT), oTABLA_CUITS.SELECT_FE_MAIL_SMTP_HOST(REGISTRO_CUIT), oTABLA_CUITS.SELECT_FE_MAIL_SMTP_PORT(REGISTRO_CUIT), oTABLA_CUITS.SELECT_FE_MAIL_SMTP_ENABLE_SSL(REGISTRO_CUIT), oTABLA_CUITS.SELECT_FE_MAIL_SMTP_MAIL(REGISTRO_CUIT), oTABLA_CUITS.SELECT_NOMBRE(REGISTRO_CUIT), email, "", oTABLA_CUITS.SELECT_FE_MAIL_SMTP_MENSAJE_SUBJECT(REGISTRO_CUIT), oTABLA_CUITS.SELECT_FE_MAIL_SMTP_MENSAJE_BODY(REGISTRO_CUIT) & vbCrLf & vbCrLf & vbCrLf & vbCrLf & CONST_FIRMA_MAILS, archivos_adjuntos)
    End Sub

    ''' <summary>
    ''' Counts the distinct VAT rate types among the invoice's items, leaving out exempt and
    ''' not-taxed items. For example, items at 21%, 21%, 10.5% and exempt give 2, and an invoice
    ''' without items gives 0. Opens its own connection, so callers may hold a reader open on
    ''' theirs.
    ''' </summary>
    Public Shared Function ORIGINAL_ELECTRONICOCantidadAlicuotasIVA(ByVal numero_local As Byte, ByVal registro As Integer) As Integer
        Using conexion As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER())
            conexion.Open()
            Dim CantidadAlicuotasIVA As Integer = 0

            ' GROUP BY returns each TIPO_PORCENTAJE_IVA once, so several items at the same rate
            ' add only one to the count.
            Using ComandoSELECT_VENTAS_FACTURAS_ITEMS As New SqlClient.SqlCommand("SELECT TIPO_PORCENTAJE_IVA FROM VENTAS_FACTURAS_ITEMS WHERE REGISTRO_CUIT = " & REGISTRO_CUIT & " AND NUMERO_LOCAL = " & numero_local & " AND REGISTRO = " & registro & " GROUP BY TIPO_PORCENTAJE_IVA", conexion)
                Dim ReaderSELECT_VENTAS_FACTURAS_ITEMS As SqlClient.SqlDataReader
                ReaderSELECT_VENTAS_FACTURAS_ITEMS = ComandoSELECT_VENTAS_FACTURAS_ITEMS.ExecuteReader
                While ReaderSELECT_VENTAS_FACTURAS_ITEMS.Read
                    Dim iva As TiposPorcentajeIvaENUM = CType(ReaderSELECT_VENTAS_FACTURAS_ITEMS.Item("TIPO_PORCENTAJE_IVA"), TiposPorcentajeIvaENUM)

                    If iva <> TiposPorcentajeIvaENUM.IVA_EXENTO AndAlso _
                    iva <> TiposPorcentajeIvaENUM.IVA_NO_GRAVADO Then
                        CantidadAlicuotasIVA += 1
                    End If
                End While
            End Using

            Return CantidadAlicuotasIVA
        End Using
    End Function

End Class
