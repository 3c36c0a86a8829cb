''' <summary>
''' The cost centres of each company (TABLA_CENTROS_COSTO), a tree: each centre has a REGISTRO
''' of its own (the next free number over all companies), a CODIGO unique in the company, the REGISTRO of the centre above it (NULL at the
''' top) and IMPUTABLE when entries may be charged to it, and TIPO (TiposCentroCostoENUM).
''' </summary>
Public Class oTABLA_CENTROS_COSTO

    ''' <summary>
    ''' The query has no WHERE clause, so it returns the centres of every company. Callers that want
    ''' a single company must filter on REGISTRO_CUIT themselves.
    ''' </summary>
    Public Const SQL As String = "SELECT TABLA_CENTROS_COSTO.REGISTRO, TABLA_CENTROS_COSTO.REGISTRO_CUIT, TABLA_CENTROS_COSTO.CODIGO, TABLA_CENTROS_COSTO.DESCRIPCION, TABLA_CENTROS_COSTO.REGISTRO_CODIGO_SUPERIOR, TABLA_CENTROS_COSTO.IMPUTABLE, TABLA_CENTROS_COSTO.TIPO, TABLA_CENTROS_COSTO.F_ALTA, TABLA_CENTROS_COSTO.F_MODI, TABLA_CENTROS_COSTO.USUARIO FROM TABLA_CENTROS_COSTO"

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        ' The primary key is REGISTRO alone, which is why INSERT numbers centres across all
        ' companies. No constraint here covers CODIGO. IMPUTABLE and TIPO default to 0 when an
        ' insert leaves them out.
        mDatosSQL.CREAR(trs, "CREATE TABLE TABLA_CENTROS_COSTO (REGISTRO INT NOT NULL, REGISTRO_CUIT INT NOT NULL, CODIGO NVARCHAR(20) NOT NULL, DESCRIPCION NVARCHAR(100), REGISTRO_CODIGO_SUPERIOR INT, IMPUTABLE BIT NOT NULL DEFAULT 0, TIPO TINYINT NOT NULL DEFAULT 0, F_ALTA DATETIME, F_MODI DATETIME, USUARIO NVARCHAR(30), CONSTRAINT PK_TABLA_CENTROS_COSTO PRIMARY KEY CLUSTERED (REGISTRO))")
    End Sub

    ''' <summary>
    ''' The column name is pasted into the SQL text, so only the fixed column names used by the
    ''' SELECT_x methods below are passed in. The lookup runs outside any transaction and filters on
    ''' REGISTRO only, which is enough because REGISTRO is unique over all companies.
    ''' </summary>
    Private Shared Function CAMPO(ByVal registro As Integer, ByVal columna As String) As Object
        Return mDatosSQL.ESCALAR(Nothing, "SELECT " & columna & " FROM TABLA_CENTROS_COSTO WHERE REGISTRO = @REGISTRO", "@REGISTRO", registro)
    End Function

    Private Shared Function SUPERIOR(ByVal registro_codigo_superior As Integer) As Object
        ' Integer.MinValue is the class's "no parent" marker, the same value
        ' SELECT_REGISTRO_CODIGO_SUPERIOR returns for a NULL parent. Here it becomes Nothing for
        ' @SUPERIOR. Any other value, 0 included, is stored as given.
        If registro_codigo_superior = Integer.MinValue Then Return Nothing
        Return registro_codigo_superior
    End Function

    ''' <summary>Returns the REGISTRO given to the new centre.</summary>
    Public Shared Function INSERT(ByVal trs As SqlClient.SqlTransaction, ByVal codigo As String, ByVal descripcion As String, ByVal registro_codigo_superior As Integer, ByVal imputable As Boolean, ByVal tipo As TiposCentroCostoENUM) As Integer
        ' The new number is read inside trs as the highest REGISTRO of any company plus one. An
        ' empty table gives ISNULL(NULL, 0) + 1 = 1; a highest REGISTRO of 41 gives 42.
        Dim registro As Integer = mDatosSQL.A_ENTERO(mDatosSQL.ESCALAR(trs, "SELECT ISNULL(MAX(REGISTRO), 0) + 1 FROM TABLA_CENTROS_COSTO"))
        ' F_ALTA and F_MODI both take the single @FECHA, so a new row starts with equal dates.
        ' REGISTRO_CUIT and USUARIO come from mDB, not from the arguments.
        mDatosSQL.EJECUTAR(trs, "INSERT INTO TABLA_CENTROS_COSTO (REGISTRO, REGISTRO_CUIT, CODIGO, DESCRIPCION, REGISTRO_CODIGO_SUPERIOR, IMPUTABLE, TIPO, F_ALTA, F_MODI, USUARIO) VALUES (@REGISTRO, @REGISTRO_CUIT, @CODIGO, @DESCRIPCION, @SUPERIOR, @IMPUTABLE, @TIPO, @FECHA, @FECHA, @USUARIO)",
                                "@REGISTRO", registro, "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@CODIGO", codigo, "@DESCRIPCION", descripcion, "@SUPERIOR", SUPERIOR(registro_codigo_superior), "@IMPUTABLE", imputable, "@TIPO", CByte(tipo), "@FECHA", Date.Now, "@USUARIO", mDB.USUARIO)
        Return registro
    End Function

    Public Shared Sub UPDATE(ByVal trs As SqlClient.SqlTransaction, ByVal registro As Integer, ByVal codigo As String, ByVal descripcion As String, ByVal registro_codigo_superior As Integer, ByVal imputable As Boolean, ByVal tipo As TiposCentroCostoENUM)
        ' REGISTRO_CUIT and F_ALTA are left as they were. Passing Integer.MinValue as
        ' registro_codigo_superior moves the centre to the top of the tree.
        mDatosSQL.EJECUTAR(trs, "UPDATE TABLA_CENTROS_COSTO SET CODIGO = @CODIGO, DESCRIPCION = @DESCRIPCION, REGISTRO_CODIGO_SUPERIOR = @SUPERIOR, IMPUTABLE = @IMPUTABLE, TIPO = @TIPO, F_MODI = @FECHA, USUARIO = @USUARIO WHERE REGISTRO = @REGISTRO",
                                "@CODIGO", codigo, "@DESCRIPCION", descripcion, "@SUPERIOR", SUPERIOR(registro_codigo_superior), "@IMPUTABLE", imputable, "@TIPO", CByte(tipo), "@FECHA", Date.Now, "@USUARIO", mDB.USUARIO, "@REGISTRO", registro)
    End Sub

    Public Shared Sub DELETE(ByVal registro As Integer)
        ' This runs without a transaction and removes only this row. Rows below it keep the
        ' deleted REGISTRO as their parent; SELECT_COUNT_HIJOS tells how many there are.
        mDatosSQL.EJECUTAR(Nothing, "DELETE FROM TABLA_CENTROS_COSTO WHERE REGISTRO = @REGISTRO", "@REGISTRO", registro)
    End Sub

    Public Shared Function EXISTE(ByVal codigo As String) As Boolean
        Return SELECT_REGISTRO(codigo) <> Integer.MinValue
    End Function

    ''' <summary>The REGISTRO of the company's centre with that code; Integer.MinValue when there is none.</summary>
    Public Shared Function SELECT_REGISTRO(ByVal codigo As String) As Integer
        ' CODIGO is matched exactly, without trimming, and only within mDB.REGISTRO_CUIT. The same
        ' code used by another company is not found.
        Dim v As Object = mDatosSQL.ESCALAR(Nothing, "SELECT REGISTRO FROM TABLA_CENTROS_COSTO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@CODIGO", codigo)
        ' DBNull.Value from the scalar call is read as "no such centre" and mapped to the
        ' Integer.MinValue sentinel.
        If v Is DBNull.Value Then Return Integer.MinValue
        Return CInt(v)
    End Function

    Public Shared Function get_SELECT_REGISTRO(ByVal codigo As String) As Integer
        Return SELECT_REGISTRO(codigo)
    End Function

    Public Shared Function SELECT_TIPO(ByVal registro As Integer) As TiposCentroCostoENUM
        ' TIPO is stored as TINYINT and read back through A_ENTERO before the cast, so the cast
        ' does not check the value against the enum's members.
        Return CType(mDatosSQL.A_ENTERO(CAMPO(registro, "TIPO")), TiposCentroCostoENUM)
    End Function

    Public Shared Function SELECT_CODIGO(ByVal registro As Integer) As String
        Return mDatosSQL.A_TEXTO(CAMPO(registro, "CODIGO"))
    End Function

    Public Shared Function SELECT_DESCRIPCION(ByVal registro As Integer) As String
        Return mDatosSQL.A_TEXTO(CAMPO(registro, "DESCRIPCION"))
    End Function

    Public Shared Function SELECT_IMPUTABLE(ByVal registro As Integer) As Boolean
        Return mDatosSQL.A_BOOLEANO(CAMPO(registro, "IMPUTABLE"))
    End Function

    ''' <summary>The centre above; Integer.MinValue for a top centre.</summary>
    Public Shared Function SELECT_REGISTRO_CODIGO_SUPERIOR(ByVal registro As Integer) As Integer
        Dim v As Object = CAMPO(registro, "REGISTRO_CODIGO_SUPERIOR")
        If v Is DBNull.Value Then Return Integer.MinValue
        Return CInt(v)
    End Function

    Public Shared Function SELECT_COUNT_HIJOS(ByVal registro As Integer) As Integer
        ' Only direct children are counted, not deeper levels. A count of 0 means the centre is a
        ' leaf.
        Return mDatosSQL.A_ENTERO(mDatosSQL.ESCALAR(Nothing, "SELECT COUNT(*) FROM TABLA_CENTROS_COSTO WHERE REGISTRO_CODIGO_SUPERIOR = @REGISTRO", "@REGISTRO", registro))
    End Function

End Class
