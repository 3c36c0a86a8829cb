' Stand-in for Microsoft.Office.Interop.Excel (no Excel on this machine): the Application, Workbooks,
' Workbook, Sheets, Worksheet, Range, Font, Border and PageSetup members the program calls, over ClosedXML,
' so that a workbook built through them is saved as a real .xlsx file.
Imports System.Runtime.InteropServices
Imports ClosedXML.Excel

''' <summary>
''' La aplicación. Es también la clase que CreateObject("Excel.Application") encuentra por su ProgId.
''' </summary>
<ComVisible(True), ProgId("Excel.Application"), Guid("2E8B3D5A-6C0F-4B1E-9A57-3F0D2C61B7A1"), ClassInterface(ClassInterfaceType.AutoDual)>
Public Class Application
    Private ReadOnly _workbooks As Workbooks

    Public Sub New()
        _workbooks = New Workbooks(Me)
    End Sub

    Public ReadOnly Property Workbooks() As Workbooks
        Get
            Return _workbooks
        End Get
    End Property

    ''' <summary>
    ''' DisplayAlerts and ScreenUpdating are only stored and nothing here reads them, whereas Excel
    ''' uses them to hold back prompts and screen redraws.
    ''' </summary>
    Public Property DisplayAlerts() As Boolean = True
    Public Property Visible() As Boolean
    Public Property ScreenUpdating() As Boolean = True

    Public ReadOnly Property ActiveWorkbook() As Workbook
        Get
            If _workbooks.Count = 0 Then Return Nothing
            Return _workbooks(_workbooks.Count)
        End Get
    End Property

    ''' <summary>Cierra los libros abiertos sin guardarlos.</summary>
    Public Sub Quit()
        ' Unsaved changes are dropped with no prompt, even when DisplayAlerts is True, where Excel
        ' would ask whether to save.
        For Each libro As Workbook In _workbooks.Lista.ToArray()
            libro.Close()
        Next
    End Sub
End Class

Public Class Workbooks
    Implements IEnumerable

    Private ReadOnly _application As Application
    Friend ReadOnly Lista As New List(Of Workbook)

    Friend Sub New(application As Application)
        _application = application
    End Sub

    ''' <summary>Un libro nuevo con una hoja, "Hoja1".</summary>
    Public Function Add(Optional Template As Object = Nothing) As Workbook
        ' Template is ignored, unlike Excel, which builds the new workbook from it.
        Dim xl As New XLWorkbook()
        xl.Worksheets.Add("Hoja1")
        Dim libro As New Workbook(_application, xl, "")
        Lista.Add(libro)
        Return libro
    End Function

    ''' <summary>Abre un libro .xlsx existente.</summary>
    Public Function Open(Filename As String, Optional UpdateLinks As Object = Nothing, Optional [ReadOnly] As Object = Nothing,
                         Optional Format As Object = Nothing, Optional Password As Object = Nothing, Optional WriteResPassword As Object = Nothing,
                         Optional IgnoreReadOnlyRecommended As Object = Nothing, Optional Origin As Object = Nothing, Optional Delimiter As Object = Nothing,
                         Optional Editable As Object = Nothing, Optional Notify As Object = Nothing, Optional Converter As Object = Nothing,
                         Optional AddToMru As Object = Nothing, Optional Local As Object = Nothing, Optional CorruptLoad As Object = Nothing) As Workbook
        Dim xl As XLWorkbook
        ' Only Filename is used. The read-only, password and format arguments are ignored, and
        ' ClosedXML reads only Open XML workbooks, while Excel also opens older and text formats.
        Using fs As New IO.FileStream(Filename, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite)
            xl = New XLWorkbook(fs)
        End Using
        Dim libro As New Workbook(_application, xl, Filename)
        Lista.Add(libro)
        Return libro
    End Function

    Public ReadOnly Property Count() As Integer
        Get
            Return Lista.Count
        End Get
    End Property

    Default Public ReadOnly Property Item(Index As Object) As Workbook
        Get
            ' Only a number works here. Excel also takes the workbook's name, which CInt cannot
            ' convert.
            Return Lista(CInt(Index) - 1)
        End Get
    End Property

    Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
        Return Lista.GetEnumerator()
    End Function
End Class

Public Class Workbook
    Inherits _Workbook

    Friend Sub New(application As Application, xl As XLWorkbook, fullName As String)
        MyBase.New(application, xl, fullName)
    End Sub
End Class

