Imports Fenix_Datos_GT

''' <summary>
''' Writes a DataTable to one Excel sheet as the listings export it: the company heading, the two
''' descriptions and the subtitle, then one column per field added with AgregarCampo (in that
''' order), the rows, and a SUM at the foot of every column that totals.
''' </summary>
Public Class ClassExportarHojaExcel

    ' One row per sheet column: the DataTable column it reads, its caption, its alignment
    ' ("IZQUIERDA" or "DERECHA"), whether it is summed at the foot, and its number format.
    Private ReadOnly dtEncabezado As New DataTable

    Public Sub New()
        dtEncabezado.Columns.Add("CAMPO", GetType(String))
        dtEncabezado.Columns.Add("LEYENDA", GetType(String))
        dtEncabezado.Columns.Add("ALINEADO", GetType(String))
        dtEncabezado.Columns.Add("TOTALIZA", GetType(Boolean))
        dtEncabezado.Columns.Add("FORMATO", GetType(String))
    End Sub

    Public Sub AgregarCampo(ByVal campo As String, ByVal leyenda As String, ByVal alineado As String, ByVal totaliza As Boolean, Optional ByVal formato As String = "")
        dtEncabezado.Rows.Add(campo, leyenda, alineado, totaliza, formato)
    End Sub

    ''' <summary>
    ''' Fills hoja with tabla. descripcion_1, descripcion_2 and subtitulo go above the date, time
    ''' and user lines; with sin_encabezado the heading block is left out and the captions start
    ''' on the first row.
    ''' </summary>
    Public Sub Exportar(ByVal hoja As Microsoft.Office.Interop.Excel.Worksheet, ByVal descripcion_1 As String, ByVal descripcion_2 As String, ByVal subtitulo As String, ByVal tabla As DataTable, Optional ByVal sin_encabezado As Boolean = False)
        Dim fila As Integer = 1

        If Not sin_encabezado Then
            hoja.Cells(1, 1) = oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT)
            ' The leading apostrophe keeps the CUIT as literal text.
            hoja.Cells(2, 1) = "'" & "CUIT: " & oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT)
            hoja.Cells(4, 1) = descripcion_1
            hoja.Range(hoja.Cells(4, 1), hoja.Cells(4, 1)).Font.Bold = True
            hoja.Cells(5, 1) = descripcion_2
            hoja.Cells(6, 1) = subtitulo
            hoja.Cells(7, 1) = "FECHA: " & Format(Now, "dd/MM/yyyy") & " - HORA: " & Format(Now, "HH:mm") & " - USUARIO: " & mDB.USUARIO
            fila = 9
        End If

        Dim columnas As Integer = dtEncabezado.Rows.Count
        If columnas = 0 Then Exit Sub

        ' Captions
        For c As Integer = 0 To columnas - 1
            hoja.Cells(fila, c + 1) = dtEncabezado.Rows(c).Item("LEYENDA")
        Next
        With hoja.Range(hoja.Cells(fila, 1), hoja.Cells(fila, columnas))
            .Font.Bold = True
            With .Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeTop)
                .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
            End With
            With .Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)
                .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
            End With
        End With

        ' Rows: a field that tabla lacks makes DataRow.Item throw, as in the listings' own exports.
        Dim filas As Integer = tabla.Rows.Count
        For f As Integer = 0 To filas - 1
            For c As Integer = 0 To columnas - 1
                Dim valor As Object = tabla.Rows(f).Item(dtEncabezado.Rows(c).Item("CAMPO").ToString)
                If IsDBNull(valor) Then valor = Nothing
                hoja.Cells(fila + f + 1, c + 1) = valor
            Next
        Next

        For c As Integer = 0 To columnas - 1
            Dim formato As String = dtEncabezado.Rows(c).Item("FORMATO").ToString
            If formato <> "" AndAlso filas > 0 Then
                hoja.Range(hoja.Cells(fila + 1, c + 1), hoja.Cells(fila + filas, c + 1)).NumberFormat = formato
            End If
            If dtEncabezado.Rows(c).Item("ALINEADO").ToString = "DERECHA" Then
                hoja.Range(hoja.Cells(fila, c + 1), hoja.Cells(fila + filas + 1, c + 1)).HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignRight
            End If
            ' The foot sums exactly the data rows above it.
            If CBool(dtEncabezado.Rows(c).Item("TOTALIZA")) AndAlso filas > 0 Then
                With hoja.Range(hoja.Cells(fila + filas + 1, c + 1), hoja.Cells(fila + filas + 1, c + 1))
                    .FormulaR1C1 = "=SUM(R[-" & CStr(filas) & "]C:R[-1]C)"
                    If formato <> "" Then .NumberFormat = formato
                    .Font.Bold = True
                End With
            End If
        Next

        With hoja.Range(hoja.Cells(fila + filas, 1), hoja.Cells(fila + filas, columnas)).Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)
            .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
            .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
        End With

        hoja.Range(hoja.Cells(fila, 1), hoja.Cells(fila + filas + 1, columnas)).Columns.AutoFit()
    End Sub
End Class
