''' <summary>
''' The sales taxes of each company (TABLA_IMPUESTOS_VENTAS): code, description, kind of tax
''' (TIPOS_IMPUESTO), province of the gross income tax, municipality and regime code. The formulas
''' that compute each tax are in TABLA_IMPUESTOS_VENTAS_OTROS, and the customer conditions it
''' applies to in its _CONDICION_IVA and _CONDICION_IIBB tables.
''' </summary>
Public Class oTABLA_IMPUESTOS_VENTAS

    ''' <summary>With DESCRIPCION_TIPO_IMPUESTO and NOMBRE_PROVINCIA for the list.</summary>
    Public Const SQL As String = "SELECT TABLA_IMPUESTOS_VENTAS.REGISTRO_CUIT, TABLA_IMPUESTOS_VENTAS.CODIGO, TABLA_IMPUESTOS_VENTAS.DESCRIPCION, TABLA_IMPUESTOS_VENTAS.TIPO_IMPUESTO, TIPOS_IMPUESTO.DESCRIPCION AS DESCRIPCION_TIPO_IMPUESTO, TABLA_IMPUESTOS_VENTAS.TIPO_JURISDICCION_IIBB, TIPOS_PROVINCIA.NOMBRE AS NOMBRE_PROVINCIA, TABLA_IMPUESTOS_VENTAS.JURISDICCION_MUNICIPAL, TABLA_IMPUESTOS_VENTAS.CODIGO_REGIMEN, TABLA_IMPUESTOS_VENTAS.F_ALTA, TABLA_IMPUESTOS_VENTAS.F_MODI, TABLA_IMPUESTOS_VENTAS.USUARIO FROM TABLA_IMPUESTOS_VENTAS LEFT JOIN TIPOS_IMPUESTO ON TIPOS_IMPUESTO.TIPO = TABLA_IMPUESTOS_VENTAS.TIPO_IMPUESTO LEFT JOIN TIPOS_PROVINCIA ON TIPOS_PROVINCIA.CODIGO = TABLA_IMPUESTOS_VENTAS.TIPO_JURISDICCION_IIBB"

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        ' CODIGO is SMALLINT, hence the Short codes throughout, and TIPO_IMPUESTO is TINYINT, read
        ' back as Byte.
        mDatosSQL.CREAR(trs, "CREATE TABLE TABLA_IMPUESTOS_VENTAS (REGISTRO_CUIT INT NOT NULL, CODIGO SMALLINT NOT NULL, DESCRIPCION NVARCHAR(100), TIPO_IMPUESTO TINYINT, TIPO_JURISDICCION_IIBB SMALLINT, JURISDICCION_MUNICIPAL NVARCHAR(100), CODIGO_REGIMEN NVARCHAR(20), TIPO TINYINT, F_ALTA DATETIME, F_MODI DATETIME, USUARIO NVARCHAR(30), CONSTRAINT PK_TABLA_IMPUESTOS_VENTAS PRIMARY KEY CLUSTERED (REGISTRO_CUIT, CODIGO))")
    End Sub

    Private Shared Function CAMPO(ByVal codigo As Short, ByVal columna As String) As Object
        ' Reads one column of one tax of the current company outside any transaction. The column
        ' name is pasted into the SQL text, so only this table's column names may be passed.
        Return mDatosSQL.ESCALAR(Nothing, "SELECT " & columna & " FROM TABLA_IMPUESTOS_VENTAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@CODIGO", codigo)
    End Function

    ''' <summary>The kind and the province come from combo boxes: no selection (Nothing) is stored as NULL.</summary>
    Public Shared Sub INSERT(ByVal trs As SqlClient.SqlTransaction, ByVal codigo As Short, ByVal descripcion As String, ByVal tipo_impuesto As Object, ByVal tipo_jurisdiccion_iibb As Object, ByVal jurisdiccion_municipal As String, ByVal codigo_regimen As String)
        ' tipo_impuesto and tipo_jurisdiccion_iibb are Object so that Nothing reaches the
        ' parameter as it is. F_ALTA and F_MODI share @AHORA.
        mDatosSQL.EJECUTAR(trs, "INSERT INTO TABLA_IMPUESTOS_VENTAS (REGISTRO_CUIT, CODIGO, DESCRIPCION, TIPO_IMPUESTO, TIPO_JURISDICCION_IIBB, JURISDICCION_MUNICIPAL, CODIGO_REGIMEN, F_ALTA, F_MODI, USUARIO) VALUES (@REGISTRO_CUIT, @CODIGO, @DESCRIPCION, @TIPO, @JURISDICCION, @MUNICIPAL, @REGIMEN, @AHORA, @AHORA, @USUARIO)",
                           "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@CODIGO", codigo, "@DESCRIPCION", descripcion, "@TIPO", tipo_impuesto, "@JURISDICCION", tipo_jurisdiccion_iibb, "@MUNICIPAL", jurisdiccion_municipal, "@REGIMEN", codigo_regimen, "@AHORA", Date.Now, "@USUARIO", mDB.USUARIO)
    End Sub

    Public Shared Sub UPDATE(ByVal trs As SqlClient.SqlTransaction, ByVal codigo As Short, ByVal descripcion As String, ByVal tipo_impuesto As Object, ByVal tipo_jurisdiccion_iibb As Object, ByVal jurisdiccion_municipal As String, ByVal codigo_regimen As String)
        ' Leaves F_ALTA as INSERT set it and stamps F_MODI and USUARIO.
        mDatosSQL.EJECUTAR(trs, "UPDATE TABLA_IMPUESTOS_VENTAS SET DESCRIPCION = @DESCRIPCION, TIPO_IMPUESTO = @TIPO, TIPO_JURISDICCION_IIBB = @JURISDICCION, JURISDICCION_MUNICIPAL = @MUNICIPAL, CODIGO_REGIMEN = @REGIMEN, F_MODI = @AHORA, USUARIO = @USUARIO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO",
                           "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@CODIGO", codigo, "@DESCRIPCION", descripcion, "@TIPO", tipo_impuesto, "@JURISDICCION", tipo_jurisdiccion_iibb, "@MUNICIPAL", jurisdiccion_municipal, "@REGIMEN", codigo_regimen, "@AHORA", Date.Now, "@USUARIO", mDB.USUARIO)
    End Sub

    ''' <summary>Removes the tax with its formulas and conditions, in one transaction of its own.</summary>
    Public Shared Sub DELETE(ByVal codigo As Short)
        ' Opens a connection of its own rather than taking a caller's transaction, so this delete
        ' cannot be part of a larger one.
        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Dim trs As SqlClient.SqlTransaction = cn.BeginTransaction
            ' The dependent rows go first, in the same transaction as the tax row, so the tax and
            ' its formulas and conditions are removed together or not at all.
            oTABLA_IMPUESTOS_VENTAS_OTROS.DELETE(trs, codigo)
            mDatosSQL.EJECUTAR(trs, "DELETE FROM TABLA_IMPUESTOS_VENTAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@CODIGO", codigo)
            ' If any step throws before this line, the Using disposes the connection with the
            ' transaction uncommitted, and SQL Server rolls it back.
            trs.Commit()
        End Using
    End Sub

    Public Shared Function EXISTE(ByVal codigo As Short) As Boolean
        ' CODIGO is a NOT NULL key column, so only a DBNull.Value answer from CAMPO is taken to
        ' mean there is no such tax.
        Return CAMPO(codigo, "CODIGO") IsNot DBNull.Value
    End Function

    ''' <summary>The highest code of the company; 0 when there are none.</summary>
    Public Shared Function SELECT_MAX_CODIGO() As Short
        ' For example, codes 1, 4 and 9 give 9, and with no rows MAX yields NULL. CShort cannot
        ' overflow because the column is SMALLINT.
        Return CShort(mDatosSQL.A_ENTERO(mDatosSQL.ESCALAR(Nothing, "SELECT MAX(CODIGO) FROM TABLA_IMPUESTOS_VENTAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT)))
    End Function

    Public Shared Function SELECT_DESCRIPCION(ByVal codigo As Short) As String
        Return mDatosSQL.A_TEXTO(CAMPO(codigo, "DESCRIPCION"))
    End Function

    Public Shared Function SELECT_TIPO_IMPUESTO(ByVal codigo As Short) As Byte
        ' TINYINT spans 0 to 255, exactly the Byte range, so CByte fits every stored value.
        Return CByte(mDatosSQL.A_ENTERO(CAMPO(codigo, "TIPO_IMPUESTO")))
    End Function

    ''' <summary>The province of the gross income tax; Short.MinValue when the tax names none.</summary>
    Public Shared Function SELECT_TIPO_JURISDICCION_IIBB(ByVal codigo As Short) As Short
        Dim v As Object = CAMPO(codigo, "TIPO_JURISDICCION_IIBB")
        ' CShort(DBNull.Value) would throw an InvalidCastException, so a NULL province is turned
        ' into the sentinel first.
        If v Is DBNull.Value Then Return Short.MinValue
        ' SMALLINT comes back boxed as Short, so CShort only unboxes it.
        Return CShort(v)
    End Function

    Public Shared Function SELECT_JURISDICCION_MUNICIPAL(ByVal codigo As Short) As String
        ' The municipality and the regime code are free text, converted with A_TEXTO like
        ' DESCRIPCION.
        Return mDatosSQL.A_TEXTO(CAMPO(codigo, "JURISDICCION_MUNICIPAL"))
    End Function

    Public Shared Function SELECT_CODIGO_REGIMEN(ByVal codigo As Short) As String
        ' CODIGO_REGIMEN is NVARCHAR(20) and is written only by INSERT and UPDATE.
        Return mDatosSQL.A_TEXTO(CAMPO(codigo, "CODIGO_REGIMEN"))
    End Function

End Class
