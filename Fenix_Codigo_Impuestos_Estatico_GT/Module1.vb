' Totals tax and amount columns of an invoice-item DataTable for use in tax calculations, reading
' its inputs from the public PARAMETRO_ fields that the caller must set first. Each total walks
' every row of PARAMETRO_DATATABLE_VENTAS_FACTURAS_ITEMS, converts the needed columns with CDec
' and multiplies each row's amount by PARAMETRO_SIGNO, so one sign setting flips every result
' together. Some totals keep only rows whose IVA percentage or activity code matches an argument,
' and GP5329 also queries SQL Server per matching row. LETRA and TIVA derive values from the
' client's IVA condition alone.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT

Public Module Module1

    Public PARAMETRO_CONDICION_IVA_CLIENTE As mTiposGeneral.TiposCondicionIVAClientesENUM
    Public PARAMETRO_PORCENTAJE_DESCUENTO As Decimal
    ''' <summary>
    ''' Multiplier for every row amount; left at its default of 0, every sum below returns 0
    ''' whatever the table holds.
    ''' </summary>
    Public PARAMETRO_SIGNO As Integer
    Public PARAMETRO_LETRA_COMPROBANTE As String
    ''' <summary>
    ''' Must be assigned before any total is called, since each one reads its Rows directly and a
    ''' Nothing table throws.
    ''' </summary>
    Public PARAMETRO_DATATABLE_VENTAS_FACTURAS_ITEMS As DataTable

    Public Const SI As Boolean = True
    Public Const NO As Boolean = False

    Public FALLA_CALCULO As Boolean = False
    Public FALLA_MENSAJE As String = ""

    ''' <summary>
    ''' Both oSi and oNo are evaluated by the caller before the call, unlike the If operator, so
    ''' side effects in either argument always run.
    ''' </summary>
    Function SSI(ByVal ExpL As Boolean, ByVal oSi As Object, ByVal oNo As Object) As Object
        If ExpL Then
            SSI = oSi
        Else
            SSI = oNo
        End If
    End Function

