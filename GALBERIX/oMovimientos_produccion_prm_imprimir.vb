' Exports the production plan rows held in oMovimientos_produccion_prm.dsPRM.PRM to an Excel
' workbook through Office interop, then opens the saved file. The user picks a path, and a header
' with company name, address and CUIT from oTABLA_CUITS goes on rows 1 to 3. Column titles follow
' on row 11, then one row per plan entry sorted by FECHA_ORDEN, then number formatting, a bottom
' border and column autofit. The shared Excel instance is quit and released after every export and
' is recreated on the next call.
Imports Microsoft.Office.Interop
Imports System.Reflection
Imports Fenix_Datos_GT

Public Class oMovimientos_produccion_prm_imprimir

#Region "Propiedades & Variables"
    ''' <summary>
    ''' Shared across calls; the Finally block sets it to Nothing, so EXCEL creates a new instance
    ''' each time it runs.
    ''' </summary>
    Shared oExcel As New Excel.Application
#End Region

    Public Shared Sub EXCEL()
        Dim SF As New SaveFileDialog
        Dim Ok As Boolean = True
        SF.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        SF.DefaultExt = "XLSX"
        SF.FileName = "PRM"
        SF.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        ' On Cancel nothing is created or saved.
        If SF.ShowDialog() <> DialogResult.Cancel Then
            Dim path As String = SF.FileName
            If oExcel Is Nothing Then
                oExcel = New Excel.Application
            End If
            oExcel.DisplayAlerts = False
            Dim dt As New DataTable
            Using ad As New SqlClient.SqlDataAdapter("SELECT CODIGO FROM TABLA_ITEMS_VENTA ORDER BY DESCRIPCION", mDB.CADENA_CONEXION_SQLSERVER)
                ad.Fill(dt)
            End Using
            'EN LA DOCUMENTACION DE MICROSOFT HACE USO DE LOS OBJETOS MISSING
            'PARA MAYOR COMPATIBILIDAD CON VERSIONES
            Dim oBook As Excel.Workbook = oExcel.Workbooks.Add(Missing.Value)
            Try
            Dim oSheet As Excel.Worksheet = oBook.Sheets(1)
            oSheet.Cells(1, 1) = oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT)
            oSheet.Cells(2, 1) = oTABLA_CUITS.SELECT_CALLE(mDB.REGISTRO_CUIT) & " - " & oTABLA_CUITS.SELECT_LOCALIDAD(mDB.REGISTRO_CUIT) & " - " & oTIPOS_PROVINCIA.SELECT_NOMBRE(oTABLA_CUITS.SELECT_CODIGO_PROVINCIA(mDB.REGISTRO_CUIT))
            ' The leading apostrophe makes Excel keep the CUIT as literal text.
            oSheet.Cells(3, 1) = "'" & "CUIT: " & oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT)

            oSheet.Cells(5, 4) = "PLAN MAESTRO DE PRODUCCION Y ABASTECIMIENTO"
            CType(oSheet.Range(oSheet.Cells(5, 4), oSheet.Cells(5, 4)), Excel.Range).Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle

            ' Headers sit on row 11 and data row reg lands on row 12 + reg; for example, the third
            ' row (reg = 2) goes to row 14.
            Dim Fila_Actual As Integer = 11
            oSheet.Cells(Fila_Actual, 1) = "FECHA"
            oSheet.Cells(Fila_Actual, 2) = "CODIGO"
            oSheet.Cells(Fila_Actual, 3) = "DESCRIPCION"
            oSheet.Cells(Fila_Actual, 4) = "UNIDAD MEDIDA"
            oSheet.Cells(Fila_Actual, 5) = "CANTIDAD"
            oSheet.Cells(Fila_Actual, 6) = "FECHA NECESIDAD"

            ' The empty filter keeps every row, ordered by FECHA_ORDEN.
            Dim dr() As DataRow = oMovimientos_produccion_prm.dsPRM.PRM.Select("", "FECHA_ORDEN")
            For reg As Integer = 0 To dr.Count - 1
                Dim r As DataSetMovimientos_produccion_prm.PRMRow = dr(reg)
                ' Null dates leave the cell blank, because reading a typed DataSet property that
                ' holds DBNull throws.
                If Not r.IsNull("FECHA_ORDEN") Then oSheet.Cells(Fila_Actual + reg + 1, 1) = r.FECHA_ORDEN
                oSheet.Cells(Fila_Actual + reg + 1, 2) = r.CODIGO
                oSheet.Cells(Fila_Actual + reg + 1, 3) = r.DESCRIPCION
                oSheet.Cells(Fila_Actual + reg + 1, 4) = r.UNIDAD_MEDIDA

                oSheet.Cells(Fila_Actual + reg + 1, 5) = r.CANTIDAD_PLANIFICADA
                If Not r.IsNull("FECHA_NECESIDAD") Then oSheet.Cells(Fila_Actual + reg + 1, 6) = r.FECHA_NECESIDAD
            Next reg

            ' Formats E12 through E(11 + row count); with 5 rows that is E12:E16.
            CType(oSheet.Range(oSheet.Cells(Fila_Actual + 1, 5),
                oSheet.Cells(Fila_Actual + oMovimientos_produccion_prm.dsPRM.PRM.Rows.Count, 5)), Excel.Range).NumberFormat = "#,###,###,##0.00####"
            ' Starts at row 11 so the CANTIDAD header is right-aligned along with the numbers.
            CType(oSheet.Range(oSheet.Cells(Fila_Actual, 5), oSheet.Cells(Fila_Actual + oMovimientos_produccion_prm.dsPRM.PRM.Rows.Count, 5)), Excel.Range).HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignRight

            'linea final
            With CType(oSheet.Range(oSheet.Cells(Fila_Actual + oMovimientos_produccion_prm.dsPRM.PRM.Rows.Count, 1), oSheet.Cells(Fila_Actual + oMovimientos_produccion_prm.dsPRM.PRM.Rows.Count, 6)), Excel.Range).Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)
                ' Draws a border under the last data row; with no rows it falls under the header
                ' row 11.
                .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
            End With

            'Autoajuste
            CType(oSheet.Range(oSheet.Cells(Fila_Actual, 1), _
                oSheet.Cells(Fila_Actual + oMovimientos_produccion_prm.dsPRM.PRM.Rows.Count + 1, oSheet.Columns.Count)), Excel.Range).Columns.AutoFit()

            ' A save failure shows its message and clears Ok, so the file is not opened
            ' afterwards.
            Try
                oBook.SaveAs(path, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Microsoft.Office.Interop.Excel.XlSaveAsAccessMode.xlNoChange, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value)
                Ok = True
            Catch ex As Exception
                Ok = False
                MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            Finally
            ' Runs even if writing the sheet throws, so the workbook is closed and Excel quits in
            ' every case.
            oBook.Close(Missing.Value, Missing.Value, Missing.Value)

            oExcel.Quit()
            oExcel = Nothing
            End Try

            If Ok = True Then
                ' Opens the saved workbook with the application associated with .XLSX files.
                System.Diagnostics.Process.Start(path)
            End If

        End If

    End Sub

End Class
