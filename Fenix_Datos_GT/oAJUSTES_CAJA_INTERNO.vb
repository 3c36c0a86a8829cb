''' <summary>
''' The adjustments entered by hand on a cash desk's sheet (AJUSTES_CAJA_INTERNO): date, name, the
''' treasury account (code and, as it was then, its description), debit or credit amount, exchange
''' rate, cash desk and the closing it belongs to. Numbered by REGISTRO within company and branch.
''' </summary>
Public Class oAJUSTES_CAJA_INTERNO

    ''' <summary>
    ''' The query lists every column in table order and has no WHERE clause, so it returns the rows
    ''' of every company and branch unless a filter is appended to it.
    ''' </summary>
    Public Const SQL As String = "SELECT AJUSTES_CAJA_INTERNO.REGISTRO_CUIT, AJUSTES_CAJA_INTERNO.NUMERO_LOCAL, AJUSTES_CAJA_INTERNO.REGISTRO, AJUSTES_CAJA_INTERNO.FECHA, AJUSTES_CAJA_INTERNO.NOMBRE, AJUSTES_CAJA_INTERNO.CODIGO_CUENTA, AJUSTES_CAJA_INTERNO.DESCRIPCION_CUENTA, AJUSTES_CAJA_INTERNO.IMPORTE_DEBE, AJUSTES_CAJA_INTERNO.IMPORTE_HABER, AJUSTES_CAJA_INTERNO.TIPO_CAMBIO, AJUSTES_CAJA_INTERNO.NUMERO_CAJA, AJUSTES_CAJA_INTERNO.NUMERO_CIERRE_CAJA, AJUSTES_CAJA_INTERNO.OBSERVACIONES, AJUSTES_CAJA_INTERNO.F_ALTA, AJUSTES_CAJA_INTERNO.F_MODI, AJUSTES_CAJA_INTERNO.USUARIO FROM AJUSTES_CAJA_INTERNO"

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        ' The key (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO) matches the numbering INSERT uses.
        ' Amounts default to 0 and TIPO_CAMBIO to 1. NUMERO_CIERRE_CAJA is nullable, which lets an
        ' adjustment with no closing be stored.
        mDatosSQL.CREAR(trs, "CREATE TABLE AJUSTES_CAJA_INTERNO (REGISTRO_CUIT INT NOT NULL, NUMERO_LOCAL TINYINT NOT NULL, REGISTRO INT NOT NULL, FECHA DATETIME NOT NULL, NOMBRE NVARCHAR(100), CODIGO_CUENTA SMALLINT NOT NULL, DESCRIPCION_CUENTA NVARCHAR(100), IMPORTE_DEBE MONEY NOT NULL DEFAULT 0, IMPORTE_HABER MONEY NOT NULL DEFAULT 0, TIPO_CAMBIO DECIMAL(18, 4) NOT NULL DEFAULT 1, NUMERO_CAJA SMALLINT NOT NULL, NUMERO_CIERRE_CAJA INT, OBSERVACIONES NVARCHAR(255), F_ALTA DATETIME, F_MODI DATETIME, USUARIO NVARCHAR(30), CONSTRAINT PK_AJUSTES_CAJA_INTERNO PRIMARY KEY CLUSTERED (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO))")
    End Sub

    ''' <summary>Adds the adjustment in the branch given and returns its REGISTRO.</summary>
    Public Shared Function INSERT(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Byte, ByVal fecha As Date, ByVal nombre As String, ByVal codigo_cuenta As Short, ByVal descripcion_cuenta As String, ByVal importe_debe As Decimal, ByVal importe_haber As Decimal, ByVal tipo_cambio As Decimal, ByVal numero_caja As Short, ByVal numero_cierre_caja As Integer, ByVal observaciones As String) As Integer
        ' The next REGISTRO is one more than the highest one in this company and the caller's
        ' branch, so branches 1,2,5 give 6. An empty branch gives ISNULL(NULL, 0) + 1 = 1. The
        ' read uses trs, so it happens in the same transaction as the insert that follows.
        Dim registro As Integer = mDatosSQL.A_ENTERO(mDatosSQL.ESCALAR(trs, "SELECT ISNULL(MAX(REGISTRO), 0) + 1 FROM AJUSTES_CAJA_INTERNO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@NUMERO_LOCAL", numero_local))
        ' F_ALTA and F_MODI both take @AHORA, which is one Date.Now taken in PARAMETROS, so the
        ' two dates are equal on a new row.
        mDatosSQL.EJECUTAR(trs, "INSERT INTO AJUSTES_CAJA_INTERNO (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, FECHA, NOMBRE, CODIGO_CUENTA, DESCRIPCION_CUENTA, IMPORTE_DEBE, IMPORTE_HABER, TIPO_CAMBIO, NUMERO_CAJA, NUMERO_CIERRE_CAJA, OBSERVACIONES, F_ALTA, F_MODI, USUARIO) VALUES (@REGISTRO_CUIT, @NUMERO_LOCAL, @REGISTRO, @FECHA, @NOMBRE, @CUENTA, @DESCRIPCION_CUENTA, @DEBE, @HABER, @TIPO_CAMBIO, @CAJA, @CIERRE, @OBS, @AHORA, @AHORA, @USUARIO)",
                           PARAMETROS(numero_local, registro, fecha, nombre, codigo_cuenta, descripcion_cuenta, importe_debe, importe_haber, tipo_cambio, numero_caja, numero_cierre_caja, observaciones))
        ' The caller needs the returned number to address this row later through UPDATE, DELETE or
        ' SELECT_FECHA.
        Return registro
    End Function

    Public Shared Sub UPDATE(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Byte, ByVal registro As Integer, ByVal fecha As Date, ByVal nombre As String, ByVal codigo_cuenta As Short, ByVal descripcion_cuenta As String, ByVal importe_debe As Decimal, ByVal importe_haber As Decimal, ByVal tipo_cambio As Decimal, ByVal numero_caja As Short, ByVal numero_cierre_caja As Integer, ByVal observaciones As String)
        ' Every data column is overwritten, but the key and F_ALTA are not, so only F_MODI and
        ' USUARIO record the change. If no row matches the key, the statement affects no row.
        mDatosSQL.EJECUTAR(trs, "UPDATE AJUSTES_CAJA_INTERNO SET FECHA = @FECHA, NOMBRE = @NOMBRE, CODIGO_CUENTA = @CUENTA, DESCRIPCION_CUENTA = @DESCRIPCION_CUENTA, IMPORTE_DEBE = @DEBE, IMPORTE_HABER = @HABER, TIPO_CAMBIO = @TIPO_CAMBIO, NUMERO_CAJA = @CAJA, NUMERO_CIERRE_CAJA = @CIERRE, OBSERVACIONES = @OBS, F_MODI = @AHORA, USUARIO = @USUARIO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO",
                           PARAMETROS(numero_local, registro, fecha, nombre, codigo_cuenta, descripcion_cuenta, importe_debe, importe_haber, tipo_cambio, numero_caja, numero_cierre_caja, observaciones))
    End Sub

    Public Shared Sub DELETE(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Byte, ByVal registro As Integer)
        ' Only the one row with this company, branch and REGISTRO is removed.
        mDatosSQL.EJECUTAR(trs, "DELETE FROM AJUSTES_CAJA_INTERNO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro)
    End Sub

    Public Shared Function SELECT_FECHA(ByVal numero_local As Byte, ByVal registro As Integer) As Date
        ' Nothing is passed as the transaction, so this read is not part of any caller's
        ' transaction. The raw FECHA is converted by A_FECHA.
        Return mDatosSQL.A_FECHA(mDatosSQL.ESCALAR(Nothing, "SELECT FECHA FROM AJUSTES_CAJA_INTERNO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro))
    End Function

    ''' <summary>A closing number of Integer.MinValue (none) is stored as NULL.</summary>
    Private Shared Function PARAMETROS(ByVal numero_local As Byte, ByVal registro As Integer, ByVal fecha As Date, ByVal nombre As String, ByVal codigo_cuenta As Short, ByVal descripcion_cuenta As String, ByVal importe_debe As Decimal, ByVal importe_haber As Decimal, ByVal tipo_cambio As Decimal, ByVal numero_caja As Short, ByVal numero_cierre_caja As Integer, ByVal observaciones As String) As Object()
        ' The array holds name/value pairs in order. Because INSERT and UPDATE both bind through
        ' it, the two statements must keep using the same parameter names. The company and user
        ' come from mDB rather than from arguments.
        Return New Object() {"@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro, "@FECHA", fecha, "@NOMBRE", nombre, "@CUENTA", codigo_cuenta, "@DESCRIPCION_CUENTA", descripcion_cuenta,
                             "@DEBE", importe_debe, "@HABER", importe_haber, "@TIPO_CAMBIO", tipo_cambio, "@CAJA", numero_caja, "@CIERRE", oASIENTOS_STOCK.NULO_SI_FALTA(numero_cierre_caja), "@OBS", observaciones, "@AHORA", Date.Now, "@USUARIO", mDB.USUARIO}
    End Function

End Class
