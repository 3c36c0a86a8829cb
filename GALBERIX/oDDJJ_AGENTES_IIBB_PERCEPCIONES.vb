' Gathers, for one year and month, the sales tax lines of the current company filtered to a single
' tax type, and produces the outputs for the provincial gross-income perception return.
' TABLA_PERCEPCIONES_PRACTICADAS loads the rows from SQL Server and adds an empty RENGLON column.
' EXPORTAR_ARCHIVO_PERCEPCIONES_PRACTICADAS_MISIONES_TXT then numbers those rows and writes them
' as a comma-separated ASCII file whose layout depends on the period.
' CREATE_REPORT_PERCEPCIONES_PRACTICADAS builds the matching Crystal report, and the two name
' functions give file names stamped with the period. Connection details and the company identifier
' all come from the shared mDB settings.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT

Public Class oDDJJ_AGENTES_IIBB_PERCEPCIONES
    ''' <summary>
    ''' Returns one row per joined tax line for the month; the caller passes this table to the
    ''' export routine, which fills RENGLON.
    ''' </summary>
    Public Shared Function TABLA_PERCEPCIONES_PRACTICADAS(anio As Short, mes As Short) As DataTable
        Dim tabla As New DataTable
        Dim _SQL As String
        ' The inner join keeps only invoices that have a tax line. The left joins keep invoices
        ' without associated vouchers, a known comprobante type or a province match, leaving those
        ' columns as DBNull. An invoice with several associated vouchers produces one row per
        ' voucher. NUMERO_DOCUMENTO_ASOCIADO repeats the invoice's own document number only when
        ' REGISTRO_FACTURA is not null, and otherwise is an empty string. The filter uses YEAR and
        ' MONTH on FECHA, so anio and mes select one whole calendar month.
        _SQL = "SELECT VENTAS_FACTURAS.FECHA, VENTAS_FACTURAS.NUMERO1, VENTAS_FACTURAS.TIPO_COMPROBANTE, " &
            "TIPOS_COMPROBANTE.DESCRIPCION AS DESCRIPCION_TIPO_COMPROBANTE, VENTAS_FACTURAS.NUMERO2, VENTAS_FACTURAS.NOMBRE, " &
            "VENTAS_FACTURAS.NUMERO_DOCUMENTO, VENTAS_FACTURAS_IMPUESTOS.BASE_IMPONIBLE, VENTAS_FACTURAS_IMPUESTOS.ALICUOTA, " &
            "VENTAS_FACTURAS_IMPUESTOS.IMPORTE, TIPOS_PROVINCIA.NOMBRE AS NOMBRE_JURISDICCION, VENTAS_FACTURAS.REGISTRO_FACTURA, " &
            "VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.TIPO AS TIPO_ASOCIADO, VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.NUMERO1 " &
            "AS NUMERO1_ASOCIADO, VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.NUMERO2 As NUMERO2_ASOCIADO, " &
            "VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.FECHA AS FECHA_ASOCIADO, CASE WHEN NOT VENTAS_FACTURAS.REGISTRO_FACTURA " &
            "IS NULL THEN VENTAS_FACTURAS.NUMERO_DOCUMENTO ELSE '' END AS NUMERO_DOCUMENTO_ASOCIADO, " &
            "TIPOS_COMPROBANTE_ASOCIADOS.DESCRIPCION AS DESCRIPCION_TIPO_COMPROBANTE_ASOCIADO " &
            "FROM VENTAS_FACTURAS_IMPUESTOS INNER JOIN VENTAS_FACTURAS ON " &
            "VENTAS_FACTURAS.REGISTRO_CUIT = VENTAS_FACTURAS_IMPUESTOS.REGISTRO_CUIT AND " &
            "VENTAS_FACTURAS.NUMERO_LOCAL = VENTAS_FACTURAS_IMPUESTOS.NUMERO_LOCAL AND " &
            "VENTAS_FACTURAS.REGISTRO = VENTAS_FACTURAS_IMPUESTOS.REGISTRO LEFT JOIN " &
            "VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS ON VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.REGISTRO_CUIT = VENTAS_FACTURAS.REGISTRO_CUIT AND " &
            "VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.NUMERO_LOCAL = VENTAS_FACTURAS.NUMERO_LOCAL AND " &
            "VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.REGISTRO = VENTAS_FACTURAS.REGISTRO LEFT JOIN " &
            "TIPOS_COMPROBANTE ON TIPOS_COMPROBANTE.TIPO = VENTAS_FACTURAS.TIPO_COMPROBANTE LEFT JOIN " &
            "TIPOS_COMPROBANTE AS TIPOS_COMPROBANTE_ASOCIADOS ON TIPOS_COMPROBANTE_ASOCIADOS.TIPO = VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.TIPO LEFT JOIN " &
            "TIPOS_PROVINCIA ON TIPOS_PROVINCIA.CODIGO = VENTAS_FACTURAS_IMPUESTOS.TIPO_JURISDICCION_IIBB " &
            "WHERE VENTAS_FACTURAS.TIPO_COMPROBANTE <> " & 1001 & " AND VENTAS_FACTURAS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND " &
            "YEAR(VENTAS_FACTURAS.FECHA) = " & anio & " AND MONTH(VENTAS_FACTURAS.FECHA) = " & mes & " AND " &
            "VENTAS_FACTURAS_IMPUESTOS.TIPO_IMPUESTO = " & 2

        ' The connection is disposed by Using even if Fill throws; the adapter would open it
        ' itself, so the explicit Open only makes the connection lifetime obvious.
        Using _Sqlconex As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            _Sqlconex.Open()

            'manipulo la tabla
            Using _adapter As New SqlClient.SqlDataAdapter(_SQL, _Sqlconex)
                _adapter.Fill(tabla)
                ' RENGLON is added after Fill, so every row starts with it null. It is populated
                ' only when the table goes through the export routine.
                tabla.Columns.Add("RENGLON", GetType(Integer))
            End Using
        End Using
        Return tabla

    End Function

    ''' <summary>
    ''' The year is padded to four digits and the month to two, so mes 3 appears as "03" and the
    ''' names sort by period.
    ''' </summary>
    Public Shared Function NOMBRE_ARCHIVO_REPORTE_PERCEPCIONES_PRACTICADAS_PDF(anio As Short, mes As Short) As String
        NOMBRE_ARCHIVO_REPORTE_PERCEPCIONES_PRACTICADAS_PDF = "INGRESOS_BRUTOS_PERCEPCIONES_PRACTICADAS_REGIMEN_" & Format(anio, "0000") & "-" & Format(mes, "00") & ".pdf"
    End Function

    ''' <summary>
    ''' Uses the same period stamp as the PDF name, so the report and the text file for one month
    ''' share the same suffix.
    ''' </summary>
    Public Shared Function NOMBRE_ARCHIVO_PERCEPCIONES_PRACTICADAS_TXT(anio As Short, mes As Short) As String
        NOMBRE_ARCHIVO_PERCEPCIONES_PRACTICADAS_TXT = "INGRESOS_BRUTOS_PERCEPCIONES_PRACTICADAS_" & Format(anio, "0000") & "-" & Format(mes, "00") & ".txt"
    End Function

    ''' <summary>
    ''' Returns a configured but unrendered report; the caller decides whether to view it or export
    ''' it.
    ''' </summary>
    Public Shared Function CREATE_REPORT_PERCEPCIONES_PRACTICADAS(anio As Short, mes As Short) As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim reporte As New cListados_movimientos_ddjj_iibb_percepciones_practicadas
        ' The connection and logon must be set before VerifyDatabase, which needs to reach the
        ' database to reconcile the report's stored schema with the live one.
        reporte.DataSourceConnections(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        reporte.DataSourceConnections(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)
        reporte.VerifyDatabase()
        ' The report queries on its own using these parameters, so it must receive the same
        ' company, year and month as the table to show the same rows.
        reporte.SetParameterValue("REGISTRO_CUIT", mDB.REGISTRO_CUIT)
        reporte.SetParameterValue("ANIO", anio)
        reporte.SetParameterValue("MES", mes)
        reporte.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)
        Return reporte
    End Function

    ''' <summary>
    ''' Writes one line per row, in table order, and also stores the 1-based line number in each
    ''' row's RENGLON column as a side effect on the caller's table. The file is overwritten, not
    ''' appended.
    ''' </summary>
    Public Shared Sub EXPORTAR_ARCHIVO_PERCEPCIONES_PRACTICADAS_MISIONES_TXT(dtPercepciones_practicadas As DataTable, NombreArchivo As String, periodo As String)

        Dim registros As Integer
        Dim nroRegistro As Integer
        ' This is a plain string comparison, so periodo must use the same zero-padded year/month
        ' text form as the cutoff to compare correctly by period. Periods at or after the cutoff
        ' use the 11-field layout; earlier ones use the 7-field layout.
        If periodo >= "2023/05" Then
            registros = dtPercepciones_practicadas.Rows.Count
            ' Opened with append False and ASCII encoding; characters outside ASCII in names are
            ' not kept as written.
            Using vArchivo As New System.IO.StreamWriter(NombreArchivo, False, System.Text.Encoding.ASCII)
            nroRegistro = 0
            For Each row As DataRow In dtPercepciones_practicadas.Rows
                nroRegistro = nroRegistro + 1
                ' This numbering is written into the table, not the file, so a viewer bound to the
                ' same table can show the same order as the export.
                row("RENGLON") = nroRegistro

                'FECHA (10 posiciones DD-MM-YYYY)
                vArchivo.Write(Format(row("FECHA"), "dd-MM-yyyy") & ",")

                'TIPO DE COMPROBANTE
                vArchivo.Write(mTiposGeneral.TipoComprobanteMisiones(row("TIPO_COMPROBANTE")) & ",")

                'NUMERO DE COMPROBANTE (4 posiciones + 8 posiciones)
                vArchivo.Write(Format(row("NUMERO1"), "0000") & Format(row("NUMERO2"), "00000000") & ",")

                'NOMBRE O RAZON SOCIAL (OBLIGATORIO)
                vArchivo.Write(Sincomas(row("NOMBRE").ToString) & ",")

                'NUMERO DE DOCUMENTO
                vArchivo.Write(FormatoCuit(row("NUMERO_DOCUMENTO").ToString) & ",")

                'BASE IMPONIBLE
                If CDec(row("BASE_IMPONIBLE")) > 0 Then
                    ' Only positive bases are written as-is. Zero and negative bases go through
                    ' the negation, so a base of -1500.50 is written as 1500.50 and the file
                    ' always holds magnitudes.
                    vArchivo.Write(FormatSeparadorDecimalPunto(row("BASE_IMPONIBLE")) & ",")
                Else
                    vArchivo.Write(FormatSeparadorDecimalPunto(-CDec(row("BASE_IMPONIBLE"))) & ",")
                End If

                'ALICUOTA
                vArchivo.Write(FormatSeparadorDecimalPunto(row("ALICUOTA")) & ",")

                ' A null TIPO_ASOCIADO means the left join found no associated voucher, so the
                ' other associated columns are also null and are not read.
                If row("TIPO_ASOCIADO") IsNot DBNull.Value Then
                    'TIPO DE COMPROBANTE ASOCIADO
                    vArchivo.Write(mTiposGeneral.TipoComprobanteMisiones(row("TIPO_ASOCIADO")) & ",")

                    'NUMERO DE COMPROBANTE ASOCIADO (4 posiciones + 8 posiciones)
                    vArchivo.Write(Format(row("NUMERO1_ASOCIADO"), "0000") & Format(row("NUMERO2_ASOCIADO"), "00000000") & ",")

                    'FECHA DE COMPROBANTE ASOCIADO (10 posiciones DD-MM-YYYY)
                    vArchivo.Write(Format(row("FECHA_ASOCIADO"), "dd-MM-yyyy") & ",")

                    'NUMERO DE DOCUMENTO DE COMPROBANTE ASOCIADO
                    vArchivo.WriteLine(FormatoCuit(row("NUMERO_DOCUMENTO_ASOCIADO").ToString))
                Else
                    ' Three separators plus the line end give four empty trailing fields, matching
                    ' the four associated fields written in the other branch, so every line has
                    ' the same number of columns.
                    vArchivo.Write(",")
                    vArchivo.Write(",")
                    vArchivo.Write(",")
                    vArchivo.WriteLine("")
                End If
            Next
            End Using
        Else
            ' The older layout writes only the first seven fields, and BASE_IMPONIBLE keeps its
            ' sign because no negation is applied here.
            registros = dtPercepciones_practicadas.Rows.Count
            Using vArchivo As New System.IO.StreamWriter(NombreArchivo, False, System.Text.Encoding.ASCII)
            nroRegistro = 0
            For Each row As DataRow In dtPercepciones_practicadas.Rows
                nroRegistro = nroRegistro + 1
                ' Lower-case column names still resolve, because DataRow lookups by name fall back
                ' to a case-insensitive match when no exact match exists.
                row("renglon") = nroRegistro

                'FECHA (10 posiciones DD-MM-YYYY)
                vArchivo.Write(Format(row("fecha"), "dd-MM-yyyy") & ",")

                'TIPO DE COMPROBANTE
                vArchivo.Write(mTiposGeneral.TipoComprobanteMisiones(row("tipo_comprobante")) & ",")

                'NUMERO DE COMPROBANTE (4 posiciones + 8 posiciones)
                vArchivo.Write(Format(row("numero1"), "0000") & Format(row("numero2"), "00000000") & ",")

                'NOMBRE O RAZON SOCIAL (OBLIGATORIO)
                vArchivo.Write(Sincomas(row("nombre").ToString) & ",")

                'NUMERO DE DOCUMENTO
                vArchivo.Write(FormatoCuit(row("numero_documento").ToString) & ",")

                'BASE IMPONIBLE
                vArchivo.Write(FormatSeparadorDecimalPunto(row("base_imponible")) & ",")

                'ALICUOTA
                vArchivo.WriteLine(FormatSeparadorDecimalPunto(row("alicuota")))
            Next
            End Using
        End If

    End Sub
End Class
