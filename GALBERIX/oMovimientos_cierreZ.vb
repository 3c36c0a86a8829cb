' Reconciles the sales documents stored for one Z closure against the totals recorded with that
' closure (called "mem. fiscal" in the messages), stores the recomputed totals and prints the
' outcome. ControlCierreZ reads the closure's numbers, date and record range through
' oPUNTOS_VENTAS_CIERRES_Z. On one open connection it runs four aggregate queries: header totals
' and item IVA for positive-sign documents, then the same for negative-sign ones. It saves the ten
' results in a transaction, compares each with its recorded counterpart and adds a text row to the
' INFORME table for every difference over tolerance. Imprimir then shows that table in a modal
' Crystal report.
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mDB

''' <summary>
''' Holds only Shared members and no fields, so nothing carries over between calls.
''' </summary>
Public Class oMovimientos_cierreZ

    ''' <summary>
    ''' numero_local and registro_cierre_z identify the closure; every lookup on
    ''' oPUNTOS_VENTAS_CIERRES_Z is keyed by this pair. Returns True on every path that completes,
    ''' and database errors propagate to the caller.
    ''' </summary>
    Shared Function ControlCierreZ(numero_local As Byte, registro_cierre_z As Integer) As Boolean

        'declaración de variables y constantes:
        Dim oDS As New DataSetMovimientos_cierreZ
        ' numero1 filters the documents in all four queries and also goes to the report; numero2
        ' and fecha are read only for the report header.
        Dim numero1 As Integer = oPUNTOS_VENTAS_CIERRES_Z.SELECT_NUMERO1(numero_local, registro_cierre_z)
        Dim numero2 As Integer = oPUNTOS_VENTAS_CIERRES_Z.SELECT_NUMERO2(numero_local, registro_cierre_z)
        Dim fecha As Date = oPUNTOS_VENTAS_CIERRES_Z.SELECT_FECHA(numero_local, registro_cierre_z)
        Dim titulo As String = ""

        ' The _fc totals come from document types with TIPOS_COMPROBANTE.SIGNO > 0 and the _nc
        ' totals from SIGNO < 0; types with SIGNO = 0 fall in neither group.
        Dim importe_total_fc As Decimal 'totales de Documentos fiscales
        Dim importe_total_iva_fc As Decimal
        Dim importe_total_percepciones_fc As Decimal
        Dim importe_total_impuestos_internos_fc As Decimal
        Dim importe_total_tributos_fc As Decimal
        ' Scratch value that each comparison below overwrites with its absolute difference.
        Dim importe As Decimal

        Dim importe_total_nc As Decimal 'totales de Notas de crédito
        Dim importe_total_iva_nc As Decimal
        Dim importe_total_percepciones_nc As Decimal
        Dim importe_total_impuestos_internos_nc As Decimal
        Dim importe_total_tributos_nc As Decimal

        ' The four queries and the update share this connection; it is closed before the
        ' comparisons, which fetch the recorded values through separate oPUNTOS_VENTAS_CIERRES_Z
        ' calls.
        Using cn As New System.Data.SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()

            'leer datos de tablas y sumar campos claves:
            Dim sql As String = "SELECT 
                  ISNULL(SUM(VENTAS_FACTURAS.IMPORTE_TOTAL), 0) AS SUM_IMPORTE_TOTAL, 
                  ISNULL(SUM(VENTAS_FACTURAS.IMPORTE_PERCEPCION_IVA_NO_CATEGORIZADO + VENTAS_FACTURAS.IMPORTE_PERCEPCION_IVA + VENTAS_FACTURAS.IMPORTE_PERCEPCION_IIBB + VENTAS_FACTURAS.IMPORTE_PERCEPCION_MUNICIPAL), 0) AS SUM_IMPORTE_PERCEPCIONES,
                  ISNULL(SUM(VENTAS_FACTURAS.IMPORTE_IMPUESTOS_INTERNOS + VENTAS_FACTURAS.IMPORTE_IMPUESTO_ICLYGN + VENTAS_FACTURAS.IMPORTE_IMPUESTO_TH), 0) AS SUM_IMPORTE_IMPUESTOS_INTERNOS, 
                  ISNULL(SUM(VENTAS_FACTURAS.IMPORTE_PERCEPCION_IVA_NO_CATEGORIZADO + VENTAS_FACTURAS.IMPORTE_PERCEPCION_IVA + VENTAS_FACTURAS.IMPORTE_PERCEPCION_IIBB + VENTAS_FACTURAS.IMPORTE_PERCEPCION_MUNICIPAL + VENTAS_FACTURAS.IMPORTE_IMPUESTOS_INTERNOS + VENTAS_FACTURAS.IMPORTE_IMPUESTO_ICLYGN + VENTAS_FACTURAS.IMPORTE_IMPUESTO_TH + VENTAS_FACTURAS.IMPORTE_TASA_FORESTAL), 0) AS SUM_IMPORTE_TRIBUTOS
                  FROM (" & oVENTAS_FACTURAS.get_SQL(Fenix_Datos_GT.mTiposGeneral.TiposConversionMonetariaENUM.Articulos) & ") AS VENTAS_FACTURAS 
                  INNER JOIN TIPOS_COMPROBANTE ON TIPOS_COMPROBANTE.TIPO = VENTAS_FACTURAS.TIPO_COMPROBANTE
                  WHERE 
                  VENTAS_FACTURAS.REGISTRO_CUIT = @REGISTRO_CUIT AND 
                  VENTAS_FACTURAS.TIPO_COMPROBANTE <> " & 1001 & " AND 
                  TIPOS_COMPROBANTE.SIGNO > 0 AND 
                  VENTAS_FACTURAS.NUMERO1 = @NUMERO1 AND 
                  VENTAS_FACTURAS.REGISTRO > @REGISTRO_DESDE AND 
                  VENTAS_FACTURAS.REGISTRO <= @REGISTRO_HASTA"

            Using Cm As New SqlClient.SqlCommand(sql, cn)
                Cm.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                Cm.Parameters.AddWithValue("@NUMERO1", numero1)
                ' The previous closure's last record is an exclusive lower bound (REGISTRO >
                ' @REGISTRO_DESDE), so a document on the boundary counts only in the closure that
                ' ends with it.
                Cm.Parameters.AddWithValue("@REGISTRO_DESDE", oPUNTOS_VENTAS_CIERRES_Z.SELECT_ANTERIOR_ULTIMO_REGISTRO(numero_local, registro_cierre_z))
                Cm.Parameters.AddWithValue("@REGISTRO_HASTA", oPUNTOS_VENTAS_CIERRES_Z.SELECT_ULTIMO_REGISTRO(numero_local, registro_cierre_z))

                ' The reader is closed explicitly before the next command because SqlClient allows
                ' only one open reader per connection unless MARS is enabled.
                Dim Dr As SqlDataReader = Cm.ExecuteReader
                ' An aggregate without GROUP BY returns one row, so Read is normally true and
                ' ISNULL has already supplied zeros; the Else branch only keeps the totals at
                ' zero.
                If Dr.Read Then
                    importe_total_fc = Dr("SUM_IMPORTE_TOTAL")
                    importe_total_percepciones_fc = Dr("SUM_IMPORTE_PERCEPCIONES")
                    importe_total_impuestos_internos_fc = Dr("SUM_IMPORTE_IMPUESTOS_INTERNOS")
                    importe_total_tributos_fc = Dr("SUM_IMPORTE_TRIBUTOS")
                Else
                    importe_total_fc = 0
                    importe_total_percepciones_fc = 0
                    importe_total_impuestos_internos_fc = 0
                    importe_total_tributos_fc = 0
                End If
                Dr.Close()

            End Using

            ' IVA is summed from the item rows, joined to the plain VENTAS_FACTURAS table on CUIT,
            ' local and record number, rather than to the get_SQL subquery used for the header
            ' totals. The filters match the first query, so both cover the same documents.
            Dim sql_iva As String = "SELECT 
                  ISNULL(SUM(VENTAS_FACTURAS_ITEMS.IMPORTE_IVA), 0) AS SUM_IMPORTE_IVA
                  FROM VENTAS_FACTURAS_ITEMS 
                  INNER JOIN VENTAS_FACTURAS ON VENTAS_FACTURAS.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND VENTAS_FACTURAS.NUMERO_LOCAL = VENTAS_FACTURAS_ITEMS.NUMERO_LOCAL AND VENTAS_FACTURAS.REGISTRO = VENTAS_FACTURAS_ITEMS.REGISTRO
                  INNER JOIN TIPOS_COMPROBANTE ON TIPOS_COMPROBANTE.TIPO = VENTAS_FACTURAS.TIPO_COMPROBANTE
                  WHERE 
                  VENTAS_FACTURAS.REGISTRO_CUIT = @REGISTRO_CUIT AND 
                  VENTAS_FACTURAS.TIPO_COMPROBANTE <> " & 1001 & " AND 
                  TIPOS_COMPROBANTE.SIGNO > 0 AND 
                  VENTAS_FACTURAS.NUMERO1 = @NUMERO1 AND 
                  VENTAS_FACTURAS.REGISTRO > @REGISTRO_DESDE AND 
                  VENTAS_FACTURAS.REGISTRO <= @REGISTRO_HASTA"

            Using Cm As New SqlClient.SqlCommand(sql_iva, cn)
                Cm.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                Cm.Parameters.AddWithValue("@NUMERO1", numero1)
                Cm.Parameters.AddWithValue("@REGISTRO_DESDE", oPUNTOS_VENTAS_CIERRES_Z.SELECT_ANTERIOR_ULTIMO_REGISTRO(numero_local, registro_cierre_z))
                Cm.Parameters.AddWithValue("@REGISTRO_HASTA", oPUNTOS_VENTAS_CIERRES_Z.SELECT_ULTIMO_REGISTRO(numero_local, registro_cierre_z))

                Dim Dr As SqlDataReader = Cm.ExecuteReader

                If Dr.Read Then
                    ' Only the IVA sums go through Redondeo with 2 before they are stored and
                    ' compared; the header sums are used as returned.
                    importe_total_iva_fc = Redondeo(CDec(Dr("SUM_IMPORTE_IVA")), 2)
                Else
                    importe_total_iva_fc = 0
                End If
                Dr.Close()

            End Using

            ' Same header aggregation as the first query, but for types with SIGNO < 0. The sums
            ' are kept as returned, and the comparisons below negate them.
            Dim sql_nc As String = "SELECT 
                        ISNULL(SUM(VENTAS_FACTURAS.IMPORTE_TOTAL), 0) AS SUM_IMPORTE_TOTAL, 
                        ISNULL(SUM(VENTAS_FACTURAS.IMPORTE_PERCEPCION_IVA_NO_CATEGORIZADO + VENTAS_FACTURAS.IMPORTE_PERCEPCION_IVA + VENTAS_FACTURAS.IMPORTE_PERCEPCION_IIBB + VENTAS_FACTURAS.IMPORTE_PERCEPCION_MUNICIPAL), 0) AS SUM_IMPORTE_PERCEPCIONES,
                        ISNULL(SUM(VENTAS_FACTURAS.IMPORTE_IMPUESTOS_INTERNOS + VENTAS_FACTURAS.IMPORTE_IMPUESTO_ICLYGN + VENTAS_FACTURAS.IMPORTE_IMPUESTO_TH), 0) AS SUM_IMPORTE_IMPUESTOS_INTERNOS, 
                        ISNULL(SUM(VENTAS_FACTURAS.IMPORTE_PERCEPCION_IVA_NO_CATEGORIZADO + VENTAS_FACTURAS.IMPORTE_PERCEPCION_IVA + VENTAS_FACTURAS.IMPORTE_PERCEPCION_IIBB + VENTAS_FACTURAS.IMPORTE_PERCEPCION_MUNICIPAL + VENTAS_FACTURAS.IMPORTE_IMPUESTOS_INTERNOS + VENTAS_FACTURAS.IMPORTE_IMPUESTO_ICLYGN + VENTAS_FACTURAS.IMPORTE_IMPUESTO_TH + VENTAS_FACTURAS.IMPORTE_TASA_FORESTAL), 0) AS SUM_IMPORTE_TRIBUTOS
                        FROM (" & oVENTAS_FACTURAS.get_SQL(Fenix_Datos_GT.mTiposGeneral.TiposConversionMonetariaENUM.Articulos) & ") AS VENTAS_FACTURAS 
                        INNER JOIN TIPOS_COMPROBANTE ON TIPOS_COMPROBANTE.TIPO = VENTAS_FACTURAS.TIPO_COMPROBANTE
                        WHERE 
                        VENTAS_FACTURAS.REGISTRO_CUIT = @REGISTRO_CUIT AND 
                        VENTAS_FACTURAS.TIPO_COMPROBANTE <> " & 1001 & " AND 
                        TIPOS_COMPROBANTE.SIGNO < 0 AND 
                        VENTAS_FACTURAS.NUMERO1 = @NUMERO1 AND 
                        VENTAS_FACTURAS.REGISTRO > @REGISTRO_DESDE AND 
                        VENTAS_FACTURAS.REGISTRO <= @REGISTRO_HASTA"
            Using Cm As New SqlClient.SqlCommand(sql_nc, cn)
                Cm.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                Cm.Parameters.AddWithValue("@NUMERO1", numero1)
                Cm.Parameters.AddWithValue("@REGISTRO_DESDE", oPUNTOS_VENTAS_CIERRES_Z.SELECT_ANTERIOR_ULTIMO_REGISTRO(numero_local, registro_cierre_z))
                Cm.Parameters.AddWithValue("@REGISTRO_HASTA", oPUNTOS_VENTAS_CIERRES_Z.SELECT_ULTIMO_REGISTRO(numero_local, registro_cierre_z))

                Dim Dr As SqlDataReader = Cm.ExecuteReader
                If Dr.Read Then
                    importe_total_nc = Dr("SUM_IMPORTE_TOTAL")
                    importe_total_percepciones_nc = Dr("SUM_IMPORTE_PERCEPCIONES")
                    importe_total_impuestos_internos_nc = Dr("SUM_IMPORTE_IMPUESTOS_INTERNOS")
                    importe_total_tributos_nc = Dr("SUM_IMPORTE_TRIBUTOS")
                Else
                    importe_total_nc = 0
                    importe_total_percepciones_nc = 0
                    importe_total_impuestos_internos_nc = 0
                    importe_total_tributos_nc = 0
                End If
                Dr.Close()

            End Using

            ' Item IVA for the negative-sign documents, using the same joins and window as the
            ' positive-sign IVA query.
            Dim sql_nc_iva As String = "SELECT 
                  ISNULL(SUM(VENTAS_FACTURAS_ITEMS.IMPORTE_IVA), 0) AS SUM_IMPORTE_IVA
                  FROM VENTAS_FACTURAS_ITEMS 
                  INNER JOIN VENTAS_FACTURAS ON VENTAS_FACTURAS.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND VENTAS_FACTURAS.NUMERO_LOCAL = VENTAS_FACTURAS_ITEMS.NUMERO_LOCAL AND VENTAS_FACTURAS.REGISTRO = VENTAS_FACTURAS_ITEMS.REGISTRO
                  INNER JOIN TIPOS_COMPROBANTE ON TIPOS_COMPROBANTE.TIPO = VENTAS_FACTURAS.TIPO_COMPROBANTE
                  WHERE 
                  VENTAS_FACTURAS.REGISTRO_CUIT = @REGISTRO_CUIT AND 
                  VENTAS_FACTURAS.TIPO_COMPROBANTE <> " & 1001 & " AND 
                  TIPOS_COMPROBANTE.SIGNO < 0 AND 
                  VENTAS_FACTURAS.NUMERO1 = @NUMERO1 AND 
                  VENTAS_FACTURAS.REGISTRO > @REGISTRO_DESDE AND 
                  VENTAS_FACTURAS.REGISTRO <= @REGISTRO_HASTA"

            Using Cm As New SqlClient.SqlCommand(sql_nc_iva, cn)
                Cm.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                Cm.Parameters.AddWithValue("@NUMERO1", numero1)
                Cm.Parameters.AddWithValue("@REGISTRO_DESDE", oPUNTOS_VENTAS_CIERRES_Z.SELECT_ANTERIOR_ULTIMO_REGISTRO(numero_local, registro_cierre_z))
                Cm.Parameters.AddWithValue("@REGISTRO_HASTA", oPUNTOS_VENTAS_CIERRES_Z.SELECT_ULTIMO_REGISTRO(numero_local, registro_cierre_z))

                Dim Dr As SqlDataReader = Cm.ExecuteReader

                If Dr.Read Then
                    importe_total_iva_nc = Redondeo(CDec(Dr("SUM_IMPORTE_IVA")), 2)
                Else
                    importe_total_iva_nc = 0
                End If
                Dr.Close()

            End Using

            ' UPDATE_CAMPOS_CONTROL takes the ten totals in the order total, IVA, impuestos
            ' internos, percepciones, tributos, first for _fc and then for _nc, which differs from
            ' the declaration order above. Swapping arguments would store values in the wrong
            ' columns.
            Dim cnt As SqlTransaction = cn.BeginTransaction
            oPUNTOS_VENTAS_CIERRES_Z.UPDATE_CAMPOS_CONTROL(cnt, numero_local, registro_cierre_z, importe_total_fc, importe_total_iva_fc, importe_total_impuestos_internos_fc, importe_total_percepciones_fc, importe_total_tributos_fc, importe_total_nc, importe_total_iva_nc, importe_total_impuestos_internos_nc, importe_total_percepciones_nc, importe_total_tributos_nc)
            cnt.Commit()

        End Using

        ' The tolerance is relative to the recorded total, at 0.1%. With a recorded total of 10000
        ' and a computed 10005, the ratio is 5/10000*100 = 0.05 and no row is added; a computed
        ' 10015 gives 0.15 and the error is reported. When the recorded total is 0, any nonzero
        ' difference is reported, which also avoids dividing by zero.
        importe = Math.Abs(importe_total_fc - oPUNTOS_VENTAS_CIERRES_Z.SELECT_IMPORTE_TOTAL_FACTURADO_DF(numero_local, registro_cierre_z))
        If importe <> 0 Then
            If oPUNTOS_VENTAS_CIERRES_Z.SELECT_IMPORTE_TOTAL_FACTURADO_DF(numero_local, registro_cierre_z) <> 0 Then
                If importe / oPUNTOS_VENTAS_CIERRES_Z.SELECT_IMPORTE_TOTAL_FACTURADO_DF(numero_local, registro_cierre_z) * 100 > 0.1 Then
                    oDS.INFORME.AddINFORMERow(oDS.INFORME.NewINFORMERow)
                    oDS.INFORME(oDS.INFORME.Count - 1).TEXTO = "ERROR: diferencia de $ " & importe.ToString & " en los Totales de Documentos fiscales comparados con la mem. fiscal."
                End If
            Else
                oDS.INFORME.AddINFORMERow(oDS.INFORME.NewINFORMERow)
                oDS.INFORME(oDS.INFORME.Count - 1).TEXTO = "ERROR: diferencia de $ " & importe.ToString & " en los Totales de Documentos fiscales comparados con la mem. fiscal."
            End If
        End If
        ' IVA uses a 0.01% tolerance. With a recorded IVA of 2100, a difference of 0.5 gives
        ' 0.0238 and is reported, while 0.2 gives 0.0095 and is not.
        importe = Math.Abs(importe_total_iva_fc - oPUNTOS_VENTAS_CIERRES_Z.SELECT_IMPORTE_TOTAL_IVA_DF(numero_local, registro_cierre_z))
        If importe <> 0 Then
            If oPUNTOS_VENTAS_CIERRES_Z.SELECT_IMPORTE_TOTAL_IVA_DF(numero_local, registro_cierre_z) <> 0 Then
                If importe / oPUNTOS_VENTAS_CIERRES_Z.SELECT_IMPORTE_TOTAL_IVA_DF(numero_local, registro_cierre_z) * 100 > 0.01 Then
                    oDS.INFORME.AddINFORMERow(oDS.INFORME.NewINFORMERow)
                    oDS.INFORME(oDS.INFORME.Count - 1).TEXTO = "ERROR: diferencia de $ " & importe.ToString & " en el IVA de Documentos fiscales comparados con la mem. fiscal."
                End If
            Else
                oDS.INFORME.AddINFORMERow(oDS.INFORME.NewINFORMERow)
                oDS.INFORME(oDS.INFORME.Count - 1).TEXTO = "ERROR: diferencia de $ " & importe.ToString & " en el IVA de Documentos fiscales comparados con la mem. fiscal."
            End If
        End If
        ' The recorded side is the sum of three recorded figures (percepciones, impuestos internos
        ' and tributos), and importe ends up as the absolute difference between tributos_fc and
        ' that sum.
        If (oPUNTOS_VENTAS_CIERRES_Z.SELECT_IMPORTE_TOTAL_PERCEPCIONES_DF(numero_local, registro_cierre_z) + oPUNTOS_VENTAS_CIERRES_Z.SELECT_IMPORTE_TOTAL_IMPUESTOS_INTERNOS_DF(numero_local, registro_cierre_z) + oPUNTOS_VENTAS_CIERRES_Z.SELECT_IMPORTE_TOTAL_TRIBUTOS_DF(numero_local, registro_cierre_z)) <> 0 Then importe = Math.Abs(importe_total_tributos_fc - (oPUNTOS_VENTAS_CIERRES_Z.SELECT_IMPORTE_TOTAL_PERCEPCIONES_DF(numero_local, registro_cierre_z) + oPUNTOS_VENTAS_CIERRES_Z.SELECT_IMPORTE_TOTAL_IMPUESTOS_INTERNOS_DF(numero_local, registro_cierre_z) + oPUNTOS_VENTAS_CIERRES_Z.SELECT_IMPORTE_TOTAL_TRIBUTOS_DF(numero_local, registro_cierre_z))) Else importe = Math.Abs(importe_total_tributos_fc - (oPUNTOS_VENTAS_CIERRES_Z.SELECT_IMPORTE_TOTAL_PERCEPCIONES_DF(numero_local, registro_cierre_z) + oPUNTOS_VENTAS_CIERRES_Z.SELECT_IMPORTE_TOTAL_IMPUESTOS_INTERNOS_DF(numero_local, registro_cierre_z) + oPUNTOS_VENTAS_CIERRES_Z.SELECT_IMPORTE_TOTAL_TRIBUTOS_DF(numero_local, registro_cierre_z)))
        ' Same zero-guard and 0.01% relative test as the IVA check, applied to the three-figure
        ' sum.
        If importe <> 0 Then
            If (oPUNTOS_VENTAS_CIERRES_Z.SELECT_IMPORTE_TOTAL_PERCEPCIONES_DF(numero_local, registro_cierre_z) + oPUNTOS_VENTAS_CIERRES_Z.SELECT_IMPORTE_TOTAL_IMPUESTOS_INTERNOS_DF(numero_local, registro_cierre_z) + oPUNTOS_VENTAS_CIERRES_Z.SELECT_IMPORTE_TOTAL_TRIBUTOS_DF(numero_local, registro_cierre_z)) <> 0 Then
                If importe / (oPUNTOS_VENTAS_CIERRES_Z.SELECT_IMPORTE_TOTAL_PERCEPCIONES_DF(numero_local, registro_cierre_z) + oPUNTOS_VENTAS_CIERRES_Z.SELECT_IMPORTE_TOTAL_IMPUESTOS_INTERNOS_DF(numero_local, registro_cierre_z) + oPUNTOS_VENTAS_CIERRES_Z.SELECT_IMPORTE_TOTAL_TRIBUTOS_DF(numero_local, registro_cierre_z)) * 100 > 0.01 Then
                    oDS.INFORME.AddINFORMERow(oDS.INFORME.NewINFORMERow)
                    oDS.INFORME(oDS.INFORME.Count - 1).TEXTO = "ERROR: diferencia de " & importe.ToString & " en Tributos de Documentos fiscales comparados con la mem. fiscal."
                End If
            Else
                oDS.INFORME.AddINFORMERow(oDS.INFORME.NewINFORMERow)
                oDS.INFORME(oDS.INFORME.Count - 1).TEXTO = "ERROR: diferencia de " & importe.ToString & " en Tributos de Documentos fiscales comparados con la mem. fiscal."
            End If
        End If


        ' The computed credit-note total is negated before comparing, so it matches when the
        ' recorded value equals its opposite. A sum of -300 against a recorded 300 gives |300 -
        ' 300| = 0. Tolerance is 0.01%.
        importe = Math.Abs(-importe_total_nc - oPUNTOS_VENTAS_CIERRES_Z.SELECT_IMPORTE_TOTAL_FACTURADO_NC(numero_local, registro_cierre_z))
        If importe <> 0 Then
            If oPUNTOS_VENTAS_CIERRES_Z.SELECT_IMPORTE_TOTAL_FACTURADO_NC(numero_local, registro_cierre_z) <> 0 Then
                If importe / oPUNTOS_VENTAS_CIERRES_Z.SELECT_IMPORTE_TOTAL_FACTURADO_NC(numero_local, registro_cierre_z) * 100 > 0.01 Then
                    oDS.INFORME.AddINFORMERow(oDS.INFORME.NewINFORMERow)
                    oDS.INFORME(oDS.INFORME.Count - 1).TEXTO = "ERROR: diferencia de " & importe.ToString & " en los totales de Notas de crédito omparados con la mem. fiscal."
                End If
            Else
                oDS.INFORME.AddINFORMERow(oDS.INFORME.NewINFORMERow)
                oDS.INFORME(oDS.INFORME.Count - 1).TEXTO = "ERROR: diferencia de " & importe.ToString & " en los totales de Notas de crédito comparados con la mem. fiscal."
            End If
        End If
        ' Same negated comparison for the rounded credit-note IVA, with the same 0.01% tolerance
        ' and zero-guard.
        importe = Math.Abs(-importe_total_iva_nc - oPUNTOS_VENTAS_CIERRES_Z.SELECT_IMPORTE_TOTAL_IVA_NC(numero_local, registro_cierre_z))
        If importe <> 0 Then
            If oPUNTOS_VENTAS_CIERRES_Z.SELECT_IMPORTE_TOTAL_IVA_NC(numero_local, registro_cierre_z) <> 0 Then
                If importe / oPUNTOS_VENTAS_CIERRES_Z.SELECT_IMPORTE_TOTAL_IVA_NC(numero_local, registro_cierre_z) * 100 > 0.01 Then
                    oDS.INFORME.AddINFORMERow(oDS.INFORME.NewINFORMERow)
                    oDS.INFORME(oDS.INFORME.Count - 1).TEXTO = "ERROR: diferencia de " & importe.ToString & " en el IVA de Notas de crédito comparados con la mem. fiscal."
                End If
            Else
                oDS.INFORME.AddINFORMERow(oDS.INFORME.NewINFORMERow)
                oDS.INFORME(oDS.INFORME.Count - 1).TEXTO = "ERROR: diferencia de " & importe.ToString & " en el IVA de Notas de crédito comparados con la mem. fiscal."
            End If
        End If
        ' Negated credit-note tributos compared with the sum of the three recorded NC figures,
        ' mirroring the positive-sign tributos check.
        If (oPUNTOS_VENTAS_CIERRES_Z.SELECT_IMPORTE_TOTAL_PERCEPCIONES_NC(numero_local, registro_cierre_z) + oPUNTOS_VENTAS_CIERRES_Z.SELECT_IMPORTE_TOTAL_IMPUESTOS_INTERNOS_NC(numero_local, registro_cierre_z) + oPUNTOS_VENTAS_CIERRES_Z.SELECT_IMPORTE_TOTAL_TRIBUTOS_NC(numero_local, registro_cierre_z)) <> 0 Then importe = Math.Abs(-importe_total_tributos_nc - (oPUNTOS_VENTAS_CIERRES_Z.SELECT_IMPORTE_TOTAL_PERCEPCIONES_NC(numero_local, registro_cierre_z) + oPUNTOS_VENTAS_CIERRES_Z.SELECT_IMPORTE_TOTAL_IMPUESTOS_INTERNOS_NC(numero_local, registro_cierre_z) + oPUNTOS_VENTAS_CIERRES_Z.SELECT_IMPORTE_TOTAL_TRIBUTOS_NC(numero_local, registro_cierre_z))) Else importe = Math.Abs(-importe_total_tributos_nc - (oPUNTOS_VENTAS_CIERRES_Z.SELECT_IMPORTE_TOTAL_PERCEPCIONES_NC(numero_local, registro_cierre_z) + oPUNTOS_VENTAS_CIERRES_Z.SELECT_IMPORTE_TOTAL_IMPUESTOS_INTERNOS_NC(numero_local, registro_cierre_z) + oPUNTOS_VENTAS_CIERRES_Z.SELECT_IMPORTE_TOTAL_TRIBUTOS_NC(numero_local, registro_cierre_z)))
        If importe <> 0 Then
            If (oPUNTOS_VENTAS_CIERRES_Z.SELECT_IMPORTE_TOTAL_PERCEPCIONES_NC(numero_local, registro_cierre_z) + oPUNTOS_VENTAS_CIERRES_Z.SELECT_IMPORTE_TOTAL_IMPUESTOS_INTERNOS_NC(numero_local, registro_cierre_z) + oPUNTOS_VENTAS_CIERRES_Z.SELECT_IMPORTE_TOTAL_TRIBUTOS_NC(numero_local, registro_cierre_z)) <> 0 Then
                If importe / (oPUNTOS_VENTAS_CIERRES_Z.SELECT_IMPORTE_TOTAL_PERCEPCIONES_NC(numero_local, registro_cierre_z) + oPUNTOS_VENTAS_CIERRES_Z.SELECT_IMPORTE_TOTAL_IMPUESTOS_INTERNOS_NC(numero_local, registro_cierre_z) + oPUNTOS_VENTAS_CIERRES_Z.SELECT_IMPORTE_TOTAL_TRIBUTOS_NC(numero_local, registro_cierre_z)) * 100 > 0.01 Then
                    oDS.INFORME.AddINFORMERow(oDS.INFORME.NewINFORMERow)
                    oDS.INFORME(oDS.INFORME.Count - 1).TEXTO = "ERROR: diferencia de $ " & importe.ToString & " en Tributos de Notas de crédito comparados con la mem. fiscal."
                End If
            Else
                oDS.INFORME.AddINFORMERow(oDS.INFORME.NewINFORMERow)
                oDS.INFORME(oDS.INFORME.Count - 1).TEXTO = "ERROR: diferencia de $ " & importe.ToString & " en Tributos de Notas de crédito comparados con la mem. fiscal."
            End If
        End If

        ' When no check added a row, one informative row is added under the success title, so the
        ' report never gets an empty table.
        If oDS.INFORME.Count > 0 Then
            titulo = "*** INFORME DE ERRORES DEL CIERRE Z ***"
        Else
            titulo = "CIERRE Z CORRECTO!"
            oDS.INFORME.AddINFORMERow(oDS.INFORME.NewINFORMERow)
            oDS.INFORME(oDS.INFORME.Count - 1).TEXTO = "No se hallaron errores por diferencias con memoria fiscal."
        End If
        ' Blocks until the user closes the report viewer, because Imprimir shows it with
        ' ShowDialog.
        Imprimir(oDS, numero1, numero2, fecha, titulo)

        ' Returns True whether or not differences were found; the result of the reconciliation is
        ' conveyed only through the printed report.
        Return True


    End Function


    ''' <summary>
    ''' Binds the INFORME table to the Informe_control_z report, sets its four parameters and shows
    ''' it modally in the shared viewer form. The parameter names must match those defined in the
    ''' report.
    ''' </summary>
    Shared Sub Imprimir(ds As DataSetMovimientos_cierreZ, numero1 As Integer, numero2 As Integer, fecha As Date, titulo As String)
        Dim oRpt As New Informe_control_z
        ' The data source is set before VerifyDatabase, so the report's table definition is
        ' checked against the INFORME table actually supplied.
        oRpt.Database.Tables("INFORME").SetDataSource(ds.INFORME)
        oRpt.VerifyDatabase()
        oRpt.SetParameterValue("TITULO", titulo)
        oRpt.SetParameterValue("NUMERO1", numero1)
        oRpt.SetParameterValue("NUMERO2", numero2)
        oRpt.SetParameterValue("FECHA", fecha)
        ' Uses the default instance of frmReportesViewer; after Dispose, the next access through
        ' My.Forms creates a fresh instance, so repeated calls still work.
        My.Forms.frmReportesViewer.crv.ReportSource = oRpt
        My.Forms.frmReportesViewer.Text = "INFORME DE CIERRE Z"
        My.Forms.frmReportesViewer.ShowDialog()
        My.Forms.frmReportesViewer.Dispose()
        ' Close and Dispose release the report engine resources after the viewer has been
        ' dismissed.
        oRpt.Close()
        oRpt.Dispose()
    End Sub
End Class
