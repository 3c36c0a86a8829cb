' Supplies the field values a printed sales document shows, reading everything from DataTables
' that the caller stores in this module's public variables before any function here is called.
' Header values come from row 0 of PARAMETRO_DATATABLE_CABECERA, so that table must hold at least
' one row. Line values come from the PARAMETRO_DATATABLE_DETALLE row at
' indice_ventas_facturas_items, which the caller moves from line to line. Totals add up rows of
' the items-totals table, and tax lookups search the taxes table. Most amounts are multiplied by
' SIGNO(), so PARAMETRO_TIPO and the header must already be set when they are read.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral

Public Module Module1

    Public total As Decimal
    ''' <summary>
    ''' Compared to the literal "FACTURA" in SIGNO; any other value, Nothing included, makes every
    ''' signed amount use a factor of 1.
    ''' </summary>
    Public PARAMETRO_TIPO As String
    Public PARAMETRO_HOJA As Integer
    ''' <summary>
    ''' Returned by NUMERO, while NUCO reads NUMERO2 from the header row instead, so the two can
    ''' differ if the caller sets this to a different value.
    ''' </summary>
    Public PARAMETRO_NUMERO2 As Integer
    Public PARAMETRO_DATATABLE_CABECERA As DataTable
    Public PARAMETRO_DATATABLE_DETALLE As DataTable
    Public PARAMETRO_DATATABLE_ITEMS_TOTALES As DataTable
    Public PARAMETRO_DATATABLE_IMPUESTOS As DataTable
    Public PARAMETRO_DATATABLE_REMITOS As DataTable

    Public FALLA_CALCULO As Boolean = False
    Public FALLA_MENSAJE As String = ""

    Public Const SI As Boolean = True
    ''' <summary>
    ''' NO is defined as Not SI, so it is False.
    ''' </summary>
    Public Const NO As Boolean = Not SI
    ''' <summary>
    ''' Unlike VB's If operator, both oSi and oNo are evaluated by the caller before this runs, so
    ''' passing an expression that fails on the unchosen branch still fails.
    ''' </summary>
    Public Function SSI(ByVal ExpL As Boolean, _
ByVal oSi As Object, ByVal oNo As Object) As Object
        If ExpL Then
            Return oSi
        Else
            Return oNo
        End If
    End Function

    ''' <summary>
    ''' Only when PARAMETRO_TIPO is "FACTURA" is the factor looked up from the header's
    ''' TIPO_COMPROBANTE; otherwise it is 1. Summing functions call this once per row, so for a
    ''' FACTURA the lookup repeats on every row.
    ''' </summary>
    Public Function SIGNO() As Integer
        If PARAMETRO_TIPO = "FACTURA" Then
            SIGNO = oTIPOS_COMPROBANTE.SELECT_SIGNO(CInt(PARAMETRO_DATATABLE_CABECERA.Rows(0)("TIPO_COMPROBANTE")))
        Else
            Return 1
        End If
    End Function

    Public Function LETRA() As String
        Return PARAMETRO_DATATABLE_CABECERA.Rows(0)("LETRA").ToString
    End Function

    ''' <summary>
    ''' CShort throws OverflowException if the stored value does not fit in a Short, even though the
    ''' result is widened to Integer.
    ''' </summary>
    Public Function NUMERO1() As Integer
        Return CShort(PARAMETRO_DATATABLE_CABECERA.Rows(0)("NUMERO1"))
    End Function

    Public ReadOnly Property NUMERO() As Integer
        Get
            Return PARAMETRO_NUMERO2
        End Get
    End Property

    Public Function TICO() As String
        Return oTIPOS_COMPROBANTE.SELECT_DESCRIPCION(PARAMETRO_DATATABLE_CABECERA.Rows(0)("TIPO_COMPROBANTE"))
    End Function
    Public Function TIRE() As String
        Return oTIPOS_REMITO_VENTA.SELECT_DESCRIPCION(PARAMETRO_DATATABLE_CABECERA.Rows(0)("TIPO_REMITO"))
    End Function

    Public Function FECO() As Date
        Return PARAMETRO_DATATABLE_CABECERA.Rows(0)("FECHA")
    End Function

    ''' <summary>
    ''' Pads the two numbers with Format. For example, LETRA "A", NUMERO1 3 and NUMERO2 125 give "A
    ''' 0003-00000125".
    ''' </summary>
    Public Function NUCO() As String
        Dim n1 As String = Format(PARAMETRO_DATATABLE_CABECERA.Rows(0)("NUMERO1"), "0000")
        Dim n2 As String = Format(PARAMETRO_DATATABLE_CABECERA.Rows(0)("NUMERO2"), "00000000")
        Dim l As String = PARAMETRO_DATATABLE_CABECERA.Rows(0)("LETRA").ToString
        Return l & " " & n1 & "-" & n2
    End Function

    Public ReadOnly Property NHOJA() As Integer
        Get
            Return PARAMETRO_HOJA
        End Get
    End Property

    ''' <summary>
    ''' Builds text such as "1 DE 3" from the HOJA and HOJAS columns. A DBNull in either column
    ''' becomes an empty string through ToString.
    ''' </summary>
    Public Function HOJA() As String
        Return PARAMETRO_DATATABLE_CABECERA.Rows(0)("HOJA").ToString & " DE " & PARAMETRO_DATATABLE_CABECERA.Rows(0)("HOJAS").ToString
    End Function

    ''' <summary>
    ''' A DBNull client number is reported as 0 rather than raising a cast error.
    ''' </summary>
    Public Function NUCLI() As Integer
        If Not PARAMETRO_DATATABLE_CABECERA.Rows(0)("NUMERO_CLIENTE") Is DBNull.Value Then
            Return PARAMETRO_DATATABLE_CABECERA.Rows(0)("NUMERO_CLIENTE")
        Else
            Return 0
        End If
    End Function

    Public Function NOCLI() As String
        Return PARAMETRO_DATATABLE_CABECERA.Rows(0)("NOMBRE").ToString
    End Function


    Public Function NUDOC() As String
        Return PARAMETRO_DATATABLE_CABECERA.Rows(0)("NUMERO_DOCUMENTO").ToString
    End Function

    ''' <summary>
    ''' The raw value is narrowed with CShort before it is treated as the enum, so it must fit in a
    ''' Short.
    ''' </summary>
    Public Function TDOC() As String
        Dim td As TiposDocumentoENUM = CShort(PARAMETRO_DATATABLE_CABECERA.Rows(0)("TIPO_DOCUMENTO"))
        Return oTIPOS_DOCUMENTO.SELECT_DESCRIPCION(td)
    End Function

    Public Function TIVA() As String
        ' CByte limits CONDICION_IVA to 0 through 255; anything outside that range throws
        ' OverflowException.
        Dim tc As TiposCondicionIVAClientesENUM = CByte(PARAMETRO_DATATABLE_CABECERA.Rows(0)("CONDICION_IVA"))
        Return oTIPOS_CONDICION_IVA_CLIENTE.SELECT_DESCRIPCION(tc)
    End Function

    Public Function CALLE() As String
        Return PARAMETRO_DATATABLE_CABECERA.Rows(0)("CALLE").ToString
    End Function

    Public Function CASA() As String
        Return PARAMETRO_DATATABLE_CABECERA.Rows(0)("NUMERO_CASA").ToString
    End Function

    Public Function PISO() As String
        Return PARAMETRO_DATATABLE_CABECERA.Rows(0)("PISO").ToString
    End Function

    Public Function DPTO() As String
        Return PARAMETRO_DATATABLE_CABECERA.Rows(0)("DPTO").ToString
    End Function

    Public Function LOCA() As String
        Return PARAMETRO_DATATABLE_CABECERA.Rows(0)("LOCALIDAD").ToString
    End Function

    ''' <summary>
    ''' A DBNull province code yields an empty string and skips the lookup.
    ''' </summary>
    Public Function PROV() As String
        If Not PARAMETRO_DATATABLE_CABECERA.Rows(0)("CODIGO_PROVINCIA") Is DBNull.Value Then
            Return oTIPOS_PROVINCIA.SELECT_NOMBRE(CShort(PARAMETRO_DATATABLE_CABECERA.Rows(0)("CODIGO_PROVINCIA")))
        Else
            Return ""
        End If
    End Function

    Public Function COVE() As String
        If Not PARAMETRO_DATATABLE_CABECERA.Rows(0)("CONDICION_VENTA") Is DBNull.Value Then
            Dim sc As TiposCondicionVentaENUM = CByte(PARAMETRO_DATATABLE_CABECERA.Rows(0)("CONDICION_VENTA"))
            Return oTIPOS_CONDICION_VENTA.SELECT_DESCRIPCION(sc)
        Else
            Return ""
        End If
    End Function

    Public Function HOJAS() As Integer
        Return PARAMETRO_DATATABLE_CABECERA.Rows(0)("HOJAS")
    End Function

    ''' <summary>
    ''' Both weights must be non-null for a result. For example, a gross weight of 100.5 and a tare
    ''' of 10 give 90.5. Otherwise Nothing is returned, which for Decimal is 0, so a missing weight
    ''' cannot be told apart from a real zero.
    ''' </summary>
    Public ReadOnly Property PESO_NETO() As Decimal
        Get
            If Not PARAMETRO_DATATABLE_CABECERA.Rows(0)("PESO_BRUTO") Is DBNull.Value And Not PARAMETRO_DATATABLE_CABECERA.Rows(0)("PESO_TARA") Is DBNull.Value Then
                Dim PESO_BRUTO As Decimal = PARAMETRO_DATATABLE_CABECERA.Rows(0)("PESO_BRUTO")
                Dim PESO_TARA As Decimal = PARAMETRO_DATATABLE_CABECERA.Rows(0)("PESO_TARA")
                Return PESO_BRUTO - PESO_TARA
            Else
                Return Nothing
            End If
        End Get
    End Property

    Public ReadOnly Property PESO_BRUTO() As Decimal
        Get
            If Not PARAMETRO_DATATABLE_CABECERA.Rows(0)("PESO_BRUTO") Is DBNull.Value Then
                Return PARAMETRO_DATATABLE_CABECERA.Rows(0)("PESO_BRUTO")
            Else
                Return Nothing
            End If
        End Get
    End Property

    Public ReadOnly Property PESO_TARA() As Decimal
        Get
            If Not PARAMETRO_DATATABLE_CABECERA.Rows(0)("PESO_TARA") Is DBNull.Value Then
                Return PARAMETRO_DATATABLE_CABECERA.Rows(0)("PESO_TARA")
            Else
                Return Nothing
            End If
        End Get
    End Property

    Public ReadOnly Property BULTOS() As Decimal
        Get
            If Not PARAMETRO_DATATABLE_CABECERA.Rows(0)("BULTOS") Is DBNull.Value Then
                Return PARAMETRO_DATATABLE_CABECERA.Rows(0)("BULTOS")
            Else
                Return Nothing
            End If
        End Get
    End Property

    Public ReadOnly Property TIPOINYM() As String
        Get
            Return PARAMETRO_DATATABLE_CABECERA.Rows(0)("TIPO_PRODUCTO_INYM").ToString
        End Get
    End Property
    ''' <summary>
    ''' Shows at most two delivery notes: the first row and, when there are two or more rows, the
    ''' last one, joined by " ;". With three rows, the middle row is not shown. With no rows, the
    ''' result is an empty string.
    ''' </summary>
    Public Function REMITO() As String
        Dim remito_1 As String
        Dim remito_2 As String
        If PARAMETRO_DATATABLE_REMITOS.Rows.Count > 0 Then
            Dim row As DataRow = PARAMETRO_DATATABLE_REMITOS.Rows(0)
            ' Letter and numbers are fetched from oVENTAS_REMITOS using the local and record
            ' values stored in the row. They are then formatted the same way as in NUCO.
            Dim numero1 As Integer = oVENTAS_REMITOS.SELECT_NUMERO1(row("NUMERO_LOCAL_REMITO"), row("REGISTRO_REMITO"))
            Dim numero2 As Integer = oVENTAS_REMITOS.SELECT_NUMERO2(row("NUMERO_LOCAL_REMITO"), row("REGISTRO_REMITO"))
            Dim letra As String = oVENTAS_REMITOS.SELECT_LETRA(row("NUMERO_LOCAL_REMITO"), row("REGISTRO_REMITO"))
            remito_1 = letra & " " & Format(numero1, "0000") & "-" & Format(numero2, "00000000")
        Else
            remito_1 = ""
        End If

        If PARAMETRO_DATATABLE_REMITOS.Rows.Count > 1 Then
            Dim row As DataRow = PARAMETRO_DATATABLE_REMITOS.Rows(PARAMETRO_DATATABLE_REMITOS.Rows.Count - 1)
            ' For the last row, the local number is read from the NUMERO_LOCAL column, whereas the
            ' first row uses NUMERO_LOCAL_REMITO.
            Dim numero1 As Integer = oVENTAS_REMITOS.SELECT_NUMERO1(row("NUMERO_LOCAL"), row("REGISTRO_REMITO"))
            Dim numero2 As Integer = oVENTAS_REMITOS.SELECT_NUMERO2(row("NUMERO_LOCAL"), row("REGISTRO_REMITO"))
            Dim letra As String = oVENTAS_REMITOS.SELECT_LETRA(row("NUMERO_LOCAL"), row("REGISTRO_REMITO"))
            remito_2 = letra & " " & Format(numero1, "0000") & "-" & Format(numero2, "00000000")
        Else
            remito_2 = ""
        End If

        If remito_2 <> "" Then
            Return remito_1 & " ;" & remito_2
        Else
            Return remito_1
        End If
    End Function
    Public Function FACTURA() As String
        ' The invoice reference is built only when REGISTRO_FACTURA is set. NUMERO_LOCAL_FACTURA
        ' is assigned to a Byte, so it must be in the range 0 to 255.
        If Not PARAMETRO_DATATABLE_CABECERA.Rows(0)("REGISTRO_FACTURA") Is DBNull.Value Then
            Dim NLOC As Byte = PARAMETRO_DATATABLE_CABECERA.Rows(0)("NUMERO_LOCAL_FACTURA")
            Dim REGI As Integer = PARAMETRO_DATATABLE_CABECERA.Rows(0)("REGISTRO_FACTURA")
            Dim LETR As String = oVENTAS_FACTURAS.SELECT_LETRA(NLOC, REGI)
            Dim numero1 As Integer = oVENTAS_FACTURAS.SELECT_NUMERO1(NLOC, REGI)
            Dim numero2 As Integer = oVENTAS_FACTURAS.SELECT_NUMERO2(NLOC, REGI)
            Return LETR & " " & Format(numero1, "0000") & "-" & Format(numero2, "00000000")
        Else
            Return ""
        End If
    End Function

    Public Function DESCRIP() As String
        Return PARAMETRO_DATATABLE_CABECERA.Rows(0)("DESCRIPCION").ToString
    End Function

    Public Function OBS1() As String
        Return PARAMETRO_DATATABLE_CABECERA.Rows(0)("OBSERVACIONES1").ToString
    End Function

    Public Function OBS2() As String
        Return PARAMETRO_DATATABLE_CABECERA.Rows(0)("OBSERVACIONES2").ToString
    End Function
    Public Function OBS3() As String
        Return PARAMETRO_DATATABLE_CABECERA.Rows(0)("OBSERVACIONES3").ToString
    End Function
    ''' <summary>
    ''' Current detail row used by every line-level function below. The caller must keep it within 0
    ''' to Rows.Count - 1 or an IndexOutOfRangeException is raised.
    ''' </summary>
    Public indice_ventas_facturas_items As Integer

    Public Function CODID() As String
        Return PARAMETRO_DATATABLE_DETALLE.Rows(indice_ventas_facturas_items).Item("codigo").ToString
    End Function

    Public Function DESCD() As String
        Return PARAMETRO_DATATABLE_DETALLE.Rows(indice_ventas_facturas_items).Item("descripcion").ToString
    End Function

    Public Function UMD() As String
        Return PARAMETRO_DATATABLE_DETALLE.Rows(indice_ventas_facturas_items).Item("UNIDAD_MEDIDA").ToString
    End Function

    ''' <summary>
    ''' Quantity, internal taxes and line total are multiplied by SIGNO(), while price, discount
    ''' percentage and VAT rate are returned unsigned.
    ''' </summary>
    Public Function CANTD() As Decimal
        Return CDec(PARAMETRO_DATATABLE_DETALLE.Rows(indice_ventas_facturas_items).Item("CANTIDAD")) * SIGNO()
    End Function

    Public Function PRECD() As Decimal
        Return PARAMETRO_DATATABLE_DETALLE.Rows(indice_ventas_facturas_items).Item("PRECIO")
    End Function
    Public Function PBONID() As Decimal
        Return PARAMETRO_DATATABLE_DETALLE.Rows(indice_ventas_facturas_items).Item("PORCENTAJE_BONIFICACION")
    End Function

    Public Function IMPIND() As Decimal
        Return CDec(PARAMETRO_DATATABLE_DETALLE.Rows(indice_ventas_facturas_items).Item("importe_impuestos_internos")) * SIGNO()
    End Function
    Public Function PIVAD() As Decimal
        Return PARAMETRO_DATATABLE_DETALLE.Rows(indice_ventas_facturas_items).Item("porcentaje_iva")
    End Function

    Public Function SUBTOTALD() As Decimal
        Return CDec(PARAMETRO_DATATABLE_DETALLE.Rows(indice_ventas_facturas_items).Item("importe_total")) * SIGNO()
    End Function

    ''' <summary>
    ''' Adds importe_gravado over all item-total rows except those whose tipo_porcentaje_iva is 5 or
    ''' 6, applying SIGNO() to each row.
    ''' </summary>
    Public Function GRIVA() As Decimal
        GRIVA = 0
        For Each row As DataRow In PARAMETRO_DATATABLE_ITEMS_TOTALES.Rows
            If Not CByte(row("tipo_porcentaje_iva")) = 5 And Not CByte(row("tipo_porcentaje_iva")) = 6 Then
                Dim valor As Decimal = CDec(row("importe_gravado")) * SIGNO()
                GRIVA = GRIVA + valor
            End If
        Next
    End Function

    ''' <summary>
    ''' Same exclusions as GRIVA(), but it also keeps only rows whose porcentaje_iva, converted to
    ''' Single, equals the requested rate exactly.
    ''' </summary>
    Public Function GRIVA(porcentaje_iva As Single) As Decimal
        GRIVA = 0
        For Each row As DataRow In PARAMETRO_DATATABLE_ITEMS_TOTALES.Rows
            If Not CByte(row("tipo_porcentaje_iva")) = 5 And Not CByte(row("tipo_porcentaje_iva")) = 6 Then
                If CSng(row("porcentaje_iva")) = porcentaje_iva Then
                    Dim valor As Decimal = CDec(row("importe_gravado")) * SIGNO()
                    GRIVA = GRIVA + valor
                End If
            End If
        Next
    End Function

    Public Function EXIVA() As Decimal
        EXIVA = 0
        For Each row As DataRow In PARAMETRO_DATATABLE_ITEMS_TOTALES.Rows
            Dim valor As Decimal = CDec(row("importe_exento")) * SIGNO()
            EXIVA = EXIVA + valor
        Next
    End Function

    Public Function NGIVA() As Decimal
        NGIVA = 0
        For Each row As DataRow In PARAMETRO_DATATABLE_ITEMS_TOTALES.Rows
            Dim valor As Decimal = CDec(row("importe_no_gravado")) * SIGNO()
            NGIVA = NGIVA + valor
        Next
    End Function
    ''' <summary>
    ''' Each row contributes the sum of three tax columns, so a row with 10, 2 and 0 adds 12, times
    ''' the sign.
    ''' </summary>
    Public Function IMPIN() As Decimal
        IMPIN = 0
        For Each row As DataRow In PARAMETRO_DATATABLE_ITEMS_TOTALES.Rows
            Dim valor As Decimal = (CDec(row("IMPORTE_IMPUESTOS_INTERNOS")) + CDec(row("IMPORTE_IMPUESTO_ICLYGN")) + CDec(row("IMPORTE_IMPUESTO_TH"))) * SIGNO()
            IMPIN = IMPIN + valor
        Next
    End Function

    ''' <summary>
    ''' Adds importe_iva for rows whose porcentaje_iva equals alicuota and then rounds to 2
    ''' decimals. For example, 210.004 and 10.003 give 220.01. The parameterless IVA() returns its
    ''' sum without rounding.
    ''' </summary>
    Public Function IVA(ByVal alicuota As Decimal) As Decimal
        IVA = 0
        For Each row As DataRow In PARAMETRO_DATATABLE_ITEMS_TOTALES.Rows
            If CDec(row("porcentaje_iva")) = alicuota Then
                Dim valor As Decimal = CDec(row("importe_iva")) * SIGNO()
                IVA = IVA + valor
            End If
        Next
        IVA = Math.Round(IVA, 2)
    End Function

    Public Function IVA() As Decimal
        IVA = 0
        For Each row As DataRow In PARAMETRO_DATATABLE_ITEMS_TOTALES.Rows
            Dim valor As Decimal = CDec(row("importe_iva")) * SIGNO()
            IVA = IVA + valor
        Next
    End Function

    ''' <summary>
    ''' Returns the signed IMPORTE of the first row whose CODIGO matches; GoTo SALIR leaves the loop
    ''' at once. Later matching rows are not added, and the result is 0 when nothing matches.
    ''' </summary>
    Public Function IMPU(codigo As Short) As Decimal
        IMPU = 0
        For Each row As DataRow In PARAMETRO_DATATABLE_IMPUESTOS.Rows
            If CShort(row("CODIGO")) = codigo Then
                Dim valor As Decimal = CDec(row("IMPORTE")) * SIGNO()
                IMPU = valor
                GoTo SALIR
            End If
        Next
SALIR:
    End Function
    ''' <summary>
    ''' Same first-match rule as IMPU(codigo), but a row matches only when both the tax type and the
    ''' jurisdiction are equal.
    ''' </summary>
    Public Function IMPU(ByVal tipo_impuesto As Byte, ByVal tipo_jurisdiccion_iibb As Short) As Decimal
        IMPU = 0
        For Each row As DataRow In PARAMETRO_DATATABLE_IMPUESTOS.Rows
            If CByte(row("TIPO_IMPUESTO")) = tipo_impuesto And CShort(row("TIPO_JURISDICCION_IIBB")) = tipo_jurisdiccion_iibb Then
                Dim valor As Decimal = CDec(row("IMPORTE")) * SIGNO()
                IMPU = valor
                GoTo SALIR
            End If
        Next
SALIR:
    End Function
    ''' <summary>
    ''' Only rows with TIPO_DETERMINACION 4 are considered. Returns the first matching description,
    ''' or an empty string when none match.
    ''' </summary>
    Public Function DIMP(codigo As Short) As String
        DIMP = ""
        For Each row As DataRow In PARAMETRO_DATATABLE_IMPUESTOS.Rows
            If CByte(row("TIPO_DETERMINACION")) = 4 And CShort(row("CODIGO")) = codigo Then
                Return row("DESCRIPCION").ToString
            End If
        Next
    End Function
    ''' <summary>
    ''' Description counterpart of IMPU(tipo_impuesto, tipo_jurisdiccion_iibb); it uses the same
    ''' matching rule but with no sign applied.
    ''' </summary>
    Public Function DIMP(ByVal tipo_impuesto As Byte, ByVal tipo_jurisdiccion_iibb As Short) As String
        DIMP = ""
        For Each row As DataRow In PARAMETRO_DATATABLE_IMPUESTOS.Rows
            If CByte(row("TIPO_IMPUESTO")) = tipo_impuesto And CShort(row("TIPO_JURISDICCION_IIBB")) = tipo_jurisdiccion_iibb Then
                Return row("DESCRIPCION").ToString
            End If
        Next
    End Function
    Public Function SUBTOTAL() As Decimal
        SUBTOTAL = 0
        For Each row As DataRow In PARAMETRO_DATATABLE_ITEMS_TOTALES.Rows
            Dim valor As Decimal = CDec(row("importe_total")) * SIGNO()
            SUBTOTAL = SUBTOTAL + valor
        Next
    End Function
    ''' <summary>
    ''' Signed sum of IMPORTE_DESCUENTO with no tax added; DTOF adds tax to the same amounts.
    ''' </summary>
    Public Function DTON() As Decimal
        DTON = 0
        For Each row As DataRow In PARAMETRO_DATATABLE_ITEMS_TOTALES.Rows
            Dim valor As Decimal = CDec(row("IMPORTE_DESCUENTO")) * SIGNO()
            DTON = DTON + valor
        Next
    End Function
    Public Function DTOF() As Decimal
        DTOF = 0
        For Each row As DataRow In PARAMETRO_DATATABLE_ITEMS_TOTALES.Rows
            ' Grosses each row's discount up by its VAT and internal-tax rates before passing it
            ' through Redondeo with 2 and applying the sign. For example, a discount of 100 at 21%
            ' VAT and 0% internal tax becomes 121.00.
            Dim valor As Decimal = Redondeo(CDec(row("IMPORTE_DESCUENTO")) * (1 + (CDec(row("PORCENTAJE_IVA")) + CDec(row("PORCENTAJE_IMPUESTO_INTERNO"))) / 100), 2) * SIGNO()
            DTOF = DTOF + valor
        Next
    End Function

    Public Function IVANC() As Decimal
        IVANC = 0
        For Each row As DataRow In PARAMETRO_DATATABLE_ITEMS_TOTALES.Rows
            Dim valor As Decimal = CDec(row("importe_percepcion_iva_no_categorizado")) * SIGNO()
            IVANC = IVANC + valor
        Next
    End Function

    ''' <summary>
    ''' Each carrier function returns an empty string when NUMERO_TRANSPORTISTA is DBNull; otherwise
    ''' it asks oTABLA_TRANSPORTISTAS for the value.
    ''' </summary>
    Public Function NOMTR() As String
        If Not PARAMETRO_DATATABLE_CABECERA.Rows(0)("NUMERO_TRANSPORTISTA") Is DBNull.Value Then
            Return oTABLA_TRANSPORTISTAS.SELECT_NOMBRE(CInt(PARAMETRO_DATATABLE_CABECERA.Rows(0)("NUMERO_TRANSPORTISTA")))
        Else
            Return ""
        End If
    End Function
    Public Function CUITTR() As String
        If Not PARAMETRO_DATATABLE_CABECERA.Rows(0)("NUMERO_TRANSPORTISTA") Is DBNull.Value Then
            Return oTABLA_TRANSPORTISTAS.SELECT_CUIT(CInt(PARAMETRO_DATATABLE_CABECERA.Rows(0)("NUMERO_TRANSPORTISTA")))
        Else
            Return ""
        End If
    End Function
    Public Function DOMITR() As String
        If Not PARAMETRO_DATATABLE_CABECERA.Rows(0)("NUMERO_TRANSPORTISTA") Is DBNull.Value Then
            Return oTABLA_TRANSPORTISTAS.SELECT_DOMICILIO(CInt(PARAMETRO_DATATABLE_CABECERA.Rows(0)("NUMERO_TRANSPORTISTA")))
        Else
            Return ""
        End If
    End Function
    Public Function LOCATR() As String
        If Not PARAMETRO_DATATABLE_CABECERA.Rows(0)("NUMERO_TRANSPORTISTA") Is DBNull.Value Then
            Return oTABLA_TRANSPORTISTAS.SELECT_LOCALIDAD(CInt(PARAMETRO_DATATABLE_CABECERA.Rows(0)("NUMERO_TRANSPORTISTA")))
        Else
            Return ""
        End If
    End Function
    Public Function PROVTR() As String
        If Not PARAMETRO_DATATABLE_CABECERA.Rows(0)("NUMERO_TRANSPORTISTA") Is DBNull.Value Then
            ' Two lookups happen here: the carrier's province code is read first and then turned
            ' into a name by oTIPOS_PROVINCIA. The carrier number is converted with CShort here,
            ' not CInt.
            Return oTIPOS_PROVINCIA.SELECT_NOMBRE(oTABLA_TRANSPORTISTAS.SELECT_CODIGO_PROVINCIA(CShort(PARAMETRO_DATATABLE_CABECERA.Rows(0)("NUMERO_TRANSPORTISTA"))))
        Else
            Return ""
        End If
    End Function
    ''' <summary>
    ''' Driver and vehicle fields are plain header text, so a DBNull column yields an empty string
    ''' through ToString.
    ''' </summary>
    Public Function NOMCHOF() As String

        Dim nombre As String

        nombre = PARAMETRO_DATATABLE_CABECERA.Rows(0)("NOMBRE_CONDUCTOR").ToString

        Return nombre
    End Function
    Public Function DOCCHOF() As String

        Dim documento As String

        documento = PARAMETRO_DATATABLE_CABECERA.Rows(0)("NUMERO_DOCUMENTO_CONDUCTOR").ToString

        Return documento
    End Function
    Public Function PATE1() As String

        Dim patente1 As String

        patente1 = PARAMETRO_DATATABLE_CABECERA.Rows(0)("PATENTE_CAMION").ToString

        Return patente1
    End Function
    Public Function PATE2() As String

        Dim patente2 As String

        patente2 = PARAMETRO_DATATABLE_CABECERA.Rows(0)("PATENTE_ACOPLADO").ToString

        Return patente2
    End Function

End Module
