''' <summary>
''' Cash register closings (CIERRES_CAJA, key REGISTRO_CUIT + NUMERO_LOCAL + REGISTRO): each closing of
''' register NUMERO_CAJA gets the register's closing number NUMERO_CIERRE, the time the period opened
''' (HORA_ABRIO, the previous closing of that register) and the time it closed, and the user.
''' </summary>
Public Class oCIERRES_CAJA

    ''' <summary>
    ''' Key used by PROXIMO_REGISTRO and VALOR_DOCUMENTO for this table.
    ''' </summary>
    Public Const TABLE_NAME As String = "CIERRES_CAJA"

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        ' The primary key is only company, local and register. NUMERO_CAJA and NUMERO_CIERRE are
        ' plain columns, which is why the lookups by closing use TOP 1 with an ORDER BY.
        ' NUMERO_TRANSMISION and F_MODI are not filled by INSERT.
        EJECUTAR_VENTAS(trs, "CREATE TABLE CIERRES_CAJA (REGISTRO_CUIT INT NOT NULL, NUMERO_LOCAL TINYINT NOT NULL, REGISTRO INT NOT NULL, NUMERO_CAJA SMALLINT NOT NULL, NUMERO_CIERRE INT NOT NULL, " &
                        "HORA_ABRIO DATETIME, HORA_CIERRE DATETIME, USUARIO NVARCHAR(30), NUMERO_TRANSMISION INT, FLAG_ARCHIVAR BIT, F_ALTA DATETIME, F_MODI DATETIME, CONSTRAINT PK_CIERRES_CAJA PRIMARY KEY (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO))")
    End Sub

    Public Shared ReadOnly Property SQL As String
        Get
            ' DESCRIPCION_CAJA comes from a correlated subquery on the company and register
            ' number, so closings of a register missing from TABLA_CAJAS still list, with NULL
            ' there.
            Return "SELECT CIERRES_CAJA.*, (SELECT TABLA_CAJAS.DESCRIPCION FROM TABLA_CAJAS WHERE TABLA_CAJAS.REGISTRO_CUIT = CIERRES_CAJA.REGISTRO_CUIT AND TABLA_CAJAS.NUMERO = CIERRES_CAJA.NUMERO_CAJA) AS DESCRIPCION_CAJA FROM CIERRES_CAJA"
        End Get
    End Property

    ''' <summary>Records closing numero_cierre of a register at fecha and returns its register; the period opened at the register's previous closing (at fecha for the first).</summary>
    Public Shared Function INSERT(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Integer, ByVal numero_caja As Integer, ByVal numero_cierre As Integer, ByVal fecha As DateTime) As Integer
        ' The register is taken inside trs, before the insert that uses it.
        Dim registro As Integer = PROXIMO_REGISTRO(trs, TABLE_NAME, numero_local)
        ' Read before the new row is inserted so its own HORA_CIERRE is not counted. The max is
        ' over every local of the company for this register, not only numero_local. Example:
        ' register 2 closed at 12:00 and 18:00; a closing at 20:00 gets HORA_ABRIO 18:00.
        Dim abrio As Object = ESCALAR_VENTAS("SELECT MAX(HORA_CIERRE) FROM CIERRES_CAJA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_CAJA = @CAJA", trs, "@CAJA", numero_caja)
        ' If(abrio, fecha) uses fecha only when the scalar comes back as Nothing, giving a first
        ' closing a zero-length period. FLAG_ARCHIVAR starts at 0, and USUARIO falls back to ""
        ' when unset.
        EJECUTAR_VENTAS(trs, "INSERT INTO CIERRES_CAJA (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, NUMERO_CAJA, NUMERO_CIERRE, HORA_ABRIO, HORA_CIERRE, USUARIO, FLAG_ARCHIVAR, F_ALTA) " &
                        "VALUES (@REGISTRO_CUIT, @NUMERO_LOCAL, @REGISTRO, @CAJA, @CIERRE, @ABRIO, @CIERRA, @USUARIO, 0, @F_ALTA)",
                        "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro, "@CAJA", numero_caja, "@CIERRE", numero_cierre, "@ABRIO", If(abrio, fecha), "@CIERRA", fecha, "@USUARIO", If(USUARIO, ""), "@F_ALTA", Date.Now)
        Return registro
    End Function

    ''' <summary>
    ''' The column name is joined into the SQL text, not passed as a parameter; the shown callers
    ''' pass only the literals HORA_CIERRE, NUMERO_LOCAL and REGISTRO.
    ''' </summary>
    Private Shared Function POR_CIERRE(ByVal columna As String, ByVal numero_caja As Integer, ByVal numero_cierre As Integer) As Object
        ' Not filtered by local. When several locals recorded the same closing number for a
        ' register, the row with the lowest NUMERO_LOCAL, then REGISTRO, is the one read, so
        ' repeated calls agree.
        Return ESCALAR_VENTAS("SELECT TOP 1 " & columna & " FROM CIERRES_CAJA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_CAJA = @CAJA AND NUMERO_CIERRE = @CIERRE ORDER BY NUMERO_LOCAL, REGISTRO", Nothing,
                              "@CAJA", numero_caja, "@CIERRE", numero_cierre)
    End Function

    ''' <summary>
    ''' Unlike POR_CIERRE, this check is limited to one local, so it can be False while
    ''' SELECT_REGISTRO finds the same closing recorded by another local.
    ''' </summary>
    Public Shared Function EXISTE(ByVal numero_local As Integer, ByVal numero_caja As Integer, ByVal numero_cierre As Integer) As Boolean
        Return CInt(ESCALAR_VENTAS("SELECT COUNT(*) FROM CIERRES_CAJA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND NUMERO_CAJA = @CAJA AND NUMERO_CIERRE = @CIERRE", Nothing,
                                   "@NUMERO_LOCAL", numero_local, "@CAJA", numero_caja, "@CIERRE", numero_cierre)) > 0
    End Function

    ''' <summary>When closing numero_cierre of the register was made; Nothing when it was not.</summary>
    Public Shared Function SELECT_HORA_CIERRE(ByVal numero_caja As Integer, ByVal numero_cierre As Integer) As Date
        Dim o As Object = POR_CIERRE("HORA_CIERRE", numero_caja, numero_cierre)
        ' Nothing assigned to a Date gives its default, 1 January of year 1 at midnight, which
        ' callers can test for.
        Return If(o Is Nothing, Nothing, CDate(o))
    End Function

    Public Shared Function SELECT_NUMERO_LOCAL(ByVal numero_caja As Integer, ByVal numero_cierre As Integer) As Byte
        Dim o As Object = POR_CIERRE("NUMERO_LOCAL", numero_caja, numero_cierre)
        ' 0 when no closing of that register and number exists.
        Return If(o Is Nothing, CByte(0), CByte(o))
    End Function

    ''' <summary>Register of the closing; 0 when it was not made.</summary>
    Public Shared Function SELECT_REGISTRO(ByVal numero_caja As Integer, ByVal numero_cierre As Integer) As Integer
        Dim o As Object = POR_CIERRE("REGISTRO", numero_caja, numero_cierre)
        Return If(o Is Nothing, 0, CInt(o))
    End Function

    Public Shared Function SELECT_NUMERO_CAJA(ByVal numero_local As Integer, ByVal registro As Integer) As Short
        ' These three readers go by the row key (local, register), the reverse of the POR_CIERRE
        ' lookups.
        Dim o As Object = VALOR_DOCUMENTO(TABLE_NAME, "NUMERO_CAJA", numero_local, registro)
        Return If(o Is Nothing, 0S, CShort(o))
    End Function

    Public Shared Function SELECT_NUMERO_CIERRE(ByVal numero_local As Integer, ByVal registro As Integer) As Integer
        Dim o As Object = VALOR_DOCUMENTO(TABLE_NAME, "NUMERO_CIERRE", numero_local, registro)
        Return If(o Is Nothing, 0, CInt(o))
    End Function

    Public Shared Function SELECT_USUARIO(ByVal numero_local As Integer, ByVal registro As Integer) As String
        Dim o As Object = VALOR_DOCUMENTO(TABLE_NAME, "USUARIO", numero_local, registro)
        Return If(o Is Nothing, "", o.ToString)
    End Function
End Class
