''' <summary>
''' Sales taxes a point of sale charges (TABLA_PUNTOS_VENTA_IMPUESTOS) and the period ("MM/yyyy" from
''' PERIODO_DESDE to PERIODO_HASTA) in which it charges each.
''' </summary>
Public Class oTABLA_PUNTOS_VENTA_IMPUESTOS

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        EJECUTAR_VENTAS(trs, "CREATE TABLE TABLA_PUNTOS_VENTA_IMPUESTOS (REGISTRO_CUIT INT NOT NULL, NUMERO INT NOT NULL, CODIGO_IMPUESTO SMALLINT NOT NULL, PERIODO_DESDE NVARCHAR(7), PERIODO_HASTA NVARCHAR(7), " &
                        "CONSTRAINT PK_TABLA_PUNTOS_VENTA_IMPUESTOS PRIMARY KEY (REGISTRO_CUIT, NUMERO, CODIGO_IMPUESTO))")
    End Sub

    ''' <summary>Rows with the tax's DESCRIPCION, DESCRIPCION_TIPO_IMPUESTO, JURISDICCION_MUNICIPAL and NOMBRE_PROVINCIA of its IIBB jurisdiction.</summary>
    Public Shared ReadOnly Property SQL As String
        Get
            ' The string has no WHERE clause, so it returns the rows of every REGISTRO_CUIT and
            ' callers must add their own filter. Each LEFT JOIN keeps the row when the lookup
            ' finds nothing, leaving those descriptive columns NULL. The tax is matched on
            ' REGISTRO_CUIT as well as its code, so another company's tax with the same code is
            ' never joined.
            Return "SELECT TABLA_PUNTOS_VENTA_IMPUESTOS.*, TABLA_IMPUESTOS_VENTAS.DESCRIPCION, TIPOS_IMPUESTO.DESCRIPCION AS DESCRIPCION_TIPO_IMPUESTO, TABLA_IMPUESTOS_VENTAS.JURISDICCION_MUNICIPAL, " &
                   "TIPOS_PROVINCIA.NOMBRE AS NOMBRE_PROVINCIA FROM TABLA_PUNTOS_VENTA_IMPUESTOS " &
                   "LEFT JOIN TABLA_IMPUESTOS_VENTAS ON TABLA_IMPUESTOS_VENTAS.REGISTRO_CUIT = TABLA_PUNTOS_VENTA_IMPUESTOS.REGISTRO_CUIT AND TABLA_IMPUESTOS_VENTAS.CODIGO = TABLA_PUNTOS_VENTA_IMPUESTOS.CODIGO_IMPUESTO " &
                   "LEFT JOIN TIPOS_IMPUESTO ON TIPOS_IMPUESTO.TIPO = TABLA_IMPUESTOS_VENTAS.TIPO_IMPUESTO " &
                   "LEFT JOIN TIPOS_PROVINCIA ON TIPOS_PROVINCIA.CODIGO = TABLA_IMPUESTOS_VENTAS.TIPO_JURISDICCION_IIBB"
        End Get
    End Property

    Public Shared Function EXISTE(ByVal numero As Integer, ByVal codigo_impuesto As Integer) As Boolean
        ' The count is over the whole primary key (REGISTRO_CUIT, NUMERO, CODIGO_IMPUESTO), so it
        ' can only be 0 or 1.
        Return CInt(ESCALAR_VENTAS("SELECT COUNT(*) FROM TABLA_PUNTOS_VENTA_IMPUESTOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO AND CODIGO_IMPUESTO = @CODIGO", Nothing,
                                   "@NUMERO", numero, "@CODIGO", codigo_impuesto)) > 0
    End Function

    ''' <summary>
    ''' A second INSERT for the same point of sale and tax breaks the primary key and raises a SQL
    ''' error. Null periods are stored as empty strings, not NULL. PERIODO_DESDE and PERIODO_HASTA
    ''' are NVARCHAR(7), the exact length of "MM/yyyy".
    ''' </summary>
    Public Shared Sub INSERT(ByVal trs As SqlClient.SqlTransaction, ByVal numero As Integer, ByVal codigo_impuesto As Short, ByVal periodo_desde As String, ByVal periodo_hasta As String)
        EJECUTAR_VENTAS(trs, "INSERT INTO TABLA_PUNTOS_VENTA_IMPUESTOS (REGISTRO_CUIT, NUMERO, CODIGO_IMPUESTO, PERIODO_DESDE, PERIODO_HASTA) VALUES (@REGISTRO_CUIT, @NUMERO, @CODIGO, @DESDE, @HASTA)",
                        "@NUMERO", numero, "@CODIGO", codigo_impuesto, "@DESDE", If(periodo_desde, ""), "@HASTA", If(periodo_hasta, ""))
    End Sub

    ''' <summary>
    ''' Only the two periods change. Moving a row to another tax code takes a DELETE plus an INSERT.
    ''' When no row matches, zero rows are affected and no error is raised. Null periods become
    ''' empty strings, as in INSERT.
    ''' </summary>
    Public Shared Sub UPDATE(ByVal trs As SqlClient.SqlTransaction, ByVal numero As Integer, ByVal codigo_impuesto As Short, ByVal periodo_desde As String, ByVal periodo_hasta As String)
        EJECUTAR_VENTAS(trs, "UPDATE TABLA_PUNTOS_VENTA_IMPUESTOS SET PERIODO_DESDE = @DESDE, PERIODO_HASTA = @HASTA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO AND CODIGO_IMPUESTO = @CODIGO",
                        "@NUMERO", numero, "@CODIGO", codigo_impuesto, "@DESDE", If(periodo_desde, ""), "@HASTA", If(periodo_hasta, ""))
    End Sub

    Public Shared Sub DELETE(ByVal trs As SqlClient.SqlTransaction, ByVal numero As Integer, ByVal codigo_impuesto As Short)
        ' Removes at most one row because the full key is matched. A missing row is not an error.
        EJECUTAR_VENTAS(trs, "DELETE FROM TABLA_PUNTOS_VENTA_IMPUESTOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO AND CODIGO_IMPUESTO = @CODIGO", "@NUMERO", numero, "@CODIGO", codigo_impuesto)
    End Sub
End Class
