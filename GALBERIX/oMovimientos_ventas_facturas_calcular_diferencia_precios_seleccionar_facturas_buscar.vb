' Computes, for each VAT rate type, how much more the selected invoices would total if every item
' were priced at its current price-list price instead of its billed net price. It first builds one
' zero accumulator row per VAT type read from TIPOS_PORCENTAJE_IVA. For each selected invoice it
' then reads the voucher type's sign and appends that invoice's items, joined with header fields,
' into one shared items table. Finally it walks all collected items and adds each positive
' difference, multiplied by its invoice's sign, to the row of the item's VAT type. The sign
' dictionary, keyed by local and registro, links the collection loop to the calculation loop.
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections.Generic
Public Class oMovimientos_ventas_facturas_calcular_diferencia_precios_seleccionar_facturas_buscar

    ''' <summary>
    ''' Only the NUMERO_LOCAL and REGISTRO columns of the FACTURAS rows are read from the argument.
    ''' The result is a new dataset, separate from the argument.
    ''' </summary>
    Public Shared Function CalcularDiferencia(ByRef dsFACTURAS As DataSetMovimientos_ventas_facturas_calculo_diferencia_precios) As DataSetMovimientos_ventas_facturas_calculo_diferencia_precios
        Dim dsImportes_Diferencias As New DataSetMovimientos_ventas_facturas_calculo_diferencia_precios
        Dim dsFactura As New DataSetVENTAS_FACTURAS
        ' Key is NUMERO_LOCAL and REGISTRO joined by a bar, so local 3 with registro 125 gives
        ' "3|125". Value is the sign of that invoice's voucher type.
        Dim signos_facturas As New Dictionary(Of String, Integer)
        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER())
            cn.Open()
            Using cms As New SqlCommand("SELECT * FROM TIPOS_PORCENTAJE_IVA", cn)
                Dim dr As SqlDataReader = cms.ExecuteReader
                While dr.Read
                    Dim DR_Nuevo As DataSetMovimientos_ventas_facturas_calculo_diferencia_precios.IMPORTES_DIFERENCIARow
                    DR_Nuevo = dsImportes_Diferencias.IMPORTES_DIFERENCIA.NewIMPORTES_DIFERENCIARow
                    'Cargar Datos
                    DR_Nuevo.TIPO_PORCENTAJE_IVA = CByte(dr("TIPO"))
                    ' Each VAT type starts at zero so the later FindByTIPO_PORCENTAJE_IVA lookup
                    ' has a row to add into.
                    DR_Nuevo.IMPORTE_DIFERENCIA = 0
                    'Agregar 
                    dsImportes_Diferencias.IMPORTES_DIFERENCIA.AddIMPORTES_DIFERENCIARow(DR_Nuevo)
                End While
            End Using
        End Using
        'Agregar las cabeceras de Facturas con su Items (Detalles) para el calculo de precio pleno
        For renglon_clientes As Integer = 0 To dsFACTURAS.FACTURAS.Count - 1
            Dim DR_FACTURAS As DataRow = dsFACTURAS.FACTURAS.Rows(renglon_clientes)
            'VERIFICAR SI CORRESPONDE SUMARA LA Diferencia
            Using cn2 As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER())
                cn2.Open()
                Using cms2 As New SqlCommand("SELECT * FROM VENTAS_FACTURAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", cn2)
                    cms2.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    cms2.Parameters.AddWithValue("@NUMERO_LOCAL", CInt(DR_FACTURAS("NUMERO_LOCAL")))
                    cms2.Parameters.AddWithValue("@REGISTRO", CInt(DR_FACTURAS("REGISTRO")))
                    Dim dr As SqlDataReader = cms2.ExecuteReader
                    dr.Read()
                    ' Only the header's first row is read. Its voucher type is turned into a sign
                    ' that all of this invoice's items are later multiplied by.
                    Dim signo_comprobante As Integer = oTIPOS_COMPROBANTE.SELECT_SIGNO(CInt(dr("TIPO_COMPROBANTE")))
                    ' Selecting the same invoice twice just rewrites the same key with the same
                    ' sign.
                    signos_facturas(CInt(DR_FACTURAS("NUMERO_LOCAL")).ToString & "|" & CInt(DR_FACTURAS("REGISTRO")).ToString) = signo_comprobante
                    dr.Close()


                End Using
                'Los datos que se cargan son para buscar los importe_Base_Precio_Pleno, será necesario para el cálculo
                '2) CALCULAR IMPORTES (Buscarlos con sus importes)
                Using cma3 As New SqlClient.SqlDataAdapter("SELECT VENTAS_FACTURAS.REGISTRO_CUIT, VENTAS_FACTURAS.NUMERO_LOCAL, VENTAS_FACTURAS.REGISTRO, VENTAS_FACTURAS.LETRA, VENTAS_FACTURAS.NUMERO1, VENTAS_FACTURAS.NUMERO2, VENTAS_FACTURAS_ITEMS.* FROM VENTAS_FACTURAS_ITEMS INNER JOIN VENTAS_FACTURAS ON  VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT = VENTAS_FACTURAS.REGISTRO_CUIT AND VENTAS_FACTURAS_ITEMS.NUMERO_LOCAL = VENTAS_FACTURAS.NUMERO_LOCAL AND VENTAS_FACTURAS_ITEMS.REGISTRO = VENTAS_FACTURAS.REGISTRO WHERE VENTAS_FACTURAS.REGISTRO_CUIT = @REGISTRO_CUIT AND VENTAS_FACTURAS.NUMERO_LOCAL = @NUMERO_LOCAL AND VENTAS_FACTURAS.REGISTRO = @REGISTRO", Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER())
                    cma3.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    cma3.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", CInt(DR_FACTURAS("NUMERO_LOCAL")))
                    cma3.SelectCommand.Parameters.AddWithValue("@REGISTRO", CInt(DR_FACTURAS("REGISTRO")))
                    ' Fill appends rather than replaces. After the loop the table holds the items
                    ' of every selected invoice, with LETRA, NUMERO1 and NUMERO2 carried along for
                    ' the error message below.
                    cma3.Fill(dsFactura.VENTAS_FACTURAS_ITEMS)
                End Using
            End Using
        Next
        'Recorrer Items de las Facturas y Calcular diferencias
        For Each DR_FACTURA As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMSRow In dsFactura.VENTAS_FACTURAS_ITEMS
            ' Items with no price list get an error message and are then skipped by the next
            ' check, so they add nothing.
            If DR_FACTURA.CODIGO_LISTA_PRECIOS = 0 Then
                oMessageBox.MostrarError("El Item del renglón " & DR_FACTURA.RENGLON.ToString & " de la factura " & DR_FACTURA("LETRA").ToString & " - " & Format(DR_FACTURA("NUMERO1"), "00000") & "-" & Format(DR_FACTURA("NUMERO2"), "00000000") & " no tiene establecido el código de lista de precios, no podrá ser procesado.", "MOVIMIENTOS > VENTAS > FACTURAS > Factura por diferencia de precios.")
            End If
            If Not (DR_FACTURA.CODIGO_LISTA_PRECIOS = 0) Then
                Dim cantidad_item As Decimal = DR_FACTURA.CANTIDAD
                ' Example: quantity 2, net price 100, discount 10 gives 2 × 100 − 10 = 190.
                Dim Neto_Item As Decimal = (DR_FACTURA.CANTIDAD * DR_FACTURA.PRECIO_NETO) - DR_FACTURA.IMPORTE_BONIFICACION
                Dim PrecioDerivado As Decimal = oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO(DR_FACTURA.CODIGO, DR_FACTURA.CODIGO_LISTA_PRECIOS)
                ' With a list price of 120: 240 − 10 − 190 = 40. The discount cancels, so the
                ' result is quantity times (list price − billed net price).
                Dim Importe_Diferencia_Precios As Decimal = (DR_FACTURA.CANTIDAD * PrecioDerivado) - DR_FACTURA.IMPORTE_BONIFICACION - Neto_Item
                ' Only increases count, taken with the sign of the item's voucher.
                If Importe_Diferencia_Precios > 0 Then
                    ' A sign of -1 turns the 40 into -40, which lowers that VAT type's total.
                    dsImportes_Diferencias.IMPORTES_DIFERENCIA.FindByTIPO_PORCENTAJE_IVA(DR_FACTURA.TIPO_PORCENTAJE_IVA).IMPORTE_DIFERENCIA += Importe_Diferencia_Precios * signos_facturas(CInt(DR_FACTURA("NUMERO_LOCAL")).ToString & "|" & CInt(DR_FACTURA("REGISTRO")).ToString)
                End If
            End If
        Next

        ' Holds one row per VAT type. A type stays at zero where no item added to it.
        Return dsImportes_Diferencias
    End Function
End Class
