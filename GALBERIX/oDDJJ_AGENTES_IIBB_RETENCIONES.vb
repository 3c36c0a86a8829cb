Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports Fenix_Datos_GT
Public Class oDDJJ_AGENTES_IIBB_RETENCIONES
  ''' <summary>
  ''' This returns one row per distinct regime code with withholdings in the month, sorted by code.
  ''' The table is empty when there are none.
  ''' </summary>
  Public Shared Function SELECT_TABLA_CODIGOS_REGIMEN_RETENCION_PRACTICADAS(anio As Int16, mes As Int16) As DataTable
    Dim dt As New DataTable
    Dim sSql As String = "
      SELECT  
      ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB.CODIGO_REGIMEN  
      FROM ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB  
      INNER JOIN 
      ASIENTOS_TESORERIA ON 
      ASIENTOS_TESORERIA.REGISTRO_CUIT = ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB.REGISTRO_CUIT AND 
      ASIENTOS_TESORERIA.REGISTRO = ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB.REGISTRO  
      INNER JOIN 
      ORDENES_PAGO ON ORDENES_PAGO.REGISTRO_CUIT = ASIENTOS_TESORERIA.REGISTRO_CUIT AND 
      ORDENES_PAGO.REGISTRO = ASIENTOS_TESORERIA.REGISTRO_MOVIMIENTO AND 
      ASIENTOS_TESORERIA.TIPO_MOVIMIENTO = " & CByte(4) & " 
      WHERE  
      ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB.REGISTRO_CUIT = @REGISTRO_CUIT AND  
      ASIENTOS_TESORERIA.FECHA >= @FECHA_DESDE AND  
      ASIENTOS_TESORERIA.FECHA <= @FECHA_HASTA  
      GROUP BY ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB.CODIGO_REGIMEN
      ORDER BY ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB.CODIGO_REGIMEN
      "
    '*************************************
    Using da As New SqlDataAdapter(sSql, mDB.CADENA_CONEXION_SQLSERVER)
      da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
      da.SelectCommand.Parameters.AddWithValue("@FECHA_DESDE", DateSerial(anio, mes, 1))
      ' Day 0 of the following month is the last day of mes. For example, DateSerial(2024, 3, 0)
      ' is 29 Feb 2024, and mes = 12 gives 31 Dec of anio. The bound is that day at 00:00.
      da.SelectCommand.Parameters.AddWithValue("@FECHA_HASTA", DateSerial(anio, mes + 1, 0))

      da.Fill(dt)
    End Using

    Return dt
  End Function

  ''' <summary>
  ''' Rows are ordered by FECHA, and that order becomes the line numbering on export.
  ''' </summary>
  Public Shared Function TABLA_RETENCIONES_PRACTICADAS(anio As Int16, mes As Int16, codigo_regimen As String) As DataTable
    Dim dt As New DataTable

    Dim sSql As String = "
      SELECT  
         ASIENTOS_TESORERIA.FECHA AS FECHA,  
         ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB.NUMERO_CERTIFICADO,  
         ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB.IMPORTE_NETO,  
         ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB.PORCENTAJE,  
         ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB.IMPORTE_RETENIDO,  
         ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB.CODIGO_REGIMEN,  
         ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB.DESCRIPCION,  
         ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB.REGISTRO,  
         ASIENTOS_TESORERIA_IMPUTACIONES.CODIGO_MEDIO_PAGO, 
         ASIENTOS_TESORERIA.COMPROBANTE_TIPO,  
         ASIENTOS_TESORERIA.COMPROBANTE_LETRA,  
         ASIENTOS_TESORERIA.COMPROBANTE_NUMERO1,  
         ASIENTOS_TESORERIA.COMPROBANTE_NUMERO2,  
         ASIENTOS_TESORERIA.NOMBRE,  
         ASIENTOS_TESORERIA.NUMERO_DOCUMENTO,  
         ASIENTOS_TESORERIA.TIPO_MOVIMIENTO,  
         ASIENTOS_TESORERIA.REGISTRO_MOVIMIENTO,  
         ORDENES_PAGO.CALLE,  
         ORDENES_PAGO.NUMERO_CASA,  
         ORDENES_PAGO.PISO,  
         ORDENES_PAGO.DPTO,  
         ORDENES_PAGO.LOCALIDAD,  
         ORDENES_PAGO.CODIGO_PROVINCIA,  
         TIPOS_PROVINCIA.NOMBRE AS NOMBRE_PROVINCIA  
         FROM ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB  
         INNER JOIN 
         ASIENTOS_TESORERIA_IMPUTACIONES ON 
         ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT = ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB.REGISTRO_CUIT AND 
         ASIENTOS_TESORERIA_IMPUTACIONES.NUMERO_LOCAL = ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB.NUMERO_LOCAL AND 
         ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO = ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB.REGISTRO AND 
         ASIENTOS_TESORERIA_IMPUTACIONES.RENGLON = ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB.RENGLON_IMPUTACION
         INNER JOIN 
         ASIENTOS_TESORERIA ON 
         ASIENTOS_TESORERIA.REGISTRO_CUIT = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT AND 
         ASIENTOS_TESORERIA.NUMERO_LOCAL = ASIENTOS_TESORERIA_IMPUTACIONES.NUMERO_LOCAL AND 
         ASIENTOS_TESORERIA.REGISTRO = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO  
         INNER JOIN 
         ORDENES_PAGO ON ORDENES_PAGO.REGISTRO_CUIT = ASIENTOS_TESORERIA.REGISTRO_CUIT AND 
         ORDENES_PAGO.REGISTRO = ASIENTOS_TESORERIA.REGISTRO_MOVIMIENTO AND 
         ASIENTOS_TESORERIA.TIPO_MOVIMIENTO = " & CByte(4) & "
         LEFT JOIN TIPOS_PROVINCIA ON TIPOS_PROVINCIA.CODIGO = ORDENES_PAGO.CODIGO_PROVINCIA  
         WHERE  
         ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB.REGISTRO_CUIT = @REGISTRO_CUIT AND  
         ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB.CODIGO_REGIMEN = @CODIGO_REGIMEN AND
         ASIENTOS_TESORERIA.FECHA >= @FECHA_DESDE AND  
         ASIENTOS_TESORERIA.FECHA <= @FECHA_HASTA  
         ORDER BY ASIENTOS_TESORERIA.FECHA"

    '*************************************
    Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
      cn.Open()
      Using da As New SqlDataAdapter(sSql, cn)
        da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
        da.SelectCommand.Parameters.AddWithValue("@CODIGO_REGIMEN", codigo_regimen)
        da.SelectCommand.Parameters.AddWithValue("@FECHA_DESDE", DateSerial(anio, mes, 1))
        ' The month bounds are built the same way as in
        ' SELECT_TABLA_CODIGOS_REGIMEN_RETENCION_PRACTICADAS, so the report rows match the regime
        ' codes listed for the month.
        da.SelectCommand.Parameters.AddWithValue("@FECHA_HASTA", DateSerial(anio, mes + 1, 0))
        da.Fill(dt)
        ' These two columns are added after Fill, so they are not part of the query. DOMICILIO is
        ' filled in the loop below, and RENGLON is filled by the export. A table from any other
        ' source needs both columns before it can be exported.
        dt.Columns.Add("RENGLON", GetType(Int32))
        dt.Columns.Add("DOMICILIO", GetType(String))
      End Using
      For Each row As DataRow In dt.Rows
        Dim registro_movimiento As Integer = row.Item("registro_movimiento")
        ' This builds "street number PISO: floor DPTO: unit" for each row, e.g. "SAN MARTIN 123
        ' PISO: 2 DPTO: B". The labels are written even when floor or unit is empty.
        row.Item("DOMICILIO") = oORDENES_PAGO.SELECT_CALLE(registro_movimiento) & " " & oORDENES_PAGO.SELECT_NUMERO_CASA(registro_movimiento) & " PISO: " & oORDENES_PAGO.SELECT_PISO(registro_movimiento) & " DPTO: " & oORDENES_PAGO.SELECT_DPTO(registro_movimiento)
      Next
    End Using

    Return dt
  End Function

  Public Shared Function CREATE_REPORT_RETENCIONES_PRACTICADAS(anio As Int16, mes As Int16, codigo_regimen As String) As ReportDocument
    Dim CrListado As New cListados_movimientos_ddjj_iibb_retenciones_practicadas_misiones
    '******************************************
    ' CONEXION DEL REPORTE
    '******************************************
    CrListado.DataSourceConnections.Item(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
    CrListado.DataSourceConnections.Item(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)
    ' The connection and logon must be set before VerifyDatabase so the report is checked against
    ' the configured database.
    CrListado.VerifyDatabase()
    '******************************************
    ' PARAMETROS DEL REPORTE
    '******************************************
    CrListado.SetParameterValue("REGISTRO_CUIT", mDB.REGISTRO_CUIT)
    CrListado.SetParameterValue("ANIO", anio)
    CrListado.SetParameterValue("MES", mes)
    CrListado.SetParameterValue("CODIGO_REGIMEN", codigo_regimen)
    CrListado.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

    Return CrListado
  End Function

  ''' <summary>
  ''' periodo is compared as text, so it must be "yyyy/MM" with a four-digit year and a zero-padded
  ''' month. For example, "2023/10" &gt;= "2023/06" holds, but "2023/6" would also count as the new
  ''' layout because "6" sorts after "0".
  ''' </summary>
  Public Shared Sub EXPORTAR_ARCHIVO_RETENCIONES_PRACTICADAS_MISIONES_TXT(dtRetenciones_practicadas As DataTable, NombreArchivo As String, periodo As String)
    '04/2025
    If periodo >= "2023/06" Then
      'CABECERA ********************************************************
      'Campo 1	Fecha de carga	Debe indicarse en formato dd-mm-aaaa.
      'Campo 2	Tipo de comprobante	Tipo de comprobante asociado a la retención (CR)
      'Campo 3	Número de comprobante	Número de comprobante asociado a la retención
      'Campo 4	Lugar de pago	Domicilio en provincia de Misiones(sin comas)
      'Campo 5	Denominación del proveedor	Razón Social del proveedor.
      'Campo 6	CUIT del proveedor	Identificación Tributaria del Proveedor.
      'Campo 7	Monto total de Factura	Sin IVA
      'Campo 8	Porcentaje Aplicado
      'Campo 9	Base Imponible 1
      'Campo 10	Base Imponible 2
      'Campo 11	Retención Generada
      Dim rows_count As Integer = dtRetenciones_practicadas.Rows.Count
      ' False overwrites any existing file. With ASCII encoding, accented letters and Ñ in names
      ' or addresses are written as "?".
      Using sw As New IO.StreamWriter(NombreArchivo, False, System.Text.Encoding.ASCII)
      Dim fila As Integer = 0
      'Campo 1	Fecha de carga	Debe indicarse en formato dd-mm-aaaa.
      'Campo 2	Tipo de comprobante	Tipo de comprobante asociado a la retención (CR)
      'Campo 3	Número de comprobante	Número de comprobante asociado a la retención
      'Campo 4	Lugar de pago	Domicilio en provincia de Misiones(sin comas)
      'Campo 5	Denominación del proveedor	Razón Social del proveedor.
      'Campo 6	CUIT del proveedor	Identificación Tributaria del Proveedor.
      'Campo 7	Monto total de Factura	Sin IVA
      'Campo 8	Porcentaje Aplicado
      'Campo 9	Base Imponible 1
      'Campo 10	Base Imponible 2
      'Campo 11	Retencion Generada
      For Each row As DataRow In dtRetenciones_practicadas.Rows
        fila += 1
        ' The line number is written back into the caller's table, in the order the rows arrive.
        ' That order is by FECHA when the table comes from TABLA_RETENCIONES_PRACTICADAS.
        row("RENGLON") = fila
        ' Uppercase MM is the month; lowercase mm would be minutes.
        sw.Write(Format(row("FECHA"), "dd-MM-yyyy") & ",")
        sw.Write("CR" & ",")

        ' The point of sale and the number are joined without a separator. For example, 3 and 1234
        ' give "00030000001234". Values wider than the mask come out longer.
        sw.Write(Format(row("COMPROBANTE_NUMERO1"), "0000") & Format(row("COMPROBANTE_NUMERO2"), "0000000000") & ",")

        ''******************************************
        sw.Write(row("NOMBRE").ToString & ",")
        sw.Write(row("NUMERO_DOCUMENTO").ToString & ",")

        ' The comma separates fields, so amounts and percentages must reach the file with a point
        ' as the decimal mark.
        sw.Write(mFormat.FormatSeparadorDecimalPunto(row("IMPORTE_NETO")) & ",")


        sw.Write(mFormat.FormatSeparadorDecimalPunto(row("PORCENTAJE")) & ",")

        'campo 9 y campo 10
        sw.Write("" & ",")
        sw.Write("" & ",")

        'campo 11
        sw.Write("" & ",")

        ''******************************************
        sw.WriteLine("")
      Next
      ' End Using flushes the buffered text; until it runs the file may be incomplete.
      End Using
    Else
      ' This is the layout for periods before 2023/06. It has seven fields per line, and the last
      ' one has no trailing comma.
      Dim rows_count As Integer = dtRetenciones_practicadas.Rows.Count
      Using sw As New IO.StreamWriter(NombreArchivo, False, System.Text.Encoding.ASCII)
      Dim fila As Integer = 0
      'CABECERA ********************************************************
      'Campo 1	Fecha de carga	Debe indicarse en formato dd-mm-aaaa.
      'Campo 2	Tipo de documento	Tipo de documento en la que se materializa la retención
      'Campo 2	Denominación del agente	Indicar “Agente de Retención”
      'Campo 3	Número de documento	Número de documento que materializa la retención
      'Campo 4	Domicilio del agente	Domicilio del Agente de Retención
      'Campo 5	CUIT del agente	Identificación Tributaria del Agente de Retención
      'Campo 6	Monto total de Factura	Sin IVA
      'Campo 7	Porcentaje
      ' ****************************************************************
      For Each row As DataRow In dtRetenciones_practicadas.Rows
        fila += 1
        row("RENGLON") = fila
        sw.Write(Format(row("FECHA"), "dd-MM-yyyy") & ",")

        sw.Write(row("NUMERO_CERTIFICADO").ToString & ",")
        'EMPRESA EMISORA DEL AGENTE DE RETENCION**************************************
        sw.Write(Sincomas(row("NOMBRE").ToString) & ",")
        sw.Write(Sincomas(row("DOMICILIO").ToString) & ",")
        sw.Write(FormatoCuit(row("NUMERO_DOCUMENTO").ToString) & ",")
        sw.Write(mFormat.FormatSeparadorDecimalPunto(row("IMPORTE_NETO")) & ",")
        ' WriteLine ends the record here, so no comma follows the percentage.
        sw.WriteLine(mFormat.FormatSeparadorDecimalPunto(row("PORCENTAJE")))
      Next
      End Using
    End If
  End Sub
  Public Shared Function NOMBRE_ARCHIVO_REPORTE_RETENCIONES_PRACTICADAS_PDF(anio As Int16, mes As Int16, codigo_regimen As String) As String
    ' For example, regime "051", 2025 and month 4 give
    ' "INGRESOS_BRUTOS_RETENCIONES_PRACTICADAS_REGIMEN_051_2025-04.pdf". The stem matches the .txt
    ' name.
    Return "INGRESOS_BRUTOS_RETENCIONES_PRACTICADAS_REGIMEN_" & codigo_regimen & "_" & Format(anio, "0000") & "-" & Format(mes, "00") & ".pdf"
  End Function
  Public Shared Function NOMBRE_ARCHIVO_RETENCIONES_PRACTICADAS_TXT(anio As Int16, mes As Int16, codigo_regimen As String) As String
    Return "INGRESOS_BRUTOS_RETENCIONES_PRACTICADAS_REGIMEN_" & codigo_regimen & "_" & Format(anio, "0000") & "-" & Format(mes, "00") & ".txt"
  End Function

  ''' <summary>
  ''' Unlike the withholding report, this one takes no regime code.
  ''' </summary>
  Public Shared Function CREATE_REPORT_PERCEPCIONES_PRACTICADAS(anio As Int16, mes As Int16) As ReportDocument
    Dim CrListado As New cListados_movimientos_ddjj_iibb_percepciones_practicadas
    '******************************************
    ' CONEXION DEL REPORTE
    '******************************************
    CrListado.DataSourceConnections.Item(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
    CrListado.DataSourceConnections.Item(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)
    CrListado.VerifyDatabase()
    '******************************************
    ' PARAMETROS DEL REPORTE
    '******************************************
    CrListado.SetParameterValue("REGISTRO_CUIT", mDB.REGISTRO_CUIT)
    CrListado.SetParameterValue("ANIO", anio)
    CrListado.SetParameterValue("MES", mes)
    CrListado.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

    Return CrListado
  End Function
End Class
