' Holds the print layout of a document and converts it to and from XML. The layout covers page
' height, the header, the detail lines and two totals blocks, each with its own font and
' positioned fields. Assigning CadenaXML parses the string, and only when the first element's text
' is 000002 does DecodificarXML2 rebuild every scalar setting and the four field lists.
' CodificarXML walks the same fields and lists to build a DOCUMENTO tree in the shape the decoder
' reads back. Scalar settings are found by element name anywhere in the tree, but the children of
' each CAMPO are read by position, so encoder and decoder must keep the same child order.
' cantidad_hojas uses the loaded heights and line spacing to count the sheets needed for a number
' of detail lines.
Imports System.Xml
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class ClassFormatoComprobanteXML

#Region "Variables Generales"
    ''' <summary>
    ''' Last string given to CadenaXML; it is kept as assigned even when its version is not decoded
    ''' or decoding fails, and CodificarXML never refreshes it.
    ''' </summary>
    Private _CadenaXML As String
    ''' <summary>
    ''' Receives the VER text during decoding; CodificarXML writes the literal 000002 rather than
    ''' this value.
    ''' </summary>
    Private _Ver As String
    'ENCABEZADO
    Public tipo_documento As String
    ''' <summary>
    ''' pagina_altura, altura_encabezado, totales_altura, interlineado_detalle and totales2_altura
    ''' must share one unit, because cantidad_hojas subtracts and divides them together.
    ''' </summary>
    Public pagina_altura As Single
    Public NombreFuenteEncabezado As String
    ''' <summary>
    ''' Sizes are written through Str and read through Val, which both use a period as decimal
    ''' separator regardless of culture, so 9.5 is stored as " 9.5" (Str pads non-negative numbers
    ''' with a space) and reads back as 9.5.
    ''' </summary>
    Public TamanoFuenteEncabezado As Single
    Public encabezado_imprimir_negrita As Boolean
    Public NombreFuenteDetalle As String
    Public TamanoFuenteDetalle As Single
    Public detalle_imprimir_negrita As Boolean
    Public altura_encabezado As Single
    'DETALLE
    Public interlineado_detalle As Single
    ''' <summary>
    ''' Stored under the element DETALLE_IMPRIMIR_ENCABEZADO, whose name differs from this field's.
    ''' </summary>
    Public imprimir_titulos_campo_detalle As Boolean
    'PIE OPCION 3
    Public totales_altura As Single
    Public NombreFuenteTotales As String
    Public TamanoFuenteTotales As Single
    Public totales_imprimir_negrita As Boolean
    Public posicion_x_campo_total As Single
    Public posicion_y_campo_total As Single
    Public imprime_titulo_total As Boolean
    ''' <summary>
    ''' Saved as its numeric value through Str and restored with CByte, so a stored value above 255
    ''' makes decoding fail into its handler.
    ''' </summary>
    Public lugar_titulo_total As mTiposGeneral.TiposLugarTituloFacturaENUM
    ''' <summary>
    ''' Written and read as plain text with no conversion.
    ''' </summary>
    Public alineado_campo_total As String
    'PIE OPCION 2
    Public totales2_altura As Single

#End Region

#Region "Nodos"
    ''' <summary>
    ''' Each list mixes formula and text field objects typed as ClassNodoDocumentoXML and told apart
    ''' by their tipo string; decoding replaces these list objects with new ones.
    ''' </summary>
    Public NodosEncabezadoList As New List(Of ClassNodoDocumentoXML)
    Public NodosDetalleList As New List(Of ClassNodoDocumentoXML)
    ''' <summary>
    ''' NodosTotalesList2 maps to the CAMPOS_TOTAL2 element and NodosTotalesList1 to CAMPOS_TOTAL1.
    ''' </summary>
    Public NodosTotalesList2 As New List(Of ClassNodoDocumentoXML)
    Public NodosTotalesList1 As New List(Of ClassNodoDocumentoXML)
#End Region

#Region "Objeto Docuemnto XML"
    Dim docXML As New XmlDocument
#End Region

    Public Property CadenaXML() As String
        Get
            Return _CadenaXML
        End Get
        Set(ByVal Value As String)
            ' Stored before parsing, so text that LoadXml rejects still replaces the saved string,
            ' and the exception reaches the caller because this setter has no handler.
            _CadenaXML = Value

            'CADENA XML PLANA
            Dim docX As New XmlDocument
            docX.LoadXml(_CadenaXML)
            ' Reads the first child of the first top-level node; in a document shaped like
            ' CodificarXML's output that is DOCUMENTO/VER.
            Dim valor As String = docX.ChildNodes(0).ChildNodes(0).InnerText
            ' Any other version leaves every setting and list as it was; only the stored string
            ' changes.
            If valor = "000002" Then
                Me.DecodificarXML2(docX)
            End If

        End Set
    End Property

