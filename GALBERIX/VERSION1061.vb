' Adds an IMPORTE_OTROS_CREDITOS MONEY column to both VENTAS_FACTURAS and COMPRAS_FACTURAS,
' zero-fills it for existing rows, and then stamps 1061 globally. The two tables are gated and
' stamped independently, so a database where one already carries 1061 only gets the other change.
Imports Fenix_Datos_GT

Module VERSION1061

    Public Sub ActualizaVersionBase1061(trs As SqlClient.SqlTransaction)

        Dim numero_version As Integer = 1061
        Dim fecha_version As Date = #8/29/2018#
        Dim comentarios As String = "Importe de crédito otorgado a un comprobante para cancelacion de factura sin valores o condonación de deuda."

        '--------------------------------   
        ' VENTAS_FACTURAS.IMPORTE_OTROS_CREDITOS  
        '--------------------------------
        If oGT_TABLAS.SELECT_VERSION(trs, "VENTAS_FACTURAS") < numero_version Then
            Using oCmd As New SqlClient.SqlCommand("ALTER TABLE VENTAS_FACTURAS ADD IMPORTE_OTROS_CREDITOS MONEY", trs.Connection, trs)
                oCmd.ExecuteNonQuery()
            End Using
            ' Existing rows get 0 rather than NULL, so arithmetic on them returns a number: for
            ' example, 100 + NULL is NULL, while 100 + 0 is 100.
            Using oCmd As New SqlClient.SqlCommand("UPDATE VENTAS_FACTURAS SET IMPORTE_OTROS_CREDITOS = 0", trs.Connection, trs)
                oCmd.ExecuteNonQuery()
            End Using
            oGT_TABLAS.UPDATE(trs, "VENTAS_FACTURAS", numero_version, fecha_version)
        End If

        '--------------------------------   
        ' COMPRAS_FACTURAS.IMPORTE_OTROS_CREDITOS  
        '--------------------------------
        If oGT_TABLAS.SELECT_VERSION(trs, "COMPRAS_FACTURAS") < numero_version Then
            ' Mirrors the VENTAS_FACTURAS step. There is no Try, so an existing column makes this
            ' throw and skips the stamps below.
            Using oCmd As New SqlClient.SqlCommand("ALTER TABLE COMPRAS_FACTURAS ADD IMPORTE_OTROS_CREDITOS MONEY", trs.Connection, trs)
                oCmd.ExecuteNonQuery()
            End Using
            Using oCmd As New SqlClient.SqlCommand("UPDATE COMPRAS_FACTURAS SET IMPORTE_OTROS_CREDITOS = 0", trs.Connection, trs)
                oCmd.ExecuteNonQuery()
            End Using
            oGT_TABLAS.UPDATE(trs, "COMPRAS_FACTURAS", numero_version, fecha_version)
        End If

        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

    End Sub

End Module
