''' <summary>
''' The taxable activities of each company (TABLA_ACTIVIDADES): code, description, the gross
''' income tax rates for registered and final-consumer customers, the tax authorities' codes and
''' the sales ledger account.
''' </summary>
Public Class oTABLA_ACTIVIDADES

    ''' <summary>With DESCRIPCION_CUENTA, the name of the sales ledger account.</summary>
    Public Const SQL As String = "SELECT TABLA_ACTIVIDADES.REGISTRO_CUIT, TABLA_ACTIVIDADES.CODIGO, TABLA_ACTIVIDADES.DESCRIPCION, TABLA_ACTIVIDADES.PORCENTAJE_IIBB_INSCRIPTO, TABLA_ACTIVIDADES.PORCENTAJE_IIBB_CF, TABLA_ACTIVIDADES.CODIGO_AFIP, TABLA_ACTIVIDADES.CODIGO_DGR, TABLA_ACTIVIDADES.CODIGO_IMPUTACION_VENTAS, TABLA_CUENTAS_CONTABLES.DESCRIPCION AS DESCRIPCION_CUENTA, TABLA_ACTIVIDADES.F_ALTA, TABLA_ACTIVIDADES.F_MODI FROM TABLA_ACTIVIDADES LEFT JOIN TABLA_CUENTAS_CONTABLES ON TABLA_CUENTAS_CONTABLES.REGISTRO_CUIT = TABLA_ACTIVIDADES.REGISTRO_CUIT AND TABLA_CUENTAS_CONTABLES.CODIGO = TABLA_ACTIVIDADES.CODIGO_IMPUTACION_VENTAS"

    ''' <summary>
    ''' Key is REGISTRO_CUIT plus CODIGO, so two companies may use the same activity code, while one
    ''' company can hold each code only once.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mDatosSQL.CREAR(trs, "CREATE TABLE TABLA_ACTIVIDADES (REGISTRO_CUIT INT NOT NULL, CODIGO NVARCHAR(10) NOT NULL, DESCRIPCION NVARCHAR(255), PORCENTAJE_IIBB_INSCRIPTO REAL, PORCENTAJE_IIBB_CF REAL, CODIGO_AFIP NVARCHAR(20), CODIGO_DGR NVARCHAR(20), CODIGO_IMPUTACION_VENTAS NVARCHAR(14), F_ALTA DATETIME, F_MODI DATETIME, CONSTRAINT PK_TABLA_ACTIVIDADES PRIMARY KEY CLUSTERED (REGISTRO_CUIT, CODIGO))")
    End Sub

    Private Shared Function CAMPO(ByVal codigo As String, ByVal columna As String) As Object
        ' The column name is concatenated into the SQL text, so callers must pass only the fixed
        ' column names used in this class. The row is always that of the current company,
        ' mDB.REGISTRO_CUIT.
        Return mDatosSQL.ESCALAR(Nothing, "SELECT " & columna & " FROM TABLA_ACTIVIDADES WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@CODIGO", codigo)
    End Function

    Public Shared Sub INSERT(ByVal trs As SqlClient.SqlTransaction, ByVal codigo As String, ByVal descripcion As String, ByVal porcentaje_iibb_inscripto As Decimal, ByVal porcentaje_iibb_cf As Decimal, ByVal codigo_afip As String, ByVal codigo_dgr As String, ByVal codigo_imputacion_ventas As String)
        ' REGISTRO_CUIT comes from mDB.REGISTRO_CUIT, not from the caller. F_ALTA and F_MODI both
        ' take the one @FECHA value, so a new row's two dates are equal. A code the company
        ' already has breaks PK_TABLA_ACTIVIDADES.
        mDatosSQL.EJECUTAR(trs, "INSERT INTO TABLA_ACTIVIDADES (REGISTRO_CUIT, CODIGO, DESCRIPCION, PORCENTAJE_IIBB_INSCRIPTO, PORCENTAJE_IIBB_CF, CODIGO_AFIP, CODIGO_DGR, CODIGO_IMPUTACION_VENTAS, F_ALTA, F_MODI) VALUES (@REGISTRO_CUIT, @CODIGO, @DESCRIPCION, @PI, @PCF, @AFIP, @DGR, @IV, @FECHA, @FECHA)",
                                "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@CODIGO", codigo, "@DESCRIPCION", descripcion, "@PI", porcentaje_iibb_inscripto, "@PCF", porcentaje_iibb_cf, "@AFIP", codigo_afip, "@DGR", codigo_dgr, "@IV", codigo_imputacion_ventas, "@FECHA", Date.Now)
    End Sub

    Public Shared Sub UPDATE(ByVal trs As SqlClient.SqlTransaction, ByVal codigo As String, ByVal descripcion As String, ByVal porcentaje_iibb_inscripto As Decimal, ByVal porcentaje_iibb_cf As Decimal, ByVal codigo_afip As String, ByVal codigo_dgr As String, ByVal codigo_imputacion_ventas As String)
        ' Only F_MODI is restamped; F_ALTA keeps the insert time. A code the company does not have
        ' matches no row, so nothing changes.
        mDatosSQL.EJECUTAR(trs, "UPDATE TABLA_ACTIVIDADES SET DESCRIPCION = @DESCRIPCION, PORCENTAJE_IIBB_INSCRIPTO = @PI, PORCENTAJE_IIBB_CF = @PCF, CODIGO_AFIP = @AFIP, CODIGO_DGR = @DGR, CODIGO_IMPUTACION_VENTAS = @IV, F_MODI = @FECHA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO",
                                "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@CODIGO", codigo, "@DESCRIPCION", descripcion, "@PI", porcentaje_iibb_inscripto, "@PCF", porcentaje_iibb_cf, "@AFIP", codigo_afip, "@DGR", codigo_dgr, "@IV", codigo_imputacion_ventas, "@FECHA", Date.Now)
    End Sub

    Public Shared Function EXISTE(ByVal codigo As String) As Boolean
        ' An activity counts as existing whenever CAMPO returns anything other than DBNull.Value.
        ' This relies on mDatosSQL.ESCALAR giving DBNull.Value when no row matches.
        Return CAMPO(codigo, "CODIGO") IsNot DBNull.Value
    End Function

    Public Shared Function SELECT_COUNT() As Integer
        ' Counts only the current company's activities, not the whole table.
        Return mDatosSQL.A_ENTERO(mDatosSQL.ESCALAR(Nothing, "SELECT COUNT(*) FROM TABLA_ACTIVIDADES WHERE REGISTRO_CUIT = @REGISTRO_CUIT", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT))
    End Function

    Public Shared Function SELECT_DESCRIPCION(ByVal codigo As String) As String
        ' Reads through CAMPO, so it returns the current company's description for that code.
        Return mDatosSQL.A_TEXTO(CAMPO(codigo, "DESCRIPCION"))
    End Function

    Public Shared Function SELECT_PORCENTAJE_INSCRIPTO(ByVal codigo As String) As Decimal
        ' The rate charged to registered customers, read from the REAL column
        ' PORCENTAJE_IIBB_INSCRIPTO.
        Return mDatosSQL.A_DECIMAL(CAMPO(codigo, "PORCENTAJE_IIBB_INSCRIPTO"))
    End Function

    Public Shared Function SELECT_PORCENTAJE_CF(ByVal codigo As String) As Decimal
        ' The rate charged to final consumers, the companion of SELECT_PORCENTAJE_INSCRIPTO.
        Return mDatosSQL.A_DECIMAL(CAMPO(codigo, "PORCENTAJE_IIBB_CF"))
    End Function


    ''' <summary>Deletes one of the company's activities, on a connection of its own.</summary>
    Public Shared Sub DELETE(ByVal codigo As String)
        ' Removes only the current company's row with that code; the same code under other
        ' companies stays.
        mDatosSQL.EJECUTAR(Nothing, "DELETE FROM TABLA_ACTIVIDADES WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@CODIGO", codigo)
    End Sub
End Class
