' Stand-in for Microsoft.Office.Interop.Excel (no Excel on this machine): Range, Font and Border, over ClosedXML cells.
Imports ClosedXML.Excel

''' <summary>
''' Un rango rectangular de una hoja (filas y columnas desde 1). Rows y Columns dan el mismo rango
''' contado por filas o por columnas.
''' </summary>
Public Class Range
    Implements IEnumerable

    Friend Enum Modo
        Celdas
        Filas
        Columnas
    End Enum

    Private ReadOnly _hoja As _Worksheet
    Private ReadOnly _modo As Modo
    Friend ReadOnly Fila1 As Integer
    Friend ReadOnly Columna1 As Integer
    Friend ReadOnly Fila2 As Integer
    Friend ReadOnly Columna2 As Integer

    Friend Sub New(hoja As _Worksheet, fila1 As Integer, columna1 As Integer, fila2 As Integer, columna2 As Integer, Optional modo As Modo = Modo.Celdas)
        _hoja = hoja
        Me.Fila1 = fila1
        Me.Columna1 = columna1
        Me.Fila2 = fila2
        Me.Columna2 = columna2
        _modo = modo
    End Sub

    Private ReadOnly Property Xl() As IXLRange
        Get
            Return _hoja.Xl.Range(Fila1, Columna1, Fila2, Columna2)
        End Get
    End Property

    ''' <summary>Las celdas del rango que tienen algo: las de más allá de la última fila o columna usada de la hoja quedan fuera.</summary>
    Private Iterator Function CeldasUsadas() As IEnumerable(Of IXLCell)
        Dim ultimaFila As Integer = Math.Min(Fila2, Math.Max(Fila1, UltimaFilaUsada()))
        Dim ultimaColumna As Integer = Math.Min(Columna2, Math.Max(Columna1, UltimaColumnaUsada()))
        For f As Integer = Fila1 To ultimaFila
            For c As Integer = Columna1 To ultimaColumna
                Yield _hoja.Xl.Cell(f, c)
            Next
        Next
    End Function

    Private Function UltimaFilaUsada() As Integer
        Dim fila As IXLRow = _hoja.Xl.LastRowUsed(XLCellsUsedOptions.All)
        Return If(fila Is Nothing, 1, fila.RowNumber())
    End Function

    Private Function UltimaColumnaUsada() As Integer
        Dim columna As IXLColumn = _hoja.Xl.LastColumnUsed(XLCellsUsedOptions.All)
        Return If(columna Is Nothing, 1, columna.ColumnNumber())
    End Function

    Private ReadOnly Property Estilo() As IXLStyle
        Get
            Return Xl.Style
        End Get
    End Property

    Public ReadOnly Property Worksheet() As Worksheet
        Get
            Return CType(_hoja, Worksheet)
        End Get
    End Property

    Public ReadOnly Property Row() As Integer
        Get
            Return Fila1
        End Get
    End Property

    Public ReadOnly Property Column() As Integer
        Get
            Return Columna1
        End Get
    End Property

    ''' <summary>
    ''' Item(fila, columna): la celda relativa al comienzo del rango. Con un solo índice, la celda
    ''' n-ésima (o la fila/columna n-ésima si el rango se cuenta por filas o columnas). Asignar pone el
    ''' valor de esa celda, como hace Excel con oSheet.Cells(1, 1) = valor.
    ''' </summary>
    Default Public Property Item(RowIndex As Object, Optional ColumnIndex As Object = Nothing) As Object
        Get
            Return Celda(RowIndex, ColumnIndex)
        End Get
        Set(value As Object)
            Celda(RowIndex, ColumnIndex).Value = value
        End Set
    End Property

    Private Function Celda(RowIndex As Object, ColumnIndex As Object) As Range
        If Workbook.EsFaltante(ColumnIndex) Then
            Dim n As Integer = CInt(RowIndex)
            Select Case _modo
                Case Modo.Filas
                    Return New Range(_hoja, Fila1 + n - 1, Columna1, Fila1 + n - 1, Columna2)
                Case Modo.Columnas
                    Return New Range(_hoja, Fila1, Columna1 + n - 1, Fila2, Columna1 + n - 1)
                Case Else
                    Dim ancho As Integer = Columna2 - Columna1 + 1
                    Dim f As Integer = Fila1 + (n - 1) \ ancho
                    Dim c As Integer = Columna1 + (n - 1) Mod ancho
                    Return New Range(_hoja, f, c, f, c)
            End Select
        End If
        Dim fila As Integer = Fila1 + CInt(RowIndex) - 1
        Dim columna As Integer
        If TypeOf ColumnIndex Is String Then
            columna = XLHelper.GetColumnNumberFromLetter(CStr(ColumnIndex))
        Else
            columna = Columna1 + CInt(ColumnIndex) - 1
        End If
        Return New Range(_hoja, fila, columna, fila, columna)
    End Function

    Public ReadOnly Property Cells() As Range
        Get
            Return New Range(_hoja, Fila1, Columna1, Fila2, Columna2)
        End Get
    End Property

    Public ReadOnly Property Rows() As Range
        Get
            Return New Range(_hoja, Fila1, Columna1, Fila2, Columna2, Modo.Filas)
        End Get
    End Property

    Public ReadOnly Property Columns() As Range
        Get
            Return New Range(_hoja, Fila1, Columna1, Fila2, Columna2, Modo.Columnas)
        End Get
    End Property

    Public ReadOnly Property EntireColumn() As Range
        Get
            Return New Range(_hoja, 1, Columna1, XLHelper.MaxRowNumber, Columna2, Modo.Columnas)
        End Get
    End Property

    Public ReadOnly Property EntireRow() As Range
        Get
            Return New Range(_hoja, Fila1, 1, Fila2, XLHelper.MaxColumnNumber, Modo.Filas)
        End Get
    End Property

    Public ReadOnly Property Count() As Integer
        Get
            Select Case _modo
                Case Modo.Filas
                    Return Fila2 - Fila1 + 1
                Case Modo.Columnas
                    Return Columna2 - Columna1 + 1
                Case Else
                    Return (Fila2 - Fila1 + 1) * (Columna2 - Columna1 + 1)
            End Select
        End Get
    End Property

    ''' <summary>
    ''' El valor de la celda (en un rango de varias celdas, una matriz desde 1 al leer; la misma
    ''' asignación en todas al escribir). Un texto que empieza con apóstrofo se guarda como texto sin
    ''' el apóstrofo; uno que empieza con "=" es una fórmula.
    ''' </summary>
    Public Property Value(Optional RangeValueDataType As Object = Nothing) As Object
        Get
            If Fila1 = Fila2 AndAlso Columna1 = Columna2 Then
                Return ValorDe(_hoja.Xl.Cell(Fila1, Columna1))
            End If
            Dim matriz As Array = Array.CreateInstance(GetType(Object), New Integer() {Fila2 - Fila1 + 1, Columna2 - Columna1 + 1}, New Integer() {1, 1})
            For f As Integer = Fila1 To Fila2
                For c As Integer = Columna1 To Columna2
                    matriz.SetValue(ValorDe(_hoja.Xl.Cell(f, c)), f - Fila1 + 1, c - Columna1 + 1)
                Next
            Next
            Return matriz
        End Get
        Set(value As Object)
            ' An array is not spread over the cells as in Excel. PonerValor stores its ToString
            ' text in every cell.
            If TypeOf value Is Range Then value = CType(value, Range).Value
            For f As Integer = Fila1 To Fila2
                For c As Integer = Columna1 To Columna2
                    PonerValor(_hoja.Xl.Cell(f, c), value)
                Next
            Next
        End Set
    End Property

    Public Property Value2() As Object
        Get
            ' This is the same as Value, so dates come back as Date, unlike Excel, whose Value2
            ' gives them as serial numbers.
            Return Value
        End Get
        Set(value As Object)
            Me.Value = value
        End Set
    End Property

    Private Shared Function ValorDe(celda As IXLCell) As Object
        Dim v As XLCellValue = celda.Value
        Select Case v.Type
            Case XLDataType.Blank
                Return Nothing
            Case XLDataType.Boolean
                Return v.GetBoolean()
            Case XLDataType.Number
                Return v.GetNumber()
            Case XLDataType.DateTime
                Return v.GetDateTime()
            Case XLDataType.TimeSpan
                Return v.GetTimeSpan()
            Case XLDataType.Error
                ' An error cell gives ClosedXML's error number, not the error code that Excel's
                ' Value returns.
                Return CInt(v.GetError())
            Case Else
                Return v.GetText()
        End Select
    End Function

    Private Shared Sub PonerValor(celda As IXLCell, valor As Object)
        If Workbook.EsFaltante(valor) Then
            celda.Value = Blank.Value
        ElseIf TypeOf valor Is String Then
            Dim texto As String = CStr(valor)
            If texto.StartsWith("'") Then
                celda.Value = texto.Substring(1)
            ElseIf texto.StartsWith("=") AndAlso texto.Length > 1 Then
                celda.FormulaA1 = Completar(texto.Substring(1))
            Else
                ' Stored as text even when it reads as a number or date, unlike Excel, which
                ' converts such strings on assignment.
                celda.Value = texto
            End If
        ElseIf TypeOf valor Is Boolean Then
            celda.Value = CBool(valor)
        ElseIf TypeOf valor Is Date Then
            celda.Value = CDate(valor)
        ElseIf TypeOf valor Is TimeSpan Then
            celda.Value = CType(valor, TimeSpan)
        ElseIf TypeOf valor Is Byte OrElse TypeOf valor Is SByte OrElse TypeOf valor Is Short OrElse TypeOf valor Is UShort OrElse
               TypeOf valor Is Integer OrElse TypeOf valor Is UInteger OrElse TypeOf valor Is Long OrElse TypeOf valor Is ULong OrElse
               TypeOf valor Is Single OrElse TypeOf valor Is Double OrElse TypeOf valor Is Decimal Then
            celda.Value = Convert.ToDouble(valor)
        Else
            celda.Value = valor.ToString()
        End If
    End Sub

    ''' <summary>Como Excel al recibir una fórmula, cierra los paréntesis que quedaron abiertos.</summary>
    Private Shared Function Completar(formula As String) As String
        Dim abiertos As Integer = 0
        Dim enTexto As Boolean = False
        For Each ch As Char In formula
            If ch = """"c Then
                enTexto = Not enTexto
            ElseIf Not enTexto Then
                If ch = "("c Then abiertos += 1
                If ch = ")"c AndAlso abiertos > 0 Then abiertos -= 1
            End If
        Next
        Return formula & New String(")"c, abiertos)
    End Function

    ''' <summary>El texto de la primera celda tal como se ve con su formato.</summary>
    Public ReadOnly Property Text() As Object
        Get
            Return _hoja.Xl.Cell(Fila1, Columna1).GetFormattedString()
        End Get
    End Property

    Public Property Formula() As Object
        Get
            ' Only the first cell is read. For a multi-cell range, Excel returns an array of
            ' formulas.
            Dim celda As IXLCell = _hoja.Xl.Cell(Fila1, Columna1)
            If celda.HasFormula Then Return "=" & celda.FormulaA1
            Return ValorDe(celda)
        End Get
        Set(value As Object)
            Dim texto As String = CStr(value)
            For f As Integer = Fila1 To Fila2
                For c As Integer = Columna1 To Columna2
                    If texto.StartsWith("=") Then
                        _hoja.Xl.Cell(f, c).FormulaA1 = Completar(texto.Substring(1))
                    Else
                        PonerValor(_hoja.Xl.Cell(f, c), value)
                    End If
                Next
            Next
        End Set
    End Property

    ''' <summary>La fórmula en notación R1C1 (las referencias R[-n]C son relativas a cada celda).</summary>
    Public Property FormulaR1C1() As Object
        Get
            Dim celda As IXLCell = _hoja.Xl.Cell(Fila1, Columna1)
            If celda.HasFormula Then Return "=" & celda.FormulaR1C1
            Return ValorDe(celda)
        End Get
        Set(value As Object)
            Dim texto As String = CStr(value)
            For f As Integer = Fila1 To Fila2
                For c As Integer = Columna1 To Columna2
                    If texto.StartsWith("=") Then
                        _hoja.Xl.Cell(f, c).FormulaR1C1 = Completar(texto.Substring(1))
                    Else
                        PonerValor(_hoja.Xl.Cell(f, c), value)
                    End If
                Next
            Next
        End Set
    End Property

    Public Property NumberFormat() As Object
        Get
            ' Reads the first cell only, where Excel gives Null when the cells' formats differ.
            Return _hoja.Xl.Cell(Fila1, Columna1).Style.NumberFormat.Format
        End Get
        Set(value As Object)
            Estilo.NumberFormat.Format = CStr(value)
        End Set
    End Property

    Public Property HorizontalAlignment() As Object
        Get
            Select Case _hoja.Xl.Cell(Fila1, Columna1).Style.Alignment.Horizontal
                Case XLAlignmentHorizontalValues.Center : Return XlHAlign.xlHAlignCenter
                Case XLAlignmentHorizontalValues.Left : Return XlHAlign.xlHAlignLeft
                Case XLAlignmentHorizontalValues.Right : Return XlHAlign.xlHAlignRight
                Case XLAlignmentHorizontalValues.Justify : Return XlHAlign.xlHAlignJustify
                ' Fill and Distributed also read back as General.
                Case Else : Return XlHAlign.xlHAlignGeneral
            End Select
        End Get
        Set(value As Object)
            Select Case CInt(value)
                ' Center across selection becomes plain centering, unlike Excel, which keeps the
                ' text centered over the whole selection.
                Case XlHAlign.xlHAlignCenter, XlHAlign.xlHAlignCenterAcrossSelection
                    Estilo.Alignment.Horizontal = XLAlignmentHorizontalValues.Center
                Case XlHAlign.xlHAlignLeft
                    Estilo.Alignment.Horizontal = XLAlignmentHorizontalValues.Left
                Case XlHAlign.xlHAlignRight
                    Estilo.Alignment.Horizontal = XLAlignmentHorizontalValues.Right
                Case XlHAlign.xlHAlignJustify
                    Estilo.Alignment.Horizontal = XLAlignmentHorizontalValues.Justify
                Case XlHAlign.xlHAlignFill
                    Estilo.Alignment.Horizontal = XLAlignmentHorizontalValues.Fill
                Case XlHAlign.xlHAlignDistributed
                    Estilo.Alignment.Horizontal = XLAlignmentHorizontalValues.Distributed
                Case Else
                    Estilo.Alignment.Horizontal = XLAlignmentHorizontalValues.General
            End Select
        End Set
    End Property

    ''' <summary>Arriba, centro o abajo.</summary>
    Public Property VerticalAlignment() As Object
        Get
            Select Case _hoja.Xl.Cell(Fila1, Columna1).Style.Alignment.Vertical
                Case XLAlignmentVerticalValues.Top : Return XlVAlign.xlVAlignTop
                Case XLAlignmentVerticalValues.Center : Return XlVAlign.xlVAlignCenter
                ' Justify and Distributed read back as Bottom.
                Case Else : Return XlVAlign.xlVAlignBottom
            End Select
        End Get
        Set(value As Object)
            Select Case CInt(value)
                Case XlVAlign.xlVAlignTop
                    Estilo.Alignment.Vertical = XLAlignmentVerticalValues.Top
                Case XlVAlign.xlVAlignCenter
                    Estilo.Alignment.Vertical = XLAlignmentVerticalValues.Center
                Case XlVAlign.xlVAlignJustify
                    Estilo.Alignment.Vertical = XLAlignmentVerticalValues.Justify
                Case XlVAlign.xlVAlignDistributed
                    Estilo.Alignment.Vertical = XLAlignmentVerticalValues.Distributed
                Case Else
                    Estilo.Alignment.Vertical = XLAlignmentVerticalValues.Bottom
            End Select
        End Set
    End Property

    Public ReadOnly Property Font() As Font
        Get
            Return New Font(Me)
        End Get
    End Property

    Friend Function EstiloRango() As IXLStyle
        Return Estilo
    End Function

    Friend Function PrimeraCelda() As IXLCell
        Return _hoja.Xl.Cell(Fila1, Columna1)
    End Function

    Friend Function RangoXl() As IXLRange
        Return Xl
    End Function

    ''' <summary>Un borde del rango (XlBordersIndex); sin índice, todos los bordes de todas las celdas.</summary>
    Public ReadOnly Property Borders(Optional Index As Object = Nothing) As Border
        Get
            If Workbook.EsFaltante(Index) Then Return New Border(Me, Nothing)
            Return New Border(Me, CType(CInt(Index), XlBordersIndex))
        End Get
    End Property

    ''' <summary>Ajusta el ancho de las columnas del rango a su contenido (solo las filas y columnas usadas).</summary>
    Public Function AutoFit() As Object
        Dim ultimaFila As Integer = Math.Min(Fila2, Math.Max(Fila1, UltimaFilaUsada()))
        Dim ultimaColumna As Integer = Math.Min(Columna2, Math.Max(Columna1, UltimaColumnaUsada()))
        ' Column widths are fitted whatever the mode, so Rows.AutoFit changes widths, not row
        ' heights as in Excel.
        For c As Integer = Columna1 To ultimaColumna
            _hoja.Xl.Column(c).AdjustToContents(Fila1, ultimaFila)
        Next
        Return True
    End Function

    Public Function Merge(Optional Across As Object = Nothing) As Object
        ' Across is ignored, so the whole range becomes one merged cell, where Excel with Across
        ' True merges each row apart.
        Xl.Merge()
        Return True
    End Function

    Public Function [Select]() As Object
        ' Select and Activate do nothing here.
        Return True
    End Function

    Public Function Activate() As Object
        Return True
    End Function

    Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
        Dim lista As New List(Of Range)
        For i As Integer = 1 To Count
            lista.Add(Celda(i, Nothing))
        Next
        Return lista.GetEnumerator()
    End Function
End Class

Public Class Font
    Private ReadOnly _rango As Range

    Friend Sub New(rango As Range)
        _rango = rango
    End Sub

    Public Property Bold() As Object
        Get
            ' Each Font getter reads only the first cell, where Excel gives Null when the cells
            ' differ.
            Return _rango.PrimeraCelda().Style.Font.Bold
        End Get
        Set(value As Object)
            _rango.EstiloRango().Font.Bold = CBool(value)
        End Set
    End Property

    Public Property Italic() As Object
        Get
            Return _rango.PrimeraCelda().Style.Font.Italic
        End Get
        Set(value As Object)
            _rango.EstiloRango().Font.Italic = CBool(value)
        End Set
    End Property

    Public Property Size() As Object
        Get
            Return _rango.PrimeraCelda().Style.Font.FontSize
        End Get
        Set(value As Object)
            _rango.EstiloRango().Font.FontSize = CDbl(value)
        End Set
    End Property

    Public Property Name() As Object
        Get
            Return _rango.PrimeraCelda().Style.Font.FontName
        End Get
        Set(value As Object)
            _rango.EstiloRango().Font.FontName = CStr(value)
        End Set
    End Property

    Public Property Underline() As Object
        Get
            Select Case _rango.PrimeraCelda().Style.Font.Underline
                Case XLFontUnderlineValues.Single : Return XlUnderlineStyle.xlUnderlineStyleSingle
                Case XLFontUnderlineValues.Double : Return XlUnderlineStyle.xlUnderlineStyleDouble
                Case XLFontUnderlineValues.SingleAccounting : Return XlUnderlineStyle.xlUnderlineStyleSingleAccounting
                Case XLFontUnderlineValues.DoubleAccounting : Return XlUnderlineStyle.xlUnderlineStyleDoubleAccounting
                Case Else : Return XlUnderlineStyle.xlUnderlineStyleNone
            End Select
        End Get
        Set(value As Object)
            Dim subrayado As XLFontUnderlineValues
            ' Underline = True gives CInt -1 and so no underline, whereas Excel treats True as a
            ' single underline.
            Select Case CInt(value)
                Case XlUnderlineStyle.xlUnderlineStyleSingle : subrayado = XLFontUnderlineValues.Single
                Case XlUnderlineStyle.xlUnderlineStyleDouble : subrayado = XLFontUnderlineValues.Double
                Case XlUnderlineStyle.xlUnderlineStyleSingleAccounting : subrayado = XLFontUnderlineValues.SingleAccounting
                Case XlUnderlineStyle.xlUnderlineStyleDoubleAccounting : subrayado = XLFontUnderlineValues.DoubleAccounting
                Case Else : subrayado = XLFontUnderlineValues.None
            End Select
            _rango.EstiloRango().Font.Underline = subrayado
        End Set
    End Property
End Class

''' <summary>Un borde de un rango: el de arriba de la primera fila, el de abajo de la última, etc.</summary>
Public Class Border
    Private ReadOnly _rango As Range
    Private ReadOnly _indice As XlBordersIndex?
    ''' <summary>
    ''' Each Borders call builds a new Border, so its getters give these defaults or what was set
    ''' through the same object, never the border already on the cells, unlike Excel.
    ''' </summary>
    Private _lineStyle As Object = XlLineStyle.xlLineStyleNone
    Private _weight As Object = 2
    Private _colorIndex As Object = XlColorIndex.xlColorIndexAutomatic

    Friend Sub New(rango As Range, indice As XlBordersIndex?)
        _rango = rango
        _indice = indice
    End Sub

    Public Property LineStyle() As Object
        Get
            Return _lineStyle
        End Get
        Set(value As Object)
            _lineStyle = value
            Aplicar()
        End Set
    End Property

    ''' <summary>xlHairline 1, xlThin 2, xlMedium -4138, xlThick 4.</summary>
    Public Property Weight() As Object
        Get
            Return _weight
        End Get
        Set(value As Object)
            _weight = value
            If CInt(_lineStyle) = XlLineStyle.xlLineStyleNone Then _lineStyle = XlLineStyle.xlContinuous
            Aplicar()
        End Set
    End Property

    Public Property ColorIndex() As Object
        Get
            Return _colorIndex
        End Get
        Set(value As Object)
            _colorIndex = value
            Aplicar()
        End Set
    End Property

    Private Function Estilo() As XLBorderStyleValues
        Select Case CInt(_lineStyle)
            Case XlLineStyle.xlLineStyleNone : Return XLBorderStyleValues.None
            Case XlLineStyle.xlDash : Return XLBorderStyleValues.Dashed
            Case XlLineStyle.xlDashDot : Return XLBorderStyleValues.DashDot
            Case XlLineStyle.xlDashDotDot : Return XLBorderStyleValues.DashDotDot
            Case XlLineStyle.xlDot : Return XLBorderStyleValues.Dotted
            Case XlLineStyle.xlDouble : Return XLBorderStyleValues.Double
            Case XlLineStyle.xlSlantDashDot : Return XLBorderStyleValues.SlantDashDot
        End Select
        Select Case CInt(_weight)
            Case 1 : Return XLBorderStyleValues.Hair
            Case -4138 : Return XLBorderStyleValues.Medium
            Case 4 : Return XLBorderStyleValues.Thick
            Case Else : Return XLBorderStyleValues.Thin
        End Select
    End Function

    Private Function Color() As XLColor
        Dim indice As Integer = CInt(_colorIndex)
        If indice = XlColorIndex.xlColorIndexAutomatic OrElse indice = XlColorIndex.xlColorIndexNone OrElse indice < 1 OrElse indice > 56 Then
            Return XLColor.Black
        End If
        Return XLColor.FromIndex(indice + 7)
    End Function

    Private Sub Aplicar()
        Dim rango As IXLRange = _rango.RangoXl()
        Dim estilo As XLBorderStyleValues = Me.Estilo()
        Dim color As XLColor = Me.Color()
        If Not _indice.HasValue Then
            rango.Style.Border.OutsideBorder = estilo
            rango.Style.Border.OutsideBorderColor = color
            rango.Style.Border.InsideBorder = estilo
            rango.Style.Border.InsideBorderColor = color
            Return
        End If
        Select Case _indice.Value
            Case XlBordersIndex.xlEdgeTop
                rango.FirstRow().Style.Border.TopBorder = estilo
                rango.FirstRow().Style.Border.TopBorderColor = color
            Case XlBordersIndex.xlEdgeBottom
                rango.LastRow().Style.Border.BottomBorder = estilo
                rango.LastRow().Style.Border.BottomBorderColor = color
            Case XlBordersIndex.xlEdgeLeft
                rango.FirstColumn().Style.Border.LeftBorder = estilo
                rango.FirstColumn().Style.Border.LeftBorderColor = color
            Case XlBordersIndex.xlEdgeRight
                rango.LastColumn().Style.Border.RightBorder = estilo
                rango.LastColumn().Style.Border.RightBorderColor = color
            ' Both inside indexes set the horizontal and the vertical inner lines, unlike Excel,
            ' which sets only the one named.
            Case XlBordersIndex.xlInsideHorizontal, XlBordersIndex.xlInsideVertical
                rango.Style.Border.InsideBorder = estilo
                rango.Style.Border.InsideBorderColor = color
            Case XlBordersIndex.xlDiagonalDown
                rango.Style.Border.DiagonalDown = estilo <> XLBorderStyleValues.None
                rango.Style.Border.DiagonalBorder = estilo
            Case XlBordersIndex.xlDiagonalUp
                rango.Style.Border.DiagonalUp = estilo <> XLBorderStyleValues.None
                rango.Style.Border.DiagonalBorder = estilo
        End Select
    End Sub
End Class
