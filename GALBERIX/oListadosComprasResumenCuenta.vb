' Builds a supplier's running account statement for a date range as a typed RESUMEN_CUENTA table.
' Calcular first totals everything dated before the start date into an opening-balance row. It
' then loads the period's purchase invoices and payment orders through the two private SQL
' builders and merges both date-ordered lists into one sequence with a running balance. Invoices
' raise the balance as debits, and payment orders lower it as credits. Every query is limited to
' mDB.REGISTRO_CUIT and applies the same voucher-type-1001 rule, driven by
' mVariablesGlobales.PUBLIC_FLAG_COMPROBANTES_1001.
Imports Fenix_Datos_GT

Public Class oListadosComprasResumenCuenta

    ''' <summary>
    ''' Returns the opening-balance row (RENGLON 0) followed by one row per invoice or payment order
    ''' in the period, each carrying the balance after that movement.
    ''' </summary>
    Public Shared Function Calcular(ByVal numero_proveedor As Integer, ByVal fecha_desde As DateTime, ByVal fecha_hasta As DateTime) As DataSetListados_movimientos_compras_resumen_cuenta.RESUMEN_CUENTADataTable

        Dim compras As New DataTable
        Dim ordenes_pago As New DataTable
        Dim resumen As New DataSetListados_movimientos_compras_resumen_cuenta.RESUMEN_CUENTADataTable

        Dim importe_debe As Decimal = 0
        Dim importe_haber As Decimal = 0
        Dim importe_pago_a_cuenta As Decimal = 0
        ' Starts as the opening balance and is then carried forward through every merged row, so
        ' row order decides each row's SALDO_ACUMULADO.
        Dim SALDO_ACUMULADO As Decimal = 0

        Dim registro_saldo_anterior As DataSetListados_movimientos_compras_resumen_cuenta.RESUMEN_CUENTARow = resumen.NewRESUMEN_CUENTARow

        ' All queries share this one connection, so each reader is closed before the next command
        ' runs. The connection closes at End Using, and the merge below works only on the filled
        ' in-memory tables.
        Using cnn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cnn.Open()

            Dim sql As String

            'SALDO ANTERIOR
            'COMPRAS
            'FACTURAS
            sql = "SELECT SUM(IMPORTE_TOTAL) FROM COMPRAS_FACTURAS WHERE (COMPRAS_FACTURAS.TIPO_COMPROBANTE <> " & 1001 & " OR " & IIf(mVariablesGlobales.PUBLIC_FLAG_COMPROBANTES_1001, 1, 0).ToString & " = 1) AND COMPRAS_FACTURAS.TIPO_INTERNO <> " & 2 & " AND COMPRAS_FACTURAS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND COMPRAS_FACTURAS.ANULADO = 0 AND COMPRAS_FACTURAS.NUMERO_PROVEEDOR = " & numero_proveedor & " AND COMPRAS_FACTURAS.FECHA_CONTABLE < '" & Format(fecha_desde, "yyyyMMdd") & "'"
            ' Invoice totals dated before fecha_desde become the opening debit. The
            ' "(TIPO_COMPROBANTE <> 1001 OR n = 1)" clause renders as "1 = 1" when the flag is
            ' set, which admits type 1001, and as "0 = 1" otherwise, which excludes it. Dates are
            ' sent as yyyyMMdd, a form SQL Server reads the same under any language setting, and
            ' the strict "<" leaves the start date itself to the period.
            Using command As New SqlClient.SqlCommand(sql, cnn)
                Dim dr As SqlClient.SqlDataReader = command.ExecuteReader
                If dr.Read Then
                    If Not IsDBNull(dr(0)) Then
                        ' SUM yields NULL when no invoice matches, so the DBNull check leaves the
                        ' amount at 0 instead of failing in CDec.
                        importe_debe += CDec(dr(0))
                    End If
                End If
                dr.Close()
            End Using

            'OTROS CREDITOS DE FACTURAS DE COMPRA
            sql = "SELECT SUM(IMPORTE_OTROS_CREDITOS) FROM COMPRAS_FACTURAS WHERE (COMPRAS_FACTURAS.TIPO_COMPROBANTE <> " & 1001 & " OR " & IIf(mVariablesGlobales.PUBLIC_FLAG_COMPROBANTES_1001, 1, 0).ToString & " = 1) AND COMPRAS_FACTURAS.TIPO_INTERNO <> " & 2 & " AND COMPRAS_FACTURAS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND COMPRAS_FACTURAS.ANULADO = 0 AND COMPRAS_FACTURAS.NUMERO_PROVEEDOR = " & numero_proveedor & " AND COMPRAS_FACTURAS.FECHA_CONTABLE < '" & Format(fecha_desde, "yyyyMMdd") & "'"
            ' Other credits on the same prior invoices count against the supplier and go to haber.
            Using command As New SqlClient.SqlCommand(sql, cnn)
                Dim dr As SqlClient.SqlDataReader = command.ExecuteReader
                If dr.Read Then
                    If Not IsDBNull(dr(0)) Then
                        importe_haber += CDec(dr(0))
                    End If
                End If
                dr.Close()
            End Using

            'ORDENES_PAGO
            'FACTURAS
            sql = "SELECT ISNULL(SUM(ORDENES_PAGO_FACTURAS.IMPORTE), 0) FROM ORDENES_PAGO_FACTURAS INNER JOIN ORDENES_PAGO ON ORDENES_PAGO.REGISTRO_CUIT = ORDENES_PAGO_FACTURAS.REGISTRO_CUIT AND ORDENES_PAGO.REGISTRO = ORDENES_PAGO_FACTURAS.REGISTRO INNER JOIN COMPRAS_FACTURAS ON COMPRAS_FACTURAS.REGISTRO_CUIT = ORDENES_PAGO_FACTURAS.REGISTRO_CUIT AND COMPRAS_FACTURAS.REGISTRO = ORDENES_PAGO_FACTURAS.REGISTRO_FACTURA WHERE (COMPRAS_FACTURAS.TIPO_COMPROBANTE <> " & 1001 & " OR " & IIf(mVariablesGlobales.PUBLIC_FLAG_COMPROBANTES_1001, 1, 0).ToString & " = 1) AND ORDENES_PAGO.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND ORDENES_PAGO.NUMERO_PROVEEDOR = " & numero_proveedor & " AND ORDENES_PAGO.ANULADO = 0 AND ORDENES_PAGO.FECHA < '" & Format(fecha_desde, "yyyyMMdd") & "'"
            ' Prior payments applied to invoices also go to haber. The join to COMPRAS_FACTURAS
            ' applies the voucher-type rule to the paid invoice, while the date cut uses the
            ' payment order's FECHA. ISNULL means this query returns 0 rather than NULL when
            ' nothing matches.
            Using command As New SqlClient.SqlCommand(sql, cnn)
                Dim dr As SqlClient.SqlDataReader = command.ExecuteReader
                If dr.Read Then
                    If Not IsDBNull(dr(0)) Then
                        importe_haber += CDec(dr(0))
                    End If
                End If
                dr.Close()
            End Using

            'PAGOS A CUENTA
            sql = "SELECT SUM(IMPORTE_PAGO_A_CUENTA - IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA) FROM ORDENES_PAGO WHERE ORDENES_PAGO.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND ORDENES_PAGO.NUMERO_PROVEEDOR = " & numero_proveedor & " AND ORDENES_PAGO.ANULADO = 0 AND ORDENES_PAGO.FECHA < '" & Format(fecha_desde, "yyyyMMdd") & "'"
            ' Only the unapplied remainder of each prior on-account payment counts here. For
            ' example, 500 paid on account with 300 later applied adds 200.
            Using command As New SqlClient.SqlCommand(sql, cnn)
                Dim dr As SqlClient.SqlDataReader = command.ExecuteReader
                If dr.Read Then
                    If Not IsDBNull(dr(0)) Then
                        importe_haber += CDec(dr(0))
                    End If
                End If
                dr.Close()
            End Using

            ' Example: prior invoices 1000, other credits 100, applied payments 500 and unapplied
            ' on-account payments 50 give haber 650 and an opening balance of 350.
            SALDO_ACUMULADO = importe_debe - importe_haber

            ' RENGLON 0 marks the opening row, so movement rows are numbered from 1.
            registro_saldo_anterior.RENGLON = 0
            ' DateSerial rolls a day of 0 back into the previous month, so a fecha_desde of 1
            ' March dates this row on the last day of February.
            registro_saldo_anterior.FECHA_CONTABLE = DateSerial(fecha_desde.Year, fecha_desde.Month, fecha_desde.Day - 1)
            registro_saldo_anterior.NUMERO_COMPROBANTE = ""
            registro_saldo_anterior.IMPORTE_PAGO_A_CUENTA = importe_pago_a_cuenta
            registro_saldo_anterior.DESCRIPCION = "SALDO INICIAL"
            registro_saldo_anterior.IMPORTE_DEBE = importe_debe
            registro_saldo_anterior.IMPORTE_HABER = importe_haber
            registro_saldo_anterior.SALDO_ACUMULADO = SALDO_ACUMULADO
            resumen.Rows.Add(registro_saldo_anterior)

            ' Both lists come back ordered by date and then by F_ALTA, which the merge relies on
            ' to stay chronological.
            Using da As New SqlClient.SqlDataAdapter(SQL_COMPRAS_FACTURAS(numero_proveedor, fecha_desde, fecha_hasta), cnn)
                da.Fill(compras)
            End Using
            Using da As New SqlClient.SqlDataAdapter(SQL_ORDENES_PAGO(numero_proveedor, fecha_desde, fecha_hasta), cnn)
                da.Fill(ordenes_pago)
            End Using
        End Using

        Dim error_al_actualizar_saldo As Boolean = False
        Dim indice_compras As Integer = 0
        Dim indice_ordenes_pago As Integer = 0
        Dim renglon As Integer = 0

        ' Two-pointer merge: each pass takes the earlier of the current invoice and the current
        ' payment order and advances only that list's index.
        Do
            ' The loop stops as soon as either list runs out. The leftover rows of the other list
            ' are appended after the loop.
            If indice_compras > compras.Rows.Count - 1 OrElse indice_ordenes_pago > ordenes_pago.Rows.Count - 1 Then
                Exit Do
            End If

            renglon += 1

            Dim registro_saldo As DataSetListados_movimientos_compras_resumen_cuenta.RESUMEN_CUENTARow = resumen.NewRESUMEN_CUENTARow

            ' On equal dates the invoice goes first, so a same-day payment is shown after the debt
            ' it reduces.
            If CDate(compras.Rows(indice_compras)("fecha_contable")) <= CDate(ordenes_pago.Rows(indice_ordenes_pago)("fecha")) Then
                'COMPRAS
                Dim row_compras As DataRow = compras.Rows(indice_compras)

                ' The balance changes by the invoice net of its other credits. For example, a
                ' total of 1000 with 100 of credits raises it by 900, with 1000 shown as debit and
                ' 100 as credit.
                SALDO_ACUMULADO += CDec(row_compras("IMPORTE_TOTAL")) - CDec(row_compras("IMPORTE_OTROS_CREDITOS"))

                registro_saldo.RENGLON = renglon
                registro_saldo.FECHA_CONTABLE = CDate(row_compras("fecha_contable"))
                registro_saldo.NUMERO_COMPROBANTE = row_compras("numero_comprobante").ToString
                registro_saldo.DESCRIPCION = row_compras("descripcion").ToString
                registro_saldo.IMPORTE_DEBE = CDec(row_compras("IMPORTE_TOTAL"))
                registro_saldo.IMPORTE_HABER = CDec(row_compras("IMPORTE_OTROS_CREDITOS"))
                registro_saldo.SALDO_ACUMULADO = SALDO_ACUMULADO
                resumen.AddRESUMEN_CUENTARow(registro_saldo)

                indice_compras += 1
            Else
                Dim row_ordenes_pago As DataRow = ordenes_pago.Rows(indice_ordenes_pago)

                ' For example, 300 applied to invoices plus 200 paid on account minus 50 of
                ' earlier on-account money now applied lowers the balance by 450.
                SALDO_ACUMULADO -= CDec(row_ordenes_pago("IMPORTE_FACTURAS")) + CDec(row_ordenes_pago("IMPORTE_PAGO_A_CUENTA")) - CDec(row_ordenes_pago("IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA"))

                registro_saldo.RENGLON = renglon
                registro_saldo.FECHA_CONTABLE = CDate(row_ordenes_pago("FECHA"))
                registro_saldo.NUMERO_COMPROBANTE = row_ordenes_pago("NUMERO_COMPROBANTE").ToString
                ' Shows only the net on-account movement of this order: 200 - 50 = 150 in the
                ' example above.
                registro_saldo.IMPORTE_PAGO_A_CUENTA = CDec(row_ordenes_pago("IMPORTE_PAGO_A_CUENTA")) - CDec(row_ordenes_pago("IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA"))
                registro_saldo.DESCRIPCION = row_ordenes_pago("DESCRIPCION").ToString
                registro_saldo.IMPORTE_DEBE = 0
                registro_saldo.IMPORTE_HABER = CDec(row_ordenes_pago("IMPORTE_FACTURAS")) + CDec(row_ordenes_pago("IMPORTE_PAGO_A_CUENTA")) - CDec(row_ordenes_pago("IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA"))
                registro_saldo.SALDO_ACUMULADO = SALDO_ACUMULADO
                resumen.AddRESUMEN_CUENTARow(registro_saldo)

                indice_ordenes_pago += 1
            End If
        Loop Until error_al_actualizar_saldo

        'COMPRAS
        If Not indice_compras > compras.Rows.Count - 1 Then
            For i As Integer = indice_compras To compras.Rows.Count - 1

                renglon += 1

                Dim registro_saldo As DataSetListados_movimientos_compras_resumen_cuenta.RESUMEN_CUENTARow = resumen.NewRESUMEN_CUENTARow

                Dim row_compras As DataRow = compras.Rows(i)

                SALDO_ACUMULADO += CDec(row_compras("IMPORTE_TOTAL")) - CDec(row_compras("IMPORTE_OTROS_CREDITOS"))

                registro_saldo.RENGLON = renglon
                registro_saldo.FECHA_CONTABLE = CDate(row_compras("FECHA_CONTABLE"))
                registro_saldo.NUMERO_COMPROBANTE = row_compras("NUMERO_COMPROBANTE").ToString
                registro_saldo.DESCRIPCION = row_compras("DESCRIPCION").ToString
                registro_saldo.IMPORTE_DEBE = CDec(row_compras("IMPORTE_TOTAL"))
                registro_saldo.IMPORTE_HABER = CDec(row_compras("IMPORTE_OTROS_CREDITOS"))
                registro_saldo.SALDO_ACUMULADO = SALDO_ACUMULADO
                resumen.AddRESUMEN_CUENTARow(registro_saldo)
            Next
        End If

        'ORDENES_PAGO
        If Not indice_ordenes_pago > ordenes_pago.Rows.Count - 1 Then
            ' Uses the same credit formula as the merge branch, keeping the running balance
            ' consistent for trailing payment orders.
            For i As Integer = indice_ordenes_pago To ordenes_pago.Rows.Count - 1

                renglon += 1

                Dim registro_saldo As DataSetListados_movimientos_compras_resumen_cuenta.RESUMEN_CUENTARow = resumen.NewRESUMEN_CUENTARow

                Dim row_ordenes_pago As DataRow = ordenes_pago.Rows(i)

                SALDO_ACUMULADO -= CDec(row_ordenes_pago("IMPORTE_FACTURAS")) + CDec(row_ordenes_pago("IMPORTE_PAGO_A_CUENTA")) - CDec(row_ordenes_pago("IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA"))

                registro_saldo.RENGLON = renglon
                registro_saldo.FECHA_CONTABLE = CDate(row_ordenes_pago("FECHA"))
                registro_saldo.NUMERO_COMPROBANTE = row_ordenes_pago("NUMERO_COMPROBANTE").ToString
                registro_saldo.IMPORTE_PAGO_A_CUENTA = CDec(row_ordenes_pago("IMPORTE_PAGO_A_CUENTA")) - CDec(row_ordenes_pago("IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA"))
                registro_saldo.DESCRIPCION = row_ordenes_pago("DESCRIPCION").ToString
                registro_saldo.IMPORTE_DEBE = 0
                registro_saldo.IMPORTE_HABER = CDec(row_ordenes_pago("IMPORTE_FACTURAS")) + CDec(row_ordenes_pago("IMPORTE_PAGO_A_CUENTA")) - CDec(row_ordenes_pago("IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA"))
                registro_saldo.SALDO_ACUMULADO = SALDO_ACUMULADO
                resumen.AddRESUMEN_CUENTARow(registro_saldo)
            Next
        End If

        ' Rows appear in insertion order: the opening balance first, then the merged movements,
        ' then whichever tail remained.
        Return resumen

    End Function

    ''' <summary>
    ''' Builds the query for the period's invoices, with both range ends inclusive and the same
    ''' supplier, CUIT, cancellation and voucher-type filters as the opening-balance invoice sums.
    ''' </summary>
    Private Shared Function SQL_COMPRAS_FACTURAS(ByVal numero_proveedor As Integer, ByVal fecha_desde As DateTime, ByVal fecha_hasta As DateTime) As String

        ' NUMERO_COMPROBANTE joins the short type name and the letter with NUMERO1 zero-padded to
        ' 5 digits and NUMERO2 to 8. For example, NUMERO1 3 and NUMERO2 1234 give "00003 -
        ' 00001234" after the name and letter.
        Return "SELECT COMPRAS_FACTURAS.FECHA_CONTABLE, TIPOS_COMPROBANTE.DESCRIPCION_CORTA + ' ' + COMPRAS_FACTURAS.LETRA + ' ' + RIGHT('00000' + LTRIM(STR(COMPRAS_FACTURAS.NUMERO1)), 5) + ' - ' + RIGHT('00000000' + LTRIM(STR(COMPRAS_FACTURAS.NUMERO2)),8) AS NUMERO_COMPROBANTE, COMPRAS_FACTURAS.DESCRIPCION, IMPORTE_TOTAL, IMPORTE_PAGADO, IMPORTE_OTROS_CREDITOS, IMPORTE_TOTAL - IMPORTE_PAGADO - IMPORTE_OTROS_CREDITOS AS IMPORTE_SALDO FROM COMPRAS_FACTURAS LEFT JOIN TIPOS_COMPROBANTE ON TIPOS_COMPROBANTE.TIPO = COMPRAS_FACTURAS.TIPO_COMPROBANTE " & "WHERE (COMPRAS_FACTURAS.TIPO_COMPROBANTE <> " & 1001 & " OR " & IIf(mVariablesGlobales.PUBLIC_FLAG_COMPROBANTES_1001, 1, 0).ToString & " = 1) AND COMPRAS_FACTURAS.TIPO_INTERNO <> " & 2 & " AND COMPRAS_FACTURAS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND COMPRAS_FACTURAS.ANULADO = 0 AND COMPRAS_FACTURAS.NUMERO_PROVEEDOR = " & numero_proveedor & " AND COMPRAS_FACTURAS.FECHA_CONTABLE >= '" & Format(fecha_desde, "yyyyMMdd") & "' AND COMPRAS_FACTURAS.FECHA_CONTABLE <= '" & Format(fecha_hasta, "yyyyMMdd") & "' ORDER BY COMPRAS_FACTURAS.FECHA_CONTABLE, COMPRAS_FACTURAS.F_ALTA"

    End Function

    ''' <summary>
    ''' Builds the query for the period's payment orders. Their invoice amount is computed per order
    ''' through a correlated subquery rather than read from a stored column.
    ''' </summary>
    Private Shared Function SQL_ORDENES_PAGO(ByVal numero_proveedor As Integer, ByVal fecha_desde As DateTime, ByVal fecha_hasta As DateTime) As String

        ' Correlated subquery: it refers to the outer ORDENES_PAGO row and sums only that order's
        ' invoice applications whose invoice passes the voucher-type-1001 rule.
        Dim _sql As String = "SELECT 
                                    SUM(ORDENES_PAGO_FACTURAS.IMPORTE) 
                                    FROM ORDENES_PAGO_FACTURAS 
                                    INNER JOIN COMPRAS_FACTURAS ON COMPRAS_FACTURAS.REGISTRO_CUIT = ORDENES_PAGO_FACTURAS.REGISTRO_CUIT AND COMPRAS_FACTURAS.REGISTRO = ORDENES_PAGO_FACTURAS.REGISTRO_FACTURA 
                                    WHERE 
                                    (COMPRAS_FACTURAS.TIPO_COMPROBANTE <> " & 1001 & " OR " & IIf(mVariablesGlobales.PUBLIC_FLAG_COMPROBANTES_1001, 1, 0).ToString & " = 1) AND 
                                    ORDENES_PAGO_FACTURAS.REGISTRO_CUIT = ORDENES_PAGO.REGISTRO_CUIT AND 
                                    ORDENES_PAGO_FACTURAS.REGISTRO = ORDENES_PAGO.REGISTRO"

        ' ISNULL turns an order with no qualifying applications into 0. The WHERE clause drops
        ' orders whose stored invoice, on-account and applied amounts are all zero, and the ORDER
        ' BY matches the date-then-F_ALTA order the merge needs.
        Return "SELECT 
            ORDENES_PAGO.FECHA, 
            'OP ' + RIGHT('00000' + LTRIM(STR(ORDENES_PAGO.NUMERO1)), 5) + ' - ' + RIGHT('00000000' + LTRIM(STR(ORDENES_PAGO.NUMERO2)),8) AS NUMERO_COMPROBANTE, 
            DESCRIPCION, 
            ISNULL((" & _sql & "), 0) AS IMPORTE_FACTURAS, 
            IMPORTE_PAGO_A_CUENTA, 
            IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA 
            FROM ORDENES_PAGO 
            WHERE 
            ORDENES_PAGO.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND 
            ORDENES_PAGO.NUMERO_PROVEEDOR = " & numero_proveedor & " AND 
            ORDENES_PAGO.ANULADO = 0 AND 
            ORDENES_PAGO.FECHA >= '" & Format(fecha_desde, "yyyyMMdd") & "' AND 
            ORDENES_PAGO.FECHA <= '" & Format(fecha_hasta, "yyyyMMdd") & "' AND 
            (ORDENES_PAGO.IMPORTE_FACTURAS <> 0 OR 
            ORDENES_PAGO.IMPORTE_PAGO_A_CUENTA <>0 OR 
            ORDENES_PAGO.IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA <> 0) 
            ORDER BY ORDENES_PAGO.FECHA, ORDENES_PAGO.F_ALTA"

    End Function

End Class
