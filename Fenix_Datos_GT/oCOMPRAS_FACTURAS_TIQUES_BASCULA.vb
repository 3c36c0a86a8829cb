''' <summary>
''' The weighbridge tickets a purchase voucher line settles (COMPRAS_FACTURAS_TIQUES_BASCULA): the
''' weight of each ticket imputed to the line. Every change sets the ticket's PESO_FACTURADO to the
''' sum of its links, so PESO_NETO2 - PESO_FACTURADO is what remains to invoice.
''' </summary>
Public Class oCOMPRAS_FACTURAS_TIQUES_BASCULA

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        ' Because REGISTRO_TIQUE_BASCULA is part of the key per line, one ticket may be linked to
        ' several lines or vouchers, but only once to the same line.
        mDatosSQL.EJECUTAR(trs, "CREATE TABLE COMPRAS_FACTURAS_TIQUES_BASCULA (REGISTRO_CUIT INT NOT NULL, REGISTRO INT NOT NULL, RENGLON SMALLINT NOT NULL, REGISTRO_TIQUE_BASCULA INT NOT NULL, IMPORTE MONEY NOT NULL DEFAULT 0, PESO FLOAT NOT NULL DEFAULT 0, CONSTRAINT PK_COMPRAS_FACTURAS_TIQUES_BASCULA PRIMARY KEY CLUSTERED (REGISTRO_CUIT, REGISTRO, RENGLON, REGISTRO_TIQUE_BASCULA))")
    End Sub

    ''' <summary>Adds the links of ds.COMPRAS_FACTURAS_TIQUES_BASCULA to the voucher.</summary>
    Public Shared Sub INSERT(ByVal trs As SqlClient.SqlTransaction, ByVal registro As Integer, ByVal ds As DataSetCOMPRAS_FACTURAS)
        For Each dr As DataSetCOMPRAS_FACTURAS.COMPRAS_FACTURAS_TIQUES_BASCULARow In ds.COMPRAS_FACTURAS_TIQUES_BASCULA
            ' Rows marked Deleted are skipped because their current field values cannot be read. A
            ' row whose key already exists makes the INSERT fail inside trs.
            If dr.RowState = DataRowState.Deleted Then Continue For
            mDatosSQL.EJECUTAR(trs, "INSERT INTO COMPRAS_FACTURAS_TIQUES_BASCULA (REGISTRO_CUIT, REGISTRO, RENGLON, REGISTRO_TIQUE_BASCULA, IMPORTE, PESO) VALUES (@REGISTRO_CUIT, @REGISTRO, @RENGLON, @TIQUE, @IMPORTE, @PESO)",
                                   "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@REGISTRO", registro, "@RENGLON", dr.RENGLON, "@TIQUE", dr.REGISTRO_TIQUE_BASCULA, "@IMPORTE", dr.IMPORTE, "@PESO", dr.PESO)
            ' Recomputed after each row, so a ticket linked to two lines is refreshed twice, the
            ' second time with both links present.
            oTIQUES_BASCULA.ACTUALIZA_PESO_FACTURADO(trs, dr.REGISTRO_TIQUE_BASCULA)
        Next
    End Sub

    Public Shared Sub UPDATE_PESO(ByVal trs As SqlClient.SqlTransaction, ByVal registro As Integer, ByVal renglon As Short, ByVal registro_tique_bascula As Integer, ByVal peso As Decimal)
        mDatosSQL.EJECUTAR(trs, "UPDATE COMPRAS_FACTURAS_TIQUES_BASCULA SET PESO = @PESO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO AND RENGLON = @RENGLON AND REGISTRO_TIQUE_BASCULA = @TIQUE",
                               "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@REGISTRO", registro, "@RENGLON", renglon, "@TIQUE", registro_tique_bascula, "@PESO", peso)
        ' Recomputed after the update so the new PESO is counted. For example, links of 3000 and
        ' 2000, with the second changed to 2500, give 5500.
        oTIQUES_BASCULA.ACTUALIZA_PESO_FACTURADO(trs, registro_tique_bascula)
    End Sub

    Public Shared Sub DELETE(ByVal trs As SqlClient.SqlTransaction, ByVal registro As Integer, ByVal renglon As Short, ByVal registro_tique_bascula As Integer)
        mDatosSQL.EJECUTAR(trs, "DELETE FROM COMPRAS_FACTURAS_TIQUES_BASCULA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO AND RENGLON = @RENGLON AND REGISTRO_TIQUE_BASCULA = @TIQUE",
                               "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@REGISTRO", registro, "@RENGLON", renglon, "@TIQUE", registro_tique_bascula)
        ' Recomputed after the delete, so the removed weight returns to what remains to invoice.
        oTIQUES_BASCULA.ACTUALIZA_PESO_FACTURADO(trs, registro_tique_bascula)
    End Sub

End Class
