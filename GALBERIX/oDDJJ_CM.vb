' Reads one company's perceptions suffered on purchase invoices and withholdings suffered on
' treasury entries for a given year and month. It writes each set as a fixed-layout ASCII text
' file and builds matching file names and Crystal reports for the same period. Each SELECT method
' returns a DataTable that already has an empty RENGLON column. The matching EXPORTAR method then
' takes that table, numbers its rows and writes one text line per row, reading the selected
' columns by name. Every query and report is scoped to mDB.REGISTRO_CUIT.
Imports Fenix_Datos_GT

Friend Class oDDJJ_CM

    Public Shared Function SELECT_PERCEPCIONES(ByVal anio As Short, ByVal mes As Short) As DataTable

        'Devuelve las percepciones 
        Dim dtReturn As New DataTable
        ' RENGLON is added before Fill so the export methods have a column to write line numbers
        ' into. Fill appends the query columns after it and leaves RENGLON as DBNull.
        dtReturn.Columns.Add("RENGLON", GetType(Integer))

        ' Returns one row per tax line, so an invoice with two perception lines appears twice. The
        ' LEFT JOIN keeps rows whose voucher type is unknown, leaving LETRA null. The INNER JOIN
        ' drops any tax line whose invoice jurisdiction code has no province row. The year and
        ' month filter applies to the invoice date.
        Dim SQL As String = "
         SELECT 
         COMPRAS_FACTURAS_IMPUESTOS.DESCRIPCION,  
         COMPRAS_FACTURAS_IMPUESTOS.TIPO_JURISDICCION_IIBB,  
         COMPRAS_FACTURAS_IMPUESTOS.IMPORTE,  
         COMPRAS_FACTURAS.FECHA,  
         COMPRAS_FACTURAS.TIPO_COMPROBANTE,  
         COMPRAS_FACTURAS.NUMERO1,  
         COMPRAS_FACTURAS.NUMERO2,  
         COMPRAS_FACTURAS.NUMERO_DOCUMENTO,  
         COMPRAS_FACTURAS.NOMBRE,  
         COMPRAS_FACTURAS.IMPORTE_TOTAL,  
         TIPOS_COMPROBANTE.LETRA,
         TIPOS_COMPROBANTE.DESCRIPCION_CORTA AS DESCRIPCION_CORTA_TIPO_COMPROBANTE, 
         TIPOS_PROVINCIA.NOMBRE AS NOMBRE_JURISDICCION 
         FROM COMPRAS_FACTURAS_IMPUESTOS
         INNER JOIN 
         COMPRAS_FACTURAS ON 
         COMPRAS_FACTURAS.REGISTRO_CUIT = COMPRAS_FACTURAS_IMPUESTOS.REGISTRO_CUIT AND 
         COMPRAS_FACTURAS.REGISTRO = COMPRAS_FACTURAS_IMPUESTOS.REGISTRO 
         LEFT JOIN 
         TIPOS_COMPROBANTE ON 
         TIPOS_COMPROBANTE.TIPO = COMPRAS_FACTURAS.TIPO_COMPROBANTE 
         INNER JOIN 
         TIPOS_PROVINCIA ON 
         TIPOS_PROVINCIA.CODIGO = COMPRAS_FACTURAS.CODIGO_JURISDICCION 
         WHERE 
         COMPRAS_FACTURAS.REGISTRO_CUIT = @REGISTRO_CUIT AND 
         YEAR(COMPRAS_FACTURAS.FECHA) = @ANIO AND 
         MONTH(COMPRAS_FACTURAS.FECHA) = @MES 
         ORDER BY 
         COMPRAS_FACTURAS.FECHA, 
         COMPRAS_FACTURAS.NOMBRE, 
         COMPRAS_FACTURAS.NUMERO1, 
         COMPRAS_FACTURAS.TIPO_COMPROBANTE, 
         COMPRAS_FACTURAS.NUMERO2
         "

        ' The adapter opens and closes its own connection during Fill, so no explicit Open is
        ' needed.
        Using da As New SqlClient.SqlDataAdapter(SQL, mDB.CADENA_CONEXION_SQLSERVER())
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            da.SelectCommand.Parameters.AddWithValue("@ANIO", anio)
            da.SelectCommand.Parameters.AddWithValue("@MES", mes)
            da.Fill(dtReturn)
        End Using
        Return dtReturn
    End Function

    Public Shared Function SELECT_RETENCIONES(ByVal anio As Short, ByVal mes As Short) As DataTable

        'Devuelve las retenciones 
        Dim dtReturn As New DataTable
        dtReturn.Columns.Add("RENGLON", GetType(Integer))

        ' Each withholding row is matched to its treasury entry on three keys (REGISTRO_CUIT,
        ' NUMERO_LOCAL and REGISTRO). The INNER JOIN on province drops withholdings whose
        ' jurisdiction code has no province row. The period filter applies to the withholding
        ' date, not the entry.
        Dim SQL As String = "SELECT 
                           ASIENTOS_TESORERIA.NUMERO_LOCAL,
                           ASIENTOS_TESORERIA.REGISTRO,
                           ASIENTOS_TESORERIA.TIPO_MOVIMIENTO,
                           ASIENTOS_TESORERIA.REGISTRO_MOVIMIENTO,
                           ASIENTOS_TESORERIA.NUMERO_LOCAL_MOVIMIENTO,
                           ASIENTOS_TESORERIA.COMPROBANTE_TIPO,
                           ASIENTOS_TESORERIA.COMPROBANTE_LETRA,
                           ASIENTOS_TESORERIA.COMPROBANTE_NUMERO1,
                           ASIENTOS_TESORERIA.COMPROBANTE_NUMERO2,
                           ASIENTOS_TESORERIA.NUMERO_DOCUMENTO,
                           ASIENTOS_TESORERIA.NOMBRE,
                           ASIENTOS_TESORERIA_RETENCION_IIBB.FECHA,
                           ASIENTOS_TESORERIA_RETENCION_IIBB.CODIGO_JURISDICCION,
                           ASIENTOS_TESORERIA_RETENCION_IIBB.NUMERO_SUCURSAL,
                           ASIENTOS_TESORERIA_RETENCION_IIBB.NUMERO_CONSTANCIA,
                           ASIENTOS_TESORERIA_RETENCION_IIBB.IMPORTE,
                           ASIENTOS_TESORERIA_RETENCION_IIBB.CODIGO_JURISDICCION,
                           TIPOS_PROVINCIA.NOMBRE AS NOMBRE_JURISDICCION
                           FROM ASIENTOS_TESORERIA_RETENCION_IIBB 
                           INNER JOIN ASIENTOS_TESORERIA ON 
                           ASIENTOS_TESORERIA_RETENCION_IIBB.REGISTRO_CUIT = ASIENTOS_TESORERIA.REGISTRO_CUIT AND 
                           ASIENTOS_TESORERIA_RETENCION_IIBB.NUMERO_LOCAL = ASIENTOS_TESORERIA.NUMERO_LOCAL AND 
                           ASIENTOS_TESORERIA_RETENCION_IIBB.REGISTRO = ASIENTOS_TESORERIA.REGISTRO 
                           INNER JOIN TIPOS_PROVINCIA ON TIPOS_PROVINCIA.CODIGO = ASIENTOS_TESORERIA_RETENCION_IIBB.CODIGO_JURISDICCION 
                           WHERE 
                           ASIENTOS_TESORERIA_RETENCION_IIBB.REGISTRO_CUIT = @REGISTRO_CUIT AND 
                           YEAR(ASIENTOS_TESORERIA_RETENCION_IIBB.FECHA) = @ANIO AND 
                           MONTH(ASIENTOS_TESORERIA_RETENCION_IIBB.FECHA) = @MES 
                           ORDER BY ASIENTOS_TESORERIA_RETENCION_IIBB.FECHA, ASIENTOS_TESORERIA.COMPROBANTE_NUMERO1, ASIENTOS_TESORERIA.COMPROBANTE_TIPO, ASIENTOS_TESORERIA.COMPROBANTE_NUMERO2"

        Using da As New SqlClient.SqlDataAdapter(SQL, mDB.CADENA_CONEXION_SQLSERVER())
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            da.SelectCommand.Parameters.AddWithValue("@ANIO", anio)
            da.SelectCommand.Parameters.AddWithValue("@MES", mes)
            da.Fill(dtReturn)
        End Using
        Return dtReturn
    End Function

    ''' <summary>
    ''' Writes fields back to back with no separators, so every field's width sets the position of
    ''' the fields after it. The table is expected to have the shape returned by
    ''' SELECT_PERCEPCIONES.
    ''' </summary>
    Public Shared Sub EXPORTAR_PERCEPCIONES_SUFRIDAS_TXT(ByVal dtPercepciones_sufridas As DataTable, ByVal NombreArchivo As String)

        Dim cant As Integer = dtPercepciones_sufridas.Rows.Count
        ' False overwrites any existing file. ASCII encoding replaces any non-ASCII character with
        ' a question mark.
        Using str As New IO.StreamWriter(NombreArchivo, False, System.Text.Encoding.ASCII)

        Dim i As Integer = 0
        For Each row As DataRow In dtPercepciones_sufridas.Rows
            i += 1
            ' Updates the caller's table in place, so after export each row holds its 1-based line
            ' number in the file.
            row("RENGLON") = i

            str.Write(row("TIPO_JURISDICCION_IIBB"))
            str.Write(FormatoCuit(row("NUMERO_DOCUMENTO").ToString))
            str.Write(Format(row("FECHA"), "dd/MM/yyyy"))
            str.Write(Format(row("NUMERO1"), "0000"))
            str.Write(Format(row("NUMERO2"), "00000000"))
            ' CShort throws if TIPO_COMPROBANTE is null, which aborts the export partway through
            ' with the file already partly written.
            str.Write(TipoComprobanteCM(CShort(row("TIPO_COMPROBANTE"))))
            ' When the LEFT JOIN found no voucher type, ToString on DBNull gives an empty string,
            ' making that line one character shorter.
            str.Write(row("LETRA").ToString)
            ' The Replace makes the decimal separator a comma under any culture. Example: 1234.5
            ' formats as 00001234.50 and is written as 00001234,50. Amounts of 100 million or more
            ' take extra digits and widen the line.
            str.WriteLine(Replace(Format(row("IMPORTE"), "00000000.00"), ".", ","))

        Next

        End Using

    End Sub

    ''' <summary>
    ''' Same layout approach as the perceptions export. The voucher type and letter depend on the
    ''' treasury movement type.
    ''' </summary>
    Public Shared Sub EXPORTAR_RETENCIONES_SUFRIDAS_TXT(ByVal dtRetenciones_sufridas As DataTable, ByVal NombreArchivo As String)

        Dim cant As Integer = dtRetenciones_sufridas.Rows.Count
        Using str As New IO.StreamWriter(NombreArchivo, False, System.Text.Encoding.ASCII)

        Dim i As Integer = 0
        For Each row As DataRow In dtRetenciones_sufridas.Rows
            i += 1
            row("RENGLON") = i

            str.Write(row("CODIGO_JURISDICCION").ToString)
            str.Write(FormatoCuit(row("NUMERO_DOCUMENTO").ToString))
            str.Write(Format(row("FECHA"), "dd/MM/yyyy"))
            str.Write(Format(row("NUMERO_SUCURSAL"), "0000"))
            ' CLng throws on a null or non-numeric value. Example: 123 is written as
            ' 0000000000000123, sixteen digits.
            str.Write(Format(CLng(row("NUMERO_CONSTANCIA")), "0000000000000000"))


            ' The stored value goes through CByte, so anything above 255 fails before the enum
            ' cast.
            Dim tipoMovimiento As mTiposGeneral.TiposMovimientosTesoreriaENUM = CType(CByte(row("TIPO_MOVIMIENTO")), mTiposGeneral.TiposMovimientosTesoreriaENUM)
            Select Case tipoMovimiento
                ' For this movement type, the type and letter are read from the sales invoice
                ' identified by the movement's local number and register. That costs two extra
                ' queries per row.
                Case mTiposGeneral.TiposMovimientosTesoreriaENUM.Compensacion__Orden_Pago
                    Dim regitroMovimiento As Integer = CInt(row("REGISTRO_MOVIMIENTO"))
                    Dim numeroLocalMovimiento As Byte = CByte(row("NUMERO_LOCAL_MOVIMIENTO"))

                    str.Write(TipoComprobanteCM(oVENTAS_FACTURAS.SELECT_TIPO_COMPROBANTE(numeroLocalMovimiento, regitroMovimiento)))
                    str.Write(oVENTAS_FACTURAS.SELECT_LETRA(numeroLocalMovimiento, regitroMovimiento))
                ' Every other movement type writes O plus a blank, keeping the same two-character
                ' width as the type and letter pair.
                Case Else
                    str.Write("O")
                    str.Write(" ")
            End Select


            ' The two numbers are written as 12 and 8 digits, 20 characters in total. Values
            ' longer than that widen the field.
            str.Write(Format(row("COMPROBANTE_NUMERO1"), "000000000000") & Format(row("COMPROBANTE_NUMERO2"), "00000000"))
            str.WriteLine(Replace(Format(row("IMPORTE"), "00000000.00"), ".", ","))

        Next

        End Using

    End Sub

    ''' <summary>
    ''' Maps the stored numeric voucher type to the one-letter class written in the files. Any code
    ''' not listed, including zero, falls through to O.
    ''' </summary>
    Private Shared Function TipoComprobanteCM(ByVal tipo As Short) As String
        Select Case tipo
            Case 1, 5, 6, 13, 16, 17, 24, 27
                Return "F"
            Case 9, 10, 26, 29
                Return "C"
            Case 7, 8, 25, 28
                Return "D"
            Case 4, 11, 12
                Return "R"
            Case Else
                Return "O"
        End Select
    End Function

    ''' <summary>
    ''' The month is padded to two digits (3 becomes 03), so file names for the same year sort in
    ''' month order.
    ''' </summary>
    Public Shared Function NOMBRE_ARCHIVO_RETENCIONES_SUFRIDAS_TXT(ByVal anio As Short, ByVal mes As Short) As String
        Return "RETENCIONES_SUFRIDAS_CONVENIO_" & Format(anio, "0000") & "_" & Format(mes, "00") & ".txt"
    End Function

    Public Shared Function NOMBRE_ARCHIVO_RETENCIONES_SUFRIDAS_PDF(ByVal anio As Short, ByVal mes As Short) As String
        Return "RETENCIONES_SUFRIDAS_CONVENIO_" & Format(anio, "0000") & "_" & Format(mes, "00") & ".pdf"
    End Function

    Public Shared Function NOMBRE_ARCHIVO_PERCEPCIONES_SUFRIDAS_TXT(ByVal anio As Short, ByVal mes As Short) As String
        Return "PERCEPCIONES_SUFRIDAS_CONVENIO_" & Format(anio, "0000") & "_" & Format(mes, "00") & ".txt"
    End Function

    Public Shared Function NOMBRE_ARCHIVO_PERCEPCIONES_SUFRIDAS_PDF(ByVal anio As Short, ByVal mes As Short) As String
        Return "PERCEPCIONES_SUFRIDAS_CONVENIO_" & Format(anio, "0000") & "_" & Format(mes, "00") & ".pdf"
    End Function

    ''' <summary>
    ''' The connection and logon on the report's first data source are set before VerifyDatabase, so
    ''' verification runs against the configured server. Parameters are set by name afterwards. The
    ''' caller receives and owns the ReportDocument.
    ''' </summary>
    Public Shared Function CREATE_REPORT_PERCEPCIONES_SUFRIDAS(ByVal anio As Short, ByVal mes As Short) As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim rp As New cListados_movimientos_ddjj_cm_percepciones_sufridas
        rp.DataSourceConnections.Item(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        rp.DataSourceConnections.Item(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)
        rp.VerifyDatabase()
        rp.SetParameterValue("REGISTRO_CUIT", mDB.REGISTRO_CUIT)
        ' Company name and CUIT are looked up from the current register, so the report header
        ' follows the same company the SQL filter uses.
        rp.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT))
        rp.SetParameterValue("CUIT_EMPRESA", oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT))
        rp.SetParameterValue("ANIO", anio)
        rp.SetParameterValue("MES", mes)
        rp.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)
        Return rp
    End Function

    ''' <summary>
    ''' Same setup as the perceptions report. Parameters are set by name, so their order here
    ''' differs without effect.
    ''' </summary>
    Public Shared Function CREATE_REPORT_RETENCIONES_SUFRIDAS(ByVal anio As Short, ByVal mes As Short) As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim rp As New cListados_movimientos_ddjj_cm_retenciones_sufridas
        rp.DataSourceConnections.Item(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        rp.DataSourceConnections.Item(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)
        rp.VerifyDatabase()
        rp.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT))
        rp.SetParameterValue("CUIT_EMPRESA", oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT))
        rp.SetParameterValue("REGISTRO_CUIT", mDB.REGISTRO_CUIT)
        rp.SetParameterValue("ANIO", anio)
        rp.SetParameterValue("MES", mes)
        rp.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)
        Return rp
    End Function


End Class
