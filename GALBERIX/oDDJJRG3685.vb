' Builds four fixed-width text files for a monthly sales and purchases VAT information regime:
' sales vouchers, sales VAT rates, purchase vouchers and purchase VAT rates. GRABAR_ARCHIVOS_TXT
' drives the run. It fills four shared typed DataTables from SQL Server queries, and then
' GrabarArchivosSalida turns each table row into one text line. Each rate table is built from the
' voucher rows already generated, not from a fresh list of vouchers, so sales vouchers must be
' generated before sales rates and purchase vouchers before purchase rates. The shared RENGLON
' counter numbers the voucher rows, and each rate row copies the number of its voucher, which
' links the two levels.
Option Strict Off
Option Explicit On

Imports Fenix_Datos_GT.mTiposGeneral
Imports System.Data
Imports System.Data.SqlClient
Imports GALBERIX.DataSetREGINFO_VENTAS_3685
Imports GALBERIX.DataSetREGINFO_COMPRAS_3685

Public Class oDDJJRG3685
    ''' <summary>
    ''' Running line number shared by all generators. It is reset to 0 only at the start of
    ''' GenerarREGINFO_CV_VENTAS_CBTE, so sales vouchers, consumer tickets and purchase vouchers get
    ''' one continuous sequence, and rate rows copy the number of the voucher they belong to.
    ''' </summary>
    Private Shared RENGLON As Integer
    ''' <summary>
    ''' These result tables are Public and Shared, so they keep their rows after a run and other
    ''' code can read the last generated month. Each generator clears its own table before filling
    ''' it.
    ''' </summary>
    Public Shared dtREGINFO_CV_VENTAS_CBTE As New DataSetREGINFO_VENTAS_3685.REGINFO_CV_VENTAS_CBTEDataTable
    Public Shared dtREGINFO_CV_VENTAS_ALICUOTAS As New DataSetREGINFO_VENTAS_3685.REGINFO_CV_VENTAS_ALICUOTASDataTable
    Public Shared dtREGINFO_CV_COMPRAS_CBTE As New DataSetREGINFO_COMPRAS_3685.REGINFO_CV_COMPRAS_CBTEDataTable
    Public Shared dtREGINFO_CV_COMPRAS_ALICUOTAS As New DataSetREGINFO_COMPRAS_3685.REGINFO_CV_COMPRAS_ALICUOTASDataTable
    ''' <summary>
    ''' Chooses the output file names. The value "LIBRO IVA" switches the four NOMBRE_ARCHIVO
    ''' functions to the LIBRO_IVA_DIGITAL names; any other value, including this default, keeps the
    ''' REGINFO_CV names.
    ''' </summary>
    Public Shared PARAMETRO_RG As String = "RG 3685"

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Runs the generators in the order the rate steps need and then writes the files into
    ''' CarpetaDestino. Only a failure in the sales voucher step stops the run. Failures in later
    ''' steps are shown to the user and the run goes on, so files may be written from tables that
    ''' are empty or hold only part of the month.
    ''' </summary>
    Public Shared Sub GRABAR_ARCHIVOS_TXT(ByVal anio As Int16, ByVal mes As Int16, ByVal CarpetaDestino As String)

        Try
            ' This step also appends the consumer-final ticket summaries. A failure anywhere in it
            ' returns at once, because the sales rate step reads these rows.
            GenerarREGINFO_CV_VENTAS_CBTE(anio, mes)
        Catch ex As Exception
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarExepcion("Error durante el proceso de comprobantes de ventas (REGINFO_CV_VENTAS_CBTE)", "Grabar archivo TXT de Regimen de información", ex, "")
            Return
        End Try

        Try
            GenerarREGINFO_CV_VENTAS_ALICUOTAS(anio, mes)
        Catch ex As Exception
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarExepcion("Error durante el proceso de comprobantes de ventas (REGINFO_CV_VENTAS_ALICUOTAS)", "Grabar archivo TXT de Regimen de información", ex, "")
        End Try

        Try
            GenerarREGINFO_CV_COMPRAS_CBTE(anio, mes)
        Catch ex As Exception
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarExepcion("Error durante el proceso de comprobantes de ventas (REGINFO_CV_COMPRAS_CBTE)", "Grabar archivo TXT de Regimen de información", ex, "")
        End Try

        Try
            ' Takes no period. It works only from the purchase voucher rows generated just before,
            ' so if that step failed it uses whatever rows dtREGINFO_CV_COMPRAS_CBTE holds at that
            ' moment.
            GenerarREGINFO_CV_COMPRAS_ALICUOTAS()
        Catch ex As Exception
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarExepcion("Error durante el proceso de comprobantes de ventas (REGINFO_CV_COMPRS_ALICUOTAS)", "Grabar archivo TXT de Regimen de información", ex, "")
        End Try

        Try
            ' Writing runs even when some generation step failed, using the tables as they stand.
            ' A failure while writing can leave the file in progress incomplete.
            GrabarArchivosSalida(CarpetaDestino)
        Catch ex As Exception
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarExepcion("Error al grabar el archivo.", "DDJJ - AFIP Regimen informativo RG 3685", ex, "")
        End Try

    End Sub

    ''' <summary>
    ''' Summarises type 38 tickets as one voucher row per date and point of sale, instead of one row
    ''' per ticket. A first query lists the distinct FECHA and NUMERO1 pairs of the month. For each
    ''' pair, an aggregate query gives the first and last ticket numbers and the summed amounts, and
    ''' item queries give the operation code and the number of distinct VAT rates. It is called at
    ''' the end of GenerarREGINFO_CV_VENTAS_CBTE, so its rows continue that RENGLON sequence.
    ''' </summary>
    Private Shared Sub GenerarREGINFO_CV_VENTAS_CBTE_TIQUES_CONSUMIDOR_FINAL(ByVal anio As Int16, ByVal mes As Int16)

        Dim sql As String
        Dim dt As New DataTable

        ' Amounts come from the oVENTAS_FACTURAS.get_SQL subquery built with TIPO_AL_DOLAR
        ' conversion. Grouping gives one row per distinct FECHA value and point of sale, and the
        ' ORDER BY makes RENGLON follow date first and then point of sale.
        sql = "SELECT VENTAS_FACTURAS.FECHA, VENTAS_FACTURAS.NUMERO1 FROM (" & Fenix_Datos_GT.oVENTAS_FACTURAS.get_SQL(TiposConversionMonetariaENUM.TIPO_AL_DOLAR) & ") AS VENTAS_FACTURAS WHERE VENTAS_FACTURAS.REGISTRO_CUIT = " & Fenix_Datos_GT.mDB.REGISTRO_CUIT & " AND VENTAS_FACTURAS.TIPO_COMPROBANTE = " & 38 & " AND YEAR(VENTAS_FACTURAS.FECHA)= " & anio & " AND MONTH(VENTAS_FACTURAS.FECHA) = " & mes & " GROUP BY VENTAS_FACTURAS.FECHA, VENTAS_FACTURAS.NUMERO1 ORDER BY VENTAS_FACTURAS.FECHA, VENTAS_FACTURAS.NUMERO1"

        Using cn As New SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER)
            cn.Open()

            Using da As New SqlDataAdapter(sql, Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER)
                da.Fill(dt)
            End Using

            For Each row As DataRow In dt.Rows

                Dim IVAS_OPERACION As New DataSetREGINFO_VENTAS_3685.IVAS_OPERACIONDataTable
                Dim dtIVA = New DataTable
                Dim Total_ventas_tiques As Decimal
                Dim Diferencia_redondeo As Decimal

                Dim dr As DataRow
                Dim drREGINFO_CV_VENTAS_CBTE As REGINFO_CV_VENTAS_CBTERow

                drREGINFO_CV_VENTAS_CBTE = dtREGINFO_CV_VENTAS_CBTE.NewREGINFO_CV_VENTAS_CBTERow

                ' FECHA, type 38 and the point of sale come from the grouping row. Every other
                ' field is set, and the row is added, only inside the count check below.
                drREGINFO_CV_VENTAS_CBTE.FECHA = CDate(row("FECHA"))

                drREGINFO_CV_VENTAS_CBTE.TIPO_COMPROBANTE_GT = 38
                drREGINFO_CV_VENTAS_CBTE.CODIGO_COMPROBANTE_AFIP = Fenix_Datos_GT.oTIPOS_COMPROBANTE.SELECT_TIPO_AFIP(38)
                drREGINFO_CV_VENTAS_CBTE.PUNTO_VENTA = CShort(row("NUMERO1"))

                'VALIDAR MINIMO Y MAXIMO 
                sql = "SELECT COUNT(*) AS CANTIDAD_REGISTROS, MIN(VENTAS_FACTURAS.NUMERO2) AS PRIMER_NUMERO2, MAX(VENTAS_FACTURAS.NUMERO2) AS ULTIMO_NUMERO2, SUM(IMPORTE_TOTAL) AS IMPORTE_TOTAL, SUM(IMPORTE_GRAVADO) AS IMPORTE_GRAVADO, SUM(IMPORTE_NO_GRAVADO) AS IMPORTE_NO_GRAVADO, SUM(IMPORTE_EXENTO) AS IMPORTE_EXENTO, SUM(IMPORTE_IMPUESTOS_INTERNOS) AS IMPORTE_IMPUESTOS_INTERNOS, SUM(IMPORTE_IMPUESTO_ICLYGN) AS IMPORTE_IMPUESTO_ICLYGN, SUM(IMPORTE_IMPUESTO_TH) AS IMPORTE_IMPUESTO_TH, SUM(IMPORTE_TASA_FORESTAL) AS IMPORTE_TASA_FORESTAL, SUM(IMPORTE_OTROS_TRIBUTOS) AS IMPORTE_OTROS_TRIBUTOS, SUM(IMPORTE_IVA) AS IMPORTE_IVA, SUM(REDONDEO_CONTABLE) AS REDONDEO_CONTABLE FROM (" & Fenix_Datos_GT.oVENTAS_FACTURAS.get_SQL(TiposConversionMonetariaENUM.TIPO_AL_DOLAR) & ") AS VENTAS_FACTURAS WHERE VENTAS_FACTURAS.REGISTRO_CUIT = " & Fenix_Datos_GT.mDB.REGISTRO_CUIT & " AND VENTAS_FACTURAS.TIPO_COMPROBANTE = " & 38 & " AND YEAR(VENTAS_FACTURAS.FECHA) = " & CDate(row("FECHA")).Year & " AND MONTH(VENTAS_FACTURAS.FECHA) = " & CDate(row("FECHA")).Month & " AND DAY(VENTAS_FACTURAS.FECHA) = " & CDate(row("FECHA")).Day & " AND VENTAS_FACTURAS.NUMERO1 = " & row("NUMERO1").ToString

                ' The aggregate query just built has no GROUP BY, so it always returns exactly one
                ' row and Rows(0) exists. The day is matched by YEAR, MONTH and DAY of the
                ' grouping date, so it covers every ticket of that calendar day at that point of
                ' sale.
                Dim dtFactura As New DataTable
                Using da As New SqlDataAdapter(sql, Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER)
                    da.Fill(dtFactura)
                End Using

                ' A zero count means no ticket matched, and then MIN, MAX and the sums are NULL.
                ' Skipping the block avoids converting those NULLs and leaves this voucher row
                ' unadded.
                If CInt(dtFactura.Rows(0)("CANTIDAD_REGISTROS")) > 0 Then

                    dr = dtFactura.Rows(0)

                    ' Example: tickets 150 to 162 issued at one point of sale on one day give
                    ' NUMERO 150 and NUMERO_HASTA 162 on a single line.
                    drREGINFO_CV_VENTAS_CBTE.NUMERO = CInt(dr("PRIMER_NUMERO2"))
                    drREGINFO_CV_VENTAS_CBTE.NUMERO_HASTA = CInt(dr("ULTIMO_NUMERO2"))

                    ' The buyer is always the generic consumer: document type 99 mapped through
                    ' SELECT_TIPO_AFIP, an empty document number (written later as twenty zeros)
                    ' and a fixed name.
                    drREGINFO_CV_VENTAS_CBTE.TIPO_DOCUMENTO_GT = 99
                    drREGINFO_CV_VENTAS_CBTE.CODIGO_DOCUMENTO_AFIP = Fenix_Datos_GT.oTIPOS_DOCUMENTO.SELECT_TIPO_AFIP(99)
                    drREGINFO_CV_VENTAS_CBTE.NUMERO_DOCUMENTO = ""
                    drREGINFO_CV_VENTAS_CBTE.NOMBRE = "CONSUMIDOR FINAL"

                    drREGINFO_CV_VENTAS_CBTE.IMPORTE_TOTAL = CDec(dr("IMPORTE_TOTAL"))

                    drREGINFO_CV_VENTAS_CBTE.IMPORTE_CONCEPTOS_NO_GRAVADOS = CDec(dr("IMPORTE_NO_GRAVADO"))

                    drREGINFO_CV_VENTAS_CBTE.PERCEPCION_NO_CATEGORIAZADOS = 0
                    drREGINFO_CV_VENTAS_CBTE.PERCEPCION_IMPUESTO_NACIONAL = 0
                    drREGINFO_CV_VENTAS_CBTE.IMPORTE_EXENTO = CDec(dr("IMPORTE_EXENTO"))
                    drREGINFO_CV_VENTAS_CBTE.PERCEPCION_INGRESOS_BRUTOS = 0
                    drREGINFO_CV_VENTAS_CBTE.PERCEPCION_IMPUESTO_MUNICIPAL = 0

                    ' Internal taxes merge three source columns, and OTROS_TRIBUTOS merges
                    ' IMPORTE_OTROS_TRIBUTOS with IMPORTE_TASA_FORESTAL, the same grouping the
                    ' invoice path uses. Ticket amounts are reported in pesos at rate 1 and are
                    ' not multiplied by any sign.
                    drREGINFO_CV_VENTAS_CBTE.IMPUESTOS_INTERNOS = CDec(dr("IMPORTE_IMPUESTOS_INTERNOS")) + CDec(dr("IMPORTE_IMPUESTO_ICLYGN")) + CDec(dr("IMPORTE_IMPUESTO_TH"))

                    drREGINFO_CV_VENTAS_CBTE.OTROS_TRIBUTOS = CDec(dr("IMPORTE_OTROS_TRIBUTOS")) + CDec(dr("IMPORTE_TASA_FORESTAL"))

                    drREGINFO_CV_VENTAS_CBTE.CODIGO_MONEDA = "PES"
                    drREGINFO_CV_VENTAS_CBTE.TIPO_CAMBIO = 1
                    drREGINFO_CV_VENTAS_CBTE.CANTIDAD_ALICUITAS_IVA = 0
                    ' Nothing leaves the Date at its default value, which GrabarArchivosSalida
                    ' treats as no due date.
                    drREGINFO_CV_VENTAS_CBTE.FECHA_VENCIMIENTO_PAGO = Nothing
                    drREGINFO_CV_VENTAS_CBTE.IMPORTE_GRAVADO = CDec(dr("IMPORTE_GRAVADO"))
                    drREGINFO_CV_VENTAS_CBTE.IMPORTE_IVA = CDec(dr("IMPORTE_IVA"))
                    drREGINFO_CV_VENTAS_CBTE.REDONDEO_CONTABLE = CDec(dr("REDONDEO_CONTABLE"))

                    'SI SE USAN VARIOS TIPOS DE IVA, RECORRER Y ASIGNAR IVA A LA OPERACION
                    sql = "SELECT VENTAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA FROM VENTAS_FACTURAS_ITEMS INNER JOIN VENTAS_FACTURAS ON VENTAS_FACTURAS.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND VENTAS_FACTURAS.NUMERO_LOCAL = VENTAS_FACTURAS_ITEMS.NUMERO_LOCAL AND VENTAS_FACTURAS.REGISTRO = VENTAS_FACTURAS_ITEMS.REGISTRO WHERE VENTAS_FACTURAS.REGISTRO_CUIT = " & Fenix_Datos_GT.mDB.REGISTRO_CUIT & " AND VENTAS_FACTURAS.TIPO_COMPROBANTE = " & 38 & " AND YEAR(VENTAS_FACTURAS.FECHA) = " & CDate(row("FECHA")).Year & " AND MONTH(VENTAS_FACTURAS.FECHA) = " & CDate(row("FECHA")).Month & " AND DAY(VENTAS_FACTURAS.FECHA) = " & CDate(row("FECHA")).Day & " AND VENTAS_FACTURAS.NUMERO1 = " & row("NUMERO1").ToString & " GROUP BY VENTAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA"

                    ' Runs on the open connection cn. The grouped item types of the day's tickets
                    ' decide the operation code below.
                    Using daIva As New SqlDataAdapter(sql, cn)
                        daIva.Fill(dtIVA)
                    End Using

                    ' A single space is the default code. It stays when no special VAT type
                    ' appears, and also when the day's tickets have no item rows.
                    drREGINFO_CV_VENTAS_CBTE.CODIGO_OPERACION = " "

                    For i As Integer = 0 To dtIVA.Rows.Count - 1
                        Dim dr_OPERACION_IVA As DataSetREGINFO_VENTAS_3685.IVAS_OPERACIONRow
                        dr_OPERACION_IVA = IVAS_OPERACION.NewIVAS_OPERACIONRow
                        dr_OPERACION_IVA.TIPO = CByte(dtIVA.Rows(i).Item("TIPO_PORCENTAJE_IVA"))
                        IVAS_OPERACION.AddIVAS_OPERACIONRow(dr_OPERACION_IVA)

                        ' The first item type that is exempt, not taxed, perception or not
                        ' informed sets the code and ends the loop; other types leave the code
                        ' unchanged and the loop goes on. The grouped query has no ORDER BY, so
                        ' its row order decides which code wins when several special types appear.
                        ' Here SIN_INFORMAR maps to "E", while the purchase path maps it to "A".
                        Select Case dr_OPERACION_IVA.TIPO

                            Case TiposPorcentajeIvaENUM.EXENTO
                                drREGINFO_CV_VENTAS_CBTE.CODIGO_OPERACION = "E"
                                Exit For
                            Case TiposPorcentajeIvaENUM.NO_GRAVADO
                                drREGINFO_CV_VENTAS_CBTE.CODIGO_OPERACION = "N"
                                Exit For
                            Case TiposPorcentajeIvaENUM.PERCEPCION
                                drREGINFO_CV_VENTAS_CBTE.CODIGO_OPERACION = "A"
                                Exit For
                            Case TiposPorcentajeIvaENUM.SIN_INFORMAR
                                drREGINFO_CV_VENTAS_CBTE.CODIGO_OPERACION = "E"
                                Exit For
                        End Select
                    Next

                    ' Counts distinct PORCENTAJE_IVA values rather than TIPO_PORCENTAJE_IVA, so
                    ' two types with the same percentage count once.
                    sql = "SELECT COUNT(DISTINCT VENTAS_FACTURAS_ITEMS.PORCENTAJE_IVA) FROM VENTAS_FACTURAS_ITEMS INNER JOIN VENTAS_FACTURAS ON VENTAS_FACTURAS.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND VENTAS_FACTURAS.NUMERO_LOCAL = VENTAS_FACTURAS_ITEMS.NUMERO_LOCAL AND VENTAS_FACTURAS.REGISTRO = VENTAS_FACTURAS_ITEMS.REGISTRO WHERE VENTAS_FACTURAS.REGISTRO_CUIT = " & Fenix_Datos_GT.mDB.REGISTRO_CUIT & " AND VENTAS_FACTURAS.TIPO_COMPROBANTE = " & 38 & " AND YEAR(VENTAS_FACTURAS.FECHA) = " & CDate(row("FECHA")).Year & " AND MONTH(VENTAS_FACTURAS.FECHA) = " & CDate(row("FECHA")).Month & " AND DAY(VENTAS_FACTURAS.FECHA) = " & CDate(row("FECHA")).Day & " AND VENTAS_FACTURAS.NUMERO1 = " & row("NUMERO1").ToString

                    Dim CANTIDAD_IVA As Integer
                    Using comando As New SqlCommand(sql, cn)
                        CANTIDAD_IVA = CInt(comando.ExecuteScalar())
                    End Using


                    ' CByte throws an OverflowException for a count above 255, and that aborts the
                    ' whole sales step through GRABAR_ARCHIVOS_TXT.
                    drREGINFO_CV_VENTAS_CBTE.CANTIDAD_ALICUITAS_IVA = CByte(CANTIDAD_IVA)


                    ' The counter is advanced only for rows that are actually added, so line
                    ' numbers stay consecutive.
                    RENGLON = RENGLON + 1
                    drREGINFO_CV_VENTAS_CBTE.RENGLON = RENGLON

                    dtREGINFO_CV_VENTAS_CBTE.AddREGINFO_CV_VENTAS_CBTERow(drREGINFO_CV_VENTAS_CBTE)

                    ' Adds up every reported component except REDONDEO_CONTABLE, to compare the
                    ' sum with the total.
                    Total_ventas_tiques = drREGINFO_CV_VENTAS_CBTE.IMPORTE_CONCEPTOS_NO_GRAVADOS + drREGINFO_CV_VENTAS_CBTE.PERCEPCION_NO_CATEGORIAZADOS + drREGINFO_CV_VENTAS_CBTE.PERCEPCION_IMPUESTO_NACIONAL + drREGINFO_CV_VENTAS_CBTE.IMPORTE_EXENTO + drREGINFO_CV_VENTAS_CBTE.PERCEPCION_INGRESOS_BRUTOS + drREGINFO_CV_VENTAS_CBTE.PERCEPCION_IMPUESTO_MUNICIPAL + drREGINFO_CV_VENTAS_CBTE.IMPUESTOS_INTERNOS + drREGINFO_CV_VENTAS_CBTE.OTROS_TRIBUTOS + drREGINFO_CV_VENTAS_CBTE.IMPORTE_GRAVADO + drREGINFO_CV_VENTAS_CBTE.IMPORTE_IVA


                    ' Any gap between the total and its components is moved into OTROS_TRIBUTOS so
                    ' the line adds up. Example: a total of 1000.00 with components summing to
                    ' 999.98 gives a difference of 0.02, and OTROS_TRIBUTOS rises by 0.02; a
                    ' negative gap lowers it. The row is already in the table, so the change lands
                    ' on the stored row.
                    Diferencia_redondeo = drREGINFO_CV_VENTAS_CBTE.IMPORTE_TOTAL - Total_ventas_tiques

                    drREGINFO_CV_VENTAS_CBTE.OTROS_TRIBUTOS = drREGINFO_CV_VENTAS_CBTE.OTROS_TRIBUTOS + Diferencia_redondeo

                End If

            Next


        End Using
    End Sub
    ''' <summary>
    ''' Fills dtREGINFO_CV_VENTAS_CBTE with one row per issued sales voucher of the month, then
    ''' appends the ticket summaries. Each source row is the first sheet of a voucher that is not
    ''' cancelled and is not of type 1001 or 38. Amounts are multiplied by the voucher type's sign.
    ''' Item queries over all sheets of the voucher supply the operation code and the count of
    ''' distinct VAT rates.
    ''' </summary>
    Private Shared Sub GenerarREGINFO_CV_VENTAS_CBTE(ByVal anio As Int16, ByVal mes As Int16)

        ' Resetting here starts the numbering for the whole run. Purchase vouchers later continue
        ' from where the sales and ticket rows end.
        RENGLON = 0
        dtREGINFO_CV_VENTAS_CBTE.Rows.Clear()

        Dim sql As String
        Dim dt As New DataTable

        ' HOJA = 1 keeps only the first sheet of multi-sheet vouchers, so each voucher appears
        ' once. Its other sheets are reached through REGISTRO_PRIMER_EJEMPLAR in the item queries.
        ' Type 38 is left out here because the ticket summary adds it.
        sql = Fenix_Datos_GT.oVENTAS_FACTURAS.get_SQL(TiposConversionMonetariaENUM.TIPO_AL_DOLAR) & " WHERE VENTAS_FACTURAS.TIPO_COMPROBANTE <> 1001 AND VENTAS_FACTURAS.TIPO_COMPROBANTE <> 38 AND VENTAS_FACTURAS.REGISTRO_CUIT = " & Fenix_Datos_GT.mDB.REGISTRO_CUIT & " AND YEAR(VENTAS_FACTURAS.FECHA)= " & anio & " AND MONTH(VENTAS_FACTURAS.FECHA) = " & mes & " AND VENTAS_FACTURAS.ANULADO = 0 AND VENTAS_FACTURAS.HOJA = 1 ORDER BY VENTAS_FACTURAS.FECHA, VENTAS_FACTURAS.NUMERO1, VENTAS_FACTURAS.TIPO_COMPROBANTE, VENTAS_FACTURAS.NUMERO2"

        Using cn As New SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER)
            cn.Open()

            Using da As New SqlDataAdapter(sql, cn)
                da.Fill(dt)
            End Using

            For Each row As DataRow In dt.Rows


                Dim TIPO_COMPROBANTE_GT As Int16
                TIPO_COMPROBANTE_GT = CShort(row("TIPO_COMPROBANTE"))
                Dim TIPO_COMPROBANTE_AFIP As Int16
                TIPO_COMPROBANTE_AFIP = Fenix_Datos_GT.oTIPOS_COMPROBANTE.SELECT_TIPO_AFIP(CShort(row("TIPO_COMPROBANTE")))

                Dim PUNTO_VENTA As Int32
                PUNTO_VENTA = CInt(row("NUMERO1"))

                Dim NUMERO As Int32
                NUMERO = CInt(row("NUMERO2"))

                Dim CANTIDAD_IVA As Integer

                Dim dtIVA = New DataTable

                Dim SIGNO As Integer

                Dim drREGINFO_CV_VENTAS_CBTE As REGINFO_CV_VENTAS_CBTERow

                ' SELECT_SIGNO gives the multiplier applied to every amount of this voucher. If it
                ' returns -1, an IMPORTE_TOTAL of 500.00 is stored as -500.00, which
                ' DecimalFormateado later writes with a leading minus sign.
                SIGNO = Fenix_Datos_GT.oTIPOS_COMPROBANTE.SELECT_SIGNO(CInt(row("tipo_comprobante")))
                drREGINFO_CV_VENTAS_CBTE = dtREGINFO_CV_VENTAS_CBTE.NewREGINFO_CV_VENTAS_CBTERow

                ' NUMERO_LOCAL and REGISTRO identify the voucher in the item queries here and in
                ' GenerarREGINFO_CV_VENTAS_ALICUOTAS. CByte throws on a NUMERO_LOCAL above 255.
                drREGINFO_CV_VENTAS_CBTE.NUMERO_LOCAL = CByte(row("NUMERO_LOCAL"))
                drREGINFO_CV_VENTAS_CBTE.REGISTRO = CInt(row("REGISTRO"))
                drREGINFO_CV_VENTAS_CBTE.FECHA = CDate(row("fecha"))
                drREGINFO_CV_VENTAS_CBTE.TIPO_COMPROBANTE_GT = CShort(row("TIPO_COMPROBANTE"))
                drREGINFO_CV_VENTAS_CBTE.CODIGO_COMPROBANTE_AFIP = Fenix_Datos_GT.oTIPOS_COMPROBANTE.SELECT_TIPO_AFIP(CShort(row("TIPO_COMPROBANTE")))
                drREGINFO_CV_VENTAS_CBTE.PUNTO_VENTA = CShort(row("numero1"))
                drREGINFO_CV_VENTAS_CBTE.NUMERO = CInt(row("numero2"))
                ' NUMERO_HASTA comes from the numero2_hasta column, so a voucher that covers a
                ' range of numbers stays a single line.
                drREGINFO_CV_VENTAS_CBTE.NUMERO_HASTA = CInt(row("numero2_hasta"))

                drREGINFO_CV_VENTAS_CBTE.TIPO_DOCUMENTO_GT = CShort(row("TIPO_DOCUMENTO"))
                drREGINFO_CV_VENTAS_CBTE.CODIGO_DOCUMENTO_AFIP = Fenix_Datos_GT.oTIPOS_DOCUMENTO.SELECT_TIPO_AFIP(CInt(row("tipo_documento")))

                drREGINFO_CV_VENTAS_CBTE.NUMERO_DOCUMENTO = row("numero_documento").ToString
                drREGINFO_CV_VENTAS_CBTE.NOMBRE = row("nombre").ToString

                drREGINFO_CV_VENTAS_CBTE.IMPORTE_TOTAL = CDec(row("IMPORTE_TOTAL")) * SIGNO

                ''Las percepciones si no se carga tipo de operación, incluirlas en grav,exento o no grav, segun corresponda
                drREGINFO_CV_VENTAS_CBTE.IMPORTE_CONCEPTOS_NO_GRAVADOS = CDec(row("IMPORTE_NO_GRAVADO")) * SIGNO

                drREGINFO_CV_VENTAS_CBTE.PERCEPCION_NO_CATEGORIAZADOS = CDec(row("IMPORTE_PERCEPCION_IVA_NO_CATEGORIZADO")) * SIGNO
                drREGINFO_CV_VENTAS_CBTE.PERCEPCION_IMPUESTO_NACIONAL = CDec(row("IMPORTE_PERCEPCION_IVA")) * SIGNO
                drREGINFO_CV_VENTAS_CBTE.IMPORTE_EXENTO = CDec(row("IMPORTE_EXENTO")) * SIGNO
                drREGINFO_CV_VENTAS_CBTE.PERCEPCION_INGRESOS_BRUTOS = CDec(row("IMPORTE_PERCEPCION_IIBB")) * SIGNO
                drREGINFO_CV_VENTAS_CBTE.PERCEPCION_IMPUESTO_MUNICIPAL = CDec(row("IMPORTE_PERCEPCION_MUNICIPAL")) * SIGNO

                drREGINFO_CV_VENTAS_CBTE.IMPUESTOS_INTERNOS = (CDec(row("IMPORTE_IMPUESTOS_INTERNOS")) + CDec(row("IMPORTE_IMPUESTO_ICLYGN")) + CDec(row("IMPORTE_IMPUESTO_TH"))) * SIGNO

                drREGINFO_CV_VENTAS_CBTE.OTROS_TRIBUTOS = (CDec(row("IMPORTE_TASA_FORESTAL")) + CDec(row("IMPORTE_OTROS_TRIBUTOS"))) * SIGNO

                ' Unlike tickets, currency and exchange rate follow the voucher: the currency code
                ' is looked up by TIPO_MONEDA, and COTIZACION_MONEDA is copied as is.
                drREGINFO_CV_VENTAS_CBTE.CODIGO_MONEDA = Fenix_Datos_GT.oTIPOS_MONEDA.SELECT_CODIGO_AFIP(CByte(row("TIPO_MONEDA")))
                drREGINFO_CV_VENTAS_CBTE.TIPO_CAMBIO = CDec(row("COTIZACION_MONEDA"))
                drREGINFO_CV_VENTAS_CBTE.CANTIDAD_ALICUITAS_IVA = 0

                ' A NULL due date maps to Nothing, the default Date, which GrabarArchivosSalida
                ' detects when it writes the last field.
                If row("fecha_vence") IsNot DBNull.Value Then
                    drREGINFO_CV_VENTAS_CBTE.FECHA_VENCIMIENTO_PAGO = CDate(row("fecha_vence"))
                Else
                    drREGINFO_CV_VENTAS_CBTE.FECHA_VENCIMIENTO_PAGO = Nothing
                End If

                ' REDONDEO_CONTABLE is stored as read, without applying SIGNO.
                drREGINFO_CV_VENTAS_CBTE.REDONDEO_CONTABLE = CDec(row("REDONDEO_CONTABLE"))

                'SI SE USAN VARIOS TIPOS DE IVA, RECORRER Y ASIGNAR IVA A LA OPERACION
                If row("LETRA").ToString <> "C" Then
                    'si no discrimina iva, no hace falta ver el codigo de operaicon
                    'variar el tipo de operacion de acuerdo a los porcentajes ver cual toma, 
                    'SI ES 'NO GRAVADO' O 'EXENTO' PONER C/E, SI HAY PERCEPCIONES A NOSOTROS EN ESTE COMPROBANTE PONER E
                    Dim sql_porcentajes_iva As String
                    ' Items are matched through REGISTRO_PRIMER_EJEMPLAR, so the types from all
                    ' sheets of a multi-sheet voucher are gathered. Letter C vouchers skip this
                    ' query and keep an empty dtIVA.
                    sql_porcentajes_iva = "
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

                    ' This adapter opens its own connection from the connection string instead of
                    ' using cn. The parameters keep the values out of the SQL text.
                    Using da As New SqlDataAdapter(sql_porcentajes_iva, Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER)
                        da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
                        da.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", drREGINFO_CV_VENTAS_CBTE.NUMERO_LOCAL)
                        da.SelectCommand.Parameters.AddWithValue("@REGISTRO", drREGINFO_CV_VENTAS_CBTE.REGISTRO)
                        da.Fill(dtIVA)
                    End Using
                Else
                    'dtiva to clear para evitar el for each posterior
                    dtIVA.Rows.Clear()
                End If

                ' The default code is a single space. Letter C vouchers end with it because dtIVA
                ' is empty, letter E vouchers always get "X", and all others take the first
                ' special type met in the loop.
                drREGINFO_CV_VENTAS_CBTE.CODIGO_OPERACION = " "
                Dim dr_OPERACION_IVA As DataSetREGINFO_VENTAS_3685.IVAS_OPERACIONRow

                Dim IVAS_OPERACION As New DataSetREGINFO_VENTAS_3685.IVAS_OPERACIONDataTable
                If row("LETRA").ToString <> "E" Then
                    For i As Integer = 0 To dtIVA.Rows.Count - 1
                        dr_OPERACION_IVA = IVAS_OPERACION.NewIVAS_OPERACIONRow
                        dr_OPERACION_IVA.TIPO = CByte(dtIVA.Rows(i).Item("TIPO_PORCENTAJE_IVA"))
                        IVAS_OPERACION.Rows.Add(dr_OPERACION_IVA)

                        ' Same order of precedence as the ticket path, except that SIN_INFORMAR is
                        ' not listed here, so such items leave the code as it is.
                        Select Case dr_OPERACION_IVA.TIPO

                            Case TiposPorcentajeIvaENUM.EXENTO
                                drREGINFO_CV_VENTAS_CBTE.CODIGO_OPERACION = "E"
                                Exit For
                            Case TiposPorcentajeIvaENUM.NO_GRAVADO
                                drREGINFO_CV_VENTAS_CBTE.CODIGO_OPERACION = "N"
                                Exit For
                            Case TiposPorcentajeIvaENUM.PERCEPCION
                                drREGINFO_CV_VENTAS_CBTE.CODIGO_OPERACION = "A"
                                Exit For

                        End Select
                    Next
                Else
                    'Comprobantes tipo E
                    drREGINFO_CV_VENTAS_CBTE.CODIGO_OPERACION = "X"
                End If

                Dim sqlCantidadIva As String
                ' Counts distinct rates among items on every sheet that belongs to this first-sheet invoice.
                sqlCantidadIva = "SELECT COUNT(DISTINCT VENTAS_FACTURAS_ITEMS.PORCENTAJE_IVA) 
                                 FROM VENTAS_FACTURAS_ITEMS 
                                 INNER JOIN VENTAS_FACTURAS ON 
                                 VENTAS_FACTURAS.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND 
                                 VENTAS_FACTURAS.NUMERO_LOCAL = VENTAS_FACTURAS_ITEMS.NUMERO_LOCAL AND 
                                 VENTAS_FACTURAS.REGISTRO = VENTAS_FACTURAS_ITEMS.REGISTRO 
                                 WHERE 
                                 VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT = @REGISTRO_CUIT AND 
                                 VENTAS_FACTURAS_ITEMS.NUMERO_LOCAL = @NUMERO_LOCAL AND 
                                 VENTAS_FACTURAS.REGISTRO_PRIMER_EJEMPLAR = @REGISTRO"

                ' Runs on the open connection cn for every voucher, including letter C and E ones,
                ' so their rate count still reflects their items. CByte below throws for a count
                ' above 255.
                Using comando As New SqlCommand(sqlCantidadIva, cn)
                    comando.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
                    comando.Parameters.AddWithValue("@NUMERO_LOCAL", drREGINFO_CV_VENTAS_CBTE.NUMERO_LOCAL)
                    comando.Parameters.AddWithValue("@REGISTRO", drREGINFO_CV_VENTAS_CBTE.REGISTRO)
                    CANTIDAD_IVA = CInt(comando.ExecuteScalar())
                End Using

                drREGINFO_CV_VENTAS_CBTE.CANTIDAD_ALICUITAS_IVA = CByte(CANTIDAD_IVA)

                ' The number is assigned just before Add, so RENGLON order equals insertion order,
                ' which the sort in the rate step relies on.
                RENGLON = RENGLON + 1
                drREGINFO_CV_VENTAS_CBTE.RENGLON = RENGLON

                dtREGINFO_CV_VENTAS_CBTE.AddREGINFO_CV_VENTAS_CBTERow(drREGINFO_CV_VENTAS_CBTE)

            Next

        End Using

        ' Ticket summaries are appended after all invoices, so their RENGLON values are higher
        ' than any invoice's.
        GenerarREGINFO_CV_VENTAS_CBTE_TIQUES_CONSUMIDOR_FINAL(anio, mes)

    End Sub


    ''' <summary>
    ''' Builds rate rows for the ticket summaries. For each type 38 voucher row, sorted by RENGLON,
    ''' it re-reads that day's tickets at that point of sale and adds one row per AFIP rate code.
    ''' Amounts are not multiplied by a sign, and each row copies the summary's RENGLON and first
    ''' ticket number.
    ''' </summary>
    Private Shared Sub GenerarREGINFO_CV_VENTAS_ALICUOTAS_TIQUES_CONSUMIDOR_FINAL(ByVal anio As Int16, ByVal mes As Int16)

        Dim ComprobantesVentas() As GALBERIX.DataSetREGINFO_VENTAS_3685.REGINFO_CV_VENTAS_CBTERow = dtREGINFO_CV_VENTAS_CBTE.Select("TIPO_COMPROBANTE_GT = " & CStr(38), "RENGLON")
        '' 38 TIQUES A CONSUMIDOR FINAL
        'SI SE USAN VARIOS TIPOS DE IVA, RECORRER Y ASIGNAR IVA A LA OPERACION
        Dim Sql As String

        For i As Integer = 0 To ComprobantesVentas.Count - 1
            Dim P_dr As DataSetREGINFO_VENTAS_3685.REGINFO_CV_VENTAS_CBTERow = ComprobantesVentas(i)
            ' This aggregate has no GROUP BY, so it always returns one row. Its count decides
            ' whether rate rows are built, and because of the INNER JOIN, tickets without items do
            ' not count.
            Sql = "SELECT COUNT(*) AS CANTIDAD_REGISTROS, " &
                 "MIN(VENTAS_FACTURAS.NUMERO2) AS PRIMER_NUMERO2, MAX(VENTAS_FACTURAS.NUMERO2) AS ULTIMO_NUMERO2, " &
                 "SUM(VENTAS_FACTURAS_ITEMS.IMPORTE_GRAVADO) AS SUMA_IMPORTE_GRAVADO, SUM(VENTAS_FACTURAS_ITEMS.IMPORTE_EXENTO) AS SUMA_IMPORTE_EXENTO, " &
                 "SUM(VENTAS_FACTURAS_ITEMS.IMPORTE_NO_GRAVADO) AS SUMA_IMPORTE_NO_GRAVADO, " &
                 "SUM(VENTAS_FACTURAS_ITEMS.IMPORTE_IVA) AS SUMA_IMPORTE_IVA, " &
                 "SUM(VENTAS_FACTURAS_ITEMS.IMPORTE_TOTAL) AS SUMA_IMPORTE_TOTAL " &
                 "FROM VENTAS_FACTURAS_ITEMS " &
                 "INNER JOIN VENTAS_FACTURAS ON " &
                 "VENTAS_FACTURAS.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND " &
                 "VENTAS_FACTURAS.NUMERO_LOCAL = VENTAS_FACTURAS_ITEMS.NUMERO_LOCAL AND " &
                 "VENTAS_FACTURAS.REGISTRO = VENTAS_FACTURAS_ITEMS.REGISTRO " &
                 "LEFT JOIN TIPOS_PORCENTAJE_IVA ON " &
                 "TIPOS_PORCENTAJE_IVA.TIPO = VENTAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA " &
                 "WHERE VENTAS_FACTURAS.REGISTRO_CUIT = " & Fenix_Datos_GT.mDB.REGISTRO_CUIT &
                 " AND VENTAS_FACTURAS.TIPO_COMPROBANTE = " & 38 &
                 " AND YEAR(VENTAS_FACTURAS.FECHA) = " & P_dr.FECHA.Year &
                 " AND MONTH(VENTAS_FACTURAS.FECHA) = " & P_dr.FECHA.Month &
                 " AND DAY(VENTAS_FACTURAS.FECHA) = " & P_dr.FECHA.Day &
                 " AND VENTAS_FACTURAS.NUMERO1 = " & P_dr.PUNTO_VENTA

            Dim dtVentas As New DataTable
            Using da As New SqlClient.SqlDataAdapter(Sql, Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER)
                da.Fill(dtVentas)
            End Using

            If CInt(dtVentas.Rows(0).Item("CANTIDAD_REGISTROS")) > 0 Then
                Dim drVenta As DataRow = dtVentas.Rows(0)
                Dim puntoVenta As Integer = P_dr.PUNTO_VENTA
                Dim NumeroFactura As Integer = P_dr.NUMERO

                Dim dtIVA As New DataTable
                ' Items with PORCENTAJE_IVA 0 are grouped under code 3 whatever their type; other
                ' items go under the TIPO_AFIP of their TIPOS_PORCENTAJE_IVA row. The LEFT JOIN
                ' gives a NULL code when the type has no row there, and CByte throws on that NULL.
                Sql = "SELECT " &
                    "CASE WHEN VENTAS_FACTURAS_ITEMS.PORCENTAJE_IVA <> 0 THEN TIPOS_PORCENTAJE_IVA.TIPO_AFIP ELSE " & CByte(3) & " END AS CODIGO_ALICUOTA_IVA, " &
                    "SUM(VENTAS_FACTURAS_ITEMS.IMPORTE_GRAVADO) AS SUMA_IMPORTE_GRAVADO, SUM(VENTAS_FACTURAS_ITEMS.IMPORTE_EXENTO) AS SUMA_IMPORTE_EXENTO, " &
                    "SUM(VENTAS_FACTURAS_ITEMS.IMPORTE_NO_GRAVADO) AS SUMA_IMPORTE_NO_GRAVADO, " &
                    "SUM(VENTAS_FACTURAS_ITEMS.IMPORTE_IVA) AS SUMA_IMPORTE_IVA, " &
                    "SUM(VENTAS_FACTURAS_ITEMS.IMPORTE_TOTAL) AS SUMA_IMPORTE_TOTAL " &
                    "FROM VENTAS_FACTURAS_ITEMS " &
                    "INNER JOIN VENTAS_FACTURAS ON " &
                    "VENTAS_FACTURAS.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND " &
                    "VENTAS_FACTURAS.NUMERO_LOCAL = VENTAS_FACTURAS_ITEMS.NUMERO_LOCAL AND " &
                    "VENTAS_FACTURAS.REGISTRO = VENTAS_FACTURAS_ITEMS.REGISTRO " &
                    "LEFT JOIN TIPOS_PORCENTAJE_IVA ON " &
                    "TIPOS_PORCENTAJE_IVA.TIPO = VENTAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA " &
                    "WHERE VENTAS_FACTURAS.REGISTRO_CUIT = " & Fenix_Datos_GT.mDB.REGISTRO_CUIT &
                    " AND VENTAS_FACTURAS.TIPO_COMPROBANTE = " & 38 &
                    " AND YEAR(VENTAS_FACTURAS.FECHA) = " & P_dr.FECHA.Year &
                    " AND MONTH(VENTAS_FACTURAS.FECHA) = " & P_dr.FECHA.Month &
                    " AND DAY(VENTAS_FACTURAS.FECHA) = " & P_dr.FECHA.Day &
                    " AND VENTAS_FACTURAS.NUMERO1 = " & P_dr.PUNTO_VENTA &
                    " GROUP BY CASE WHEN VENTAS_FACTURAS_ITEMS.PORCENTAJE_IVA <> 0 THEN TIPOS_PORCENTAJE_IVA.TIPO_AFIP ELSE " & CByte(3) & " END"

                Using da As New SqlClient.SqlDataAdapter(Sql, Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER)
                    da.Fill(dtIVA)
                End Using

                For j As Integer = 0 To dtIVA.Rows.Count - 1
                    Dim drAlicuotasIva As DataSetREGINFO_VENTAS_3685.REGINFO_CV_VENTAS_ALICUOTASRow = dtREGINFO_CV_VENTAS_ALICUOTAS.NewREGINFO_CV_VENTAS_ALICUOTASRow
                    drAlicuotasIva.TIPO_REGISTRO = "TIQUE"
                    drAlicuotasIva.TIPO_COMPROBANTE_GT = 38
                    drAlicuotasIva.CODIGO_COMPROBANTE_AFIP = Fenix_Datos_GT.oTIPOS_COMPROBANTE.SELECT_TIPO_AFIP(38)
                    drAlicuotasIva.PUNTO_VENTA = P_dr.PUNTO_VENTA
                    drAlicuotasIva.NUMERO_COMPROBANTE = P_dr.NUMERO

                    drAlicuotasIva.IMPORTE_NETO_GRAVADO = CDec(dtIVA.Rows(j).Item("SUMA_IMPORTE_GRAVADO"))
                    ' IMPUESTO_LIQUIDADO is passed through Redondeo with 2, while the net amount
                    ' is copied unchanged.
                    drAlicuotasIva.IMPUESTO_LIQUIDADO = Redondeo(CDec(dtIVA.Rows(j).Item("SUMA_IMPORTE_IVA")), 2)

                    drAlicuotasIva.CODIGO_ALICUOTA_IVA = CByte(dtIVA.Rows(j).Item("CODIGO_ALICUOTA_IVA"))

                    ' Sharing the summary's RENGLON ties each rate row to its voucher line.
                    drAlicuotasIva.RENGLON = P_dr.RENGLON
                    dtREGINFO_CV_VENTAS_ALICUOTAS.AddREGINFO_CV_VENTAS_ALICUOTASRow(drAlicuotasIva)
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' Rebuilds dtREGINFO_CV_VENTAS_ALICUOTAS from the voucher rows already in
    ''' dtREGINFO_CV_VENTAS_CBTE, so it must run after GenerarREGINFO_CV_VENTAS_CBTE. Each
    ''' non-ticket voucher gets one row per AFIP rate code, with amounts multiplied by the voucher's
    ''' sign, and the ticket rate rows are appended at the end.
    ''' </summary>
    Private Shared Sub GenerarREGINFO_CV_VENTAS_ALICUOTAS(ByVal anio As Int16, ByVal mes As Int16)

        Dim ComprobantesVentas() As GALBERIX.DataSetREGINFO_VENTAS_3685.REGINFO_CV_VENTAS_CBTERow

        dtREGINFO_CV_VENTAS_ALICUOTAS.Rows.Clear()

        ' DataTable.Select with "RENGLON" as the sort returns the invoice rows in the order they
        ' were numbered, so the rate lines come out grouped per voucher in file order.
        ComprobantesVentas = dtREGINFO_CV_VENTAS_CBTE.Select("TIPO_COMPROBANTE_GT" & " <> " & CStr(38), "RENGLON")


        For i As Integer = 0 To ComprobantesVentas.Count - 1
            Dim P_dr As DataSetREGINFO_VENTAS_3685.REGINFO_CV_VENTAS_CBTERow = ComprobantesVentas(i)

            Dim SIGNO As Integer
            Dim dtIVA = New DataTable

            SIGNO = Fenix_Datos_GT.oTIPOS_COMPROBANTE.SELECT_SIGNO(P_dr.TIPO_COMPROBANTE_GT)


            ' Items come from the oVENTAS_FACTURAS_ITEMS.get_SQL subquery with TIPO_AL_DOLAR
            ' conversion, and the REGISTRO_PRIMER_EJEMPLAR filter collects items from every sheet
            ' of the voucher. Zero-percent items are grouped under code 3, as in the ticket path.
            ' Letter C and E vouchers are not skipped here, so they get rate rows whenever they
            ' have items.
            Dim Sql As String
            'Facturas
            Sql = "SELECT " &
                    "CASE WHEN VENTAS_FACTURAS_ITEMS.PORCENTAJE_IVA <> 0 THEN TIPOS_PORCENTAJE_IVA.TIPO_AFIP ELSE " & CByte(3) & " END AS CODIGO_ALICUOTA_IVA, " &
                    "SUM(VENTAS_FACTURAS_ITEMS.IMPORTE_GRAVADO) AS SUMA_IMPORTE_GRAVADO, " &
                    "SUM(VENTAS_FACTURAS_ITEMS.IMPORTE_EXENTO) AS SUMA_IMPORTE_EXENTO, " &
                    "SUM(VENTAS_FACTURAS_ITEMS.IMPORTE_NO_GRAVADO) AS SUMA_IMPORTE_NO_GRAVADO, " &
                    "SUM(VENTAS_FACTURAS_ITEMS.IMPORTE_IVA) AS SUMA_IMPORTE_IVA, " &
                    "SUM(VENTAS_FACTURAS_ITEMS.IMPORTE_TOTAL) AS SUMA_IMPORTE_TOTAL " &
                    "FROM (" & Fenix_Datos_GT.oVENTAS_FACTURAS_ITEMS.get_SQL(TiposConversionMonetariaENUM.TIPO_AL_DOLAR, True, True) & ") AS VENTAS_FACTURAS_ITEMS " &
                    "INNER JOIN VENTAS_FACTURAS ON " &
                    "VENTAS_FACTURAS.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND " &
                    "VENTAS_FACTURAS.NUMERO_LOCAL = VENTAS_FACTURAS_ITEMS.NUMERO_LOCAL AND " &
                    "VENTAS_FACTURAS.REGISTRO = VENTAS_FACTURAS_ITEMS.REGISTRO " &
                    "LEFT JOIN TIPOS_PORCENTAJE_IVA ON " &
                    "TIPOS_PORCENTAJE_IVA.TIPO = VENTAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA " &
                    "WHERE VENTAS_FACTURAS.REGISTRO_CUIT = " & Fenix_Datos_GT.mDB.REGISTRO_CUIT &
                    " AND VENTAS_FACTURAS.NUMERO_LOCAL = " & P_dr.NUMERO_LOCAL &
                    " AND VENTAS_FACTURAS.NUMERO1 = " & P_dr.PUNTO_VENTA &
                    " AND VENTAS_FACTURAS.TIPO_COMPROBANTE = " & P_dr.TIPO_COMPROBANTE_GT &
                    " AND VENTAS_FACTURAS.REGISTRO_PRIMER_EJEMPLAR = " & P_dr.REGISTRO &
                    " GROUP BY CASE WHEN VENTAS_FACTURAS_ITEMS.PORCENTAJE_IVA <> 0 THEN TIPOS_PORCENTAJE_IVA.TIPO_AFIP ELSE " & CByte(3) & " END"

            Using da As New SqlClient.SqlDataAdapter(Sql, Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER)
                da.Fill(dtIVA)
            End Using

            For j As Integer = 0 To dtIVA.Rows.Count - 1
                Dim drAlizuotasIva As DataSetREGINFO_VENTAS_3685.REGINFO_CV_VENTAS_ALICUOTASRow = dtREGINFO_CV_VENTAS_ALICUOTAS.NewREGINFO_CV_VENTAS_ALICUOTASRow
                drAlizuotasIva.TIPO_REGISTRO = "FACTURA"
                drAlizuotasIva.TIPO_COMPROBANTE_GT = P_dr.TIPO_COMPROBANTE_GT
                drAlizuotasIva.CODIGO_COMPROBANTE_AFIP = P_dr.CODIGO_COMPROBANTE_AFIP
                drAlizuotasIva.PUNTO_VENTA = P_dr.PUNTO_VENTA
                drAlizuotasIva.NUMERO_COMPROBANTE = P_dr.NUMERO
                ' Example: with SIGNO -1, a group with net 1000.00 and tax 50.00 is stored as
                ' -1000.00 and -50.00.
                drAlizuotasIva.IMPORTE_NETO_GRAVADO = CDec(dtIVA.Rows(j).Item("SUMA_IMPORTE_GRAVADO")) * SIGNO

                drAlizuotasIva.CODIGO_ALICUOTA_IVA = CByte(dtIVA.Rows(j).Item("CODIGO_ALICUOTA_IVA"))

                drAlizuotasIva.IMPUESTO_LIQUIDADO = CDec(dtIVA.Rows(j).Item("SUMA_IMPORTE_IVA")) * SIGNO

                drAlizuotasIva.RENGLON = P_dr.RENGLON
                dtREGINFO_CV_VENTAS_ALICUOTAS.AddREGINFO_CV_VENTAS_ALICUOTASRow(drAlizuotasIva)
            Next
        Next
        ' Ticket rate rows come last, matching the position of the ticket vouchers after the
        ' invoices in the voucher table.
        GenerarREGINFO_CV_VENTAS_ALICUOTAS_TIQUES_CONSUMIDOR_FINAL(anio, mes)
    End Sub 'Genera el BloqueVENTAS ALIcuotas

    ''' <summary>
    ''' Fills dtREGINFO_CV_COMPRAS_CBTE with one row per non-cancelled purchase voucher whose
    ''' FECHA_CONTABLE falls in the month, excluding types 1001 and 2001. Unlike the sales step,
    ''' RENGLON is not reset here, so purchase lines continue the sales numbering. The document type
    ''' is fixed to 1, and the currency to pesos at rate 1.
    ''' </summary>
    Private Shared Sub GenerarREGINFO_CV_COMPRAS_CBTE(ByVal anio As Int16, ByVal mes As Int16)

        dtREGINFO_CV_COMPRAS_CBTE.Rows.Clear()
        Dim SIGNO As Int32

        Dim dt As New DataTable

        Dim Sql As String

        ' The month is chosen by FECHA_CONTABLE, but the date written is FECHA. A voucher dated in
        ' one month and booked in the next therefore appears in the later file with its original
        ' date.
        Sql = Fenix_Datos_GT.oCOMPRAS_FACTURAS.SQL & " WHERE COMPRAS_FACTURAS.REGISTRO_CUIT = " & Fenix_Datos_GT.mDB.REGISTRO_CUIT & " AND COMPRAS_FACTURAS.TIPO_COMPROBANTE <> 1001 AND COMPRAS_FACTURAS.TIPO_COMPROBANTE <> 2001 AND ANULADO = 0 AND YEAR(COMPRAS_FACTURAS.FECHA_CONTABLE) = " & anio & " AND MONTH(COMPRAS_FACTURAS.FECHA_CONTABLE) = " & mes & " ORDER BY COMPRAS_FACTURAS.FECHA, COMPRAS_FACTURAS.TIPO_DOCUMENTO, COMPRAS_FACTURAS.NUMERO_DOCUMENTO, COMPRAS_FACTURAS.TIPO_COMPROBANTE, COMPRAS_FACTURAS.NUMERO1, COMPRAS_FACTURAS.NUMERO2"


        Using cn As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(600))
            cn.Open()

            Using da As New SqlClient.SqlDataAdapter(Sql, cn)
                da.Fill(dt)
            End Using

            ' Do ... Loop Until runs its body before testing, so this check keeps an empty result
            ' from reading Rows(0).
            If dt.Rows.Count > 0 Then

                Dim I As Integer = 0

                Do

                    Dim tipo_comprobante = CInt(dt.Rows(I).Item("tipo_comprobante"))
                    Dim tipo_comprobante_AFIP_temp = Fenix_Datos_GT.oTIPOS_COMPROBANTE.SELECT_TIPO_AFIP(CInt(dt.Rows(I).Item("tipo_comprobante")))
                    Dim numero1_temp = dt.Rows(I).Item("numero1")
                    Dim numero2_temp = dt.Rows(I).Item("numero2")
                    Dim documento_TIPO_AFIP_temp = Fenix_Datos_GT.oTIPOS_DOCUMENTO.SELECT_TIPO_AFIP(1)
                    Dim documento_numero_temp = dt.Rows(I).Item("numero_documento").ToString

                    Dim P_dr As REGINFO_CV_COMPRAS_CBTERow = Nothing

                    SIGNO = Fenix_Datos_GT.oTIPOS_COMPROBANTE.SELECT_SIGNO(CInt(dt.Rows(I).Item("tipo_comprobante")))

                    Dim IVAS_OPERACION As New DataSetREGINFO_COMPRAS_3685.IVAS_OPERACIONDataTable

                    P_dr = dtREGINFO_CV_COMPRAS_CBTE.NewREGINFO_CV_COMPRAS_CBTERow

                    Dim dtIVA = New DataTable

                    P_dr.REGISTRO = CInt(dt.Rows(I).Item("REGISTRO"))
                    P_dr.FECHA = dt.Rows(I).Item("FECHA")
                    P_dr.TIPO_COMPROBANTE_GT = CShort(dt.Rows(I).Item("TIPO_COMPROBANTE"))
                    P_dr.CODIGO_COMPROBANTE_AFIP = Fenix_Datos_GT.oTIPOS_COMPROBANTE.SELECT_TIPO_AFIP(CInt(dt.Rows(I).Item("TIPO_COMPROBANTE")))
                    P_dr.PUNTO_VENTA = CInt(dt.Rows(I).Item("numero1"))
                    P_dr.NUMERO = CInt(dt.Rows(I).Item("numero2"))
                    P_dr.DESPACHO_IMPORTACION = dt.Rows(I).Item("numero_despacho").ToString

                    ' The document type is forced to 1 for every purchase regardless of the source
                    ' row; only the document number comes from the data.
                    P_dr.TIPO_DOCUMENTO_GT = 1
                    P_dr.CODIGO_DOCUMENTO_AFIP = Fenix_Datos_GT.oTIPOS_DOCUMENTO.SELECT_TIPO_AFIP(1)

                    P_dr.NUMERO_DOCUMENTO = dt.Rows(I).Item("numero_documento").ToString

                    P_dr.NOMBRE = dt.Rows(I).Item("nombre").ToString

                    P_dr.IMPORTE_TOTAL = CDec(dt.Rows(I).Item("IMPORTE_TOTAL")) * SIGNO
                    P_dr.IMPORTE_CONCEPTOS_NO_GRAVADOS = CDec(dt.Rows(I).Item("IMPORTE_NO_GRAVADO")) * SIGNO


                    P_dr.IMPORTE_EXENTO = CDec(dt.Rows(I).Item("IMPORTE_EXENTO")) * SIGNO
                    P_dr.PERCEPCION_IVA = CDec(dt.Rows(I).Item("IMPORTE_PERCEPCION_IVA")) * SIGNO
                    P_dr.PERCEPCION_IMPUESTO_NACIONAL = CDec(dt.Rows(I).Item("IMPORTE_PERCEPCION_NACIONAL")) * SIGNO
                    ' Perceptions carry the voucher sign. The municipal field also adds
                    ' importe_pago_a_cuenta_iva, so for example 10.00 plus 5.00 on a voucher with
                    ' SIGNO -1 ends as -15.00.
                    P_dr.PERCEPCION_INGRESOS_BRUTOS = CDec(dt.Rows(I).Item("IMPORTE_PERCEPCION_IIBB")) * SIGNO

                    'agregar importe_pago_a_cuenta_iva a la percepcion municipal
                    'más el importe_percepcion_municipal
                    P_dr.PERCEPCION_IMPUESTO_MUNICIPAL = CDec(CDec(dt.Rows(I).Item("IMPORTE_PERCEPCION_MUNICIPAL")) + CDec(dt.Rows(I).Item("importe_pago_a_cuenta_iva"))) * SIGNO

                    P_dr.IMPUESTOS_INTERNOS = ((CDec(dt.Rows(I).Item("IMPORTE_IMPUESTOS_INTERNOS")) + CDec(dt.Rows(I).Item("IMPORTE_IMPUESTO_ICLYGN")) + CDec(dt.Rows(I).Item("IMPORTE_IMPUESTO_TH")))) * SIGNO

                    P_dr.CODIGO_MONEDA = "PES"
                    P_dr.TIPO_CAMBIO = 1
                    P_dr.CANTIDAD_ALICUITAS_IVA = 0

                    P_dr.CODIGO_OPERACION = ""
                    ' The computable credit comes from IMPORTE_IVA_COMPUTABLE, with the voucher
                    ' sign.
                    P_dr.CREDITO_FISCAL_COMPUTABLE = CDec(dt.Rows(I).Item("IMPORTE_IVA_COMPUTABLE")) * SIGNO

                    P_dr.OTROS_TRIBUTOS = CDec(dt.Rows(I).Item("IMPORTE_OTROS_TRIBUTOS")) * SIGNO

                    ' Broker fields are copied as text. IMPORTE_IVA_COMISION is the one amount
                    ' stored without SIGNO.
                    P_dr.CUIT_EMISIOR_CORREDOR = dt.Rows(I).Item("CUIT_CORREDOR").ToString
                    P_dr.DENOMINACION_EMISIOR_CORREDOR = dt.Rows(I).Item("DENOMINACION_CORREDOR").ToString
                    P_dr.IMPORTE_IVA_COMISION = CDec(dt.Rows(I).Item("IMPORTE_IVA_COMISION"))

                    Dim CANTIDAD_IVA As Integer
                    CANTIDAD_IVA = 0
                    ' Only types for which SELECT_DISCRIMINA_IVA is true get an item-based
                    ' operation code and a rate count. All others get operation code "0" and zero
                    ' rates.
                    If Fenix_Datos_GT.oTIPOS_COMPROBANTE.SELECT_DISCRIMINA_IVA(tipo_comprobante) Then

                        'Si incluye IVA
                        Sql = "SELECT TIPO_PORCENTAJE_IVA FROM COMPRAS_FACTURAS_ITEMS WHERE REGISTRO_CUIT = " & Fenix_Datos_GT.mDB.REGISTRO_CUIT & " AND REGISTRO = " & dt.Rows(I).Item("REGISTRO").ToString & " GROUP BY TIPO_PORCENTAJE_IVA"
                        'SI SE USAN VARIOS TIPOS DE IVA, RECORRER Y ASIGNAR IVA A LA OPERACION

                        Dim dr_OPERACION_IVA As DataSetREGINFO_COMPRAS_3685.IVAS_OPERACIONRow
                        ' Items are found by REGISTRO_CUIT and REGISTRO alone, using the open
                        ' connection cn.
                        Using da As New SqlClient.SqlDataAdapter(Sql, cn)
                            da.Fill(dtIVA)
                        End Using

                        P_dr.CODIGO_OPERACION = " "
                        For j As Integer = 0 To dtIVA.Rows.Count - 1

                            dr_OPERACION_IVA = IVAS_OPERACION.NewIVAS_OPERACIONRow
                            dr_OPERACION_IVA.TIPO = CByte(dtIVA.Rows(j).Item("TIPO_PORCENTAJE_IVA"))
                            IVAS_OPERACION.Rows.Add(dr_OPERACION_IVA)

                            ' The first special type wins and ends the loop. Unlike the sales
                            ' path, SIN_INFORMAR yields "A" here. The row order of the grouped
                            ' query decides between several special types.
                            Select Case dr_OPERACION_IVA.TIPO

                                Case TiposPorcentajeIvaENUM.EXENTO
                                    P_dr.CODIGO_OPERACION = "E"
                                    Exit For
                                Case TiposPorcentajeIvaENUM.NO_GRAVADO
                                    P_dr.CODIGO_OPERACION = "N"
                                    Exit For
                                Case TiposPorcentajeIvaENUM.PERCEPCION
                                    P_dr.CODIGO_OPERACION = "A"
                                    Exit For
                                Case TiposPorcentajeIvaENUM.SIN_INFORMAR
                                    P_dr.CODIGO_OPERACION = "A"
                                    Exit For
                            End Select

                        Next
                        ' Counts distinct PORCENTAJE_IVA values of the voucher's items. CByte
                        ' below throws for a count above 255.
                        Using comando As New SqlClient.SqlCommand("SELECT COUNT(DISTINCT PORCENTAJE_IVA) FROM COMPRAS_FACTURAS_ITEMS WHERE REGISTRO_CUIT = " & Fenix_Datos_GT.mDB.REGISTRO_CUIT & " AND REGISTRO = " & dt.Rows(I).Item("REGISTRO").ToString, cn)
                            CANTIDAD_IVA = CInt(comando.ExecuteScalar())
                        End Using
                    Else
                        P_dr.CODIGO_OPERACION = "0"
                    End If


                    P_dr.CANTIDAD_ALICUITAS_IVA = CByte(CANTIDAD_IVA)

                    ' Continues the counter left by the sales steps; for example, after 120 sales
                    ' lines the first purchase gets 121.
                    RENGLON = RENGLON + 1
                    P_dr.RENGLON = RENGLON

                    dtREGINFO_CV_COMPRAS_CBTE.AddREGINFO_CV_COMPRAS_CBTERow(P_dr)

                    ' The Do loop needs a manual index; the Until test stops after the last row.
                    I = I + 1

                Loop Until I > dt.Rows.Count - 1

            End If

        End Using

    End Sub 'Genera el Bloque COMPRAS Cbte

    ''' <summary>
    ''' Builds one purchase rate row per AFIP rate code for each purchase voucher row whose letter
    ''' from SELECT_LETRA is not E, B or C, reading its items by REGISTRO. Amounts take the
    ''' voucher's sign. Each row copies the voucher's RENGLON, document code and supplier document
    ''' number.
    ''' </summary>
    Private Shared Sub GenerarREGINFO_CV_COMPRAS_ALICUOTAS()

        Dim SIGNO As Integer
        dtREGINFO_CV_COMPRAS_ALICUOTAS.Rows.Clear()


        ' Walks the typed table in index order, which is the RENGLON order set by
        ' GenerarREGINFO_CV_COMPRAS_CBTE.
        For row As Integer = 0 To dtREGINFO_CV_COMPRAS_CBTE.Count - 1

            Dim P_dr As REGINFO_CV_COMPRAS_CBTERow = dtREGINFO_CV_COMPRAS_CBTE.Item(row)

            SIGNO = Fenix_Datos_GT.oTIPOS_COMPROBANTE.SELECT_SIGNO(P_dr.TIPO_COMPROBANTE_GT)

            Dim tipo_comprobante_LETRA As String
            tipo_comprobante_LETRA = Fenix_Datos_GT.oTIPOS_COMPROBANTE.SELECT_LETRA(P_dr.TIPO_COMPROBANTE_GT)
            ' VB's And evaluates all three comparisons. Vouchers with any of the three letters get
            ' no rate rows at all.
            If tipo_comprobante_LETRA <> "E" And tipo_comprobante_LETRA <> "B" And tipo_comprobante_LETRA <> "C" Then
                Dim Sql As String
                Dim dtIVA = New DataTable

                ' Zero-percent items fall under code 3, as in the sales queries; other items take
                ' TIPO_AFIP from TIPOS_PORCENTAJE_IVA.
                Sql = "SELECT CASE WHEN COMPRAS_FACTURAS_ITEMS.PORCENTAJE_IVA <> 0 THEN TIPOS_PORCENTAJE_IVA.TIPO_AFIP ELSE " & CByte(3) & " END AS CODIGO_ALICUOTA_IVA, " &
                "SUM(IMPORTE_GRAVADO) AS SUMA_IMPORTE_GRAVADO, " &
                "SUM(IMPORTE_EXENTO) AS SUMA_IMPORTE_EXENTO, " &
                "SUM(IMPORTE_NO_GRAVADO) AS SUMA_IMPORTE_NO_GRAVADO, " &
                "SUM(IMPORTE_IVA) AS SUMA_IMPORTE_IVA, " &
                "SUM(IMPORTE_TOTAL) AS SUMA_IMPORTE_TOTAL " &
                "FROM COMPRAS_FACTURAS_ITEMS " &
                "LEFT JOIN TIPOS_PORCENTAJE_IVA ON " &
                   "TIPOS_PORCENTAJE_IVA.TIPO = COMPRAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA " &
                "WHERE REGISTRO_CUIT = " & Fenix_Datos_GT.mDB.REGISTRO_CUIT & " AND REGISTRO = " & P_dr.REGISTRO & " " &
                "GROUP BY CASE WHEN COMPRAS_FACTURAS_ITEMS.PORCENTAJE_IVA <> 0 THEN TIPOS_PORCENTAJE_IVA.TIPO_AFIP ELSE " & CByte(3) & " END"

                Using da As New SqlClient.SqlDataAdapter(Sql, Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER)
                    da.Fill(dtIVA)
                End Using

                For j As Integer = 0 To dtIVA.Rows.Count - 1
                    ' Advances the shared counter once per rate row, while the row itself takes
                    ' the voucher's RENGLON below.
                    RENGLON = RENGLON + 1
                    Dim drAlicuotasIva As DataSetREGINFO_COMPRAS_3685.REGINFO_CV_COMPRAS_ALICUOTASRow = dtREGINFO_CV_COMPRAS_ALICUOTAS.NewREGINFO_CV_COMPRAS_ALICUOTASRow
                    drAlicuotasIva.TIPO_COMPROBANTE_GT = P_dr.TIPO_COMPROBANTE_GT
                    drAlicuotasIva.CODIGO_COMPROBANTE_AFIP = P_dr.CODIGO_COMPROBANTE_AFIP
                    drAlicuotasIva.PUNTO_VENTA = P_dr.PUNTO_VENTA

                    drAlicuotasIva.NUMERO_COMPROBANTE = P_dr.NUMERO

                    drAlicuotasIva.TIPO_COMPROBANTE_GT = P_dr.TIPO_COMPROBANTE_GT

                    drAlicuotasIva.CODIGO_DOCUMENTO_AFIP = P_dr.CODIGO_DOCUMENTO_AFIP
                    drAlicuotasIva.NUMERO_DOCUMENTO_VENDEDOR = P_dr.NUMERO_DOCUMENTO

                    drAlicuotasIva.IMPORTE_NETO_GRAVADO = CDec(dtIVA.Rows(j).Item("SUMA_IMPORTE_GRAVADO")) * SIGNO

                    drAlicuotasIva.CODIGO_ALICUOTA_IVA = CByte(dtIVA.Rows(j).Item("CODIGO_ALICUOTA_IVA"))
                    drAlicuotasIva.IMPUESTO_LIQUIDADO = CDec(dtIVA.Rows(j).Item("SUMA_IMPORTE_IVA")) * SIGNO

                    drAlicuotasIva.RENGLON = P_dr.RENGLON
                    dtREGINFO_CV_COMPRAS_ALICUOTAS.Rows.Add(drAlicuotasIva)

                Next
            End If
        Next

    End Sub

    ''' <summary>
    ''' Writes the four tables as fixed-width ASCII files in CarpetaDestino, one line per row, in
    ''' table order. The sales voucher file is created only when that table has rows; the other
    ''' three files are always created, and are empty when their table is. The Finally closes either
    ''' the last writer again or the one an exception left open; closing an already closed
    ''' StreamWriter has no effect.
    ''' </summary>
    Private Shared Sub GrabarArchivosSalida(ByVal CarpetaDestino As String)

        Dim sw As System.IO.StreamWriter = Nothing
        Try

        If dtREGINFO_CV_VENTAS_CBTE.Rows.Count > 0 Then

            ' False overwrites any existing file. ASCII encoding turns characters outside ASCII,
            ' such as accented letters in names, into "?".
            sw = New System.IO.StreamWriter(CarpetaDestino & "\" & NOMBRE_ARCHIVO_VENTAS_CBTE(), False, System.Text.Encoding.ASCII)

            For row As Integer = 0 To dtREGINFO_CV_VENTAS_CBTE.Rows.Count - 1 'Num Records

                Dim p_dr As REGINFO_CV_VENTAS_CBTERow = dtREGINFO_CV_VENTAS_CBTE.Item(row)

                ' Field widths are: date 8, AFIP voucher code 3, point of sale 5, and 20 for each
                ' number. The numeric patterns pad with zeros but do not cut longer values.
                sw.Write(Format(p_dr.FECHA, "yyyyMMdd"))
                sw.Write(Format(p_dr.CODIGO_COMPROBANTE_AFIP, "000"))
                sw.Write(Format(p_dr.PUNTO_VENTA, "00000"))
                sw.Write(Format(p_dr.NUMERO, New String("0", 20)))
                sw.Write(Format(p_dr.NUMERO_HASTA, New String("0", 20)))

                sw.Write(Format(p_dr.CODIGO_DOCUMENTO_AFIP, "00"))
                ' Right-aligns the document number in 20 characters with leading zeros; for
                ' example, "12345" becomes fifteen zeros followed by 12345. Longer values keep
                ' their last 20 characters, and the empty consumer-final number becomes twenty
                ' zeros.
                sw.Write(Microsoft.VisualBasic.Right(New String("0", 20) & p_dr.NUMERO_DOCUMENTO, 20))
                ' Pads the name with spaces to 30 characters and cuts longer names.
                sw.Write(Microsoft.VisualBasic.Left(p_dr.NOMBRE & New String(" ", 30), 30))

                ' Each amount is 15 characters with two implied decimals and no separator; see
                ' DecimalFormateado.
                sw.Write(DecimalFormateado(p_dr.IMPORTE_TOTAL, 15))
                sw.Write(DecimalFormateado(p_dr.IMPORTE_CONCEPTOS_NO_GRAVADOS, 15))
                sw.Write(DecimalFormateado(p_dr.PERCEPCION_NO_CATEGORIAZADOS, 15))
                sw.Write(DecimalFormateado(p_dr.IMPORTE_EXENTO, 15))
                sw.Write(DecimalFormateado(p_dr.PERCEPCION_IMPUESTO_NACIONAL, 15))
                sw.Write(DecimalFormateado(p_dr.PERCEPCION_INGRESOS_BRUTOS, 15))
                sw.Write(DecimalFormateado(p_dr.PERCEPCION_IMPUESTO_MUNICIPAL, 15))
                sw.Write(DecimalFormateado(p_dr.IMPUESTOS_INTERNOS, 15))
                sw.Write(Microsoft.VisualBasic.Left(p_dr.CODIGO_MONEDA & New String(" ", 3), 3))
                ' The exchange rate is formatted with six decimals, passed through
                ' SinSeparadorDecimal, then left-padded with zeros and cut to its last 10
                ' characters.
                sw.Write(Microsoft.VisualBasic.Right(New String("0", 10) & SinSeparadorDecimal(Format(p_dr.TIPO_CAMBIO, "0.000000")), 10))
                ' ToString writes a single digit only for counts 0 to 9; a larger count makes the
                ' line one character longer.
                sw.Write(p_dr.CANTIDAD_ALICUITAS_IVA.ToString)
                ' One character: a space, "E", "N", "A" or "X" for sales.
                sw.Write(p_dr.CODIGO_OPERACION)
                sw.Write(DecimalFormateado(p_dr.OTROS_TRIBUTOS, 15))

                ' A due date left as Nothing equals the default Date, so it fails this test and
                ' the field is written through the zero pattern instead of yyyyMMdd.
                If CDate(p_dr.FECHA_VENCIMIENTO_PAGO) <> Nothing Then
                    sw.WriteLine(Format(p_dr.FECHA_VENCIMIENTO_PAGO, "yyyyMMdd"))
                Else
                    sw.WriteLine(Format(p_dr.FECHA_VENCIMIENTO_PAGO, "00000000"))
                End If
            Next
            sw.Close()

        End If

        ' Rate lines hold: voucher code 3, point of sale 5, number 20, net amount 15, rate code 4,
        ' tax 15.
        sw = New System.IO.StreamWriter(CarpetaDestino & "\" & NOMBRE_ARCHIVO_VENTAS_ALICUOTAS(), False, System.Text.Encoding.ASCII)
        For r As Integer = 0 To dtREGINFO_CV_VENTAS_ALICUOTAS.Rows.Count - 1

            Dim p_dr As REGINFO_CV_VENTAS_ALICUOTASRow = dtREGINFO_CV_VENTAS_ALICUOTAS.Item(r)

            sw.Write(Format(p_dr.CODIGO_COMPROBANTE_AFIP, "000"))
            sw.Write(Format(p_dr.PUNTO_VENTA, "00000"))
            sw.Write(Format(p_dr.NUMERO_COMPROBANTE, New String("0", 20)))
            sw.Write(DecimalFormateado(p_dr.IMPORTE_NETO_GRAVADO, 15))
            sw.Write(Format(p_dr.CODIGO_ALICUOTA_IVA, "0000"))
            sw.WriteLine(DecimalFormateado(p_dr.IMPUESTO_LIQUIDADO, 15))

        Next
        sw.Close()


        ' Purchase lines add a 16-character import dispatch field after the number, the VAT
        ' perception and computable credit amounts, and the broker block at the end.
        sw = New System.IO.StreamWriter(CarpetaDestino & "\" & NOMBRE_ARCHIVO_COMPRAS_CBTE(), False, System.Text.Encoding.ASCII)

        For r As Integer = 0 To dtREGINFO_CV_COMPRAS_CBTE.Rows.Count - 1

            Dim p_dr As REGINFO_CV_COMPRAS_CBTERow = dtREGINFO_CV_COMPRAS_CBTE.Item(r)

            sw.Write(Format(p_dr.FECHA, "yyyyMMdd"))
            sw.Write(Format(p_dr.CODIGO_COMPROBANTE_AFIP, "000"))
            sw.Write(Format(p_dr.PUNTO_VENTA, "00000"))
            sw.Write(Format(p_dr.NUMERO, New String("0", 20)))
            sw.Write(Microsoft.VisualBasic.Left(p_dr.DESPACHO_IMPORTACION & New String(" ", 16), 16))
            sw.Write(Format(p_dr.CODIGO_DOCUMENTO_AFIP, "00"))
            sw.Write(Microsoft.VisualBasic.Right(New String("0", 20) & p_dr.NUMERO_DOCUMENTO, 20))
            sw.Write(Microsoft.VisualBasic.Left(p_dr.NOMBRE & New String(" ", 30), 30))

            sw.Write(DecimalFormateado(p_dr.IMPORTE_TOTAL, 15))
            sw.Write(DecimalFormateado(p_dr.IMPORTE_CONCEPTOS_NO_GRAVADOS, 15))

            sw.Write(DecimalFormateado(p_dr.IMPORTE_EXENTO, 15))
            sw.Write(DecimalFormateado(p_dr.PERCEPCION_IVA, 15))
            sw.Write(DecimalFormateado(p_dr.PERCEPCION_IMPUESTO_NACIONAL, 15))
            sw.Write(DecimalFormateado(p_dr.PERCEPCION_INGRESOS_BRUTOS, 15))
            sw.Write(DecimalFormateado(p_dr.PERCEPCION_IMPUESTO_MUNICIPAL, 15))
            sw.Write(DecimalFormateado(p_dr.IMPUESTOS_INTERNOS, 15))

            sw.Write(Microsoft.VisualBasic.Left(p_dr.CODIGO_MONEDA & New String(" ", 3), 3))
            sw.Write(Microsoft.VisualBasic.Right(New String("0", 10) & SinSeparadorDecimal(Format(p_dr.TIPO_CAMBIO, "0.000000")), 10))
            sw.Write(LTrim(p_dr.CANTIDAD_ALICUITAS_IVA.ToString))
            ' Purchase operation codes are a space, "E", "N", "A" or "0".
            sw.Write(p_dr.CODIGO_OPERACION)
            sw.Write(DecimalFormateado(p_dr.CREDITO_FISCAL_COMPUTABLE, 15))

            sw.Write(DecimalFormateado(p_dr.OTROS_TRIBUTOS, 15))

            ' Pads the broker CUIT on the right with zeros to 11 characters, so an empty value
            ' becomes eleven zeros; longer values are cut.
            sw.Write(Microsoft.VisualBasic.Left(p_dr.CUIT_EMISIOR_CORREDOR & "00000000000", 11))
            sw.Write(Microsoft.VisualBasic.Left(p_dr.DENOMINACION_EMISIOR_CORREDOR & New String(" ", 30), 30))
            sw.WriteLine(DecimalFormateado(p_dr.IMPORTE_IVA_COMISION, 15))

        Next
        sw.Close()


        ' Purchase rate lines also carry the supplier document code and a 20-character document
        ' number, both copied from the voucher row when the rate row was built.
        sw = New System.IO.StreamWriter(CarpetaDestino & "\" & NOMBRE_ARCHIVO_COMPRAS_ALICUOTAS(), False, System.Text.Encoding.ASCII)

        For r As Integer = 0 To dtREGINFO_CV_COMPRAS_ALICUOTAS.Rows.Count - 1
            Dim p_dr As REGINFO_CV_COMPRAS_ALICUOTASRow = dtREGINFO_CV_COMPRAS_ALICUOTAS.Item(r)

            sw.Write(Format(p_dr.CODIGO_COMPROBANTE_AFIP, "000"))
            sw.Write(Format(p_dr.PUNTO_VENTA, "00000"))
            sw.Write(Format(p_dr.NUMERO_COMPROBANTE, New String("0", 20)))
            sw.Write(Format(p_dr.CODIGO_DOCUMENTO_AFIP, "00"))
            sw.Write(Microsoft.VisualBasic.Right(New String("0", 20) & p_dr.NUMERO_DOCUMENTO_VENDEDOR, 20))
            sw.Write(DecimalFormateado(p_dr.IMPORTE_NETO_GRAVADO, 15))
            sw.Write(Format(p_dr.CODIGO_ALICUOTA_IVA, "0000"))
            sw.WriteLine(DecimalFormateado(p_dr.IMPUESTO_LIQUIDADO, 15))

        Next
        sw.Close()

        Finally
            ' Also runs on success, when sw still refers to the last writer, which is already
            ' closed.
            If sw IsNot Nothing Then sw.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Each of the four name functions returns the LIBRO_IVA_DIGITAL name when PARAMETRO_RG is
    ''' "LIBRO IVA" and the REGINFO_CV name otherwise. GrabarArchivosSalida joins the result to
    ''' CarpetaDestino with a backslash.
    ''' </summary>
    Public Shared Function NOMBRE_ARCHIVO_VENTAS_CBTE() As String
        If PARAMETRO_RG = "LIBRO IVA" Then
            Return "LIBRO_IVA_DIGITAL_VENTAS_CBTE.TXT"
        Else
            Return "REGINFO_CV_VENTAS_CBTE.TXT"
        End If
    End Function

    Public Shared Function NOMBRE_ARCHIVO_VENTAS_ALICUOTAS() As String
        If PARAMETRO_RG = "LIBRO IVA" Then
            Return "LIBRO_IVA_DIGITAL_VENTAS_ALICUOTAS.TXT"
        Else
            Return "REGINFO_CV_VENTAS_ALICUOTAS.TXT"
        End If
    End Function

    Public Shared Function NOMBRE_ARCHIVO_COMPRAS_CBTE() As String
        If PARAMETRO_RG = "LIBRO IVA" Then
            Return "LIBRO_IVA_DIGITAL_COMPRAS_CBTE.TXT"
        Else
            Return "REGINFO_CV_COMPRAS_CBTE.TXT"
        End If
    End Function

    Public Shared Function NOMBRE_ARCHIVO_COMPRAS_ALICUOTAS() As String
        If PARAMETRO_RG = "LIBRO IVA" Then
            Return "LIBRO_IVA_DIGITAL_COMPRAS_ALICUOTAS.TXT"
        Else
            Return "REGINFO_CV_COMPRAS_ALICUOTAS.TXT"
        End If
    End Function

    ''' <summary>
    ''' Renders an amount as a fixed-width string with two implied decimals. The absolute value is
    ''' formatted with two decimals, the current culture's decimal separator is removed, and the
    ''' digits are left-padded with zeros. A negative value gets a leading minus and one position
    ''' less for digits. Example: 1234.5 gives "1234.50" or "1234,50", then "123450", then
    ''' "000000000123450" for width 15; -12.3 gives "-" followed by "00000000001230".
    ''' </summary>
    Private Shared Function DecimalFormateado(ByVal valor As Decimal, ByVal longitud As Integer) As String

        Dim NumberDecimalSeparator As String = System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
        ' Format rounds to two decimals, so 10.456 becomes "10.46". Math.Abs leaves the sign to be
        ' handled at the end.
        Dim sValor As String = Format(Math.Abs(valor), "0.00")

        ' The "0.00" pattern uses no digit grouping, so the only separator present is the
        ' culture's decimal one, which this loop removes.
        Do While InStr(sValor, NumberDecimalSeparator) <> 0
            sValor = Replace(sValor, NumberDecimalSeparator, "")
        Loop

        Do While InStr(sValor, NumberDecimalSeparator) <> 0
            sValor = Replace(sValor, ".", "")
        Loop

        Do While InStr(sValor, NumberDecimalSeparator) <> 0
            sValor = Replace(sValor, ",", "")
        Loop

        ' Values longer than the width keep their last digits, because Right cuts from the left.
        If valor >= 0 Then
            Return Microsoft.VisualBasic.Right(New String("0", longitud) & sValor, longitud)
        Else
            ' With width 15 the minus takes one position, leaving 14 for digits.
            Return "-" & Microsoft.VisualBasic.Right(New String("0", longitud - 1) & sValor, longitud - 1)
        End If

    End Function

End Class