#Region "Calculos sobre DataTable"

    Function LETRA() As String
        ' Only TIPO_1_Responsable_Inscripto yields "A"; every other condition, including the
        ' default enum value if unset, yields "B".
        Return If(PARAMETRO_CONDICION_IVA_CLIENTE = mTiposGeneral.TiposCondicionIVAClientesENUM.TIPO_1_Responsable_Inscripto, "A", "B")
    End Function

    Function TIVA() As String
        Return oTIPOS_CONDICION_IVA_CLIENTE.SELECT_DESCRIPCION_CORTA(PARAMETRO_CONDICION_IVA_CLIENTE)
    End Function

    Function GRIVA() As Decimal
        Dim gravado = New Decimal
        For Each item As DataRow In PARAMETRO_DATATABLE_VENTAS_FACTURAS_ITEMS.Rows
            gravado += (CDec(item("IMPORTE_GRAVADO")) * PARAMETRO_SIGNO)
        Next
        Return gravado
    End Function

    ''' <summary>
    ''' Matching is exact Decimal equality, so a row stored as 10.50 matches an argument of 10.5 but
    ''' 10.49 does not.
    ''' </summary>
    Function GRIVA(ByVal porcentaje_iva As Decimal) As Decimal
        Dim gravado = New Decimal
        For Each item As DataRow In PARAMETRO_DATATABLE_VENTAS_FACTURAS_ITEMS.Rows
            If CDec(item("PORCENTAJE_IVA")) = porcentaje_iva Then
                gravado += (CDec(item("IMPORTE_GRAVADO")) * PARAMETRO_SIGNO)
            End If
        Next
        Return gravado
    End Function

    ''' <summary>
    ''' Like GRIVA(porcentaje_iva), but a matching row only counts when its item's family has
    ''' PERCEPCION_5329 set, found through two lookups on a connection opened for that row.
    ''' </summary>
    Function GP5329(ByVal porcentaje_iva As Decimal) As Decimal
        Dim gravado As Decimal = 0
        For Each item As DataRow In PARAMETRO_DATATABLE_VENTAS_FACTURAS_ITEMS.Rows
            If CDec(item("PORCENTAJE_IVA")) = porcentaje_iva Then
                Dim codigo_familia As Integer
                Dim esta_gravado_en_5329 As Boolean
                Using UN_SQL_CONNECTIONS As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    UN_SQL_CONNECTIONS.Open()
                    Using UN_SQL_QUERY As New SqlClient.SqlCommand("SELECT CODIGO_FAMILIA FROM TABLA_ITEMS_VENTA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", UN_SQL_CONNECTIONS)
                        UN_SQL_QUERY.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                        UN_SQL_QUERY.Parameters.AddWithValue("@CODIGO", item("CODIGO").ToString())
                        ' CInt of Nothing gives 0, so an item code with no row looks up family 0;
                        ' a DBNull value throws InvalidCastException.
                        codigo_familia = CInt(UN_SQL_QUERY.ExecuteScalar())
                    End Using
                    Using UN_SQL_QUERY As New SqlClient.SqlCommand("SELECT PERCEPCION_5329 FROM TABLA_FAMILIAS_ITEMS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", UN_SQL_CONNECTIONS)
                        UN_SQL_QUERY.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                        UN_SQL_QUERY.Parameters.AddWithValue("@CODIGO", codigo_familia)
                        ' CBool of Nothing gives False, so a missing family leaves the row out of
                        ' the total.
                        esta_gravado_en_5329 = CBool(UN_SQL_QUERY.ExecuteScalar())
                    End Using
                End Using
                If esta_gravado_en_5329 = True Then
                    gravado += (CDec(item("IMPORTE_GRAVADO")) * PARAMETRO_SIGNO)
                End If
            End If
        Next
        Return gravado
    End Function

    Function NGIVA() As Decimal
        Dim no_gravado = New Decimal
        For Each item As DataRow In PARAMETRO_DATATABLE_VENTAS_FACTURAS_ITEMS.Rows
            no_gravado += (CDec(item("IMPORTE_NO_GRAVADO")) * PARAMETRO_SIGNO)
        Next
        Return no_gravado
    End Function

    Function NETO() As Decimal
        Dim total_neto = New Decimal
        For Each item As DataRow In PARAMETRO_DATATABLE_VENTAS_FACTURAS_ITEMS.Rows
            ' Per row, gravado + exento + no gravado; e.g. 100 + 20 + 5 with PARAMETRO_SIGNO -1
            ' adds -125.
            total_neto += ((CDec(item("IMPORTE_GRAVADO")) + CDec(item("IMPORTE_EXENTO")) + CDec(item("IMPORTE_NO_GRAVADO"))) * PARAMETRO_SIGNO)
        Next
        Return total_neto
    End Function

    Function BIBA() As Decimal
        Dim total_biba = New Decimal
        For Each item As DataRow In PARAMETRO_DATATABLE_VENTAS_FACTURAS_ITEMS.Rows
            ' Extends the NETO row sum with the internal, ICLYGN and TH tax columns but leaves
            ' IMPORTE_IVA out.
            total_biba += ((CDec(item("IMPORTE_GRAVADO")) + CDec(item("IMPORTE_EXENTO")) + CDec(item("IMPORTE_NO_GRAVADO")) + CDec(item("IMPORTE_IMPUESTOS_INTERNOS")) + CDec(item("IMPORTE_IMPUESTO_ICLYGN")) + CDec(item("IMPORTE_IMPUESTO_TH"))) * PARAMETRO_SIGNO)
        Next
        Return total_biba
    End Function

    Function BIBB() As Decimal
        Dim total_bibb = New Decimal
        For Each item As DataRow In PARAMETRO_DATATABLE_VENTAS_FACTURAS_ITEMS.Rows
            ' Same as BIBA plus IMPORTE_IVA; e.g. NETO part 125, IVA 21, other taxes 4 gives 150
            ' against BIBA's 129.
            total_bibb += ((CDec(item("IMPORTE_GRAVADO")) + CDec(item("IMPORTE_EXENTO")) + CDec(item("IMPORTE_NO_GRAVADO")) +
                CDec(item("IMPORTE_IVA")) + CDec(item("IMPORTE_IMPUESTOS_INTERNOS")) + CDec(item("IMPORTE_IMPUESTO_ICLYGN")) + CDec(item("IMPORTE_IMPUESTO_TH"))) * PARAMETRO_SIGNO)
        Next
        Return total_bibb
    End Function

    Function NEAC(ByVal codigo_actividad As Long) As Decimal
        Dim total_neac = New Decimal
        For Each item As DataRow In PARAMETRO_DATATABLE_VENTAS_FACTURAS_ITEMS.Rows
            ' Compared as text: code 123 matches a cell reading "123" but not "0123" or "123 ".
            If item("CODIGO_ACTIVIDAD").ToString = codigo_actividad.ToString.Trim Then
                total_neac += ((CDec(item("IMPORTE_GRAVADO")) + CDec(item("IMPORTE_EXENTO")) + CDec(item("IMPORTE_NO_GRAVADO"))) * PARAMETRO_SIGNO)
            End If
        Next
        Return total_neac
    End Function

    Function EXIVA() As Decimal
        Dim exento = New Decimal
        For Each item As DataRow In PARAMETRO_DATATABLE_VENTAS_FACTURAS_ITEMS.Rows
            exento += (CDec(item("IMPORTE_EXENTO")) * PARAMETRO_SIGNO)
        Next
        Return exento
    End Function

    Function IVA() As Decimal
        Dim total_iva = New Decimal
        For Each item As DataRow In PARAMETRO_DATATABLE_VENTAS_FACTURAS_ITEMS.Rows
            total_iva += (CDec(item("IMPORTE_IVA")) * PARAMETRO_SIGNO)
        Next
        Return total_iva
    End Function

    Function IVA(ByVal porcentaje_iva As Single) As Decimal
        Dim total_iva = New Decimal
        For Each item As DataRow In PARAMETRO_DATATABLE_VENTAS_FACTURAS_ITEMS.Rows
            ' Both sides are converted to Single before comparing, unlike GRIVA's Decimal
            ' comparison, so equality follows Single rounding of the stored percentage and the
            ' argument.
            If CSng(item("PORCENTAJE_IVA")) = porcentaje_iva Then
                total_iva += (CDec(item("IMPORTE_IVA")) * PARAMETRO_SIGNO)
            End If
        Next
        Return total_iva
    End Function

    Function IMPINT() As Decimal
        Dim impuestos_internos = New Decimal
        For Each item As DataRow In PARAMETRO_DATATABLE_VENTAS_FACTURAS_ITEMS.Rows
            impuestos_internos += (CDec(item("IMPORTE_IMPUESTOS_INTERNOS")) * PARAMETRO_SIGNO)
        Next
        Return impuestos_internos
    End Function

    Function ICLYGN() As Decimal
        Dim impuestos_iclygn = New Decimal
        For Each item As DataRow In PARAMETRO_DATATABLE_VENTAS_FACTURAS_ITEMS.Rows
            impuestos_iclygn += (CDec(item("IMPORTE_IMPUESTO_ICLYGN")) * PARAMETRO_SIGNO)
        Next
        Return impuestos_iclygn
    End Function

    Function TH() As Decimal
        Dim impuesto_th = New Decimal
        For Each item As DataRow In PARAMETRO_DATATABLE_VENTAS_FACTURAS_ITEMS.Rows
            impuesto_th += (CDec(item("IMPORTE_IMPUESTO_TH")) * PARAMETRO_SIGNO)
        Next
        Return impuesto_th
    End Function

    Function SUBTOTAL() As Decimal
        Dim total_subtotal = New Decimal
        For Each item As DataRow In PARAMETRO_DATATABLE_VENTAS_FACTURAS_ITEMS.Rows
            ' The lowercase column name still resolves to a differently cased column, since
            ' DataRow lookup by name falls back to a case-insensitive match when no exact one
            ' exists.
            total_subtotal += (CDec(item("importe_total")) * PARAMETRO_SIGNO)
        Next
        Return total_subtotal
    End Function

    Function PORCDTO() As Decimal
        'Retorno el descuento en porcentaje (10%)
        Return PARAMETRO_PORCENTAJE_DESCUENTO
    End Function

    Function MIPEIB() As Decimal
        ' Read fresh from the constants table on each call; nothing here caches it.
        Return oTABLA_CONSTANTES.SELECT_PERCEPCION_IIBB_MISIONES_IMPORTE_MINIMO()
    End Function

#End Region

End Module
