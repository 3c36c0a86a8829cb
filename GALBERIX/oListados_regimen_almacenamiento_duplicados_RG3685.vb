' Builds three fixed-width text files from one day's sales vouchers of the current REGISTRO_CUIT:
' a voucher header file, an item detail file and an other-perceptions file. Duplicado_cabeceras
' queries VENTAS_FACTURAS for the date, totals each voucher's items, stores one CABECERAS row per
' voucher in the shared dsDUPLICADOS dataset and writes the header file with a closing totals
' record. Duplicados_detalle and Duplicados_otras_percep do not select vouchers themselves; they
' walk those CABECERAS rows to fetch items and grouped taxes, so Duplicado_cabeceras must run
' first for the same date. Everything is Shared, so the dataset and running totals persist between
' calls until the next run clears or resets them.
Imports Fenix_Datos_GT
Imports System.IO

Public Class oListados_regimen_almacenamiento_duplicados_RG3685

    ''' <summary>
    ''' Carries rows from one method to the next: Duplicado_cabeceras fills CABECERAS, and the other
    ''' two methods read it to build DETALLE and OTRAS_PERCEPCIONES. Each method clears only its own
    ''' table before refilling it.
    ''' </summary>
    Public Shared dsDUPLICADOS As New DataSetAlmacenamiento_de_duplicados_RG3685

    ''' <summary>
    ''' Running totals for the closing record of the header file. Each is added after multiplying by
    ''' the voucher's sign factor, so a voucher whose factor is -1 subtracts; Duplicado_cabeceras
    ''' zeroes the ten sums it adds to before each run.
    ''' </summary>
    Public Shared suma_importe_total As Decimal = 0
    Public Shared suma_importe_no_gravado_items As Decimal = 0
    Public Shared suma_importe_neto_gravado_items As Decimal = 0
    Public Shared suma_importe_iva_items As Decimal = 0
    Public Shared suma_importe_exento_items As Decimal = 0
    Public Shared suma_importe_percepcion_no_categorizados_items As Decimal = 0
    Public Shared suma_importe_percepcion_nacional As Decimal = 0
    Public Shared suma_importe_percepcion_ingresos_brutos As Decimal = 0
    Public Shared suma_importe_percepcion_municipal As Decimal = 0
    Public Shared suma_importe_impuestos_internos_items As Decimal = 0
    Public Shared suma_otros_tributos As Decimal = 0

    ''' <summary>
    ''' Loads the vouchers of fecha, excluding TIPO_COMPROBANTE 1001 and TIPO_FORMA_EMISION 5,
    ''' builds one CABECERAS row per voucher and writes
    ''' DuplicadosCabecera_&lt;cuit&gt;_&lt;yyyyMMdd&gt;.txt in PathDestino: one record starting
    ''' with "1" per voucher, then one record starting with "2" with the count and totals. With no
    ''' matching vouchers it returns before writing any file, leaving CABECERAS empty so the detail
    ''' and perception methods also produce nothing.
    ''' </summary>
    Public Shared Sub Duplicado_cabeceras(ByVal fecha As Date, ByVal PathDestino As String)
        Dim signo_tipo_comprobante As Integer
        Dim tabla_de_comprobantes_duplicados As New DataTable()

        suma_importe_total = 0
        suma_importe_no_gravado_items = 0
        suma_importe_neto_gravado_items = 0
        suma_importe_iva_items = 0
        suma_importe_percepcion_no_categorizados_items = 0
        suma_importe_exento_items = 0
        suma_importe_impuestos_internos_items = 0
        suma_importe_percepcion_nacional = 0
        suma_importe_percepcion_ingresos_brutos = 0
        suma_importe_percepcion_municipal = 0

        ' Cleared before the query so that a day with no vouchers leaves no rows from an earlier
        ' run for the other two methods to pick up.
        dsDUPLICADOS.CABECERAS.Rows.Clear()
        tabla_de_comprobantes_duplicados.Rows.Clear()
        tabla_de_comprobantes_duplicados.Columns.Clear()

        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            ' The ORDER BY fixes the record order of all three files, because the other methods
            ' iterate CABECERAS in the order rows are added here.
            Using da As New SqlClient.SqlDataAdapter(oVENTAS_FACTURAS.get_SQL() & " 
            WHERE 
            VENTAS_FACTURAS.TIPO_COMPROBANTE <> 1001 AND 
            VENTAS_FACTURAS.REGISTRO_CUIT = @REGISTRO_CUIT AND 
            VENTAS_FACTURAS.FECHA = @FECHA AND
            VENTAS_FACTURAS.TIPO_FORMA_EMISION <> 5  
            ORDER BY 
            VENTAS_FACTURAS.NUMERO1, 
            VENTAS_FACTURAS.TIPO_COMPROBANTE, 
            VENTAS_FACTURAS.NUMERO2", cn)
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                da.SelectCommand.Parameters.AddWithValue("@FECHA", fecha)

                da.Fill(tabla_de_comprobantes_duplicados)
            End Using
        End Using

        Dim cantidad_registros As Integer = tabla_de_comprobantes_duplicados.Rows.Count

        If cantidad_registros = 0 Then
            Exit Sub
        End If

        Dim count As Integer = 0

        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()

            For I = 0 To tabla_de_comprobantes_duplicados.Rows.Count - 1
                Dim DR As DataRow = tabla_de_comprobantes_duplicados.Rows(I)

                ' The factor from oTIPOS_COMPROBANTE.SELECT_SIGNO multiplies every amount of this
                ' voucher, both in its row and in the running totals; a factor of -1 turns an
                ' IMPORTE_TOTAL of 500 into -500.
                signo_tipo_comprobante = oTIPOS_COMPROBANTE.SELECT_SIGNO(DR("tipo_comprobante"))

                Dim numero_de_comprobante_original As Integer
                Dim suma_importe_items_gravado As Decimal = 0
                Dim suma_importe_items_exento As Decimal = 0
                Dim suma_importe_items_no_gravado As Decimal = 0
                Dim suma_importe_items_iva_liquidado As Decimal = 0
                Dim suma_importe_items_percepcion_no_categorizado As Decimal = 0
                Dim suma_importe_impuestos_internos As Decimal = 0
                Dim suma_importe_percepcion_iva As Decimal = 0
                Dim suma_importe_percepcion_iibb As Decimal = 0
                Dim suma_importe_percepcion_municipal_comprobante As Decimal = 0
                Dim suma_importe_total_comprobante As Decimal = 0
                Dim suma_importe_flete As Decimal = 0
                Dim R_comprobantes As DataSetAlmacenamiento_de_duplicados_RG3685.CABECERASRow = dsDUPLICADOS.CABECERAS.NewCABECERASRow()
                Dim cantidad_alicuotas As Integer
                ' NUMERO2 ends up in both NUMERO_COMPROBANTE and NUMERO_COMPROBANTE_REGISTRADO
                ' below.
                numero_de_comprobante_original = DR("numero2")

                ' Perception, internal-tax and total amounts come from the voucher row, while
                ' gravado, exento, no gravado, IVA and uncategorized perception amounts are summed
                ' from its items further down.
                suma_importe_impuestos_internos = DR("importe_impuestos_internos")
                suma_importe_percepcion_iva = DR("importe_percepcion_iva")
                suma_importe_percepcion_iibb = DR("importe_percepcion_iibb")
                suma_importe_percepcion_municipal_comprobante = DR("importe_percepcion_municipal")
                suma_importe_total_comprobante = DR("importe_total")

                ' Number of distinct PORCENTAJE_IVA values among the voucher's items; items at 21,
                ' 21 and 10.5 give 2. It becomes CANTIDAD_ALICUOTAS_IVA in the header record.
                Using cm_numero_alic As New SqlClient.SqlCommand("SELECT COUNT(DISTINCT PORCENTAJE_IVA) FROM VENTAS_FACTURAS_ITEMS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", cn)
                    cm_numero_alic.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    cm_numero_alic.Parameters.AddWithValue("@NUMERO_LOCAL", CInt(DR("NUMERO_LOCAL")))
                    cm_numero_alic.Parameters.AddWithValue("@REGISTRO", CInt(DR("REGISTRO")))
                    cantidad_alicuotas = cm_numero_alic.ExecuteScalar()
                End Using

                ' Grouped TIPO_PORCENTAJE_IVA values of the items, matched through
                ' VENTAS_FACTURAS.REGISTRO_PRIMER_EJEMPLAR; used only to pick codigo_operacion.
                Dim tabla_porc_iva As New DataTable
                Dim sql As String = "
                  SELECT 
                  VENTAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA 
                  FROM 
                  VENTAS_FACTURAS_ITEMS 
                  INNER JOIN VENTAS_FACTURAS ON 
                  VENTAS_FACTURAS.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND 
                  VENTAS_FACTURAS.NUMERO_LOCAL = VENTAS_FACTURAS_ITEMS.NUMERO_LOCAL AND 
                  VENTAS_FACTURAS.REGISTRO = VENTAS_FACTURAS_ITEMS.REGISTRO 
                  WHERE 
                  VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT = @REGISTRO_CUIT AND 
                  VENTAS_FACTURAS_ITEMS.NUMERO_LOCAL = @NUMERO_LOCAL AND 
                  VENTAS_FACTURAS.REGISTRO_PRIMER_EJEMPLAR = @REGISTRO 
                  GROUP BY VENTAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA
                  "
                ' This adapter is given a connection string instead of cn, so it builds its own
                ' connection, which Fill opens and closes.
                Using da As New SqlClient.SqlDataAdapter(sql, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    da.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", CInt(DR("NUMERO_LOCAL")))
                    da.SelectCommand.Parameters.AddWithValue("@REGISTRO", CInt(DR("REGISTRO")))
                    da.Fill(tabla_porc_iva)
                End Using

                Dim codigo_operacion As String
                ' For letter E the operation code is always X. Otherwise the loop takes the first
                ' returned row whose type is Exento (E),
                ' No_Gravado_o_No_Alcanzado_Art_7_Sec5_RG_9240 (N) or Entre_0_y_27 (A) and stops;
                ' rows of any other type are passed over.
                If DR("LETRA").ToString() <> "E" Then
                    For J = 0 To tabla_porc_iva.Rows.Count - 1
                        Dim DR_PORC_IVA As DataRow = tabla_porc_iva.Rows(J)
                        Dim TIPO_PORCENTAJE_IVA As mTiposGeneral.TiposPorcentajeIvaENUM = DR_PORC_IVA("TIPO_PORCENTAJE_IVA")
                        Select Case TIPO_PORCENTAJE_IVA
                            Case (mTiposGeneral.TiposPorcentajeIvaENUM.Exento)
                                codigo_operacion = "E"
                                Exit For
                            Case (mTiposGeneral.TiposPorcentajeIvaENUM.No_Gravado_o_No_Alcanzado_Art_7_Sec5_RG_9240)
                                codigo_operacion = "N"
                                Exit For
                            Case (mTiposGeneral.TiposPorcentajeIvaENUM.Entre_0_y_27)
                                codigo_operacion = "A"
                                Exit For
                        End Select
                    Next
                Else
                    codigo_operacion = "X"
                End If

                Dim tabla_items As New DataTable
                ' All item rows of the voucher, matched on the same three keys as the rate count
                ' above.
                Using da As New SqlClient.SqlDataAdapter("SELECT * FROM VENTAS_FACTURAS_ITEMS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", cn)
                    da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    da.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", CInt(DR("NUMERO_LOCAL")))
                    da.SelectCommand.Parameters.AddWithValue("@REGISTRO", CInt(DR("REGISTRO")))
                    da.Fill(tabla_items)
                End Using
                suma_importe_items_gravado = 0
                suma_importe_items_exento = 0
                suma_importe_items_iva_liquidado = 0
                suma_importe_items_no_gravado = 0
                suma_importe_items_percepcion_no_categorizado = 0
                ' Adds up each item column; two items with importe_gravado 100 and 50 give
                ' suma_importe_items_gravado 150. These per-voucher sums feed both the CABECERAS
                ' row and the running totals.
                For Each DR2 As DataRow In tabla_items.Rows
                    suma_importe_flete += CDec(DR2("IMPORTE_TOTAL"))
                    suma_importe_items_gravado += CDec(DR2("importe_gravado"))
                    suma_importe_items_exento += CDec(DR2("importe_exento"))
                    suma_importe_items_no_gravado += CDec(DR2("importe_no_gravado"))
                    suma_importe_items_iva_liquidado += CDec(DR2("importe_iva"))
                    suma_importe_items_percepcion_no_categorizado += CDec(DR2("importe_percepcion_iva_no_categorizado"))
                Next
                ' FILA is the 1-based position of the voucher in the query result.
                R_comprobantes.FILA = I + 1
                R_comprobantes.NUMERO_LOCAL = DR("NUMERO_LOCAL")
                R_comprobantes.REGISTRO = DR("REGISTRO")
                R_comprobantes.FECHA_COMPROBANTE = DR("FECHA")
                R_comprobantes.TIPO_COMPROBANTE = oTIPOS_COMPROBANTE.SELECT_TIPO_AFIP(DR("tipo_comprobante"))
                ' CONTROLADOR_FISCAL is C only for TIPO_FORMA_EMISION 3 and a single space
                ' otherwise, so the field stays one character wide.
                If CByte(DR("TIPO_FORMA_EMISION")) = 3 Then
                    R_comprobantes.CONTROLADOR_FISCAL = "C"
                Else
                    R_comprobantes.CONTROLADOR_FISCAL = " "
                End If
                R_comprobantes.PUNTO_VENTA = DR("NUMERO1")
                R_comprobantes.NUMERO_COMPROBANTE = DR("NUMERO2")
                R_comprobantes.NUMERO_COMPROBANTE_REGISTRADO = numero_de_comprobante_original
                R_comprobantes.CANTIDAD_HOJAS = 1
                R_comprobantes.CODIGO_DOCUMENTO = oTIPOS_DOCUMENTO.SELECT_TIPO_AFIP(DR("tipo_documento"))

                ' DBNull also converts to an empty string here, so a missing document number is
                ' stored as 0.
                If Not DR("numero_documento").ToString() = "" Then
                    R_comprobantes.NUMERO_DOCUMENTO = DR("numero_documento")
                Else
                    R_comprobantes.NUMERO_DOCUMENTO = 0
                End If


                R_comprobantes.NOMBRE = DR("nombre").ToString()
                ' Every amount is stored already multiplied by the sign factor, so the writer
                ' below formats the values as they are.
                R_comprobantes.IMPORTE_TOTAL = suma_importe_total_comprobante * signo_tipo_comprobante
                R_comprobantes.IMPORTE_NO_GRAVADO = suma_importe_items_no_gravado * signo_tipo_comprobante
                R_comprobantes.IMPORTE_GRAVADO = suma_importe_items_gravado * signo_tipo_comprobante
                R_comprobantes.IMPORTE_IMPUESTO_LIQUIDADO = suma_importe_items_iva_liquidado * signo_tipo_comprobante
                R_comprobantes.IMPORTE_PERCEPCION_NO_CATEGORIZADOS = suma_importe_items_percepcion_no_categorizado * signo_tipo_comprobante
                R_comprobantes.IMPORTE_EXENTO = suma_importe_items_exento * signo_tipo_comprobante
                R_comprobantes.IMPORTE_PERCEPCION_IMPUESTOS_NACIONALES = suma_importe_percepcion_iva * signo_tipo_comprobante
                R_comprobantes.IMPORTE_PERCEPCION_INGRESOS_BRUTOS = suma_importe_percepcion_iibb * signo_tipo_comprobante
                R_comprobantes.IMPORTE_PERCEPCION_IMPUESTOS_MUNICIPALES = suma_importe_percepcion_municipal_comprobante * signo_tipo_comprobante
                R_comprobantes.IMPORTE_IMPUESTOS_INTERNOS = suma_importe_impuestos_internos * signo_tipo_comprobante
                R_comprobantes.IMPORTE_TRANSPORTE = suma_importe_flete * signo_tipo_comprobante
                R_comprobantes.TIPO_RESPONSABLE = oTIPOS_CONDICION_IVA_CLIENTE.SELECT_TIPO_AFIP(DR("condicion_iva"))
                R_comprobantes.CODIGO_MONEDA = oTIPOS_MONEDA.SELECT_CODIGO_AFIP(DR("TIPO_MONEDA"))
                R_comprobantes.TIPO_CAMBIO = DR("COTIZACION_MONEDA")
                R_comprobantes.CANTIDAD_ALICUOTAS_IVA = cantidad_alicuotas

                ' The operation code is kept only when no IVA was liquidated and some no gravado
                ' amount exists; items with importe_iva 0 and importe_no_gravado 80 use the code
                ' chosen above, while any IVA or a zero no gravado sum gives a space.
                If suma_importe_items_iva_liquidado = 0 And suma_importe_items_no_gravado <> 0 Then
                    R_comprobantes.CODIGO_OPERACION = codigo_operacion
                Else
                    R_comprobantes.CODIGO_OPERACION = " "
                End If
                ' A DBNull CAEI becomes an empty string here and is zero-filled to 14 characters
                ' when written.
                R_comprobantes.NUMERO_CAEI = DR("numero_caei").ToString()

                ' A NULL expiry is stored as Nothing, the default Date, which the writer tests for
                ' to write eight zeros instead.
                If Not DR("fecha_vence_caei") Is DBNull.Value Then  'TOMO LA FECHA DE VENCIMIENTO DE LA CAE
                    R_comprobantes.FECHA_VENCIMIENTO_CAEI = DR("fecha_vence_caei")
                Else
                    R_comprobantes.FECHA_VENCIMIENTO_CAEI = Nothing
                End If


                ' FECHA_ANULADO is set only for voided vouchers; the default Date marks a live
                ' one, and Duplicados_detalle uses that same test to flag items.
                If DR("anulado") Then
                    R_comprobantes.FECHA_ANULADO = DR("fecha_anulado")
                Else
                    R_comprobantes.FECHA_ANULADO = Nothing
                End If

                R_comprobantes.OTROS_TRIBUTOS = 0

                R_comprobantes.NUMERO_COMPROBANTE_REGISTRADO = numero_de_comprobante_original
                ' Adding the row makes it visible to Duplicados_detalle and
                ' Duplicados_otras_percep, which iterate CABECERAS.
                dsDUPLICADOS.CABECERAS.AddCABECERASRow(R_comprobantes)
                count += 1

                ' Running totals for the closing record, added with the same signed values stored
                ' in the row.
                suma_importe_total += suma_importe_total_comprobante * signo_tipo_comprobante
                suma_importe_no_gravado_items += suma_importe_items_no_gravado * signo_tipo_comprobante
                suma_importe_neto_gravado_items += suma_importe_items_gravado * signo_tipo_comprobante
                suma_importe_iva_items += suma_importe_items_iva_liquidado * signo_tipo_comprobante
                suma_importe_percepcion_no_categorizados_items += suma_importe_items_percepcion_no_categorizado * signo_tipo_comprobante
                suma_importe_exento_items += suma_importe_items_exento * signo_tipo_comprobante
                suma_importe_impuestos_internos_items += suma_importe_impuestos_internos * signo_tipo_comprobante
                suma_importe_percepcion_nacional += suma_importe_percepcion_iva * signo_tipo_comprobante
                suma_importe_percepcion_ingresos_brutos += suma_importe_percepcion_iibb * signo_tipo_comprobante
                suma_importe_percepcion_municipal += suma_importe_percepcion_municipal_comprobante * signo_tipo_comprobante

            Next
        End Using


        ' A StreamWriter built from only a path overwrites an existing file and writes UTF-8
        ' without a byte order mark, unlike the other two files, which use ASCII.
        Using rei As New StreamWriter(PathDestino & "\DuplicadosCabecera_" & oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT) & "_" & Format(fecha, "yyyyMMdd") & ".txt")


        ' Each record is fixed width: zero-padded numbers, space-padded text and single characters
        ' written in this exact order with no separators, so changing any width shifts every later
        ' field.
        For A = 0 To dsDUPLICADOS.CABECERAS.Count - 1
            Dim R As DataSetAlmacenamiento_de_duplicados_RG3685.CABECERASRow = dsDUPLICADOS.CABECERAS.Rows(A)
            rei.Write("1")

            rei.Write(Format(R.FECHA_COMPROBANTE, "yyyyMMdd"))
            rei.Write(Format(R.TIPO_COMPROBANTE, "00"))
            rei.Write(R.CONTROLADOR_FISCAL)

            rei.Write(Format(R.PUNTO_VENTA, "00000"))
            rei.Write(Format(R.NUMERO_COMPROBANTE, "00000000"))
            rei.Write(Format(R.NUMERO_COMPROBANTE_REGISTRADO, "00000000"))
            rei.Write(Format(R.CANTIDAD_HOJAS, "000"))
            rei.Write(Format(R.CODIGO_DOCUMENTO, "00"))
            ' Left over a padded value pads or cuts to the width: a NUMERO_DOCUMENTO of 12345
            ' becomes 12345 followed by six spaces, and a NOMBRE longer than 30 characters is
            ' truncated.
            rei.Write(Left(R.NUMERO_DOCUMENTO & Space(11), 11))
            rei.Write(Left(R.NOMBRE & Space(30), 30))
            ' Amounts use 13 integer and 2 decimal digits before SinSeparadorDecimal; 1234.5
            ' formats as 0000000001234.50, and a negative amount keeps a leading minus sign.
            rei.Write(SinSeparadorDecimal(Format(R.IMPORTE_TOTAL, "0000000000000.00")))
            rei.Write(SinSeparadorDecimal(Format(R.IMPORTE_NO_GRAVADO, "0000000000000.00")))
            rei.Write(SinSeparadorDecimal(Format(R.IMPORTE_GRAVADO, "0000000000000.00")))
            rei.Write(SinSeparadorDecimal(Format(R.IMPORTE_IMPUESTO_LIQUIDADO, "0000000000000.00")))
            rei.Write(SinSeparadorDecimal(Format(R.IMPORTE_PERCEPCION_NO_CATEGORIZADOS, "0000000000000.00")))
            rei.Write(SinSeparadorDecimal(Format(R.IMPORTE_EXENTO, "0000000000000.00")))
            rei.Write(SinSeparadorDecimal(Format(R.IMPORTE_PERCEPCION_IMPUESTOS_NACIONALES, "0000000000000.00")))
            rei.Write(SinSeparadorDecimal(Format(R.IMPORTE_PERCEPCION_INGRESOS_BRUTOS, "0000000000000.00")))
            rei.Write(SinSeparadorDecimal(Format(R.IMPORTE_PERCEPCION_IMPUESTOS_MUNICIPALES, "0000000000000.00")))
            rei.Write(SinSeparadorDecimal(Format(R.IMPORTE_IMPUESTOS_INTERNOS, "0000000000000.00")))
            rei.Write(SinSeparadorDecimal(Format(R.IMPORTE_TRANSPORTE, "0000000000000.00")))
            rei.Write(Format(R.TIPO_RESPONSABLE, "00"))
            ' Currency code padded with spaces or cut to three characters.
            rei.Write(Left(R.CODIGO_MONEDA & "   ", 3))
            ' Exchange rate with 4 integer and 8 decimal digits; 1 formats as 0001.00000000.
            rei.Write(SinSeparadorDecimal(Format(R.TIPO_CAMBIO, "0000.00000000")))
            ' Written without padding, so this field is one character only while the count is
            ' below 10.
            rei.Write(R.CANTIDAD_ALICUOTAS_IVA.ToString())
            rei.Write(R.CODIGO_OPERACION)
            ' CAEI is right-filled with zeros to 14 characters, so 123 becomes 12300000000000.
            rei.Write(Left(R.NUMERO_CAEI + New String("0", 14), 14))
            ' Comparing with Nothing tests for the default Date stored above when the column had
            ' no value; that case writes eight zeros.
            If R.FECHA_VENCIMIENTO_CAEI <> Nothing Then
                rei.Write(Format(R.FECHA_VENCIMIENTO_CAEI, "yyyyMMdd"))
            Else
                rei.Write("00000000")
            End If
            If R.FECHA_ANULADO <> Nothing Then
                rei.Write(Format(R.FECHA_ANULADO, "yyyyMMdd"))
            Else
                rei.Write("00000000")
            End If


            rei.WriteLine(SinSeparadorDecimal(Format(R.OTROS_TRIBUTOS, "0000000000000.00")))
        Next

        ' Closing record: type 2, then the year followed by the two-digit month of fecha, then
        ' fixed blank fillers around the count and the CUIT.
        rei.Write("2")
        rei.Write(fecha.Year.ToString().Trim() & Format(fecha.Month, "00"))
        rei.Write(Space(13))

        ' Record count is the number of CABECERAS rows, zero-padded to eight digits.
        rei.Write(Format(dsDUPLICADOS.CABECERAS.Rows.Count, "00000000"))
        rei.Write(Space(17))
        rei.Write(oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT))
        rei.Write(Space(22))
        ' The ten totals follow in the same order as the amount fields of each voucher record up
        ' to internal taxes; there is no transport total, and 62 spaces come before otros
        ' tributos.
        rei.Write(SinSeparadorDecimal(Format(suma_importe_total, "0000000000000.00")))
        rei.Write(SinSeparadorDecimal(Format(suma_importe_no_gravado_items, "0000000000000.00")))
        rei.Write(SinSeparadorDecimal(Format(suma_importe_neto_gravado_items, "0000000000000.00")))
        rei.Write(SinSeparadorDecimal(Format(suma_importe_iva_items, "0000000000000.00")))
        rei.Write(SinSeparadorDecimal(Format(suma_importe_percepcion_no_categorizados_items, "0000000000000.00")))
        rei.Write(SinSeparadorDecimal(Format(suma_importe_exento_items, "0000000000000.00")))
        rei.Write(SinSeparadorDecimal(Format(suma_importe_percepcion_nacional, "0000000000000.00")))
        rei.Write(SinSeparadorDecimal(Format(suma_importe_percepcion_ingresos_brutos, "0000000000000.00")))
        rei.Write(SinSeparadorDecimal(Format(suma_importe_percepcion_municipal, "0000000000000.00")))
        rei.Write(SinSeparadorDecimal(Format(suma_importe_impuestos_internos_items, "0000000000000.00")))
        rei.Write(Space(62))


        rei.WriteLine(SinSeparadorDecimal(Format(suma_otros_tributos, "0000000000000.00")))
        End Using


    End Sub



    ''' <summary>
    ''' Builds DuplicadoDetalle_&lt;cuit&gt;_&lt;yyyyMMdd&gt;.txt with one line per item of every
    ''' voucher in CABECERAS, so it depends on Duplicado_cabeceras having run for the same date;
    ''' fecha is used only in the file name. Vouchers are visited in CABECERAS order and, within
    ''' each, in the order the item query returns rows. No file is written when there are no items.
    ''' </summary>
    Public Shared Sub Duplicados_detalle(ByVal fecha As Date, ByVal PathDestino As String)
        Dim signo_tipo_comprobante As Integer

        dsDUPLICADOS.DETALLE.Rows.Clear()
        ' register_number counts items across the whole day, not per voucher: with two vouchers of
        ' 3 and 2 items, the second voucher's items get 4 and 5.
        Dim register_number As Integer = 0
        Dim counter As Integer = 0

        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()

            For X = 0 To dsDUPLICADOS.CABECERAS.Count - 1
                Dim C As DataSetAlmacenamiento_de_duplicados_RG3685.CABECERASRow = dsDUPLICADOS.CABECERAS(X)

                ' The type is read again from VENTAS_FACTURAS because CABECERAS.TIPO_COMPROBANTE
                ' holds the value from SELECT_TIPO_AFIP, not the stored type that SELECT_SIGNO
                ' received in Duplicado_cabeceras.
                Using cm_tipo As New SqlClient.SqlCommand("SELECT TIPO_COMPROBANTE FROM VENTAS_FACTURAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", cn)
                    cm_tipo.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    cm_tipo.Parameters.AddWithValue("@NUMERO_LOCAL", C.NUMERO_LOCAL)
                    cm_tipo.Parameters.AddWithValue("@REGISTRO", C.REGISTRO)
                    signo_tipo_comprobante = oTIPOS_COMPROBANTE.SELECT_SIGNO(cm_tipo.ExecuteScalar())
                End Using

                Dim tabla_items As New DataTable
                Using da As New SqlClient.SqlDataAdapter("SELECT * FROM VENTAS_FACTURAS_ITEMS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", cn)
                    da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    da.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", C.NUMERO_LOCAL)
                    da.SelectCommand.Parameters.AddWithValue("@REGISTRO", C.REGISTRO)
                    da.Fill(tabla_items)
                End Using

                For J = 0 To tabla_items.Rows.Count - 1
                    register_number += 1
                    Dim DR2 As DataRow = tabla_items.Rows(J)
                    Dim R_detalle As DataSetAlmacenamiento_de_duplicados_RG3685.DETALLERow = dsDUPLICADOS.DETALLE.NewDETALLERow()

                    R_detalle.REGISTRO = register_number
                    ' Voucher-level fields are copied from the header row so each detail line
                    ' carries its voucher's identity.
                    R_detalle.TIPO_COMPROBANTE = C.TIPO_COMPROBANTE
                    R_detalle.CONTROLADOR_FISCAL = C.CONTROLADOR_FISCAL
                    R_detalle.FECHA_COMPROBANTE = C.FECHA_COMPROBANTE
                    R_detalle.PUNTO_VENTA = C.PUNTO_VENTA
                    R_detalle.NUMERO_COMPROBANTE = C.NUMERO_COMPROBANTE
                    R_detalle.NUMERO_COMPROBANTE_REGISTRADO = C.NUMERO_COMPROBANTE_REGISTRADO
                    ' Only CANTIDAD is multiplied by the sign factor; price, discount and subtotal
                    ' keep the item's stored values.
                    R_detalle.CANTIDAD = CDec(DR2("CANTIDAD")) * signo_tipo_comprobante
                    R_detalle.UNIDAD_MEDIDA = DR2("TIPO_UNIDAD_MEDIDA")
                    R_detalle.PRECIO_UNITARIO = DR2("PRECIO_NETO")
                    R_detalle.IMPORTE_BONIFICACION = DR2("IMPORTE_BONIFICACION")
                    R_detalle.IMPORTE_AJUSTE = 0
                    ' SUBTOTAL is net price times quantity minus discount: 10 × 3 − 5 = 25.
                    R_detalle.SUBTOTAL = (CDec(DR2("PRECIO_NETO")) * CDec(DR2("CANTIDAD"))) - CDec(DR2("IMPORTE_BONIFICACION"))
                    R_detalle.ALICUOTA_IVA = DR2("PORCENTAJE_IVA")

                    ' A header whose FECHA_ANULADO is still the default Date is live, so its items
                    ' get an IVA type letter; items of voided vouchers get a space here and are
                    ' flagged A below.
                    If C.FECHA_ANULADO = Nothing Then

                        Select Case CType(DR2("TIPO_PORCENTAJE_IVA"), mTiposGeneral.TiposPorcentajeIvaENUM)
                            Case (mTiposGeneral.TiposPorcentajeIvaENUM.Exento)
                                R_detalle.TIPO_ALICUOTA_IVA = ("E")

                            Case (mTiposGeneral.TiposPorcentajeIvaENUM.No_Gravado_o_No_Alcanzado_Art_7_Sec5_RG_9240)
                                R_detalle.TIPO_ALICUOTA_IVA = ("N")

                            ' This case is a range over the enum's numeric values from 1 up to
                            ' Entre_0_y_27; Select Case takes the first matching case, so the
                            ' Exento and No_Gravado cases above win if their values fall inside
                            ' that range.
                            Case 1 To mTiposGeneral.TiposPorcentajeIvaENUM.Entre_0_y_27
                                R_detalle.TIPO_ALICUOTA_IVA = ("G")

                        End Select

                    Else
                        R_detalle.TIPO_ALICUOTA_IVA = (" ")
                    End If


                    If C.FECHA_ANULADO <> Nothing Then
                        R_detalle.ANULADO = ("A")
                    Else
                        R_detalle.ANULADO = (" ")
                    End If

                    R_detalle.DISENIO_LIBRE = ""
                    dsDUPLICADOS.DETALLE.AddDETALLERow(R_detalle)
                Next

                counter += 1

            Next
        End Using
        If dsDUPLICADOS.DETALLE.Count > 0 Then
            ' Written as ASCII, so any character outside that set becomes a question mark; an
            ' existing file is overwritten. Each line is fixed width and ends with 75 spaces.
            Using detalle As New StreamWriter(PathDestino & "\DuplicadoDetalle_" & oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT) & "_" & Format(fecha, "yyyyMMdd") & ".txt", False, System.Text.Encoding.ASCII)

            For X = 0 To dsDUPLICADOS.DETALLE.Rows.Count - 1
                Dim DT As DataSetAlmacenamiento_de_duplicados_RG3685.DETALLERow = dsDUPLICADOS.DETALLE.Rows(X)
                detalle.Write(Format(DT.TIPO_COMPROBANTE, "00"))
                detalle.Write(DT.CONTROLADOR_FISCAL)
                detalle.Write(Format(DT.FECHA_COMPROBANTE, "yyyyMMdd"))
                detalle.Write(Format(DT.PUNTO_VENTA, "00000"))
                detalle.Write(Format(DT.NUMERO_COMPROBANTE, "00000000"))
                detalle.Write(Format(DT.NUMERO_COMPROBANTE_REGISTRADO, "00000000"))
                ' Quantity uses 7 integer and 5 decimal digits, so 2.5 formats as 0000002.50000;
                ' the unit price below uses three decimals.
                detalle.Write(SinSeparadorDecimal(Format(DT.CANTIDAD, "0000000.00000")))
                detalle.Write(Format(DT.UNIDAD_MEDIDA, "00"))
                detalle.Write(SinSeparadorDecimal(Format(DT.PRECIO_UNITARIO, "0000000000000.000")))
                detalle.Write(SinSeparadorDecimal(Format(DT.IMPORTE_BONIFICACION, "0000000000000.00")))
                ' The adjustment field is always zero, formatted with 14 integer digits like
                ' SUBTOTAL.
                detalle.Write(SinSeparadorDecimal(Format(0, "00000000000000.00")))
                detalle.Write(SinSeparadorDecimal(Format(DT.SUBTOTAL, "00000000000000.00")))
                ' IVA rate as two integer and two decimal digits; 21 formats as 21.00.
                detalle.Write(SinSeparadorDecimal(Format(DT.ALICUOTA_IVA, "00.00")))
                detalle.Write(DT.TIPO_ALICUOTA_IVA)
                detalle.Write(DT.ANULADO)
                detalle.WriteLine(Space(75))

            Next
            End Using
        End If
    End Sub


    ''' <summary>
    ''' Builds DuplicadoOtrasPercep_&lt;cuit&gt;_&lt;yyyyMMdd&gt;.txt from VENTAS_FACTURAS_IMPUESTOS
    ''' for every voucher in CABECERAS, one line per IIBB or municipal jurisdiction with its summed
    ''' amount; like the detail method it needs Duplicado_cabeceras to have filled CABECERAS first.
    ''' No file is written when no voucher has such taxes.
    ''' </summary>
    Public Shared Sub Duplicados_otras_percep(ByVal fecha As Date, ByVal PathDestino As String)

        dsDUPLICADOS.OTRAS_PERCEPCIONES.Rows.Clear()
        Dim register_number As Integer = 0
        Dim counter As Integer = 0

        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()

            For X = 0 To dsDUPLICADOS.CABECERAS.Rows.Count - 1
                Dim C As DataSetAlmacenamiento_de_duplicados_RG3685.CABECERASRow = dsDUPLICADOS.CABECERAS(X)
                oTIPOS_COMPROBANTE.SELECT_SIGNO(C.TIPO_COMPROBANTE)

                Dim tabla_impuestos As New DataTable
                ' Amounts are summed per pair of TIPO_JURISDICCION_IIBB and
                ' JURISDICCION_MUNICIPAL, so two tax rows of 30 and 20 for the same IIBB
                ' jurisdiction give one line of 50.
                Using da As New SqlClient.SqlDataAdapter("SELECT TIPO_JURISDICCION_IIBB, JURISDICCION_MUNICIPAL, SUM(IMPORTE) AS SUM_IMPORTE FROM VENTAS_FACTURAS_IMPUESTOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO GROUP BY TIPO_JURISDICCION_IIBB, JURISDICCION_MUNICIPAL", cn)
                    da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    da.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", C.NUMERO_LOCAL)
                    da.SelectCommand.Parameters.AddWithValue("@REGISTRO", C.REGISTRO)
                    da.Fill(tabla_impuestos)
                End Using

                ' Unlike the detail numbering, register_number restarts at 1 for each voucher.
                register_number = 0
                For x1 = 0 To tabla_impuestos.Rows.Count - 1
                    Dim dr1 As DataRow = tabla_impuestos.Rows(x1)
                    ' A group with an IIBB jurisdiction becomes an IIBB line even if it also has a
                    ' municipal one; otherwise a municipal jurisdiction makes a municipal line; a
                    ' group with both NULL is skipped.
                    If Not dr1("TIPO_JURISDICCION_IIBB") Is DBNull.Value Then

                        register_number = register_number + 1
                        Dim R As DataSetAlmacenamiento_de_duplicados_RG3685.OTRAS_PERCEPCIONESRow = dsDUPLICADOS.OTRAS_PERCEPCIONES.NewOTRAS_PERCEPCIONESRow()
                        R.REGISTRO = register_number
                        R.FECHA_COMPROBANTE = C.FECHA_COMPROBANTE
                        R.TIPO_COMPROBANTE = C.TIPO_COMPROBANTE
                        R.PUNTO_VENTA = C.PUNTO_VENTA
                        R.NUMERO_COMPROBANTE = C.NUMERO_COMPROBANTE
                        R.CODIGO_JURISDICCION_INGRESOS_BRUTOS = dr1("tipo_jurisdiccion_iibb")
                        R.IMPORTE_PERCEPCION_INGRESOS_BRUTOS = dr1("sum_importe")
                        R.JURISDICCION_PERCEPCION_MUNICIPAL = ""
                        R.IMPORTE_PERCEPCION_MUNICIPAL = 0
                        dsDUPLICADOS.OTRAS_PERCEPCIONES.Rows.Add(R)

                    ElseIf Not dr1("JURISDICCION_MUNICIPAL") Is DBNull.Value Then
                        register_number += 1
                        Dim R As DataSetAlmacenamiento_de_duplicados_RG3685.OTRAS_PERCEPCIONESRow = dsDUPLICADOS.OTRAS_PERCEPCIONES.NewOTRAS_PERCEPCIONESRow()
                        R.REGISTRO = register_number
                        R.FECHA_COMPROBANTE = C.FECHA_COMPROBANTE
                        R.TIPO_COMPROBANTE = C.TIPO_COMPROBANTE
                        R.PUNTO_VENTA = C.PUNTO_VENTA
                        R.NUMERO_COMPROBANTE = C.NUMERO_COMPROBANTE
                        ' -32768 marks a line with no IIBB jurisdiction; the writer checks for it
                        ' and writes 00 instead of formatting the value.
                        R.CODIGO_JURISDICCION_INGRESOS_BRUTOS = -32768
                        R.IMPORTE_PERCEPCION_INGRESOS_BRUTOS = 0
                        R.JURISDICCION_PERCEPCION_MUNICIPAL = dr1("jurisdiccion_municipal").ToString()
                        R.IMPORTE_PERCEPCION_MUNICIPAL = dr1("sum_importe")
                        dsDUPLICADOS.OTRAS_PERCEPCIONES.Rows.Add(R)

                    End If

                Next

                counter += 1

            Next

        End Using

        If dsDUPLICADOS.OTRAS_PERCEPCIONES.Rows.Count > 0 Then
            Using otras_percep As New StreamWriter(PathDestino & "\DuplicadoOtrasPercep_" & oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT) & "_" & Format(fecha, "yyyyMMdd") & ".txt", False, System.Text.Encoding.ASCII)

            For I = 0 To dsDUPLICADOS.OTRAS_PERCEPCIONES.Rows.Count - 1

                Dim R As DataSetAlmacenamiento_de_duplicados_RG3685.OTRAS_PERCEPCIONESRow = dsDUPLICADOS.OTRAS_PERCEPCIONES.Rows(I)
                otras_percep.Write(Format(R.FECHA_COMPROBANTE, "yyyyMMdd"))
                otras_percep.Write(Format(R.TIPO_COMPROBANTE, "00"))
                otras_percep.Write(Format(R.PUNTO_VENTA, "00000"))
                otras_percep.Write(Format(R.NUMERO_COMPROBANTE, "00000000"))
                If R.CODIGO_JURISDICCION_INGRESOS_BRUTOS = -32768 Then
                    otras_percep.Write("00")
                Else
                    otras_percep.Write(Format(R.CODIGO_JURISDICCION_INGRESOS_BRUTOS, "00"))
                End If
                ' Amounts are 15 digits with two decimals, as in the header file.
                otras_percep.Write(SinSeparadorDecimal(Format(R.IMPORTE_PERCEPCION_INGRESOS_BRUTOS, "0000000000000.00")))
                ' Municipal jurisdiction name padded with spaces or cut to 40 characters; IIBB
                ' lines have an empty name, which is written as 40 spaces, and a zero municipal
                ' amount.
                otras_percep.Write(Left(R.JURISDICCION_PERCEPCION_MUNICIPAL & Space(40), 40))
                otras_percep.WriteLine(SinSeparadorDecimal(Format(R.IMPORTE_PERCEPCION_MUNICIPAL, "0000000000000.00")))

            Next
            End Using
        End If

    End Sub


End Class
