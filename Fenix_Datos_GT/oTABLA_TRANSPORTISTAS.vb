''' <summary>
''' The carriers of each company (TABLA_TRANSPORTISTAS), numbered per REGISTRO_CUIT: name, CUIT,
''' VAT condition, address, province, phone and mail, as delivery notes print them.
''' </summary>
Public Class oTABLA_TRANSPORTISTAS

    ''' <summary>
    ''' The columns are listed one by one, and there is no WHERE clause. Callers must restrict the
    ''' result to the current REGISTRO_CUIT themselves.
    ''' </summary>
    Public Const SQL As String = "SELECT TABLA_TRANSPORTISTAS.REGISTRO_CUIT, TABLA_TRANSPORTISTAS.NUMERO, TABLA_TRANSPORTISTAS.NOMBRE, TABLA_TRANSPORTISTAS.CUIT, TABLA_TRANSPORTISTAS.TIPO_CONDICION_IVA, TABLA_TRANSPORTISTAS.DOMICILIO, TABLA_TRANSPORTISTAS.LOCALIDAD, TABLA_TRANSPORTISTAS.CP, TABLA_TRANSPORTISTAS.CODIGO_PROVINCIA, TABLA_TRANSPORTISTAS.TE, TABLA_TRANSPORTISTAS.MAIL, TABLA_TRANSPORTISTAS.F_ALTA, TABLA_TRANSPORTISTAS.F_MODI, TABLA_TRANSPORTISTAS.USUARIO FROM TABLA_TRANSPORTISTAS"

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mDatosSQL.CREAR(trs, "CREATE TABLE TABLA_TRANSPORTISTAS (REGISTRO_CUIT INT NOT NULL, NUMERO INT NOT NULL, NOMBRE NVARCHAR(100), CUIT NVARCHAR(13), TIPO_CONDICION_IVA INT, DOMICILIO NVARCHAR(100), LOCALIDAD NVARCHAR(50), CP NVARCHAR(10), CODIGO_PROVINCIA SMALLINT, TE NVARCHAR(50), MAIL NVARCHAR(100), F_ALTA DATETIME, F_MODI DATETIME, USUARIO NVARCHAR(30), CONSTRAINT PK_TABLA_TRANSPORTISTAS PRIMARY KEY CLUSTERED (REGISTRO_CUIT, NUMERO))")
    End Sub

    ''' <summary>
    ''' The column name is joined into the SQL text unparameterised, so callers must pass a literal
    ''' column name. The functions here pass NUMERO, NOMBRE, CUIT, DOMICILIO, LOCALIDAD or
    ''' CODIGO_PROVINCIA. Only NUMERO is a bound parameter, scoped to mDB.REGISTRO_CUIT. EXISTE
    ''' treats a DBNull.Value result as "no such carrier".
    ''' </summary>
    Private Shared Function CAMPO(ByVal numero As Integer, ByVal columna As String) As Object
        Return mDatosSQL.ESCALAR(Nothing, "SELECT " & columna & " FROM TABLA_TRANSPORTISTAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@NUMERO", numero)
    End Function

    Public Shared Sub INSERT(ByVal trs As SqlClient.SqlTransaction, ByVal numero As Integer, ByVal nombre As String, ByVal cuit As String, ByVal tipo_condicion_iva As TiposCondicionIvaEmpresasENUM, ByVal domicilio As String, ByVal localidad As String, ByVal cp As String, ByVal codigo_provincia As Short, ByVal te As String, ByVal mail As String)
        mDatosSQL.EJECUTAR(trs, "INSERT INTO TABLA_TRANSPORTISTAS (REGISTRO_CUIT, NUMERO, NOMBRE, CUIT, TIPO_CONDICION_IVA, DOMICILIO, LOCALIDAD, CP, CODIGO_PROVINCIA, TE, MAIL, F_ALTA, F_MODI, USUARIO) VALUES (@REGISTRO_CUIT, @NUMERO, @NOMBRE, @CUIT, @IVA, @DOMICILIO, @LOCALIDAD, @CP, @PROVINCIA, @TE, @MAIL, @AHORA, @AHORA, @USUARIO)",
                           "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@NUMERO", numero, "@NOMBRE", nombre, "@CUIT", cuit, "@IVA", CByte(tipo_condicion_iva), "@DOMICILIO", domicilio, "@LOCALIDAD", localidad, "@CP", cp, "@PROVINCIA", codigo_provincia, "@TE", te, "@MAIL", mail, "@AHORA", Date.Now, "@USUARIO", mDB.USUARIO)
    End Sub

    ''' <summary>
    ''' Overwrites every descriptive column and stamps F_MODI and USUARIO. F_ALTA is left unchanged.
    ''' An unknown numero affects zero rows without error.
    ''' </summary>
    Public Shared Sub UPDATE(ByVal trs As SqlClient.SqlTransaction, ByVal numero As Integer, ByVal nombre As String, ByVal cuit As String, ByVal tipo_condicion_iva As TiposCondicionIvaEmpresasENUM, ByVal domicilio As String, ByVal localidad As String, ByVal cp As String, ByVal codigo_provincia As Short, ByVal te As String, ByVal mail As String)
        mDatosSQL.EJECUTAR(trs, "UPDATE TABLA_TRANSPORTISTAS SET NOMBRE = @NOMBRE, CUIT = @CUIT, TIPO_CONDICION_IVA = @IVA, DOMICILIO = @DOMICILIO, LOCALIDAD = @LOCALIDAD, CP = @CP, CODIGO_PROVINCIA = @PROVINCIA, TE = @TE, MAIL = @MAIL, F_MODI = @AHORA, USUARIO = @USUARIO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO",
                           "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@NUMERO", numero, "@NOMBRE", nombre, "@CUIT", cuit, "@IVA", CByte(tipo_condicion_iva), "@DOMICILIO", domicilio, "@LOCALIDAD", localidad, "@CP", cp, "@PROVINCIA", codigo_provincia, "@TE", te, "@MAIL", mail, "@AHORA", Date.Now, "@USUARIO", mDB.USUARIO)
    End Sub

    Public Shared Sub DELETE(ByVal numero As Integer)
        ' Nothing is passed in place of a transaction, so this delete is not tied to any
        ' transaction the caller holds.
        mDatosSQL.EJECUTAR(Nothing, "DELETE FROM TABLA_TRANSPORTISTAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@NUMERO", numero)
    End Sub

    Public Shared Function EXISTE(ByVal numero As Integer) As Boolean
        ' A found row returns its own NUMERO, which is never DBNull, so the comparison is True
        ' exactly when the row exists.
        Return CAMPO(numero, "NUMERO") IsNot DBNull.Value
    End Function

    Public Shared Function SELECT_COUNT() As Integer
        Return mDatosSQL.A_ENTERO(mDatosSQL.ESCALAR(Nothing, "SELECT COUNT(*) FROM TABLA_TRANSPORTISTAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT))
    End Function

    ''' <summary>The highest number in use; 0 when there are none.</summary>
    Public Shared Function SELECT_ULTIMO_NUMERO() As Integer
        ' MAX over a company with no carriers yields SQL NULL, so the 0 depends on how A_ENTERO
        ' converts that value. With carriers numbered 2, 5 and 9, the result is 9.
        Return mDatosSQL.A_ENTERO(mDatosSQL.ESCALAR(Nothing, "SELECT MAX(NUMERO) FROM TABLA_TRANSPORTISTAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT))
    End Function

    Public Shared Function SELECT_NOMBRE(ByVal numero As Integer) As String
        Return mDatosSQL.A_TEXTO(CAMPO(numero, "NOMBRE"))
    End Function

    Public Shared Function SELECT_CUIT(ByVal numero As Integer) As String
        Return mDatosSQL.A_TEXTO(CAMPO(numero, "CUIT"))
    End Function

    Public Shared Function SELECT_DOMICILIO(ByVal numero As Integer) As String
        Return mDatosSQL.A_TEXTO(CAMPO(numero, "DOMICILIO"))
    End Function

    Public Shared Function SELECT_LOCALIDAD(ByVal numero As Integer) As String
        Return mDatosSQL.A_TEXTO(CAMPO(numero, "LOCALIDAD"))
    End Function

    Public Shared Function SELECT_CODIGO_PROVINCIA(ByVal numero As Integer) As Short
        ' CODIGO_PROVINCIA is SMALLINT, so any stored value fits in Short and CShort cannot
        ' overflow. A missing carrier or a NULL province gives whatever A_ENTERO returns for
        ' DBNull.
        Return CShort(mDatosSQL.A_ENTERO(CAMPO(numero, "CODIGO_PROVINCIA")))
    End Function

End Class
