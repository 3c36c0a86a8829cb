' Prints a saved sale as a Factura A fiscal ticket and then stamps the sale with the printer's
' numbering. Imprimir loads the sale's header discount and surcharge, its item rows, and the
' treasury imputations tied to the sale. It then opens the ticket, prints each item and closes the
' ticket through the shared fiscal printing class. Only after a successful close does it write the
' ticket numbers back in one transaction. The shared fields hold the loaded data between these
' steps and are replaced on each call.
Imports Fenix_Datos_GT

Public Class oPV_Movimientos_punto_venta_impresion_fiscal_tipo1001

    Public Shared TIPO_COMPROBANTE As mTiposGeneral.TiposComprobanteENUM
    ''' <summary>
    ''' Imprimir never assigns this, so whatever value callers leave here is the one passed to
    ''' ABRIR_TIQUE.
    ''' </summary>
    Public Shared NUMERO_VENDEDOR As Integer
    Public Shared dsVENTAS_FACTURAS As DataSetVENTAS_FACTURAS
    Public Shared dsASIENTOS_TESORERIA As DataSetASIENTOS_TESORERIA
    Public Shared IMPORTE_DESCUENTO As Decimal
    Public Shared PORCENTAJE_RECARGO_CTACTE As Decimal

    Public Shared Function Imprimir(ByVal numero_local As Byte, ByVal registro As Integer) As Boolean

        ' New datasets are created because Fill appends rows, and reused ones would carry items
        ' and imputations from a previous call.
        dsVENTAS_FACTURAS = New DataSetVENTAS_FACTURAS()
        dsASIENTOS_TESORERIA = New DataSetASIENTOS_TESORERIA()


        TIPO_COMPROBANTE = mTiposGeneral.TiposComprobanteENUM.FacturaA
        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            cn.Open()
            Using cm As New SqlClient.SqlCommand("SELECT * FROM VENTAS_FACTURAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", cn)
                cm.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                cm.Parameters.AddWithValue("@NUMERO_LOCAL", numero_local)
                cm.Parameters.AddWithValue("@REGISTRO", registro)
                Dim dr As SqlClient.SqlDataReader = cm.ExecuteReader()
                dr.Read()
                ' Header-level discount and current-account surcharge are kept for CERRAR_TIQUE,
                ' not applied per line.
                IMPORTE_DESCUENTO = CDec(dr("IMPORTE_DESCUENTO"))
                PORCENTAJE_RECARGO_CTACTE = CDec(dr("PORCENTAJE_RECARGO_CTACTE"))
                dr.Close()
            End Using
            Using da As New SqlClient.SqlDataAdapter("SELECT * FROM VENTAS_FACTURAS_ITEMS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", cn)
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                da.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", numero_local)
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO", registro)
                da.Fill(dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS)
            End Using
            ' Imputations are keyed by the treasury entry's own registro, looked up from the sale
            ' through movement type IVG, not by the sale's registro.
            Dim registro_asientos_tesoreria As Integer = oASIENTOS_TESORERIA.SELECT_REGISTRO(mTiposGeneral.TiposMovimientosTesoreriaENUM.IVG, numero_local, registro)
            Using da As New SqlClient.SqlDataAdapter("SELECT * FROM ASIENTOS_TESORERIA_IMPUTACIONES WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", cn)
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                da.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", numero_local)
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO", registro_asientos_tesoreria)
                da.Fill(dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES)
            End Using

        End Using
        ' Any printer step that fails returns False before the database update, so the sale keeps
        ' its previous number and type.
        If Not oPV_Movimientos_punto_venta_impresion_fiscal.ABRIR_TIQUE(oPV_Movimientos_punto_venta_impresion_fiscal_tipo1001.NUMERO_VENDEDOR) Then
            Return False
        End If
        For f As Integer = 0 To dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS.Count - 1
            Dim drI As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMSRow = dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS(f)
            ' Discount is taken on the price without the fixed taxes. For example, PRECIO 121 with
            ' no fixed taxes and 10% bonus gives 12.10.
            Dim importe_descuento_renglon As Decimal = Redondeo((drI.PRECIO - drI.IMPUESTO_INTERNO_FIJO - drI.IMPUESTO_ICLYGN - drI.IMPUESTO_TH) * drI.PORCENTAJE_BONIFICACION / 100, 2)
            Dim precio_unitario_final As Decimal = Redondeo(mDB.CALCULA_PRECIO_FINAL(drI.PRECIO_NETO, drI.PORCENTAJE_IVA, drI.PORCENTAJE_IMPUESTO_INTERNO, drI.IMPUESTO_INTERNO_FIJO, drI.IMPUESTO_ICLYGN, drI.IMPUESTO_TH), 2)
            ' Quantity is sent as its absolute value, so a negative quantity prints the same as a
            ' positive one.
            If Not oPV_Movimientos_punto_venta_impresion_fiscal.IMPRIMIR_RENGLON_TIQUE(drI.DESCRIPCION, Math.Abs(drI.CANTIDAD), precio_unitario_final, importe_descuento_renglon, drI.TIPO_PORCENTAJE_IVA, drI.PORCENTAJE_IVA, drI.PORCENTAJE_IMPUESTO_INTERNO, drI.IMPUESTO_INTERNO_FIJO _
                ,
                                                                       drI.IMPUESTO_ICLYGN, drI.IMPUESTO_TH, drI.CODIGO, drI.TIPO_ITEM_STOCK) Then
                Return False
            End If
        Next
        If Not oPV_Movimientos_punto_venta_impresion_fiscal.CERRAR_TIQUE(dsASIENTOS_TESORERIA, IMPORTE_DESCUENTO, PORCENTAJE_RECARGO_CTACTE) Then
            Return False
        End If

        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            ' Both updates go through this transaction so number and type change together or not
            ' at all.
            Dim cm As SqlClient.SqlTransaction = cn.BeginTransaction()
            ' The numbers come from the fiscal printing class after CERRAR_TIQUE.
            oVENTAS_FACTURAS.UPDATE_NUMERO(cm, numero_local, registro, oPV_Movimientos_punto_venta_impresion_fiscal.NUMERO1, oPV_Movimientos_punto_venta_impresion_fiscal.NUMERO2, oPV_Movimientos_punto_venta_impresion_fiscal.NUMERO2)
            oVENTAS_FACTURAS.UPDATE_TIPO_COMPROBANTE(cm, numero_local, registro, mTiposGeneral.TiposComprobanteENUM.FacturaA)
            cm.Commit()
        End Using
        Return True

    End Function

End Class
