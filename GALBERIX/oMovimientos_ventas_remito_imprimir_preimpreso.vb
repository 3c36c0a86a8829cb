' Prints a stored sales delivery document onto preprinted forms through a VB6-compatible Printer,
' placing each field where an XML layout says and taking field values from formulas that are
' compiled at run time. Imprimir reads the header row and all item rows from SQL Server into
' shared DataTables and gives them to oCompilaCodigoImpresionComprobante. It then splits the items
' into sheets by how many detail lines fit on a page, and calls Imprimir_hoja once per sheet.
' Imprimir_hoja prints header, detail and, on the last sheet only, totals, and it draws each sheet
' twice. A False result from any sheet cancels the whole job with KillDoc; otherwise EndDoc sends
' it.
Imports Microsoft.VisualBasic.PowerPacks
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT.DataSetVENTAS_REMITOS

Friend Class oMovimientos_ventas_remito_imprimir_preimpreso
    ''' <summary>
    ''' These shared fields carry state from Imprimir to Imprimir_hoja, so a sheet prints whatever
    ''' these tables hold when it is called.
    ''' </summary>
    Private Shared dtCABECERA As DataTable
    Private Shared dtVENTAS_REMITOS_ITEMS_TOTALES As DataSetVENTAS_REMITOS.VENTAS_REMITOS_ITEMSDataTable
    Private Shared dtVENTAS_REMITOS_ITEMS_DETALLE As DataSetVENTAS_REMITOS.VENTAS_REMITOS_ITEMSDataTable
    ''' <summary>
    ''' Only reset to zero at the start of each print job.
    ''' </summary>
    Private Shared transporte As Decimal

    ''' <summary>
    ''' Builds and sends the whole print job; the caller supplies an open Printer and the layout,
    ''' and this method ends the document itself in both the success and the failure case.
    ''' </summary>
    Public Shared Sub Imprimir(oPrinter As Printing.Compatibility.VB6.Printer, numero_local_ventas_remitos As Byte, registro_ventas_remitos As Integer, oFormatoFacturaXML As ClassFormatoComprobanteXML)

        ' DATOS CABECERA
        Using CABECERA_DA As New SqlClient.SqlDataAdapter("SELECT * FROM VENTAS_REMITOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            ' REGISTRO_CUIT comes from module scope, not from the arguments, so the header row is
            ' also filtered by the current company key.
            CABECERA_DA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
            CABECERA_DA.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", numero_local_ventas_remitos)
            CABECERA_DA.SelectCommand.Parameters.AddWithValue("@REGISTRO", registro_ventas_remitos)
            dtCABECERA = New DataTable
            CABECERA_DA.Fill(dtCABECERA)
            ' The formula compiler reads header values from this table, so it must be assigned
            ' before Imprimir_hoja compiles and evaluates any formula.
            oCompilaCodigoImpresionComprobante.PARAMETROS_DATATABLE_CABECERA = dtCABECERA
        End Using

        ' DATOS TOTALES
        Dim HOJAS As Byte = oVENTAS_REMITOS.SELECT_HOJAS(numero_local_ventas_remitos, registro_ventas_remitos)
        ' Gives the number of detail lines that fit between the header band and the totals band,
        ' truncated toward zero; for example a ScaleHeight of 10000, a header of 3000, totals of
        ' 2000 and an interline of 250 give Fix(5000 / 250) = 20 items per sheet.
        Dim HOJA_COMENZAR_IMPRIMIR_TOTALES As Integer = CInt(Fix((oPrinter.ScaleHeight - oFormatoFacturaXML.altura_encabezado - oFormatoFacturaXML.totales_altura) / oFormatoFacturaXML.interlineado_detalle))
        transporte = 0
        ' Matches on REGISTRO_PRIMER_EJEMPLAR rather than REGISTRO, so the item list holds the
        ' items of every document whose first copy is the requested record, not only those of that
        ' record.
        Using dtAdapter As New SqlClient.SqlDataAdapter("SELECT VENTAS_REMITOS_ITEMS.* FROM VENTAS_REMITOS_ITEMS INNER JOIN VENTAS_REMITOS ON VENTAS_REMITOS.REGISTRO_CUIT = VENTAS_REMITOS_ITEMS.REGISTRO_CUIT AND VENTAS_REMITOS.NUMERO_LOCAL = VENTAS_REMITOS_ITEMS.NUMERO_LOCAL AND VENTAS_REMITOS.REGISTRO = VENTAS_REMITOS_ITEMS.REGISTRO WHERE VENTAS_REMITOS.REGISTRO_CUIT = @REGISTRO_CUIT AND VENTAS_REMITOS.NUMERO_LOCAL = @NUMERO_LOCAL AND VENTAS_REMITOS.REGISTRO_PRIMER_EJEMPLAR = @REGISTRO", CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            dtAdapter.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
            dtAdapter.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", numero_local_ventas_remitos)
            dtAdapter.SelectCommand.Parameters.AddWithValue("@REGISTRO", registro_ventas_remitos)
            ' A new typed table on every call, so items from an earlier job never carry over.
            dtVENTAS_REMITOS_ITEMS_TOTALES = New DataSetVENTAS_REMITOS.VENTAS_REMITOS_ITEMSDataTable
            dtAdapter.Fill(dtVENTAS_REMITOS_ITEMS_TOTALES)
            oCompilaCodigoImpresionComprobante.PARAMETROS_DATATABLE_ITEMS_TOTALES = dtVENTAS_REMITOS_ITEMS_TOTALES
        End Using

        ' IMPUESTOS
        oCompilaCodigoImpresionComprobante.PARAMETROS_DATATABLE_IMPUESTOS = Nothing

        ' Stays True unless a sheet reports failure, and decides between EndDoc and KillDoc below.
        Dim tuvo_exito_impresion_paginas As Boolean = True
        For hoja As Integer = 1 To HOJAS

            ' sobre el total, compongo los datos de cada pagina
            Dim item_desde As Integer = (hoja - 1) * HOJA_COMENZAR_IMPRIMIR_TOTALES
            ' Takes a slice of the total item list for this sheet; with 20 items per sheet and 25
            ' items, sheet 2 asks for rows 20 to 39, which the next check clamps to 20 to 24.
            Dim item_hasta As Integer = item_desde + HOJA_COMENZAR_IMPRIMIR_TOTALES - 1
            ' Clamps the slice to the last existing row; if item_desde is already past the end,
            ' the loop below runs zero times and the sheet prints with no detail lines.
            If item_hasta > dtVENTAS_REMITOS_ITEMS_TOTALES.Rows.Count - 1 Then
                item_hasta = dtVENTAS_REMITOS_ITEMS_TOTALES.Rows.Count - 1
            End If

            ' Each sheet gets a fresh detail table, and ImportRow copies the rows, so the totals
            ' table is left unchanged.
            dtVENTAS_REMITOS_ITEMS_DETALLE = New DataSetVENTAS_REMITOS.VENTAS_REMITOS_ITEMSDataTable
            For i As Integer = item_desde To item_hasta
                Dim rowTotal As DataRow = dtVENTAS_REMITOS_ITEMS_TOTALES.Rows(i)
                dtVENTAS_REMITOS_ITEMS_DETALLE.ImportRow(rowTotal)
            Next

            ' Stops at the first failing sheet, so no further pages are added to a document that
            ' is about to be cancelled.
            If Imprimir_hoja(oPrinter, numero_local_ventas_remitos, registro_ventas_remitos, hoja, HOJAS, oFormatoFacturaXML) = False Then
                tuvo_exito_impresion_paginas = False
                Exit For
            End If

            ' Adds a page break only between sheets, never after the last, so the job does not end
            ' with a blank page.
            If hoja < HOJAS Then oPrinter.NewPage()

        Next
        If Not tuvo_exito_impresion_paginas Then
            oPrinter.KillDoc()
        Else
            oPrinter.EndDoc()
        End If
    End Sub

    ''' <summary>
    ''' Prints one sheet and returns False on a compile error or a formula failure; it relies on
    ''' dtVENTAS_REMITOS_ITEMS_DETALLE already holding this sheet's rows.
    ''' </summary>
    Private Shared Function Imprimir_hoja(oPrinter As Printing.Compatibility.VB6.Printer, NUMERO_LOCAL As Byte, REGISTRO As Integer, hoja As Integer, hojas As Integer, oFormatoFacturaXML As ClassFormatoComprobanteXML) As Boolean
        ' salgo si error en compilacion
        oCompilaCodigoImpresionComprobante.IniciaCompilador()
        ' The order matters: start the compiler, generate source from the layout, compile, and
        ' only then create the objects whose formulas supply values. This runs again for every
        ' sheet.
        oCompilaCodigoImpresionComprobante.GenerarCodigoDinamico(oFormatoFacturaXML)
        ' On a compile failure the errors are shown and False goes back to Imprimir, which cancels
        ' the document.
        If oCompilaCodigoImpresionComprobante.CompilarCodigoDinamico() = False Then
            MessageBox.Show(oCompilaCodigoImpresionComprobante.sbErroresCompilacion.ToString, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If
        oCompilaCodigoImpresionComprobante.InstanciarObjetosDinamicos()

        ' inicio impresion
        Dim contador_segmentos As Integer
        Dim linea As Single = 0
        Dim i As Object = Nothing
        ' Gives the formulas this sheet's slice of items; IndiceVentasFacturasItems below picks
        ' the current row within it.
        oCompilaCodigoImpresionComprobante.PARAMETRO_DATATABLE_DETALLE = dtVENTAS_REMITOS_ITEMS_DETALLE

        ' Cleared once per sheet, before both copies are drawn.
        ValleVo.Module1.FALLA_CALCULO = False
        ' Draws the same sheet twice, one copy per physical page, with a page break after the
        ' first copy only.
        For contador_segmentos = 1 To 2
            ' The document number and sheet number are set again before each copy, so header
            ' formulas can read them.
            ValleVo.Module1.PARAMETRO_NUMERO2 = oVENTAS_REMITOS.SELECT_NUMERO2(NUMERO_LOCAL, REGISTRO)
            ValleVo.Module1.PARAMETRO_HOJA = hoja

            ' encabezado
            oPrinter.FontName = oFormatoFacturaXML.NombreFuenteEncabezado
            oPrinter.FontSize = oFormatoFacturaXML.TamanoFuenteEncabezado
            oPrinter.FontBold = oFormatoFacturaXML.encabezado_imprimir_negrita

            ' Header nodes are placed at absolute x, y positions and do not depend on linea.
            For Each oNodoDocumentoXML As ClassNodoDocumentoXML In oFormatoFacturaXML.NodosEncabezadoList
                Dim tituloImprimir As String = oNodoDocumentoXML.Titulo
                ' Only FORMULA nodes are evaluated; any other type prints an empty value, so with
                ' imprimir_titulo_campo only its title and a space appear.
                If oNodoDocumentoXML.tipo = "FORMULA" Then
                    i = oNodoDocumentoXML.oFormula.VALOR
                    If oCompilaCodigoImpresionComprobante.FALLA_CALCULO Then
                        MessageBox.Show(oCompilaCodigoImpresionComprobante.FALLA_MENSAJE, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        oPrinter.KillDoc()
                        Return False
                    End If
                Else
                    ' An empty value still passes through Format and alignment below, so a DERECHA
                    ' node becomes Longitud spaces.
                    i = String.Empty
                End If

                ' With a format string the value goes through VB Format; without one its ToString
                ' text is used.
                If oNodoDocumentoXML.Formato <> "" Then
                    i = Format(i, oNodoDocumentoXML.Formato)
                Else
                    i = i.ToString
                End If


                ' IZQUIERDA truncates to Longitud characters. DERECHA pads on the left, then keeps
                ' the rightmost Longitud characters, so "123" with Longitud 8 becomes five spaces
                ' plus "123", and a longer value loses its leading characters. Any other alignment
                ' leaves the text as it is.
                Select Case oNodoDocumentoXML.Alineado
                    Case "IZQUIERDA"
                        i = Left(i.ToString, oNodoDocumentoXML.Longitud)
                    Case "DERECHA"
                        i = Right(Space(oNodoDocumentoXML.Longitud) & i.ToString, oNodoDocumentoXML.Longitud)
                End Select

                If oNodoDocumentoXML.imprimir_titulo_campo Then
                    oPrinter.CurrentX = oNodoDocumentoXML.x
                    oPrinter.CurrentY = oNodoDocumentoXML.y
                    oPrinter.Print(oNodoDocumentoXML.Titulo & " " & i.ToString)
                Else
                    oPrinter.CurrentX = oNodoDocumentoXML.x
                    oPrinter.CurrentY = oNodoDocumentoXML.y
                    oPrinter.Print(i)
                End If
            Next

            ' detalle
            linea = oFormatoFacturaXML.altura_encabezado
            ' linea is the running vertical position; detail starts right under the header band,
            ' at altura_encabezado.
            oPrinter.FontName = oFormatoFacturaXML.NombreFuenteDetalle
            oPrinter.FontSize = oFormatoFacturaXML.TamanoFuenteDetalle
            oPrinter.FontBold = oFormatoFacturaXML.detalle_imprimir_negrita

            ' The optional column title row takes the first detail line, and linea moves down one
            ' interline after it.
            If oFormatoFacturaXML.imprimir_titulos_campo_detalle Then
                For Each oNodoDocumentoXML As ClassNodoDocumentoXML In oFormatoFacturaXML.NodosDetalleList
                    Select Case oNodoDocumentoXML.Alineado
                        Case "IZQUIERDA"
                            Dim tituloImprimir As String = Left(oNodoDocumentoXML.Titulo, oNodoDocumentoXML.Longitud)
                            oPrinter.CurrentX = oNodoDocumentoXML.x
                            oPrinter.CurrentY = oFormatoFacturaXML.altura_encabezado
                            oPrinter.Print(oNodoDocumentoXML.Titulo)
                        Case "DERECHA"
                            ' Right-aligns by measurement: the column's right edge is x plus the
                            ' width of Longitud "X" characters. With x 1000, eight X's 800 wide
                            ' and a title 300 wide, printing starts at 1500 and ends at 1800.
                            oPrinter.CurrentX = oNodoDocumentoXML.x + oPrinter.TextWidth(New String("X"c, oNodoDocumentoXML.Longitud)) - oPrinter.TextWidth(oNodoDocumentoXML.Titulo)
                            oPrinter.CurrentY = oFormatoFacturaXML.altura_encabezado
                            oPrinter.Print(oNodoDocumentoXML.Titulo)
                    End Select
                Next
                linea += oFormatoFacturaXML.interlineado_detalle
            End If


            ' One printed line per row in this sheet's slice; the number of rows, not the layout,
            ' decides how far linea moves.
            For item As Integer = 0 To dtVENTAS_REMITOS_ITEMS_DETALLE.Count - 1
                ' Points the compiled formulas at row item, so each node's VALOR below reads this
                ' item.
                oCompilaCodigoImpresionComprobante.IndiceVentasFacturasItems(item)
                ' Every detail node is evaluated as a formula, with no tipo check as in the
                ' header.
                For Each oNodoDocumentoXML As ClassNodoDetalleXML In oFormatoFacturaXML.NodosDetalleList
                    i = oNodoDocumentoXML.oFormula.VALOR
                    If oCompilaCodigoImpresionComprobante.FALLA_CALCULO Then
                        MessageBox.Show(oCompilaCodigoImpresionComprobante.FALLA_MENSAJE, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        oPrinter.KillDoc()
                        Return False
                    End If

                    If oNodoDocumentoXML.Formato <> "" Then
                        i = Format(i, oNodoDocumentoXML.Formato)
                    Else
                        i = i.ToString
                    End If


                    ' Detail nodes with an alignment other than IZQUIERDA or DERECHA are evaluated
                    ' but not printed.
                    Select Case oNodoDocumentoXML.Alineado
                        Case "IZQUIERDA"
                            oPrinter.CurrentX = oNodoDocumentoXML.x
                            oPrinter.CurrentY = linea
                            oPrinter.Print(i.ToString)
                        Case "DERECHA"
                            oPrinter.CurrentX = oNodoDocumentoXML.x + oPrinter.TextWidth(New String("X"c, oNodoDocumentoXML.Longitud)) - oPrinter.TextWidth(i.ToString)
                            oPrinter.CurrentY = linea
                            oPrinter.Print(i.ToString)
                    End Select
                Next
                ' The line advances once per item, after all of its columns are drawn.
                linea += oFormatoFacturaXML.interlineado_detalle
            Next

            ' totales (PIE)
            If hoja = hojas Then
                ' The totals block is drawn only on the last sheet; earlier sheets carry header
                ' and detail only.
                oPrinter.FontName = oFormatoFacturaXML.NombreFuenteTotales
                oPrinter.FontSize = oFormatoFacturaXML.TamanoFuenteTotales
                oPrinter.FontBold = oFormatoFacturaXML.totales_imprimir_negrita

                ' segmento fijo (leyenda de pie)
                For Each oNodoDocumentoXML As ClassNodoDocumentoXML In oFormatoFacturaXML.NodosTotalesList2
                    ' Nodes in NodosTotalesList2 are placed relative to linea, so they follow just
                    ' below the last detail line and move with the item count.
                    If oNodoDocumentoXML.tipo = "FORMULA" Then
                        i = oNodoDocumentoXML.oFormula.VALOR
                        If oCompilaCodigoImpresionComprobante.FALLA_CALCULO Then
                            MessageBox.Show(oCompilaCodigoImpresionComprobante.FALLA_MENSAJE, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            oPrinter.KillDoc()
                            Return False
                        End If
                    Else
                        i = String.Empty
                    End If

                    If oNodoDocumentoXML.Formato <> "" Then
                        i = Format(i, oNodoDocumentoXML.Formato)
                    Else
                        i = i.ToString
                    End If

                    ' lugar_titulo 1 puts the title on one line and the value one interline below
                    ' it; 2 prints title and value on one line with a space between; any other
                    ' value prints the value alone.
                    If oNodoDocumentoXML.lugar_titulo = 1 Then
                        Select Case oNodoDocumentoXML.Alineado
                            Case "IZQUIERDA"
                                oPrinter.CurrentX = oNodoDocumentoXML.x
                                oPrinter.CurrentY = oNodoDocumentoXML.y + linea
                                oPrinter.Print(oNodoDocumentoXML.Titulo)

                                oPrinter.CurrentX = oNodoDocumentoXML.x
                                oPrinter.CurrentY = oNodoDocumentoXML.y + oFormatoFacturaXML.interlineado_detalle + linea
                                oPrinter.Print(i.ToString)
                            Case "DERECHA"
                                oPrinter.CurrentX = oNodoDocumentoXML.x + oPrinter.TextWidth(New String("X"c, oNodoDocumentoXML.Longitud)) - oPrinter.TextWidth(oNodoDocumentoXML.Titulo)
                                oPrinter.CurrentY = oNodoDocumentoXML.y + linea
                                oPrinter.Print(oNodoDocumentoXML.Titulo)

                                oPrinter.CurrentX = oNodoDocumentoXML.x + oPrinter.TextWidth(New String("X"c, oNodoDocumentoXML.Longitud)) - oPrinter.TextWidth(i.ToString)
                                oPrinter.CurrentY = oNodoDocumentoXML.y + oFormatoFacturaXML.interlineado_detalle + linea
                                oPrinter.Print(i.ToString)
                        End Select
                    ElseIf oNodoDocumentoXML.lugar_titulo = 2 Then
                        oPrinter.CurrentX = oNodoDocumentoXML.x
                        oPrinter.CurrentY = oNodoDocumentoXML.y + linea
                        oPrinter.Print(oNodoDocumentoXML.Titulo & " " & i.ToString)
                    Else
                        oPrinter.CurrentX = oNodoDocumentoXML.x
                        oPrinter.CurrentY = oNodoDocumentoXML.y + linea
                        oPrinter.Print(i.ToString)
                    End If
                Next

                ' From here totals are anchored to the fixed band at the bottom of the page,
                ' totales_altura above ScaleHeight, whatever the number of items.
                linea = oPrinter.ScaleHeight - oFormatoFacturaXML.totales_altura

                ' segmento no fijo
                Dim total1 As Decimal = 0
                oPrinter.FontName = oFormatoFacturaXML.NombreFuenteTotales
                oPrinter.FontSize = oFormatoFacturaXML.TamanoFuenteTotales
                oPrinter.FontBold = oFormatoFacturaXML.totales_imprimir_negrita

                For Each oNodoDocumentoXML As ClassNodoDocumentoXML In oFormatoFacturaXML.NodosTotalesList1
                    If oNodoDocumentoXML.tipo = "FORMULA" Then
                        i = oNodoDocumentoXML.oFormula.VALOR
                        If oCompilaCodigoImpresionComprobante.FALLA_CALCULO Then
                            MessageBox.Show(oCompilaCodigoImpresionComprobante.FALLA_MENSAJE, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            oPrinter.KillDoc()
                            Return False
                        End If
                        ' Adds up every formula value that reads as numeric.
                        If IsNumeric(i) Then total1 += CDec(i)
                    Else
                        i = String.Empty
                    End If

                    ' Only numeric values are formatted; non-numeric text from a formula prints
                    ' unchanged even when a format string is set.
                    If IsNumeric(i) And oNodoDocumentoXML.Formato <> "" Then
                        i = Format(i, oNodoDocumentoXML.Formato)
                    Else
                        i = i.ToString
                    End If

                    If oNodoDocumentoXML.lugar_titulo = 1 Then
                        Select Case oNodoDocumentoXML.Alineado
                            Case "IZQUIERDA"
                                oPrinter.CurrentX = oNodoDocumentoXML.x
                                oPrinter.CurrentY = oNodoDocumentoXML.y + linea
                                oPrinter.Print(oNodoDocumentoXML.Titulo)

                                oPrinter.CurrentX = oNodoDocumentoXML.x
                                oPrinter.CurrentY = oNodoDocumentoXML.y + oFormatoFacturaXML.interlineado_detalle + linea
                                oPrinter.Print(i.ToString)
                            Case "DERECHA"
                                oPrinter.CurrentX = oNodoDocumentoXML.x + oPrinter.TextWidth(New String("X"c, oNodoDocumentoXML.Longitud)) - oPrinter.TextWidth(oNodoDocumentoXML.Titulo)
                                oPrinter.CurrentY = oNodoDocumentoXML.y + linea
                                oPrinter.Print(oNodoDocumentoXML.Titulo)

                                oPrinter.CurrentX = oNodoDocumentoXML.x + oPrinter.TextWidth(New String("X"c, oNodoDocumentoXML.Longitud)) - oPrinter.TextWidth(i.ToString)
                                oPrinter.CurrentY = oNodoDocumentoXML.y + oFormatoFacturaXML.interlineado_detalle + linea
                                oPrinter.Print(i.ToString)
                        End Select
                    ElseIf oNodoDocumentoXML.lugar_titulo = 2 Then
                        oPrinter.CurrentX = oNodoDocumentoXML.x
                        oPrinter.CurrentY = oNodoDocumentoXML.y + linea
                        oPrinter.Print(oNodoDocumentoXML.Titulo & " " & i.ToString)
                    Else
                        oPrinter.CurrentX = oNodoDocumentoXML.x
                        oPrinter.CurrentY = oNodoDocumentoXML.y + linea
                        oPrinter.Print(i.ToString)
                    End If
                Next

            End If

            ' Starts the page for the second copy; after the second copy Imprimir decides whether
            ' another page follows.
            If contador_segmentos < 2 Then oPrinter.NewPage()
        Next
        ' Reached only when both copies are drawn; the early Return False paths leave this method
        ' without calling TerminaCompilador.
        oCompilaCodigoImpresionComprobante.TerminaCompilador()
        Return True
    End Function

End Class