#Region "Decodificacion de la cadena XML"
    ''' <summary>
    ''' Rebuilds all settings from a DOCUMENTO tree. A missing element (SelectSingleNode returns
    ''' Nothing, so InnerText throws) or an unparsable number jumps to the handler; assignments made
    ''' before that point stay, so the object can be left partly loaded.
    ''' </summary>
    Private Sub DecodificarXML2(ByVal docX As System.Xml.XmlDocument)
        ' Empties the current list objects, so any caller still holding them sees them emptied,
        ' before each section below assigns a fresh list.
        Me.Clear()
        Dim nodo As XmlNode
        nodo = docX.SelectSingleNode("DOCUMENTO")
        Try
            ' The // prefix finds each element at any depth, so the order of these scalar elements
            ' does not matter, unlike the positional CAMPO children read further down.
            Me._Ver = docX.SelectSingleNode("//VER").InnerText
            Me.tipo_documento = docX.SelectSingleNode("//TIPO_DOCUMENTO").InnerText
            ' Val stops at the first character it cannot read and returns 0 for empty text, so a
            ' malformed height becomes 0 instead of failing; CBool, used below, throws on text
            ' that is neither a boolean nor a number.
            Me.pagina_altura = Val(docX.SelectSingleNode("//PAGINA_ALTURA").InnerText)
            'Encabezado
            Me.NombreFuenteEncabezado = docX.SelectSingleNode("//ENCABEZADO_FUENTE_NOMBRE").InnerText
            Me.TamanoFuenteEncabezado = Val(docX.SelectSingleNode("//ENCABEZADO_FUENTE_TAMAÑO").InnerText)
            Me.encabezado_imprimir_negrita = CBool(docX.SelectSingleNode("//ENCABEZADO_IMPRIMIR_NEGRITA").InnerText)
            Me.altura_encabezado = Val(docX.SelectSingleNode("//ENCABEZADO_ALTURA").InnerText)
            'Detalle
            Me.NombreFuenteDetalle = docX.SelectSingleNode("//DETALLE_FUENTE_NOMBRE").InnerText
            Me.TamanoFuenteDetalle = Val(docX.SelectSingleNode("//DETALLE_FUENTE_TAMAÑO").InnerText)
            Me.detalle_imprimir_negrita = CBool(docX.SelectSingleNode("//DETALLE_IMPRIMIR_NEGRITA").InnerText)
            Me.interlineado_detalle = Val(docX.SelectSingleNode("//DETALLE_INTERLINEADO").InnerText)
            Me.imprimir_titulos_campo_detalle = CBool(docX.SelectSingleNode("//DETALLE_IMPRIMIR_ENCABEZADO").InnerText)
            'Totales
            Me.totales_altura = Val(docX.SelectSingleNode("//TOTALES_ALTURA").InnerText)
            'Totales 1
            Me.NombreFuenteTotales = docX.SelectSingleNode("//TOTALES_FUENTE_NOMBRE").InnerText
            Me.TamanoFuenteTotales = Val(docX.SelectSingleNode("//TOTALES_FUENTE_TAMAÑO").InnerText)
            Me.totales_imprimir_negrita = CBool(docX.SelectSingleNode("//TOTALES_IMPRIMIR_NEGRITA").InnerText)
            Me.lugar_titulo_total = CByte(docX.SelectSingleNode("//TOTALES_LUGAR_TITULO_CAMPO_TOTAL").InnerText)
            Me.posicion_x_campo_total = Val(docX.SelectSingleNode("//TOTALES_POSICION_X_CAMPO_TOTAL").InnerText)
            Me.posicion_y_campo_total = Val(docX.SelectSingleNode("//TOTALES_POSICION_Y_CAMPO_TOTAL").InnerText)
            Me.alineado_campo_total = docX.SelectSingleNode("//TOTALES_ALINEADO_CAMPO_TOTAL").InnerText


            'Totales 2 Opcion 2
            Me.totales2_altura = Val(docX.SelectSingleNode("//TOTALES2_ALTURA").InnerText)

            'CAMPOS ENCABEZADO
            Me.NodosEncabezadoList = New List(Of ClassNodoDocumentoXML)
            Dim Nodo_campos_encabezado As XmlNode
            Nodo_campos_encabezado = docX.SelectSingleNode("//CAMPOS_ENCABEZADO")
            ' Each child is a CAMPO whose first child, TIPO, selects how its remaining children
            ' are laid out; a CAMPO whose TIPO matches neither name is skipped.
            For i As Integer = 0 To Nodo_campos_encabezado.ChildNodes.Count - 1
                ' NameOf yields only the member name, so this compares against the plain text
                ' FORMULA, which is what the encoder writes from a node's tipo.
                If Nodo_campos_encabezado.ChildNodes(i).ChildNodes(0).InnerText = NameOf(ClassNodoEncabezadoXML.TiposNodosEncabezadoENUM.FORMULA) Then
                    ' Child indices follow the encoder's write order: 1 TITULO, 2 FORMULA, 3
                    ' FORMATO, 4 LONGITUD, 5 ALINEADO, 6 X, 7 Y, 8 IMPRIMIR_TITULO_CAMPO;
                    ' Boolean.Parse accepts True or False in any case, with surrounding
                    ' whitespace, and throws on anything else.
                    Dim Objeto_Formula As New ClassNodoEncabezadoXML(Nodo_campos_encabezado.ChildNodes(i).ChildNodes(1).InnerText, Nodo_campos_encabezado.ChildNodes(i).ChildNodes(2).InnerText, Nodo_campos_encabezado.ChildNodes(i).ChildNodes(3).InnerText, CShort(Nodo_campos_encabezado.ChildNodes(i).ChildNodes(4).InnerText), Nodo_campos_encabezado.ChildNodes(i).ChildNodes(5).InnerText, Val(Nodo_campos_encabezado.ChildNodes(i).ChildNodes(6).InnerText), Val(Nodo_campos_encabezado.ChildNodes(i).ChildNodes(7).InnerText), Boolean.Parse(Nodo_campos_encabezado.ChildNodes(i).ChildNodes(8).InnerText))
                    NodosEncabezadoList.Add(CType(Objeto_Formula, ClassNodoDocumentoXML))
                ElseIf Nodo_campos_encabezado.ChildNodes(i).ChildNodes(0).InnerText = NameOf(ClassNodoEncabezadoXML.TiposNodosEncabezadoENUM.TEXTO) Then
                    ' Header text fields carry only TITULO, X and Y, at indices 1 to 3.
                    Dim Objeto_Texto As New ClassNodoTexto(Nodo_campos_encabezado.ChildNodes(i).ChildNodes(1).InnerText, Val(Nodo_campos_encabezado.ChildNodes(i).ChildNodes(2).InnerText), Val(Nodo_campos_encabezado.ChildNodes(i).ChildNodes(3).InnerText))
                    NodosEncabezadoList.Add(CType(Objeto_Texto, ClassNodoDocumentoXML))
                End If
            Next

            'CAMPOS DETALLE
            Me.NodosDetalleList = New List(Of ClassNodoDocumentoXML)
            Dim Nodo_campos_detalle As XmlNode
            Nodo_campos_detalle = docX.SelectSingleNode("//CAMPOS_DETALLE")
            ' The encoder writes the full seven-element formula layout for every detail node
            ' whatever its tipo, so every detail CAMPO has children 0 to 6.
            For i As Integer = 0 To Nodo_campos_detalle.ChildNodes.Count - 1
                If Nodo_campos_detalle.ChildNodes(i).ChildNodes(0).InnerText = NameOf(ClassNodoEncabezadoXML.TiposNodosEncabezadoENUM.FORMULA) Then
                    ' Indices 1 to 6 are TITULO, FORMULA, FORMATO, LONGITUD, ALINEADO and X, with
                    ' no Y for detail fields; LONGITUD passes through Val first, so " 12" written
                    ' by Str becomes 12 before CShort.
                    Dim Objeto_Formula As New ClassNodoDetalleXML(Nodo_campos_detalle.ChildNodes(i).ChildNodes(1).InnerText, Nodo_campos_detalle.ChildNodes(i).ChildNodes(2).InnerText, Nodo_campos_detalle.ChildNodes(i).ChildNodes(3).InnerText, CShort(Val(Nodo_campos_detalle.ChildNodes(i).ChildNodes(4).InnerText)), Nodo_campos_detalle.ChildNodes(i).ChildNodes(5).InnerText, Val(Nodo_campos_detalle.ChildNodes(i).ChildNodes(6).InnerText))
                    NodosDetalleList.Add(CType(Objeto_Formula, ClassNodoDocumentoXML))
                ElseIf Nodo_campos_detalle.ChildNodes(i).ChildNodes(0).InnerText = NameOf(ClassNodoDetalleXML.TiposNodosDetalleENUM.TEXTO) Then
                    ' Detail text fields are written with the formula layout, so X is at position 6
                    ' and no Y is stored.
                    Dim Objeto_Texto As New ClassNodoTexto(Nodo_campos_detalle.ChildNodes(i).ChildNodes(1).InnerText, Val(Nodo_campos_detalle.ChildNodes(i).ChildNodes(6).InnerText), 0)
                    NodosDetalleList.Add(CType(Objeto_Texto, ClassNodoDocumentoXML))
                End If
            Next

            'Nodos total2
            Me.NodosTotalesList2 = New List(Of ClassNodoDocumentoXML)
            ' Despite its name this variable holds CAMPOS_TOTAL2 and fills NodosTotalesList2; the
            ' next block pairs the names the other way round.
            Dim Nodo_campos_total1 As XmlNode
            Nodo_campos_total1 = docX.SelectSingleNode("//CAMPOS_TOTAL2")
            For i As Integer = 0 To Nodo_campos_total1.ChildNodes.Count - 1
                If Nodo_campos_total1.ChildNodes(i).ChildNodes(0).InnerText = NameOf(ClassNodoTotalesXML.TiposNodosTotalesENUM.FORMULA) Then
                    ' The totals formula layout inserts LUGAR_TITULO at index 2: 3 FORMULA, 4
                    ' FORMATO, 5 LONGITUD, 6 ALINEADO, 7 X, 8 Y. Byte.Parse and Short.Parse accept
                    ' the leading space Str writes but throw on empty or decimal text.
                    Dim Objeto_Formula As New ClassNodoTotalesXML(Nodo_campos_total1.ChildNodes(i).ChildNodes(1).InnerText, Byte.Parse(Nodo_campos_total1.ChildNodes(i).ChildNodes(2).InnerText), Nodo_campos_total1.ChildNodes(i).ChildNodes(3).InnerText, Nodo_campos_total1.ChildNodes(i).ChildNodes(4).InnerText, Short.Parse(Nodo_campos_total1.ChildNodes(i).ChildNodes(5).InnerText), Nodo_campos_total1.ChildNodes(i).ChildNodes(6).InnerText, Val(Nodo_campos_total1.ChildNodes(i).ChildNodes(7).InnerText), Val(Nodo_campos_total1.ChildNodes(i).ChildNodes(8).InnerText))
                    NodosTotalesList2.Add(CType(Objeto_Formula, ClassNodoDocumentoXML))
                ElseIf Nodo_campos_total1.ChildNodes(i).ChildNodes(0).InnerText = NameOf(ClassNodoTotalesXML.TiposNodosTotalesENUM.TEXTO) Then
                    ' Same three-child text layout as in the header: TITULO, X, Y.
                    Dim Objeto_Texto As New ClassNodoTexto(Nodo_campos_total1.ChildNodes(i).ChildNodes(1).InnerText, Val(Nodo_campos_total1.ChildNodes(i).ChildNodes(2).InnerText), Val(Nodo_campos_total1.ChildNodes(i).ChildNodes(3).InnerText))
                    NodosTotalesList2.Add(CType(Objeto_Texto, ClassNodoDocumentoXML))
                End If
            Next

            'Nodos total1
            Me.NodosTotalesList1 = New List(Of ClassNodoDocumentoXML)
            Dim Nodo_campos_total2 As XmlNode
            ' Holds CAMPOS_TOTAL1 despite its name, and fills NodosTotalesList1.
            Nodo_campos_total2 = docX.SelectSingleNode("//CAMPOS_TOTAL1")
            For i As Integer = 0 To Nodo_campos_total2.ChildNodes.Count - 1
                If Nodo_campos_total2.ChildNodes(i).ChildNodes(0).InnerText = NameOf(ClassNodoTotalesXML.TiposNodosTotalesENUM.FORMULA) Then
                    ' Same index layout as the CAMPOS_TOTAL2 formula case above.
                    Dim Objeto_Formula As New ClassNodoTotalesXML(Nodo_campos_total2.ChildNodes(i).ChildNodes(1).InnerText, Byte.Parse(Nodo_campos_total2.ChildNodes(i).ChildNodes(2).InnerText), Nodo_campos_total2.ChildNodes(i).ChildNodes(3).InnerText, Nodo_campos_total2.ChildNodes(i).ChildNodes(4).InnerText, Short.Parse(Nodo_campos_total2.ChildNodes(i).ChildNodes(5).InnerText), Nodo_campos_total2.ChildNodes(i).ChildNodes(6).InnerText, Val(Nodo_campos_total2.ChildNodes(i).ChildNodes(7).InnerText), Val(Nodo_campos_total2.ChildNodes(i).ChildNodes(8).InnerText))
                    NodosTotalesList1.Add(CType(Objeto_Formula, ClassNodoDocumentoXML))
                ElseIf Nodo_campos_total2.ChildNodes(i).ChildNodes(0).InnerText = NameOf(ClassNodoTotalesXML.TiposNodosTotalesENUM.TEXTO) Then
                    Dim Objeto_Texto As New ClassNodoTexto(Nodo_campos_total2.ChildNodes(i).ChildNodes(1).InnerText, Val(Nodo_campos_total2.ChildNodes(i).ChildNodes(2).InnerText), Val(Nodo_campos_total2.ChildNodes(i).ChildNodes(3).InnerText))
                    NodosTotalesList1.Add(CType(Objeto_Texto, ClassNodoDocumentoXML))
                End If
            Next

        Catch ex As Exception
            ' The error is only handed to oMessageBox, not rethrown, so the CadenaXML setter
            ' returns normally after a failed decode.
            oMessageBox.MostrarExepcion("No se pudo decodificar la cadena XML.", "ARCHIVOS > PARAMETROS > FORMATO > DecodificarXML2", ex, Nothing)
        End Try
    End Sub
#End Region

#Region "Codificacion de la cadena XML"
    ''' <summary>
    ''' Builds a new XmlDocument on each call from the current fields and lists without touching
    ''' CadenaXML, so a caller that needs the string must serialize the result itself.
    ''' </summary>
    Public Function CodificarXML() As XmlDocument
        Dim docX As New XmlDocument

        Dim nodo_documento As XmlElement = docX.CreateElement("DOCUMENTO")

        ' VER must stay the first child of DOCUMENTO, because the CadenaXML setter looks at that
        ' position for 000002 to decide whether to decode.
        nodo_documento.AppendChild(docX.CreateElement("VER")).AppendChild(docX.CreateTextNode("000002"))
        nodo_documento.AppendChild(docX.CreateElement("TIPO_DOCUMENTO")).AppendChild(docX.CreateTextNode(Me.tipo_documento))
        ' Str writes a period decimal and a leading space for non-negative values, for example
        ' 27.94 becomes " 27.94", which Val reads back unchanged.
        nodo_documento.AppendChild(docX.CreateElement("PAGINA_ALTURA")).AppendChild(docX.CreateTextNode(Str(Me.pagina_altura)))
        'encabezado
        nodo_documento.AppendChild(docX.CreateElement("ENCABEZADO_FUENTE_NOMBRE")).AppendChild(docX.CreateTextNode(Me.NombreFuenteEncabezado))
        nodo_documento.AppendChild(docX.CreateElement("ENCABEZADO_FUENTE_TAMAÑO")).AppendChild(docX.CreateTextNode(Str(Me.TamanoFuenteEncabezado)))
        ' Boolean ToString gives True or False, which CBool turns back into the flag on load.
        nodo_documento.AppendChild(docX.CreateElement("ENCABEZADO_IMPRIMIR_NEGRITA")).AppendChild(docX.CreateTextNode(Me.encabezado_imprimir_negrita.ToString))
        nodo_documento.AppendChild(docX.CreateElement("ENCABEZADO_ALTURA")).AppendChild(docX.CreateTextNode(Str(Me.altura_encabezado)))
        'detalle
        nodo_documento.AppendChild(docX.CreateElement("DETALLE_FUENTE_NOMBRE")).AppendChild(docX.CreateTextNode(Me.NombreFuenteDetalle))
        nodo_documento.AppendChild(docX.CreateElement("DETALLE_FUENTE_TAMAÑO")).AppendChild(docX.CreateTextNode(Str(Me.TamanoFuenteDetalle)))
        nodo_documento.AppendChild(docX.CreateElement("DETALLE_IMPRIMIR_NEGRITA")).AppendChild(docX.CreateTextNode(Me.detalle_imprimir_negrita.ToString))
        nodo_documento.AppendChild(docX.CreateElement("DETALLE_INTERLINEADO")).AppendChild(docX.CreateTextNode(Str(Me.interlineado_detalle)))
        nodo_documento.AppendChild(docX.CreateElement("DETALLE_IMPRIMIR_ENCABEZADO")).AppendChild(docX.CreateTextNode(Me.imprimir_titulos_campo_detalle.ToString))
        'total
        nodo_documento.AppendChild(docX.CreateElement("TOTALES_ALTURA")).AppendChild(docX.CreateTextNode(Str(Me.totales_altura)))
        nodo_documento.AppendChild(docX.CreateElement("TOTALES_FUENTE_NOMBRE")).AppendChild(docX.CreateTextNode(Me.NombreFuenteTotales))
        nodo_documento.AppendChild(docX.CreateElement("TOTALES_FUENTE_TAMAÑO")).AppendChild(docX.CreateTextNode(Str(Me.TamanoFuenteTotales)))
        nodo_documento.AppendChild(docX.CreateElement("TOTALES_IMPRIMIR_NEGRITA")).AppendChild(docX.CreateTextNode(Me.totales_imprimir_negrita.ToString))
        ' Written as the enum's number, the form CByte expects when loading.
        nodo_documento.AppendChild(docX.CreateElement("TOTALES_LUGAR_TITULO_CAMPO_TOTAL")).AppendChild(docX.CreateTextNode(Str(Me.lugar_titulo_total)))
        nodo_documento.AppendChild(docX.CreateElement("TOTALES_POSICION_X_CAMPO_TOTAL")).AppendChild(docX.CreateTextNode(Str(Me.posicion_x_campo_total)))
        nodo_documento.AppendChild(docX.CreateElement("TOTALES_POSICION_Y_CAMPO_TOTAL")).AppendChild(docX.CreateTextNode(Str(Me.posicion_y_campo_total)))
        nodo_documento.AppendChild(docX.CreateElement("TOTALES_ALINEADO_CAMPO_TOTAL")).AppendChild(docX.CreateTextNode(Me.alineado_campo_total))
        'totales 2
        nodo_documento.AppendChild(docX.CreateElement("TOTALES2_ALTURA")).AppendChild(docX.CreateTextNode(Str(Me.totales2_altura)))

        'Toma los nodos de campos de encabezado
        Dim Nodo_campos_Encabezado As XmlElement = docX.CreateElement("CAMPOS_ENCABEZADO")
        ' A node whose tipo is neither FORMULA nor TEXTO still gets a CAMPO element, just with no
        ' children.
        For i As Integer = 0 To Me.NodosEncabezadoList.Count - 1
            ' AppendChild returns the new CAMPO, so the element is already attached before its
            ' children are added.
            Dim nodo_campo As XmlElement = Nodo_campos_Encabezado.AppendChild(docX.CreateElement("CAMPO"))
            If Me.NodosEncabezadoList(i).tipo = NameOf(ClassNodoEncabezadoXML.TiposNodosEncabezadoENUM.FORMULA) Then
                'Agrega los valores
                nodo_campo.AppendChild(docX.CreateElement("TIPO")).AppendChild(docX.CreateTextNode(Me.NodosEncabezadoList(i).tipo))
                nodo_campo.AppendChild(docX.CreateElement("TITULO")).AppendChild(docX.CreateTextNode(Me.NodosEncabezadoList(i).Titulo))
                nodo_campo.AppendChild(docX.CreateElement("FORMULA")).AppendChild(docX.CreateTextNode(Me.NodosEncabezadoList(i).Formula))
                nodo_campo.AppendChild(docX.CreateElement("FORMATO")).AppendChild(docX.CreateTextNode(Me.NodosEncabezadoList(i).Formato))
                nodo_campo.AppendChild(docX.CreateElement("LONGITUD")).AppendChild(docX.CreateTextNode(Str(Me.NodosEncabezadoList(i).Longitud)))
                nodo_campo.AppendChild(docX.CreateElement("ALINEADO")).AppendChild(docX.CreateTextNode(Me.NodosEncabezadoList(i).Alineado))
                nodo_campo.AppendChild(docX.CreateElement("X")).AppendChild(docX.CreateTextNode(Str(Me.NodosEncabezadoList(i).x)))
                nodo_campo.AppendChild(docX.CreateElement("Y")).AppendChild(docX.CreateTextNode(Str(Me.NodosEncabezadoList(i).y)))
                nodo_campo.AppendChild(docX.CreateElement("IMPRIMIR_TITULO_CAMPO")).AppendChild(docX.CreateTextNode(Str(Me.NodosEncabezadoList(i).imprimir_titulo_campo)))
            ElseIf Me.NodosEncabezadoList(i).tipo = NameOf(ClassNodoEncabezadoXML.TiposNodosEncabezadoENUM.TEXTO) Then
                'agrega valores
                nodo_campo.AppendChild(docX.CreateElement("TIPO")).AppendChild(docX.CreateTextNode(Me.NodosEncabezadoList(i).tipo))
                nodo_campo.AppendChild(docX.CreateElement("TITULO")).AppendChild(docX.CreateTextNode(Me.NodosEncabezadoList(i).Titulo))
                nodo_campo.AppendChild(docX.CreateElement("X")).AppendChild(docX.CreateTextNode(Str(Me.NodosEncabezadoList(i).x)))
                nodo_campo.AppendChild(docX.CreateElement("Y")).AppendChild(docX.CreateTextNode(Str(Me.NodosEncabezadoList(i).y)))
            End If
        Next
        nodo_documento.AppendChild(Nodo_campos_Encabezado)

        'Toma los nodos de los campos del detalle
        Dim Nodo_campos_Detalle As XmlElement = docX.CreateElement("CAMPOS_DETALLE")
        ' Detail nodes are written with no tipo check; text nodes come back from TITULO and X
        ' only.
        For i As Integer = 0 To Me.NodosDetalleList.Count - 1
            Dim nodo_campo As XmlElement = Nodo_campos_Detalle.AppendChild(docX.CreateElement("CAMPO"))
            'Agrega los valores
            nodo_campo.AppendChild(docX.CreateElement("TIPO")).AppendChild(docX.CreateTextNode(Me.NodosDetalleList(i).tipo))
            nodo_campo.AppendChild(docX.CreateElement("TITULO")).AppendChild(docX.CreateTextNode(Me.NodosDetalleList(i).Titulo))
            nodo_campo.AppendChild(docX.CreateElement("FORMULA")).AppendChild(docX.CreateTextNode(Me.NodosDetalleList(i).Formula))
            nodo_campo.AppendChild(docX.CreateElement("FORMATO")).AppendChild(docX.CreateTextNode(Me.NodosDetalleList(i).Formato))
            ' Str's leading space on LONGITUD is dropped by Val when the decoder reads it.
            nodo_campo.AppendChild(docX.CreateElement("LONGITUD")).AppendChild(docX.CreateTextNode(Str(Me.NodosDetalleList(i).Longitud)))
            nodo_campo.AppendChild(docX.CreateElement("ALINEADO")).AppendChild(docX.CreateTextNode(Me.NodosDetalleList(i).Alineado))
            nodo_campo.AppendChild(docX.CreateElement("X")).AppendChild(docX.CreateTextNode(Str(Me.NodosDetalleList(i).x)))
        Next
        nodo_documento.AppendChild(Nodo_campos_Detalle)

        'Toma los nodos de los campos de total2
        Dim Nodo_campos_total2 As XmlElement = docX.CreateElement("CAMPOS_TOTAL2")
        ' Writing TOTAL2 before TOTAL1 has no effect on loading, since each section is looked up
        ' by name.
        For i As Integer = 0 To Me.NodosTotalesList2.Count - 1
            Dim nodo_campo As XmlElement = Nodo_campos_total2.AppendChild(docX.CreateElement("CAMPO"))
            If Me.NodosTotalesList2(i).tipo = NameOf(ClassNodoTotalesXML.TiposNodosTotalesENUM.FORMULA) Then
                'agrega valores
                nodo_campo.AppendChild(docX.CreateElement("TIPO")).AppendChild(docX.CreateTextNode(Me.NodosTotalesList2(i).tipo))
                nodo_campo.AppendChild(docX.CreateElement("TITULO")).AppendChild(docX.CreateTextNode(Me.NodosTotalesList2(i).Titulo))
                ' LUGAR_TITULO at index 2 shifts FORMULA to index 3, one later than in the header
                ' layout.
                nodo_campo.AppendChild(docX.CreateElement("LUGAR_TITULO")).AppendChild(docX.CreateTextNode(Str(Me.NodosTotalesList2(i).lugar_titulo)))
                nodo_campo.AppendChild(docX.CreateElement("FORMULA")).AppendChild(docX.CreateTextNode(Me.NodosTotalesList2(i).Formula))
                nodo_campo.AppendChild(docX.CreateElement("FORMATO")).AppendChild(docX.CreateTextNode(Me.NodosTotalesList2(i).Formato))
                nodo_campo.AppendChild(docX.CreateElement("LONGITUD")).AppendChild(docX.CreateTextNode(Str(Me.NodosTotalesList2(i).Longitud)))
                nodo_campo.AppendChild(docX.CreateElement("ALINEADO")).AppendChild(docX.CreateTextNode(Me.NodosTotalesList2(i).Alineado))
                nodo_campo.AppendChild(docX.CreateElement("X")).AppendChild(docX.CreateTextNode(Str(Me.NodosTotalesList2(i).x)))
                nodo_campo.AppendChild(docX.CreateElement("Y")).AppendChild(docX.CreateTextNode(Str(Me.NodosTotalesList2(i).y)))
            ElseIf Me.NodosTotalesList2(i).tipo = NameOf(ClassNodoTotalesXML.TiposNodosTotalesENUM.TEXTO) Then
                'agrega valores
                nodo_campo.AppendChild(docX.CreateElement("TIPO")).AppendChild(docX.CreateTextNode(Me.NodosTotalesList2(i).tipo))
                nodo_campo.AppendChild(docX.CreateElement("TITULO")).AppendChild(docX.CreateTextNode(Me.NodosTotalesList2(i).Titulo))
                nodo_campo.AppendChild(docX.CreateElement("X")).AppendChild(docX.CreateTextNode(Str(Me.NodosTotalesList2(i).x)))
                nodo_campo.AppendChild(docX.CreateElement("Y")).AppendChild(docX.CreateTextNode(Str(Me.NodosTotalesList2(i).y)))
            End If

        Next
        nodo_documento.AppendChild(Nodo_campos_total2)

        'Toma los nodos de los campos de total1
        Dim Nodo_campos_total1 As XmlElement = docX.CreateElement("CAMPOS_TOTAL1")
        For i As Integer = 0 To Me.NodosTotalesList1.Count - 1
            Dim Nodo_campo As XmlElement = Nodo_campos_total1.AppendChild(docX.CreateElement("CAMPO"))
            If Me.NodosTotalesList1(i).tipo = NameOf(ClassNodoTotalesXML.TiposNodosTotalesENUM.FORMULA) Then
                'agrega valores
                Nodo_campo.AppendChild(docX.CreateElement("TIPO")).AppendChild(docX.CreateTextNode(Me.NodosTotalesList1(i).tipo))
                Nodo_campo.AppendChild(docX.CreateElement("TITULO")).AppendChild(docX.CreateTextNode(Me.NodosTotalesList1(i).Titulo))
                ' This section writes LUGAR_TITULO and LONGITUD with ToString instead of Str, so
                ' no leading space is added.
                Nodo_campo.AppendChild(docX.CreateElement("LUGAR_TITULO")).AppendChild(docX.CreateTextNode(Me.NodosTotalesList1(i).lugar_titulo.ToString))
                Nodo_campo.AppendChild(docX.CreateElement("FORMULA")).AppendChild(docX.CreateTextNode(Me.NodosTotalesList1(i).Formula))
                Nodo_campo.AppendChild(docX.CreateElement("FORMATO")).AppendChild(docX.CreateTextNode(Me.NodosTotalesList1(i).Formato))
                Nodo_campo.AppendChild(docX.CreateElement("LONGITUD")).AppendChild(docX.CreateTextNode(Me.NodosTotalesList1(i).Longitud.ToString))
                Nodo_campo.AppendChild(docX.CreateElement("ALINEADO")).AppendChild(docX.CreateTextNode(Me.NodosTotalesList1(i).Alineado))
                Nodo_campo.AppendChild(docX.CreateElement("X")).AppendChild(docX.CreateTextNode(Str(Me.NodosTotalesList1(i).x)))
                Nodo_campo.AppendChild(docX.CreateElement("Y")).AppendChild(docX.CreateTextNode(Str(Me.NodosTotalesList1(i).y)))
            ElseIf Me.NodosTotalesList1(i).tipo = NameOf(ClassNodoTotalesXML.TiposNodosTotalesENUM.TEXTO) Then
                'agrega valores
                Nodo_campo.AppendChild(docX.CreateElement("TIPO")).AppendChild(docX.CreateTextNode(Me.NodosTotalesList1(i).tipo))
                Nodo_campo.AppendChild(docX.CreateElement("TITULO")).AppendChild(docX.CreateTextNode(Me.NodosTotalesList1(i).Titulo))
                Nodo_campo.AppendChild(docX.CreateElement("X")).AppendChild(docX.CreateTextNode(Str(Me.NodosTotalesList1(i).x)))
                Nodo_campo.AppendChild(docX.CreateElement("Y")).AppendChild(docX.CreateTextNode(Str(Me.NodosTotalesList1(i).y)))
            End If

        Next
        nodo_documento.AppendChild(Nodo_campos_total1)

        ' DOCUMENTO becomes the only top-level node, with no XML declaration before it, so the
        ' setter's ChildNodes(0) is this element.
        docX.AppendChild(nodo_documento)
        Return docX
    End Function
#End Region

    ''' <summary>
    ''' Resets only the four field lists; fonts, heights, positions and flags keep their values.
    ''' </summary>
    Public Sub Clear()
        'Retorna el Objeto a un estado de inicializacion
        Me.NodosEncabezadoList.Clear()
        Me.NodosDetalleList.Clear()
        Me.NodosTotalesList2.Clear()
        Me.NodosTotalesList1.Clear()
    End Sub

    ''' <summary>
    ''' Counts the sheets needed for renglones detail lines, making sure the last sheet, or an extra
    ''' one, has room for the second totals block of height totales2_altura.
    ''' </summary>
    Public Function cantidad_hojas(ByVal renglones As Integer) As Integer
        'renglones cubiertos en una hoja
        Dim renglones_hoja As Integer = Fix((Me.pagina_altura - Me.altura_encabezado - Me.totales_altura) / Me.interlineado_detalle)
        'renglones nesecarios para la factura
        Dim resto As Integer = renglones Mod renglones_hoja
        If resto > 0 Then
            ' Checks whether the unused lines on that sheet leave more height than the totals2
            ' block. (32 - 6) * 0.5 = 13, so with totales2_altura 3 the result is Fix(70 / 32) + 1
            ' = 3 sheets. With 15, it is 4, because the block needs a sheet of its own.
            If (renglones_hoja - resto) * Me.interlineado_detalle > Me.totales2_altura Then
                cantidad_hojas = Fix(renglones / renglones_hoja) + 1
            Else
                cantidad_hojas = Fix(renglones / renglones_hoja) + 2
            End If
        Else
            ' When the lines fill whole sheets exactly there is no free space, so a non-zero
            ' totals2 block always adds a sheet: 64 lines give 2 sheets, or 3 with the block, and
            ' 0 lines give 0 or 1.
            If Me.totales2_altura = 0 Then
                cantidad_hojas = CInt(renglones / renglones_hoja)
            Else
                cantidad_hojas = CInt(renglones / renglones_hoja) + 1
            End If
        End If
    End Function
End Class