Public Class _Workbook
    Private ReadOnly _application As Application
    Friend ReadOnly Xl As XLWorkbook
    Private ReadOnly _sheets As Sheets

    Public Property FullName() As String

    Friend Sub New(application As Application, xl As XLWorkbook, fullName As String)
        _application = application
        Me.Xl = xl
        Me.FullName = fullName
        _sheets = New Sheets(CType(Me, Workbook))
    End Sub

    Public ReadOnly Property Application() As Application
        Get
            Return _application
        End Get
    End Property

    Public ReadOnly Property Worksheets() As Sheets
        Get
            Return _sheets
        End Get
    End Property

    Public ReadOnly Property Sheets() As Sheets
        Get
            Return _sheets
        End Get
    End Property

    Public ReadOnly Property ActiveSheet() As Object
        Get
            ' This is always the first sheet, since Activate and Select do nothing, unlike Excel,
            ' which returns the sheet last activated.
            Return _sheets(1)
        End Get
    End Property

    ''' <summary>Guarda el libro como .xlsx; un archivo que ya exista se reemplaza.</summary>
    Public Sub SaveAs(Optional Filename As Object = Nothing, Optional FileFormat As Object = Nothing, Optional Password As Object = Nothing,
                      Optional WriteResPassword As Object = Nothing, Optional ReadOnlyRecommended As Object = Nothing, Optional CreateBackup As Object = Nothing,
                      Optional AccessMode As Object = Nothing, Optional ConflictResolution As Object = Nothing, Optional AddToMru As Object = Nothing,
                      Optional TextCodepage As Object = Nothing, Optional TextVisualLayout As Object = Nothing, Optional Local As Object = Nothing)
        Dim archivo As String = If(EsFaltante(Filename), FullName, CStr(Filename))
        If String.IsNullOrEmpty(archivo) Then
            Throw New ArgumentException("No se indicó el nombre del archivo.")
        End If
        If IO.Path.GetExtension(archivo) = "" Then archivo &= ".xlsx"
        ' FileFormat, Password, AccessMode and the other arguments are ignored. The file is always
        ' written as .xlsx and replaced with no prompt.
        Xl.SaveAs(archivo)
        FullName = archivo
    End Sub

    Public Sub Save()
        ' FullName is empty on a workbook never saved, so this throws, unlike Excel, which saves
        ' it under its default name.
        SaveAs(FullName)
    End Sub

    Public Sub Close(Optional SaveChanges As Object = Nothing, Optional Filename As Object = Nothing, Optional RouteWorkbook As Object = Nothing)
        ' With SaveChanges missing, the changes are dropped without the prompt Excel would show.
        If Not EsFaltante(SaveChanges) AndAlso CBool(SaveChanges) Then
            SaveAs(If(EsFaltante(Filename), FullName, Filename))
        End If
        _application.Workbooks.Lista.Remove(CType(Me, Workbook))
    End Sub

    ''' <summary>Sin Excel no hay vista previa de impresión: el libro queda como está.</summary>
    Public Sub PrintPreview(Optional EnableChanges As Object = Nothing)
    End Sub

    Friend Shared Function EsFaltante(valor As Object) As Boolean
        Return valor Is Nothing OrElse TypeOf valor Is System.Reflection.Missing OrElse TypeOf valor Is DBNull
    End Function
End Class

