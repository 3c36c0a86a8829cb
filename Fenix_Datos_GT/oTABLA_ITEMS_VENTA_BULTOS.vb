''' <summary>
''' Parts of a bundle item: each row says how many units of CODIGO_ELEMENTO make up item CODIGO and
''' which share of the bundle's price it carries.
''' </summary>
Public Class oTABLA_ITEMS_VENTA_BULTOS

    ''' <summary>
    ''' Each element can appear once per bundle. PORCENTAJE_PRECIO is REAL, so it holds an
    ''' approximate floating value, unlike the DECIMAL quantity.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        Using cmd As New SqlClient.SqlCommand("
         CREATE TABLE TABLA_ITEMS_VENTA_BULTOS (
         REGISTRO_CUIT INT NOT NULL,
         CODIGO NVARCHAR(12) NOT NULL,
         CODIGO_ELEMENTO NVARCHAR(12) NOT NULL,
         CANTIDAD DECIMAL(18, 4) NOT NULL,
         PORCENTAJE_PRECIO REAL NOT NULL,
         CONSTRAINT PK_TABLA_ITEMS_VENTA_BULTOS PRIMARY KEY (REGISTRO_CUIT, CODIGO, CODIGO_ELEMENTO))", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' There is no existence check, so adding an element already in the bundle breaks the primary
    ''' key and the command throws.
    ''' </summary>
    Public Shared Sub INSERT(ByVal trs As SqlClient.SqlTransaction, ByVal codigo As String, ByVal codigo_elemento As String, ByVal cantidad As Decimal, ByVal porcentaje_precio As Decimal)
        Using cmd As New SqlClient.SqlCommand("
        INSERT INTO TABLA_ITEMS_VENTA_BULTOS (REGISTRO_CUIT, CODIGO, CODIGO_ELEMENTO, CANTIDAD, PORCENTAJE_PRECIO)
        VALUES (@REGISTRO_CUIT, @CODIGO, @CODIGO_ELEMENTO, @CANTIDAD, @PORCENTAJE_PRECIO)", trs.Connection, trs)
            ' The registro comes from the shared REGISTRO_CUIT, not from an argument, so the row
            ' belongs to whatever registro is set at the call.
            cmd.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
            cmd.Parameters.AddWithValue("@CODIGO", codigo)
            cmd.Parameters.AddWithValue("@CODIGO_ELEMENTO", codigo_elemento)
            cmd.Parameters.AddWithValue("@CANTIDAD", cantidad)
            ' The Decimal percentage is stored as REAL, which keeps about seven significant
            ' digits, so it may read back slightly different.
            cmd.Parameters.AddWithValue("@PORCENTAJE_PRECIO", porcentaje_precio)
            cmd.ExecuteNonQuery()
        End Using
    End Sub
End Class
