Imports System.IO
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.oTABLA_CUITS
Imports Fenix_Datos_GT.oEMPRESAS

''' <summary>
''' Builds the monthly purchase-invoice file for the VAT refund claim, one fixed-width line per
''' invoice marked for refund.
''' </summary>
Public Class oDDJJ_F404

    ''' <summary>
    ''' Returns every qualifying invoice of the period, marked or not; EXPORTAR keeps only rows with
    ''' SOLICITAR_REINTEGRO_IVA set.
    ''' </summary>
    Public Shared Function DATATABLE_COMPROBANTES(periodo As String) As DataTable
        Dim dt As New DataTable
        ' Correlated to the outer invoice row; yields NULL when no payment order references the
        ' invoice.
        Dim sql_fecha_orden_pago = "SELECT TOP 1 FECHA FROM ORDENES_PAGO_FACTURAS INNER JOIN ORDENES_PAGO ON ORDENES_PAGO.REGISTRO_CUIT = ORDENES_PAGO_FACTURAS.REGISTRO_CUIT AND ORDENES_PAGO.REGISTRO = ORDENES_PAGO_FACTURAS.REGISTRO WHERE ORDENES_PAGO_FACTURAS.REGISTRO_CUIT = COMPRAS_FACTURAS.REGISTRO_CUIT AND ORDENES_PAGO_FACTURAS.REGISTRO_FACTURA = COMPRAS_FACTURAS.REGISTRO ORDER BY ORDENES_PAGO.FECHA, ORDENES_PAGO.REGISTRO"

        ' Dates are cast to DATE so invoices booked later on the last day still fall inside the
        ' range. IMPORTE_NETO is gravado plus exento plus no gravado, e.g. 1000 + 50 + 0 = 1050.
        Dim sql = "SELECT COMPRAS_FACTURAS.*, TIPOS_COMPROBANTE.DESCRIPCION AS DESCRIPCION_TIPO_COMPROBANTE, COMPRAS_FACTURAS.IMPORTE_GRAVADO + COMPRAS_FACTURAS.IMPORTE_EXENTO + COMPRAS_FACTURAS.IMPORTE_NO_GRAVADO AS IMPORTE_NETO, COMPRAS_FACTURAS.IMPORTE_IVA, (" + sql_fecha_orden_pago + ") AS FECHA_ORDEN_PAGO FROM COMPRAS_FACTURAS LEFT JOIN TIPOS_COMPROBANTE ON TIPOS_COMPROBANTE.TIPO = COMPRAS_FACTURAS.TIPO_COMPROBANTE WHERE COMPRAS_FACTURAS.REGISTRO_CUIT = @REGISTRO_CUIT AND COMPRAS_FACTURAS.TIPO_COMPROBANTE <> 1001 AND COMPRAS_FACTURAS.TIPO_COMPROBANTE <> 2001 AND COMPRAS_FACTURAS.LETRA <> 'C' AND COMPRAS_FACTURAS.ANULADO = 0 AND CAST(COMPRAS_FACTURAS.FECHA_CONTABLE AS DATE) >= @FECHA_DESDE AND CAST(COMPRAS_FACTURAS.FECHA_CONTABLE AS DATE) <= @FECHA_HASTA"
        Using da As New SqlClient.SqlDataAdapter(sql, mDB.CADENA_CONEXION_SQLSERVER)
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
            da.SelectCommand.Parameters.AddWithValue("@FECHA_DESDE", DateSerial(GetAnioPeriodo(periodo), GetMesPeriodo(periodo), 1))
            ' Day 0 of the following month is the last day of the period month, e.g. month 2 of
            ' 2024 gives 29/02/2024; month 12 rolls over to 31/12 of the same year.
            da.SelectCommand.Parameters.AddWithValue("@FECHA_HASTA", DateSerial(GetAnioPeriodo(periodo), GetMesPeriodo(periodo) + 1, 0))
            da.Fill(dt)
            ' Stays DBNull until EXPORTAR numbers the exported rows.
            dt.Columns.Add("RENGLON", GetType(Integer))
        End Using

        Return dt

    End Function

    Public Shared Function NOMBRE_ARCHIVO_TXT(periodo As String) As String
        ' Year is padded to five digits, e.g. year 2024, month 3 gives "..._02024-03.TXT".
        Return "COMPROBANTES_COMPRAS_REINTEGRO_IMPUESTOS_" & Format(GetAnioPeriodo(periodo), "00000") & "-" & Format(GetMesPeriodo(periodo), "00") & ".TXT"
    End Function

    ''' <summary>
    ''' Field order and widths make up the line layout; changing any width shifts every later
    ''' column.
    ''' </summary>
    Public Shared Sub EXPORTAR(periodo As String, dtComprobantes As DataTable, nombre_archivo As String)

        Dim cantidad_filas = dtComprobantes.Rows.Count

        ' ASCII output turns accented letters into '?'. An existing file is overwritten.
        Dim w As New StreamWriter(nombre_archivo, False, System.Text.Encoding.ASCII)
        Try
        Dim renglon As Integer = 0
        For Each row As DataRow In dtComprobantes.Rows

            If row.Item("SOLICITAR_REINTEGRO_IVA") Then

                renglon += 1
                ' Only exported rows are numbered, so the caller's table carries the file line
                ' number of each one.
                row.Item("renglon") = renglon

                'Tipo de Comprobante
                w.Write(Format(oTIPOS_COMPROBANTE.SELECT_TIPO_AFIP(row.Item("tipo_comprobante")), "000"))

                'Fecha de Emision
                w.Write(Format(row.Item("FECHA"), "yyyyMMdd"))

                'Punto de Venta
                w.Write(Format(row.Item("NUMERO1"), New String("0", 4)))

                'Numero de Comprobante
                w.Write(Format(row.Item("NUMERO2"), New String("0", 16)))

                'informar cuit y nombre de proveedor
                If Not (oTIPOS_COMPROBANTE.SELECT_TIPO_AFIP(row.Item("tipo_comprobante")) = 68 Or oTIPOS_COMPROBANTE.SELECT_TIPO_AFIP(row.Item("tipo_comprobante")) = 69 Or oTIPOS_COMPROBANTE.SELECT_TIPO_AFIP(row.Item("tipo_comprobante")) = 65) Then

                    'Identificacion del vendedor
                    w.Write(Left(row.Item("NUMERO_DOCUMENTO").ToString & New String(" ", 11), 11))

                    'Apellido y nombre o razon social del vendedor
                    w.Write(Left(Sincomas(row.Item("NOMBRE").ToString) & New String(" ", 40), 40))

                    'Identificacion del Comprador
                    w.Write(New String("0", 11))

                    'Apellido y nombre o razon social del comprador
                    w.Write(New String(" ", 40))

                Else

                    'Identificacion del vendedor
                    w.Write(Left(oTABLA_CUITS.SELECT_CUIT(REGISTRO_CUIT) & New String(" ", 11), 11))

                    'Apellido y nombre o razon social del vendedor
                    w.Write(Left(Sincomas(oTABLA_CUITS.SELECT_NOMBRE(REGISTRO_CUIT)) & New String(" ", 40), 40))

                    'Identificacion del Comprador

                    w.Write(Left(row.Item("NUMERO_DOCUMENTO").ToString & New String(" ", 11), 11))

                    'Apellido y nombre o razon social del comprador
                    w.Write(Left(Sincomas(row.Item("NOMBRE").ToString) & New String(" ", 40), 40))

                End If

                'Imp Neto Gravado (Neto 21%, Exento  y No Gravado)
                w.Write(Right(New String("0", 15) & (SinSeparadorDecimal(Format(row.Item("IMPORTE_NETO"), "0.00"))), 15))

                'Alicuota IVA (%)
                w.Write(Right(New String("0", 15) & (SinSeparadorDecimal(Format(row.Item("IMPORTE_IVA"), "0.00"))), 15))

                'Imp. Liquidado
                w.Write(Right(New String("0", 15) & (SinSeparadorDecimal(Format(0, "0.00"))), 15))

                'Imp. Liquidado - Dto. Fiscal (10.5)
                w.Write(Right(New String("0", 15) & (SinSeparadorDecimal(Format(row.Item("IMPORTE_IVA"), "0.00"))), 15))

                'Alicuota IVA (%)
                w.Write(Right(New String("0", 15) & (SinSeparadorDecimal(Format(0, "0.00"))), 15))

                ' Six zeros keep the line width when the invoice has no payment order.
                If Not row.Item("FECHA_ORDEN_PAGO") Is DBNull.Value Then
                    w.Write(Format(CDate(row.Item("FECHA_ORDEN_PAGO")), "yyyyMM"))
                Else
                    w.Write(New String("0", 6))
                End If

                'Período mes y año 1ª.
                w.Write(CStr(GetAnioPeriodo(periodo)) & Format(GetMesPeriodo(periodo), "00"))

                ''Descripcion de Bien o Servicio Adquirido
                w.Write(Left(row.Item("DESCRIPCION").ToString & New String(" ", 40), 40))

                ''Valor de bien o crédito del servicio adquirido (el Bien de Uso declarado en la columna 21)
                w.Write(Right(New String("0", 15) & (SinSeparadorDecimal(Format(0, "0.00"))), 15))

                ''Destino del bien identificado en la columna "descripción" donde tuvo el mayor uso el contribuyente ejecutado en la Provincia de alguna de las siguientes actividades. (Ver "clasificaciones/Actividades" del F.2005)
                w.Write("000")

                ''Identificación de la obra (Código Catastral del Bien Inmueble donde se ejecutó la obra)
                w.Write(New String("0", 14))

                ''Incorporación del servicio. Opciones a consignar para tipificar la incorporación del servicio para contribuyentes que desarrollen actividades de la Construcción. Cuando el bien es de 2a. Mano o 3a. Mano
                w.Write("0")

                ''Tiempo de vida útil en meses (opcional)
                w.Write("00")

                ''Puesto libre
                w.Write(New String(" ", 20))

                ''Relleno (completar 0 a la derecha)
                w.Write(New String("0", 3))

                ''Tipo de operación Opciones posibles Constantes: Fijas "D"
                w.Write("D" & vbCrLf)

            End If


        Next

        Finally
        ' Closing flushes the buffered writer; without it the end of the file is lost.
        w.Close()
        End Try


    End Sub
End Class