''' <summary>Las hojas de un libro (Workbook.Worksheets y Workbook.Sheets), numeradas desde 1.</summary>
Public Class Sheets
    Implements IEnumerable

    Private ReadOnly _libro As Workbook

    Friend Sub New(libro As Workbook)
        _libro = libro
    End Sub

    Public ReadOnly Property Count() As Integer
        Get
            Return _libro.Xl.Worksheets.Count
        End Get
    End Property

    ''' <summary>La hoja por número (desde 1) o por nombre.</summary>
    Default Public ReadOnly Property Item(Index As Object) As Object
        Get
            If TypeOf Index Is String Then
                Return New Worksheet(_libro, _libro.Xl.Worksheet(CStr(Index)))
            End If
            Return New Worksheet(_libro, _libro.Xl.Worksheet(CInt(Index)))
        End Get
    End Property

    ''' <summary>Agrega Count hojas antes de Before o después de After (al final si no se indica ninguna) y devuelve la última agregada.</summary>
    Public Function Add(Optional Before As Object = Nothing, Optional After As Object = Nothing, Optional Count As Object = Nothing, Optional Type As Object = Nothing) As Object
        Dim cantidad As Integer = If(Workbook.EsFaltante(Count), 1, CInt(Count))
        Dim posicion As Integer
        If Not Workbook.EsFaltante(Before) Then
            posicion = CType(Before, Worksheet).Index
        ElseIf Not Workbook.EsFaltante(After) Then
            posicion = CType(After, Worksheet).Index + 1
        Else
            ' With neither Before nor After, the sheets go at the end, unlike Excel, which inserts
            ' them before the active sheet. Type is ignored.
            posicion = _libro.Xl.Worksheets.Count + 1
        End If
        Dim hoja As IXLWorksheet = Nothing
        For i As Integer = 1 To cantidad
            hoja = _libro.Xl.Worksheets.Add(NombreLibre(), posicion)
            posicion += 1
        Next
        Return New Worksheet(_libro, hoja)
    End Function

    Private Function NombreLibre() As String
        Dim n As Integer = _libro.Xl.Worksheets.Count + 1
        Do While _libro.Xl.Worksheets.Contains("Hoja" & n)
            n += 1
        Loop
        Return "Hoja" & n
    End Function

    Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
        Dim hojas As New List(Of Worksheet)
        For Each hoja As IXLWorksheet In _libro.Xl.Worksheets
            hojas.Add(New Worksheet(_libro, hoja))
        Next
        Return hojas.GetEnumerator()
    End Function
End Class

Public Class Worksheet
    Inherits _Worksheet

    Friend Sub New(libro As Workbook, hoja As IXLWorksheet)
        MyBase.New(libro, hoja)
    End Sub
End Class

Public Class _Worksheet
    Private ReadOnly _libro As Workbook
    Friend ReadOnly Xl As IXLWorksheet

    Friend Sub New(libro As Workbook, hoja As IXLWorksheet)
        _libro = libro
        Xl = hoja
    End Sub

    Public Property Name() As String
        Get
            Return Xl.Name
        End Get
        Set(value As String)
            Xl.Name = value
        End Set
    End Property

    Public ReadOnly Property Index() As Integer
        Get
            Return Xl.Position
        End Get
    End Property

    Public ReadOnly Property Application() As Application
        Get
            Return _libro.Application
        End Get
    End Property

    Public ReadOnly Property Parent() As Workbook
        Get
            Return _libro
        End Get
    End Property

    ''' <summary>Todas las celdas de la hoja; Cells(fila, columna) es una celda.</summary>
    Public ReadOnly Property Cells() As Global.Microsoft.Office.Interop.Excel.Range
        Get
            Return New Global.Microsoft.Office.Interop.Excel.Range(Me, 1, 1, XLHelper.MaxRowNumber, XLHelper.MaxColumnNumber)
        End Get
    End Property

    Public ReadOnly Property Columns() As Global.Microsoft.Office.Interop.Excel.Range
        Get
            Return New Global.Microsoft.Office.Interop.Excel.Range(Me, 1, 1, XLHelper.MaxRowNumber, XLHelper.MaxColumnNumber, Global.Microsoft.Office.Interop.Excel.Range.Modo.Columnas)
        End Get
    End Property

    Public ReadOnly Property Rows() As Global.Microsoft.Office.Interop.Excel.Range
        Get
            Return New Global.Microsoft.Office.Interop.Excel.Range(Me, 1, 1, XLHelper.MaxRowNumber, XLHelper.MaxColumnNumber, Global.Microsoft.Office.Interop.Excel.Range.Modo.Filas)
        End Get
    End Property

    ''' <summary>Range("A1"), Range("A1:C3"), Range(celda1, celda2) o Range("A1", "C3").</summary>
    Public ReadOnly Property Range(Cell1 As Object, Optional Cell2 As Object = Nothing) As Range
        Get
            Dim a As Range = AreaDe(Cell1)
            If Workbook.EsFaltante(Cell2) Then Return a
            Dim b As Range = AreaDe(Cell2)
            Return New Range(Me, Math.Min(a.Fila1, b.Fila1), Math.Min(a.Columna1, b.Columna1),
                             Math.Max(a.Fila2, b.Fila2), Math.Max(a.Columna2, b.Columna2))
        End Get
    End Property

    Private Function AreaDe(celda As Object) As Range
        If TypeOf celda Is Range Then Return CType(celda, Range)
        Dim rango As IXLRange = Xl.Range(CStr(celda))
        Return New Range(Me, rango.RangeAddress.FirstAddress.RowNumber, rango.RangeAddress.FirstAddress.ColumnNumber,
                         rango.RangeAddress.LastAddress.RowNumber, rango.RangeAddress.LastAddress.ColumnNumber)
    End Function

    Public ReadOnly Property PageSetup() As PageSetup
        Get
            Return New PageSetup(Xl)
        End Get
    End Property

    Public Sub Activate()
    End Sub

    Public Sub [Select](Optional Replace As Object = Nothing)
    End Sub

    Public Sub Delete()
        Xl.Delete()
    End Sub
End Class

Public Class PageSetup
    Private ReadOnly _hoja As IXLWorksheet

    Friend Sub New(hoja As IXLWorksheet)
        _hoja = hoja
    End Sub

    Public Property Orientation() As XlPageOrientation
        Get
            Return If(_hoja.PageSetup.PageOrientation = ClosedXML.Excel.XLPageOrientation.Landscape, XlPageOrientation.xlLandscape, XlPageOrientation.xlPortrait)
        End Get
        Set(value As XlPageOrientation)
            _hoja.PageSetup.PageOrientation = If(value = XlPageOrientation.xlLandscape, ClosedXML.Excel.XLPageOrientation.Landscape, ClosedXML.Excel.XLPageOrientation.Portrait)
        End Set
    End Property
End Class
