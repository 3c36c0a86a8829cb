' Prints a stored sales invoice onto preprinted forms, using a layout template whose field
' formulas are compiled at run time. The public routine finds the printer by device name. It loads
' the header, the items of every sheet, the taxes other than legends and the linked delivery notes
' into module-level tables, and hands them to oCompilaCodigoImpresionComprobante. It then calls
' the private per-sheet function once per sheet, in sheet order, because transporte_factura
' carries the running item sum from one sheet to the next. A False from any sheet cancels the
' whole print job; otherwise the job is closed once at the end.
Option Strict Off
Option Explicit On

Imports ValleVo.Module1
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6
Imports System.Data.SqlClient
Imports Fenix_Datos_GT

Module mMovimientos_ventas_facturas_imprimir_preimpreso

    ''' <summary>
    ''' Signed invoice total: the stored total times the comprobante sign, set once per print job
    ''' and read by the last sheet for the printed TOTAL and the template check.
    ''' </summary>
    Dim total_comprobante As Decimal
    ''' <summary>
    ''' Header row of the invoice, untyped because it is filled with SELECT *; shared with the
    ''' formula engine as PARAMETROS_DATATABLE_CABECERA.
    ''' </summary>
    Dim dtVENTAS_FACTURAS_CABECERA As DataTable
    ''' <summary>
    ''' Items of every sheet of the invoice, matched through REGISTRO_PRIMER_EJEMPLAR, so formulas
    ''' can work out invoice-wide figures whichever sheet is printing.
    ''' </summary>
    Dim dtVENTAS_FACTURAS_ITEMS_TOTALES As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMSDataTable
    ''' <summary>
    ''' Items of the sheet being printed only; replaced by each call of the per-sheet function and
    ''' walked row by row for the detail block.
    ''' </summary>
    Dim dtVENTAS_FACTURAS_ITEMS_DETALLE As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMSDataTable
    ''' <summary>
    ''' Tax rows for the first sheet's registro, without TiposImpuesto.LEYENDA rows, passed to the
    ''' formula engine.
    ''' </summary>
    Dim dtVENTAS_FACTURAS_IMPUESTOS As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOSDataTable
    ''' <summary>
    ''' Delivery note rows linked to the first sheet's registro, passed to the formula engine.
    ''' </summary>
    Dim dtVENTAS_FACTURAS_REMITOS As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_REMITOSDataTable
    ''' <summary>
    ''' Running sum of unsigned item IMPORTE_TOTAL over the sheets already printed; reset at the
    ''' start of each job and increased after each sheet.
    ''' </summary>
    Dim transporte_factura As Decimal = 0

    ''' <summary>
    ''' registro must be the first sheet of the invoice, since sheet n is read as registro + n - 1.
    ''' </summary>
    Public Sub Imprimir_factura_formulario_preimpreso(ByVal PrinterName As String, _
                                            ByVal numero_local As Byte, _
                                            ByVal registro As Integer, _
                                            ByVal oFormatoFacturaXML As ClassFormatoComprobanteXML)

        ' The first installed printer whose DeviceName equals PrinterName is used.
        Dim oDialogo As Printer
        For Each oDevice As Printer In Printers
            If oDevice.DeviceName = PrinterName Then
                oDialogo = oDevice
                Exit For
            End If
        Next

        ' New tables for each job, because Fill appends to rows already present and would
        ' otherwise mix in a previous invoice.
        dtVENTAS_FACTURAS_ITEMS_TOTALES = New DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMSDataTable
        dtVENTAS_FACTURAS_IMPUESTOS = New DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOSDataTable
        dtVENTAS_FACTURAS_REMITOS = New DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_REMITOSDataTable

        Dim hojas As Byte
        ' Number of sheets; the loop below prints sheets 1 to hojas, and with zero it prints
        ' nothing before EndDoc.
        hojas = oVENTAS_FACTURAS.SELECT_HOJAS(numero_local, registro)

        dtVENTAS_FACTURAS_CABECERA = New DataTable
        ' Header of the single registro asked for, keyed by the REGISTRO_CUIT in scope plus local
        ' and registro.
        Using adapter As New SqlClient.SqlDataAdapter( _
                "SELECT * FROM VENTAS_FACTURAS " & _
                "WHERE REGISTRO_CUIT = @REGISTRO_CUIT" & _
                " AND NUMERO_LOCAL = @NUMERO_LOCAL" & _
                " AND REGISTRO = @REGISTRO", _
                CADENA_CONEXION_SQLSERVER)
            adapter.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
            adapter.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", numero_local)
            adapter.SelectCommand.Parameters.AddWithValue("@REGISTRO", registro)
            adapter.Fill(dtVENTAS_FACTURAS_CABECERA)
            oCompilaCodigoImpresionComprobante.PARAMETROS_DATATABLE_CABECERA = dtVENTAS_FACTURAS_CABECERA
        End Using

        ' The filter is on REGISTRO_PRIMER_EJEMPLAR, so this returns the items of every sheet that
        ' belongs to this first registro, not only its own items.
        Using adapter1 As New SqlClient.SqlDataAdapter( _
                "SELECT VENTAS_FACTURAS_ITEMS.* FROM VENTAS_FACTURAS_ITEMS" & _
                " INNER JOIN VENTAS_FACTURAS ON VENTAS_FACTURAS.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND" & _
                " VENTAS_FACTURAS.NUMERO_LOCAL = VENTAS_FACTURAS_ITEMS.NUMERO_LOCAL AND" & _
                " VENTAS_FACTURAS.REGISTRO = VENTAS_FACTURAS_ITEMS.REGISTRO" & _
                " WHERE VENTAS_FACTURAS.REGISTRO_CUIT = @REGISTRO_CUIT" & _
                " AND VENTAS_FACTURAS.NUMERO_LOCAL = @NUMERO_LOCAL" & _
                " AND VENTAS_FACTURAS.REGISTRO_PRIMER_EJEMPLAR = @REGISTRO", _
                CADENA_CONEXION_SQLSERVER)
            adapter1.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
            adapter1.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", numero_local)
            adapter1.SelectCommand.Parameters.AddWithValue("@REGISTRO", registro)
            adapter1.Fill(dtVENTAS_FACTURAS_ITEMS_TOTALES)
            oCompilaCodigoImpresionComprobante.PARAMETROS_DATATABLE_ITEMS_TOTALES = dtVENTAS_FACTURAS_ITEMS_TOTALES
        End Using

        ' The LEYENDA enum value is concatenated into the SQL as its number, so rows of that tax
        ' type never reach the formulas; the other filters stay parameters.
        Using adapter1 As New SqlClient.SqlDataAdapter( _
                "SELECT * FROM VENTAS_FACTURAS_IMPUESTOS " & _
                "WHERE REGISTRO_CUIT = @REGISTRO_CUIT" & _
                " AND NUMERO_LOCAL = @NUMERO_LOCAL" & _
                " AND REGISTRO = @REGISTRO" & _
                " AND TIPO_IMPUESTO <> " & TiposImpuesto.LEYENDA, _
                CADENA_CONEXION_SQLSERVER)
            adapter1.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
            adapter1.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", numero_local)
            adapter1.SelectCommand.Parameters.AddWithValue("@REGISTRO", registro)
            adapter1.Fill(dtVENTAS_FACTURAS_IMPUESTOS)
        End Using
        oCompilaCodigoImpresionComprobante.PARAMETROS_DATATABLE_IMPUESTOS = dtVENTAS_FACTURAS_IMPUESTOS

        Using adapter1 As New SqlClient.SqlDataAdapter( _
                "SELECT * FROM VENTAS_FACTURAS_REMITOS " & _
                "WHERE REGISTRO_CUIT = @REGISTRO_CUIT" & _
                " AND NUMERO_LOCAL = @NUMERO_LOCAL" & _
                " AND REGISTRO = @REGISTRO", _
                CADENA_CONEXION_SQLSERVER)
            adapter1.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
            adapter1.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", numero_local)
            adapter1.SelectCommand.Parameters.AddWithValue("@REGISTRO", registro)
            adapter1.Fill(dtVENTAS_FACTURAS_REMITOS)
            oCompilaCodigoImpresionComprobante.PARAMETROS_DATATABLE_REMITOS = dtVENTAS_FACTURAS_REMITOS
        End Using

        ' Reset before the sheet loop so the TRANSPORTE amount on sheet 1 counts only its own
        ' items.
        transporte_factura = 0
        Dim signo_comprobante As Integer
        ' Sign taken from the comprobante type of this registro.
        signo_comprobante = oTIPOS_COMPROBANTE.SELECT_SIGNO(oVENTAS_FACTURAS.SELECT_TIPO_COMPROBANTE(numero_local, registro))
        ' Example: a stored total of 1210.00 with sign -1 gives -1210.00 here; the last sheet
        ' multiplies by the sign again, so it prints and checks 1210.00.
        total_comprobante = CDec(oVENTAS_FACTURAS.SELECT_IMPORTE_TOTAL(numero_local, registro)) * CDec(signo_comprobante)

        Dim imprime_bien As Boolean
        imprime_bien = True
        ' hoja and hojas go to each sheet so it knows whether to draw TOTAL (last sheet) or
        ' TRANSPORTE (earlier sheets).
        For hoja As Integer = 1 To hojas
            ' The first failing sheet stops the loop; later sheets are not drawn.
            If Imprimir_factura_formulario_preimpreso_hoja(oDialogo, signo_comprobante, numero_local, registro + hoja - 1, hoja, hojas, oFormatoFacturaXML) = False Then
                imprime_bien = False
                Exit For
            End If
            If hoja < hojas Then
                ' Page break only between sheets; the per-sheet function breaks between its own
                ' copies, so this separates one sheet's last copy from the next sheet's first.
                oDialogo.NewPage()
            End If
        Next

        ' EndDoc sends the spooled pages; KillDoc discards all of them, so a failure on a later
        ' sheet also drops the sheets already drawn.
        If imprime_bien Then
            oDialogo.EndDoc()
        Else
            oDialogo.KillDoc()
        End If

    End Sub

    ''' <summary>
    ''' Draws one sheet in all its copies; returns False on a compile error, a formula failure or a
    ''' total mismatch, and the caller then discards the job.
    ''' </summary>
    Private Function Imprimir_factura_formulario_preimpreso_hoja(ByVal oPrinter As Printer, _
                                                                 ByVal signo_comprobante As Integer, _
                                                                 ByVal numero_local As Byte, _
                                                                 ByVal registro As Integer, _
                                                                 ByVal hoja As Integer, _
                                                                 ByVal hojas As Integer, _
                                                                 ByVal oFormatoFacturaXML As ClassFormatoComprobanteXML) As Boolean

        ' 7 is the VB6 centimetre scale, so template x, y, heights and line spacing are read as
        ' centimetres.
        oPrinter.ScaleMode = 7

        ' The template's formulas are generated, compiled and instantiated again for every sheet.
        oCompilaCodigoImpresionComprobante.IniciaCompilador()
        oCompilaCodigoImpresionComprobante.GenerarCodigoDinamico(oFormatoFacturaXML)
        If oCompilaCodigoImpresionComprobante.CompilarCodigoDinamico() = False Then
            MessageBox.Show(oCompilaCodigoImpresionComprobante.sbErroresCompilacion.ToString, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If
        ' The instances must exist before any oFormula.VALOR is read below.
        oCompilaCodigoImpresionComprobante.InstanciarObjetosDinamicos()

        ' ENCABEZADO ************************************************************************************************************************
        Dim altura_item As Single
        Dim valor As Object

        ' The connection is opened explicitly and closed at End Using once this sheet's items are
        ' loaded.
        Using cn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER)
            cn.Open()
            ' New table per sheet so only this registro's rows, ordered by RENGLON, drive the
            ' detail block.
            dtVENTAS_FACTURAS_ITEMS_DETALLE = New DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMSDataTable
            Using adapter2 As New SqlClient.SqlDataAdapter( _
                    "SELECT * FROM VENTAS_FACTURAS_ITEMS " & _
                    "WHERE REGISTRO_CUIT = @REGISTRO_CUIT" & _
                    " AND NUMERO_LOCAL = @NUMERO_LOCAL" & _
                    " AND REGISTRO = @REGISTRO" & _
                    " ORDER BY RENGLON", _
                    cn)
                adapter2.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                adapter2.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", numero_local)
                adapter2.SelectCommand.Parameters.AddWithValue("@REGISTRO", registro)
                adapter2.Fill(dtVENTAS_FACTURAS_ITEMS_DETALLE)
            End Using
        End Using
        ' The engine's detail table is replaced per sheet; IndiceVentasFacturasItems later selects
        ' a row within it.
        oCompilaCodigoImpresionComprobante.PARAMETRO_DATATABLE_DETALLE = dtVENTAS_FACTURAS_ITEMS_DETALLE

        valor = Nothing
        Dim cantidad_copias As Integer
        ' Copies per sheet: 3 when the company is marked triplicate, otherwise 2; each copy
        ' redraws header, detail and totals.
        If oTABLA_CUITS.SELECT_TRIPLICADO(REGISTRO_CUIT) Then
            cantidad_copias = 3
        Else
            cantidad_copias = 2
        End If

        Dim total_pagina As Decimal
        total_pagina = transporte_factura
        For copia As Integer = 1 To cantidad_copias

            ' ENCABEZADO
            PARAMETRO_NUMERO2 = oVENTAS_FACTURAS.SELECT_NUMERO2(numero_local, registro)
            ' Set together with PARAMETRO_NUMERO2 before any header formula runs, so header
            ' formulas can read the current sheet's number and page.
            PARAMETRO_HOJA = hoja

            oPrinter.FontName = oFormatoFacturaXML.NombreFuenteEncabezado
            oPrinter.FontSize = oFormatoFacturaXML.TamanoFuenteEncabezado
            For Each oNodo As ClassNodoDocumentoXML In oFormatoFacturaXML.NodosEncabezadoList
                Dim titulo As String
                titulo = oNodo.Titulo
                ' Only FORMULA nodes are evaluated; any other node prints an empty value, or just
                ' its title when imprimir_titulo_campo is set.
                If oNodo.tipo = "FORMULA" Then
                    valor = oNodo.oFormula.VALOR
                    ' FALLA_CALCULO is checked after each formula read; on failure the job is
                    ' killed and False returned.
                    If oCompilaCodigoImpresionComprobante.FALLA_CALCULO Then
                        MessageBox.Show(oCompilaCodigoImpresionComprobante.FALLA_MENSAJE, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        oPrinter.KillDoc()
                        Return False
                    End If
                Else
                    valor = Nothing
                End If

                If valor Is Nothing = False Then
                    If oNodo.Formato <> "" Then
                        ' The node's pattern is applied, e.g. Format(1234.5, "0.00") gives
                        ' "1234.50".
                        valor = Format(valor, oNodo.Formato)
                    Else
                        valor = valor.ToString
                    End If
                Else
                    valor = ""
                End If
                Select Case oNodo.Alineado
                    Case "IZQUIERDA"
                        ' Left alignment truncates: Longitud 4 turns "ABCDEF" into "ABCD"; shorter
                        ' text is left as is.
                        valor = Microsoft.VisualBasic.Left(valor.ToString, oNodo.Longitud)
                    Case "DERECHA"
                        ' Right alignment by padding and keeping the rightmost characters: with
                        ' Longitud 5, "12" becomes "   12" and "1234567" becomes "34567". Other
                        ' Alineado values print the text unchanged.
                        valor = Right(New String(" ", oNodo.Longitud) & valor.ToString, oNodo.Longitud)
                End Select
                ' With the title flag set, prints "Titulo value" at the node's x, y.
                If oNodo.imprimir_titulo_campo Then
                    oPrinter.CurrentX = oNodo.x
                    oPrinter.CurrentY = oNodo.y
                    oPrinter.Print(oNodo.Titulo & " " & valor.ToString)
                Else
                    oPrinter.CurrentX = oNodo.x
                    oPrinter.CurrentY = oNodo.y
                    oPrinter.Print(valor)
                End If

            Next

            ' Detail lines start at the header height; header nodes use their own absolute y
            ' values.
            altura_item = oFormatoFacturaXML.altura_encabezado

            ' DETALLE
            oPrinter.FontName = oFormatoFacturaXML.NombreFuenteDetalle
            oPrinter.FontSize = oFormatoFacturaXML.TamanoFuenteDetalle
            ' Column titles share one line at altura_encabezado, which pushes the first item down
            ' by one interlineado_detalle.
            If oFormatoFacturaXML.imprimir_titulos_campo_detalle Then
                For Each oNodo As ClassNodoDocumentoXML In oFormatoFacturaXML.NodosDetalleList
                    Select Case oNodo.Alineado
                        Case "IZQUIERDA"
                            Dim titulo As String
                            titulo = Microsoft.VisualBasic.Left(oNodo.Titulo, oNodo.Longitud)
                            oPrinter.CurrentX = oNodo.x
                            oPrinter.CurrentY = oFormatoFacturaXML.altura_encabezado
                            oPrinter.Print(titulo)
                        Case "DERECHA"
                            ' A column's right edge is x plus the width of Longitud letters X in
                            ' the current font, and the text is placed to end there. For example,
                            ' with X 0.2 cm wide and Longitud 10, a 1.0 cm title starts at x +
                            ' 1.0.
                            oPrinter.CurrentX = oNodo.x + oPrinter.TextWidth(New String("X", oNodo.Longitud)) - oPrinter.TextWidth(oNodo.Titulo)
                            oPrinter.CurrentY = oFormatoFacturaXML.altura_encabezado
                            oPrinter.Print(oNodo.Titulo)
                    End Select
                Next
                altura_item = altura_item + oFormatoFacturaXML.interlineado_detalle
            End If

            total_pagina = 0
            ' One printed line per item row, each interlineado_detalle below the previous one.
            For reng As Integer = 0 To dtVENTAS_FACTURAS_ITEMS_DETALLE.Count - 1

                ' Points the engine at row reng so the detail formulas read this item.
                oCompilaCodigoImpresionComprobante.IndiceVentasFacturasItems(reng)

                For Each oNodo As ClassNodoDetalleXML In oFormatoFacturaXML.NodosDetalleList
                    ' Every detail node is evaluated as a formula, with no tipo check.
                    valor = oNodo.oFormula.VALOR
                    If oCompilaCodigoImpresionComprobante.FALLA_CALCULO Then
                        MessageBox.Show(oCompilaCodigoImpresionComprobante.FALLA_MENSAJE, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        oPrinter.KillDoc()
                        Return False
                    End If

                    ' With a Formato, the formatted text is not cut to Longitud; without one, the
                    ' raw text is cut to Longitud.
                    If oNodo.Formato <> "" Then
                        valor = Format(valor, oNodo.Formato)
                    Else
                        valor = Microsoft.VisualBasic.Left(valor.ToString, oNodo.Longitud)
                    End If

                    Select Case oNodo.Alineado
                        Case "IZQUIERDA"
                            oPrinter.CurrentX = oNodo.x
                            oPrinter.CurrentY = altura_item
                            oPrinter.Print(valor.ToString)
                        Case "DERECHA"
                            ' Same right-edge rule as the column titles.
                            oPrinter.CurrentX = oNodo.x + oPrinter.TextWidth(New String("X", oNodo.Longitud)) - oPrinter.TextWidth(valor.ToString)
                            oPrinter.CurrentY = altura_item
                            oPrinter.Print(valor.ToString)
                    End Select

                Next

                altura_item = altura_item + oFormatoFacturaXML.interlineado_detalle
                ' Adds the item's IMPORTE_TOTAL without the sign; the sign is applied only when
                ' TRANSPORTE is printed.
                total_pagina = total_pagina + CType(dtVENTAS_FACTURAS_ITEMS_DETALLE.Rows(reng), DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMSRow).IMPORTE_TOTAL

            Next

            ' Only the last sheet prints the totals block and runs the total check. Earlier sheets
            ' print a TRANSPORTE line with the sum carried up to this sheet instead.
            If hoja = hojas Then

                ' TOTALES ************************************************************************************************************************
                Dim total_codigo As Decimal
                ' total_codigo sums the formula values of NodosTotalesList1 for comparison with
                ' the invoice total.
                total_codigo = 0

                oPrinter.FontName = oFormatoFacturaXML.NombreFuenteTotales
                oPrinter.FontSize = oFormatoFacturaXML.TamanoFuenteTotales
                For Each oNodo As ClassNodoDocumentoXML In oFormatoFacturaXML.NodosTotalesList1
                    If oNodo.tipo = "FORMULA" Then
                        valor = oNodo.oFormula.VALOR
                        If oCompilaCodigoImpresionComprobante.FALLA_CALCULO Then
                            MessageBox.Show(oCompilaCodigoImpresionComprobante.FALLA_MENSAJE, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            oPrinter.KillDoc()
                            Return False
                        End If

                        ' Only values IsNumeric accepts are added; other values are still printed.
                        If IsNumeric(valor) Then
                            total_codigo = total_codigo + CDec(valor)
                        End If
                    Else
                        valor = Nothing
                    End If

                    If oNodo.Formato <> "" Then
                        valor = Format(valor, oNodo.Formato)
                    ElseIf valor Is Nothing Then
                        valor = ""
                    Else
                        valor = valor.ToString
                    End If
                    ' lugar_titulo 1 draws the title with the value one interlineado lower, 2
                    ' draws "Titulo value" on one line, and any other value draws the value alone.
                    If oNodo.lugar_titulo = 1 Then
                        Select Case oNodo.Alineado
                            Case "IZQUIERDA"
                                oPrinter.CurrentX = oNodo.x
                                oPrinter.CurrentY = oNodo.y
                                oPrinter.Print(oNodo.Titulo)
                                oPrinter.CurrentX = oNodo.x
                                oPrinter.CurrentY = oNodo.y + oFormatoFacturaXML.interlineado_detalle
                                oPrinter.Print(valor.ToString)
                            Case "DERECHA"
                                oPrinter.CurrentX = oNodo.x + oPrinter.TextWidth(New String("X", oNodo.Longitud)) - oPrinter.TextWidth(oNodo.Titulo)
                                oPrinter.CurrentY = oNodo.y
                                oPrinter.Print(oNodo.Titulo)
                                oPrinter.CurrentX = oNodo.x + oPrinter.TextWidth(New String("X", oNodo.Longitud)) - oPrinter.TextWidth(valor.ToString)
                                oPrinter.CurrentY = oNodo.y + oFormatoFacturaXML.interlineado_detalle
                                oPrinter.Print(valor.ToString)
                        End Select
                    ElseIf oNodo.lugar_titulo = 2 Then
                        oPrinter.CurrentX = oNodo.x
                        oPrinter.CurrentY = oNodo.y
                        oPrinter.Print(oNodo.Titulo & " " & valor.ToString)
                    Else
                        Select Case oNodo.Alineado
                            Case "IZQUIERDA"
                                oPrinter.CurrentX = oNodo.x
                                oPrinter.CurrentY = oNodo.y
                                oPrinter.Print(valor.ToString)
                            Case "DERECHA"
                                oPrinter.CurrentX = oNodo.x + oPrinter.TextWidth(New String("X", oNodo.Longitud)) - oPrinter.TextWidth(valor.ToString)
                                oPrinter.CurrentY = oNodo.y
                                oPrinter.Print(valor.ToString)
                        End Select
                    End If
                Next

                ' Mostrar  el total del comprobante
                Dim valor_importe As String
                ' The sign is applied again, giving the stored total times the sign squared (see
                ' total_comprobante). Example: 1234567.5 formats as 1,234,567.50, with separators
                ' taken from the current culture.
                valor_importe = Microsoft.VisualBasic.Format(total_comprobante * signo_comprobante, "###,###,##0.00")
                ' Same three layouts as the total nodes, but with the fixed label "TOTAL" and a
                ' field width of 11 X characters.
                If oFormatoFacturaXML.lugar_titulo_total = mTiposGeneral.TiposLugarTituloFacturaENUM.ROTULO_ANTES_CAMPO_EN_CUERPO Then
                    Select Case oFormatoFacturaXML.alineado_campo_total
                        Case "IZQUIERDA"
                            oPrinter.CurrentX = oFormatoFacturaXML.posicion_x_campo_total
                            oPrinter.CurrentY = oFormatoFacturaXML.posicion_y_campo_total
                            oPrinter.Print("TOTAL")
                            oPrinter.CurrentX = oFormatoFacturaXML.posicion_x_campo_total
                            oPrinter.CurrentY = oFormatoFacturaXML.posicion_y_campo_total + oFormatoFacturaXML.interlineado_detalle
                            oPrinter.Print(valor_importe)
                        Case "DERECHA"
                            oPrinter.CurrentX = oFormatoFacturaXML.posicion_x_campo_total + oPrinter.TextWidth(New String("X", 11)) - oPrinter.TextWidth("TOTAL")
                            oPrinter.CurrentY = oFormatoFacturaXML.posicion_y_campo_total
                            oPrinter.Print("TOTAL")
                            oPrinter.CurrentX = oFormatoFacturaXML.posicion_x_campo_total + oPrinter.TextWidth(New String("X", 11)) - oPrinter.TextWidth(valor_importe)
                            oPrinter.CurrentY = oFormatoFacturaXML.posicion_y_campo_total + oFormatoFacturaXML.interlineado_detalle
                            oPrinter.Print(valor_importe)
                    End Select
                ElseIf oFormatoFacturaXML.lugar_titulo_total = mTiposGeneral.TiposLugarTituloFacturaENUM.ROTULO_EN_CUERPO_CAMPO_EN_CUERPO Then
                    oPrinter.CurrentX = oFormatoFacturaXML.posicion_x_campo_total
                    oPrinter.CurrentY = oFormatoFacturaXML.posicion_y_campo_total
                    oPrinter.Print("TOTAL : " & valor_importe)
                Else
                    oPrinter.CurrentX = oFormatoFacturaXML.posicion_x_campo_total
                    oPrinter.CurrentY = oFormatoFacturaXML.posicion_y_campo_total
                    oPrinter.Print(valor_importe)
                End If

                ' Tolerance 0.1: a template sum of 1210.05 against a total of 1210.00 passes,
                ' while 1210.20 fails. The check runs after this copy's TOTAL is drawn, and
                ' returning False makes the caller discard the whole job.
                If Math.Abs(total_codigo - total_comprobante * signo_comprobante) > 0.1 Then
                    MessageBox.Show("El total del comprobante es de ($ " & Format(total_comprobante * signo_comprobante, "###,###,##0.00") & ") y difieren de la suma de los campos de total de la plantilla ($ " & Format(total_codigo, "###,###,##0.00") & ")", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False
                End If

            Else

                Dim valor_transporte As String
                ' Cumulative amount: transporte_factura holds the previous sheets and total_pagina
                ' this one. In a 3-sheet invoice with item sums 500 and 300 on the first two
                ' sheets, TRANSPORTE shows 500.00 and then 800.00.
                valor_transporte = Microsoft.VisualBasic.Format((transporte_factura + total_pagina) * signo_comprobante, "###,###,##0.00")
                If oFormatoFacturaXML.lugar_titulo_total = mTiposGeneral.TiposLugarTituloFacturaENUM.ROTULO_ANTES_CAMPO_EN_CUERPO Then
                    Select Case oFormatoFacturaXML.alineado_campo_total
                        Case "IZQUIERDA"
                            oPrinter.CurrentX = oFormatoFacturaXML.posicion_x_campo_total
                            oPrinter.CurrentY = oFormatoFacturaXML.posicion_y_campo_total
                            oPrinter.Print("TRANSPORTE")
                            oPrinter.CurrentX = oFormatoFacturaXML.posicion_x_campo_total
                            oPrinter.CurrentY = oFormatoFacturaXML.posicion_y_campo_total + oFormatoFacturaXML.interlineado_detalle
                            oPrinter.Print(valor_transporte)
                        Case "DERECHA"
                            oPrinter.CurrentX = oFormatoFacturaXML.posicion_x_campo_total + oPrinter.TextWidth(New String("X", 11)) - oPrinter.TextWidth("TRANSPORTE")
                            oPrinter.CurrentY = oFormatoFacturaXML.posicion_y_campo_total
                            oPrinter.Print("TRANSPORTE")
                            oPrinter.CurrentX = oFormatoFacturaXML.posicion_x_campo_total + oPrinter.TextWidth(New String("X", 11)) - oPrinter.TextWidth(valor_transporte)
                            oPrinter.CurrentY = oFormatoFacturaXML.posicion_y_campo_total + oFormatoFacturaXML.interlineado_detalle
                            oPrinter.Print(valor_transporte)
                    End Select
                ElseIf oFormatoFacturaXML.lugar_titulo_total = mTiposGeneral.TiposLugarTituloFacturaENUM.ROTULO_EN_CUERPO_CAMPO_EN_CUERPO Then
                    oPrinter.CurrentX = oFormatoFacturaXML.posicion_x_campo_total
                    oPrinter.CurrentY = oFormatoFacturaXML.posicion_y_campo_total
                    oPrinter.Print("TRANSPORTE : " & valor_transporte)
                Else
                    oPrinter.CurrentX = oFormatoFacturaXML.posicion_x_campo_total
                    oPrinter.CurrentY = oFormatoFacturaXML.posicion_y_campo_total
                    oPrinter.Print(valor_transporte)
                End If

            End If

            ' Page break only between copies of this sheet; the caller breaks between sheets.
            If copia < cantidad_copias Then
                oPrinter.NewPage()
            End If

        Next

        ' Added once per sheet after all copies, so the copy count does not multiply the carried
        ' sum.
        transporte_factura = transporte_factura + total_pagina

        ' Paired with IniciaCompilador at the top; the next sheet starts the compiler again.
        oCompilaCodigoImpresionComprobante.TerminaCompilador()

        Return True

    End Function

End Module
