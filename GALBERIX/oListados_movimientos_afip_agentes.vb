' Builds the AFIP agent listings for one month: IVA withholdings, IVA perceptions and income-tax
' withholdings. Each calculation reads the movements of the company in mDB.REGISTRO_CUIT from SQL
' Server and fills the shared table dsF744.F744 with one row per movement. The table can then be
' bound to a Crystal report or written as a fixed-width text file. NuevoDSF744 must run before any
' other member. Only one calculation should run before the report or file is produced, because
' each calculation clears what the previous one left.
Imports Fenix_Datos_GT

Friend Class oListados_movimientos_afip_agentes

   ''' <summary>
   ''' Shared by every member, so only one listing exists at a time. It stays Nothing until
   ''' NuevoDSF744 is called, and every other member dereferences it.
   ''' </summary>
   Public Shared dsF744 As DataSetListados_movimientos_agentes_afip

   ''' <summary>
   ''' Replaces the whole dataset, dropping any rows and bindings from an earlier listing.
   ''' </summary>
   Public Shared Sub NuevoDSF744()

      dsF744 = New DataSetListados_movimientos_agentes_afip

   End Sub

#Region "Calculos de retenciones y percepciones"

   ''' <summary>
   ''' Fills F744 with IVA withholdings made on payment orders. Every row gets operation code 1,
   ''' voucher code 6 and the fixed text "ORDEN DE PAGO". Document type is always 80.
   ''' </summary>
   Public Shared Sub CalculosRetencionesIVA(ByVal periodo As String)

      ' Clearing first makes RENGLON restart at 1 and keeps rows of another listing from mixing
      ' in.
      dsF744.F744.Clear()

      Dim FECHA_DESDE As Date
      Dim FECHA_HASTA As Date

      ' periodo is read as two month digits, one separator character and four year digits. For
      ' example, "03/" followed by a year gives day 1 of March of that year. Text shorter than
      ' seven characters or with non-digits in those positions throws here.
      FECHA_DESDE = DateSerial(Integer.Parse(periodo.Substring(3, 4)), Integer.Parse(periodo.Substring(0, 2)), 1)
      ' Day 0 of the following month rolls back to the last day of the requested month. Month 02
      ' gives the 28th or 29th. Month 12 asks for month 13 of the year, which DateSerial turns
      ' into 31 December of that same year.
      FECHA_HASTA = DateSerial(Integer.Parse(periodo.Substring(3, 4)), Integer.Parse(periodo.Substring(0, 2)) + 1, 0)

      ' The inner join to ORDENES_PAGO through REGISTRO_MOVIMIENTO keeps only treasury entries
      ' tied to a payment order. Ordering by F_ALTA fixes the sequence that RENGLON numbers later.
      ' The CUIT and both bounds go in as parameters.
      Dim SQL As String = "
      SELECT ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA.*,
      ASIENTOS_TESORERIA.COMPROBANTE_NUMERO1,
      ASIENTOS_TESORERIA.COMPROBANTE_NUMERO2,
      ASIENTOS_TESORERIA.FECHA,
      ASIENTOS_TESORERIA.NUMERO_PROVEEDOR,
      ASIENTOS_TESORERIA.NOMBRE,
      ASIENTOS_TESORERIA.NUMERO_DOCUMENTO,
      ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA.IMPORTE_IVA,
      ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA.IMPORTE_OPERACION
      FROM ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA 
      INNER JOIN 
      ASIENTOS_TESORERIA ON ASIENTOS_TESORERIA.REGISTRO_CUIT = ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA.REGISTRO_CUIT AND
      ASIENTOS_TESORERIA.NUMERO_LOCAL = ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA.NUMERO_LOCAL AND 
      ASIENTOS_TESORERIA.REGISTRO = ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA.REGISTRO
      INNER JOIN 
      ORDENES_PAGO ON 
      ORDENES_PAGO.REGISTRO_CUIT = ASIENTOS_TESORERIA.REGISTRO_CUIT AND
      ORDENES_PAGO.REGISTRO = ASIENTOS_TESORERIA.REGISTRO_MOVIMIENTO
      WHERE 
      ASIENTOS_TESORERIA.REGISTRO_CUIT = @REGISTRO_CUIT AND 
      ASIENTOS_TESORERIA.FECHA >= @FECHA_DESDE AND
      ASIENTOS_TESORERIA.FECHA <= @FECHA_HASTA 
      ORDER BY ASIENTOS_TESORERIA.F_ALTA
      "

      Dim DT As New DataTable
      ' Fill opens and closes the connection by itself, and the Using block disposes the adapter
      ' even if the query fails.
      Using DA As New SqlClient.SqlDataAdapter(SQL, mDB.CADENA_CONEXION_SQLSERVER)

         DA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
         DA.SelectCommand.Parameters.AddWithValue("@FECHA_DESDE", FECHA_DESDE)
         DA.SelectCommand.Parameters.AddWithValue("@FECHA_HASTA", FECHA_HASTA)

         DA.Fill(DT)

      End Using

      ' Each result row becomes one F744 row. RENGLON is 1-based and follows the F_ALTA order of
      ' the query.
      For I As Integer = 0 To DT.Rows.Count - 1
         Dim R As DataSetListados_movimientos_agentes_afip.F744Row = dsF744.F744.NewF744Row
         With DT.Rows(I)
            R.RENGLON = I + 1
            R.CODIGO_IMPUESTO = 767
            R.CODIGO_COMPROBANTE = 6
            R.CODIGO_OPERACION = 1
            R.CODIGO_CONDICION = 0
            R.FECHA = .Item("FECHA")
            R.DESCRIPCION_TIPO_COMPROBANTE = "ORDEN DE PAGO"

            ' Five-digit point of sale plus eight-digit number. For example, 1 and 42 give
            ' "0000100000042", which is 13 characters that GrabarTXT later pads to 16.
            R.NUMERO_COMPROBANTE = Format(CType(.Item("COMPROBANTE_NUMERO1"), Integer), "00000") + Format(CType(.Item("COMPROBANTE_NUMERO2"), Integer), "00000000")

            R.NOMBRE = DT.Rows(I)("NOMBRE").ToString
            ' Regime 214 takes the IVA amount as the base, and 499 takes the net amount. Any other
            ' regime code assigns no base in this Select.
            Select Case CInt(.Item("CODIGO_REGIMEN"))
               Case 214
                  R.BASE_CALCULO = CType(.Item("IMPORTE_IVA"), Decimal)
               Case 499
                  R.BASE_CALCULO = CType(.Item("IMPORTE_NETO"), Decimal)
            End Select
            R.TIPO_DOCUMENTO = 80
            R.NUMERO_DOCUMENTO = .Item("NUMERO_DOCUMENTO").ToString
            R.IMPORTE_COMPROBANTE = CType(.Item("IMPORTE_OPERACION"), Decimal)
            ' IMPORTE of the retention row is the amount withheld. IMPORTE_OPERACION from the same
            ' row is reported as the voucher amount.
            R.IMPORTE_RETENCION = CType(.Item("IMPORTE"), Decimal)
            R.CODIGO_REGIMEN = .Item("CODIGO_REGIMEN")
            R.RETENCION_SUSPENDIDOS = "0"
            R.PORCENTAJE_EXCLUSION = 0
            ' Ten spaces fill columns 100-109 of the text line, so every line keeps the same
            ' width.
            R.FECHA_BOLETIN = Space(10)
            R.NUMERO_CERTIFICADO_ORIGINAL = ""

            dsF744.F744.AddF744Row(R)

         End With
      Next

   End Sub

   ''' <summary>
   ''' Fills F744 with IVA perceptions charged on sales vouchers, using operation code 2. The
   ''' voucher code comes from CONVERTIR_CODIGO_COMPROBANTE, and the regime code comes from the tax
   ''' row.
   ''' </summary>
   Public Shared Sub CalculosPercepcionesIVA(ByVal periodo As String)

      dsF744.F744.Clear()

      Dim FECHA_DESDE As Date
      Dim FECHA_HASTA As Date

      FECHA_DESDE = DateSerial(Integer.Parse(periodo.Substring(3, 4)), Integer.Parse(periodo.Substring(0, 2)), 1)
      FECHA_HASTA = DateSerial(Integer.Parse(periodo.Substring(3, 4)), Integer.Parse(periodo.Substring(0, 2)) + 1, 0)

      ' The sales vouchers come from the query text in oVENTAS_FACTURAS.SQL, used as a derived
      ' table. The correlated subquery builds a 12-character original number, 4 digits plus 8,
      ' from one associated voucher. For example, 3 and 125 give "000300000125". Casting FECHA to
      ' DATE lets any time on the last day still match. The tax type is concatenated as a literal.
      Dim SQL As String = "
      SELECT 
      VENTAS_FACTURAS_IMPUESTOS.*,
      (
      SELECT TOP 1
      RIGHT('0000' + LTRIM(STR(VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.NUMERO1)), 4) + RIGHT('00000000' + LTRIM(STR(VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.NUMERO2)), 8) 
      FROM VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS 
      WHERE 
      VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.REGISTRO_CUIT = VENTAS_FACTURAS.REGISTRO_CUIT AND 
      VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.NUMERO_LOCAL = VENTAS_FACTURAS.NUMERO_LOCAL AND 
      VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.REGISTRO = VENTAS_FACTURAS.REGISTRO 
      ) AS NUMERO_CERTIFICADO_ORIGINAL,  
      VENTAS_FACTURAS.TIPO_COMPROBANTE, 
      VENTAS_FACTURAS.FECHA,
      VENTAS_FACTURAS.DESCRIPCION_CORTA_TIPO_COMPROBANTE, 
      VENTAS_FACTURAS.NUMERO1,
      VENTAS_FACTURAS.NUMERO2,
      VENTAS_FACTURAS.NUMERO_CLIENTE,
      VENTAS_FACTURAS.NOMBRE,
      VENTAS_FACTURAS.NUMERO_DOCUMENTO,
      VENTAS_FACTURAS.IMPORTE_TOTAL
      FROM VENTAS_FACTURAS_IMPUESTOS 
      INNER JOIN 
      (" + oVENTAS_FACTURAS.SQL + ") VENTAS_FACTURAS ON 
      VENTAS_FACTURAS.REGISTRO_CUIT = VENTAS_FACTURAS_IMPUESTOS.REGISTRO_CUIT AND
      VENTAS_FACTURAS.NUMERO_LOCAL = VENTAS_FACTURAS_IMPUESTOS.NUMERO_LOCAL AND 
      VENTAS_FACTURAS.REGISTRO = VENTAS_FACTURAS_IMPUESTOS.REGISTRO
      WHERE 
      VENTAS_FACTURAS.REGISTRO_CUIT = @REGISTRO_CUIT AND 
      CAST(VENTAS_FACTURAS.FECHA AS DATE) >= @FECHA_DESDE AND
      CAST(VENTAS_FACTURAS.FECHA AS DATE) <= @FECHA_HASTA AND
      VENTAS_FACTURAS_IMPUESTOS.TIPO_IMPUESTO = " & TiposImpuestos.PERCEPCION_IVA & " 
      ORDER BY VENTAS_FACTURAS.F_ALTA
      "

      Dim DT As New DataTable
      Using DA As New SqlClient.SqlDataAdapter(SQL, mDB.CADENA_CONEXION_SQLSERVER)

         DA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
         DA.SelectCommand.Parameters.AddWithValue("@FECHA_DESDE", FECHA_DESDE)
         DA.SelectCommand.Parameters.AddWithValue("@FECHA_HASTA", FECHA_HASTA)

         DA.Fill(DT)

      End Using

      For I As Integer = 0 To DT.Rows.Count - 1

         With DT.Rows(I)

            Dim NUMERO_CERTIFICADO_ORIGINAL As String

            Dim IMPORTE_RETENCION As Decimal
            Dim CODIGO_REGIMEN As Integer
            Dim CODIGO_TIPO_COMPROBANTE As Short
            Dim BASE_CALCULO As Decimal
            Dim IMPORTE_COMPROBANTE As Decimal

            ' Non-negative perceptions are reported as they are, with no original certificate.
            ' Negative ones are turned positive and carry the associated voucher number as the
            ' original certificate.
            If CType(.Item("IMPORTE"), Decimal) >= 0 Then
               NUMERO_CERTIFICADO_ORIGINAL = ""
               BASE_CALCULO = CType(.Item("BASE_IMPONIBLE"), Decimal)
               IMPORTE_RETENCION = CType(.Item("IMPORTE"), Decimal)
               IMPORTE_COMPROBANTE = CType(.Item("IMPORTE_TOTAL"), Decimal)
            Else
               NUMERO_CERTIFICADO_ORIGINAL = .Item("NUMERO_CERTIFICADO_ORIGINAL").ToString
               ' In the negative case, the base is the perception amount itself, not
               ' BASE_IMPONIBLE. For example, IMPORTE -150 with IMPORTE_TOTAL -10000 gives base
               ' 150, perception 150 and voucher amount 10000.
               BASE_CALCULO = CType(CType(.Item("IMPORTE"), Decimal) * -1, Decimal)
               IMPORTE_RETENCION = CType(CType(.Item("IMPORTE"), Decimal) * -1, Decimal)
               IMPORTE_COMPROBANTE = CType(CType(.Item("IMPORTE_TOTAL"), Decimal) * -1, Decimal)
            End If

            ' A NULL regime turns into an empty string through ToString and is stored as 0, which
            ' GrabarTXT writes as "000".
            If .Item("CODIGO_REGIMEN").ToString <> "" Then
               CODIGO_REGIMEN = Integer.Parse(.Item("CODIGO_REGIMEN").ToString)
            Else
               CODIGO_REGIMEN = 0
            End If

            ' TIPO_COMPROBANTE is converted to the enum and mapped to 1, 3 or 4. Any type outside
            ' those three groups yields 0.
            CODIGO_TIPO_COMPROBANTE = CONVERTIR_CODIGO_COMPROBANTE(CType(CShort(.Item("TIPO_COMPROBANTE")), mTiposGeneral.TiposComprobanteENUM))

            Dim R As DataSetListados_movimientos_agentes_afip.F744Row = dsF744.F744.NewF744Row
            R.RENGLON = I + 1
            R.CODIGO_IMPUESTO = 767
            R.CODIGO_REGIMEN = CODIGO_REGIMEN
            R.CODIGO_OPERACION = 2
            R.CODIGO_CONDICION = 0
            R.CODIGO_COMPROBANTE = CODIGO_TIPO_COMPROBANTE
            R.FECHA = .Item("FECHA")
            ' Here the point of sale has four digits, so the number is 12 characters long, unlike
            ' the 13 of payment orders.
            R.NUMERO_COMPROBANTE = Format(CType(.Item("NUMERO1"), Integer), "0000") + Format(CType(.Item("NUMERO2"), Integer), "00000000")
            R.TIPO_DOCUMENTO = 80
            R.NUMERO_DOCUMENTO = .Item("NUMERO_DOCUMENTO").ToString
            R.NOMBRE = DT.Rows(I)("NOMBRE").ToString
            R.DESCRIPCION_TIPO_COMPROBANTE = DT.Rows(I)("DESCRIPCION_CORTA_TIPO_COMPROBANTE").ToString
            R.BASE_CALCULO = BASE_CALCULO
            R.IMPORTE_RETENCION = IMPORTE_RETENCION
            R.IMPORTE_COMPROBANTE = IMPORTE_COMPROBANTE
            R.RETENCION_SUSPENDIDOS = "0"
            R.PORCENTAJE_EXCLUSION = 0
            R.FECHA_BOLETIN = Space(10)
            R.NUMERO_CERTIFICADO_ORIGINAL = NUMERO_CERTIFICADO_ORIGINAL
            dsF744.F744.AddF744Row(R)

         End With
      Next

   End Sub

   ''' <summary>
   ''' Fills F744 with income-tax withholdings on payment orders. It uses the same period handling
   ''' and joins as the IVA withholdings, but with tax code 217 and condition code 1. The base is
   ''' always IMPORTE_NETO, and the withheld amount comes from IMPORTE_RETENIDO.
   ''' </summary>
   Public Shared Sub CalculosRetencionesGanancias(ByVal periodo As String)

      dsF744.F744.Clear()

      Dim FECHA_DESDE As Date
      Dim FECHA_HASTA As Date

      FECHA_DESDE = DateSerial(Integer.Parse(periodo.Substring(3, 4)), Integer.Parse(periodo.Substring(0, 2)), 1)
      FECHA_HASTA = DateSerial(Integer.Parse(periodo.Substring(3, 4)), Integer.Parse(periodo.Substring(0, 2)) + 1, 0)

      ' IMPORTE_OPERACION is the sum of all invoices paid by the order, so several retention rows
      ' of one order repeat the same total. With no invoice rows, the total is 0.
      Dim SQL As String = "
      SELECT ASIENTOS_TESORERIA_RETENCION_PRACTICADA_GANANCIAS.*,
      ASIENTOS_TESORERIA.COMPROBANTE_NUMERO1,
      ASIENTOS_TESORERIA.COMPROBANTE_NUMERO2,
      ASIENTOS_TESORERIA.FECHA,
      ASIENTOS_TESORERIA.NUMERO_PROVEEDOR,
      ASIENTOS_TESORERIA.NOMBRE,
      ASIENTOS_TESORERIA.NUMERO_DOCUMENTO,
      ISNULL((SELECT SUM(IMPORTE) FROM ORDENES_PAGO_FACTURAS WHERE REGISTRO_CUIT = ORDENES_PAGO.REGISTRO_CUIT AND REGISTRO = ORDENES_PAGO.REGISTRO), 0) AS IMPORTE_OPERACION 
      FROM ASIENTOS_TESORERIA_RETENCION_PRACTICADA_GANANCIAS 
      INNER JOIN 
      ASIENTOS_TESORERIA ON ASIENTOS_TESORERIA.REGISTRO_CUIT = ASIENTOS_TESORERIA_RETENCION_PRACTICADA_GANANCIAS.REGISTRO_CUIT AND
      ASIENTOS_TESORERIA.NUMERO_LOCAL = ASIENTOS_TESORERIA_RETENCION_PRACTICADA_GANANCIAS.NUMERO_LOCAL AND 
      ASIENTOS_TESORERIA.REGISTRO = ASIENTOS_TESORERIA_RETENCION_PRACTICADA_GANANCIAS.REGISTRO
      INNER JOIN 
      ORDENES_PAGO ON 
      ORDENES_PAGO.REGISTRO_CUIT = ASIENTOS_TESORERIA.REGISTRO_CUIT AND
      ORDENES_PAGO.REGISTRO = ASIENTOS_TESORERIA.REGISTRO_MOVIMIENTO
      WHERE 
      ASIENTOS_TESORERIA.REGISTRO_CUIT = @REGISTRO_CUIT AND 
      ASIENTOS_TESORERIA.FECHA >= @FECHA_DESDE AND
      ASIENTOS_TESORERIA.FECHA <= @FECHA_HASTA
      ORDER BY ASIENTOS_TESORERIA.F_ALTA
      "

      Dim DT As New DataTable
      Using DA As New SqlClient.SqlDataAdapter(SQL, mDB.CADENA_CONEXION_SQLSERVER)

         DA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
         DA.SelectCommand.Parameters.AddWithValue("@FECHA_DESDE", FECHA_DESDE)
         DA.SelectCommand.Parameters.AddWithValue("@FECHA_HASTA", FECHA_HASTA)

         DA.Fill(DT)

      End Using

      ' There is no regime switch here. Every row takes its base from IMPORTE_NETO, whatever
      ' CODIGO_REGIMEN it has.
      For I As Integer = 0 To DT.Rows.Count - 1
         Dim R As DataSetListados_movimientos_agentes_afip.F744Row = dsF744.F744.NewF744Row
         With DT.Rows(I)
            R.RENGLON = I + 1
            R.CODIGO_IMPUESTO = 217
            R.CODIGO_COMPROBANTE = 6
            R.CODIGO_OPERACION = 1
            R.CODIGO_CONDICION = 1
            R.FECHA = .Item("FECHA")
            R.DESCRIPCION_TIPO_COMPROBANTE = "ORDEN DE PAGO"

            R.NUMERO_COMPROBANTE = Format(CType(.Item("COMPROBANTE_NUMERO1"), Integer), "00000") + Format(CType(.Item("COMPROBANTE_NUMERO2"), Integer), "00000000")

            R.NOMBRE = DT.Rows(I)("NOMBRE").ToString
            R.BASE_CALCULO = CType(.Item("IMPORTE_NETO"), Decimal)
            R.TIPO_DOCUMENTO = 80
            R.NUMERO_DOCUMENTO = .Item("NUMERO_DOCUMENTO").ToString
            R.IMPORTE_COMPROBANTE = CType(.Item("IMPORTE_OPERACION"), Decimal)
            R.IMPORTE_RETENCION = CType(.Item("IMPORTE_RETENIDO"), Decimal)
            R.CODIGO_REGIMEN = .Item("CODIGO_REGIMEN")
            R.RETENCION_SUSPENDIDOS = "0"
            R.PORCENTAJE_EXCLUSION = 0
            R.FECHA_BOLETIN = Space(10)
            R.NUMERO_CERTIFICADO_ORIGINAL = ""

            dsF744.F744.AddF744Row(R)

         End With
      Next

   End Sub

#End Region

   ''' <summary>
   ''' Binds the current F744 rows to the report, so a calculation must have run first. The report
   ''' gets the company CUIT and name, the period text as given and a fixed title.
   ''' </summary>
   Public Shared Function CrearReportePercepciones(ByVal periodo As String) As crListados_ddjj_agentes_iva

      Dim X As New crListados_ddjj_agentes_iva

      ' The report table named "F744" takes the in-memory DataTable directly. VerifyDatabase then
      ' checks the report against that source before the parameters are set.
      X.Database.Tables("F744").SetDataSource(dsF744.F744)
      X.VerifyDatabase()

      X.SetParameterValue("CUIT_EMPRESA", oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT))
      X.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT))
      X.SetParameterValue("PERIODO", periodo)

      X.SetParameterValue("TITULO_REPORTE", "PERCEPCIONES IVA PRACTICADAS")

      X.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

      Return X

   End Function

   ''' <summary>
   ''' Identical to CrearReportePercepciones except for the title parameter.
   ''' </summary>
   Public Shared Function CrearReporteRetenciones(ByVal periodo As String) As crListados_ddjj_agentes_iva

      Dim X As New crListados_ddjj_agentes_iva

      X.Database.Tables("F744").SetDataSource(dsF744.F744)
      X.VerifyDatabase()

      X.SetParameterValue("CUIT_EMPRESA", oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT))
      X.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT))
      X.SetParameterValue("PERIODO", periodo)

      X.SetParameterValue("TITULO_REPORTE", "RETENCIONES IVA PRACTICADAS")

      X.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

      Return X

   End Function

   ''' <summary>
   ''' Writes every F744 row as one fixed-width ASCII line. Per the position comments, each line is
   ''' 145 characters plus the line break. The file is overwritten, not appended, and NOMBRE and
   ''' DESCRIPCION_TIPO_COMPROBANTE are not written. ASCII encoding turns any non-ASCII character
   ''' into '?'.
   ''' </summary>
   Public Shared Sub GrabarTXT(ByVal NombreArchivo As String)

      ' **********************************************************************************
      ' DEFINICION DEL LAYAOUT ****************************************************************
      ' **********************************************************************************

      Using SW As New System.IO.StreamWriter(NombreArchivo, False, System.Text.Encoding.ASCII)

      ' Rows are written in table order, which is the RENGLON order set by the calculation.
      For I As Integer = 0 To dsF744.F744.Rows.Count - 1
         With dsF744.F744(I)
            SW.Write(Format(.CODIGO_COMPROBANTE, "00")) ' 1 - 2
            SW.Write(Format(.FECHA, "dd/MM/yyyy")) ' 3 - 12
            ' Padding with 16 spaces and taking the left 16 characters pads short numbers on the
            ' right and truncates longer ones.
            SW.Write(Left(.NUMERO_COMPROBANTE + New String(" "c, 16), 16)) ' 13 - 28
            ' Amounts are right-aligned in 16 columns. If the formatted text is longer, Right
            ' keeps only its last 16 characters. The same pattern applies to the 14- and 6-column
            ' amounts below.
            SW.Write(Right((Space(16) + mFormat.FormatSepararConPunto(.IMPORTE_COMPROBANTE, "0.00")), 16)) ' 29 - 44
            SW.Write(Format(.CODIGO_IMPUESTO, "0000")) ' 45 - 48
            SW.Write(Format(.CODIGO_REGIMEN, "000")) ' 49 - 51
            SW.Write(.CODIGO_OPERACION.ToString) ' 52 - 52
            SW.Write(Right((Space(14) + mFormat.FormatSepararConPunto(.BASE_CALCULO, "0.00")), 14)) ' 53 - 66
            ' The voucher date is written a second time in columns 67-76.
            SW.Write(Format(.FECHA, "dd/MM/yyyy")) ' 67 - 76
            SW.Write(Format(.CODIGO_CONDICION, "00")) ' 77 - 78
            SW.Write(.RETENCION_SUSPENDIDOS) ' 79 - 79
            SW.Write(Right((Space(14) + mFormat.FormatSepararConPunto(.IMPORTE_RETENCION, "0.00")), 14)) ' 80 - 93
            SW.Write(Right((Space(6) + mFormat.FormatSepararConPunto(.PORCENTAJE_EXCLUSION, "0.00")), 6)) ' 94 - 99
            SW.Write(.FECHA_BOLETIN) ' 100 - 109
            SW.Write(Format(.TIPO_DOCUMENTO, "00")) ' 110 - 111
            ' The document number is left-aligned and cut to 20 characters.
            SW.Write(Left((.NUMERO_DOCUMENTO + Space(20)), 20)) ' 112 - 131
            ' The original certificate fills 14 columns. For positive rows it is blank, and for
            ' negative perceptions it holds the 12-character associated voucher number plus two
            ' spaces.
            SW.Write(Left(.NUMERO_CERTIFICADO_ORIGINAL + New String(" "c, 14), 14)) ' 132 - 145
            SW.WriteLine()
         End With
      Next

      End Using

   End Sub


   ''' <summary>
   ''' Collapses the letter and electronic variants of each voucher kind into one code. Invoices map
   ''' to 1, credit notes to 3 and debit notes to 4.
   ''' </summary>
   Private Shared Function CONVERTIR_CODIGO_COMPROBANTE(tipo_comprobante As mTiposGeneral.TiposComprobanteENUM) As Short

      ' A type that matches no Case leaves the function without a Return, so it yields the Short
      ' default of 0.
      Select Case tipo_comprobante

         Case mTiposGeneral.TiposComprobanteENUM.Factura_A,
              mTiposGeneral.TiposComprobanteENUM.Factura_B,
              mTiposGeneral.TiposComprobanteENUM.Factura_M,
              mTiposGeneral.TiposComprobanteENUM.Factura_electronica_M,
              mTiposGeneral.TiposComprobanteENUM.Factura_electronica_A,
              mTiposGeneral.TiposComprobanteENUM.Factura_electronica_B

            Return 1

         Case mTiposGeneral.TiposComprobanteENUM.Nota_de_credito_A,
              mTiposGeneral.TiposComprobanteENUM.Nota_de_credito_B,
              mTiposGeneral.TiposComprobanteENUM.Nota_de_credito_M,
              mTiposGeneral.TiposComprobanteENUM.Nota_de_credito_electronico_M,
              mTiposGeneral.TiposComprobanteENUM.Nota_de_credito_electronico_A,
              mTiposGeneral.TiposComprobanteENUM.Nota_de_credito_electronico_B

            Return 3

         Case mTiposGeneral.TiposComprobanteENUM.Nota_de_debito_A,
              mTiposGeneral.TiposComprobanteENUM.Nota_de_debito_B,
              mTiposGeneral.TiposComprobanteENUM.Nota_de_debito_M,
              mTiposGeneral.TiposComprobanteENUM.Nota_de_debito_electronica_M,
              mTiposGeneral.TiposComprobanteENUM.Nota_de_debito_electronica_A,
              mTiposGeneral.TiposComprobanteENUM.Nota_de_debito_electronica_B

            Return 4

      End Select

   End Function

End Class
