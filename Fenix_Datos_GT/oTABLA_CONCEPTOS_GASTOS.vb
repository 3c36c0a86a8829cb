''' <summary>
''' The expense concepts (TABLA_CONCEPTOS_GASTOS) that purchase invoices and orders charge besides
''' stock items: code, description, unit, VAT rate type, VAT credit type, ledger account and cost
''' account, per REGISTRO_CUIT.
''' </summary>
Public Class oTABLA_CONCEPTOS_GASTOS

    ''' <summary>
    ''' Creates the table inside the caller's transaction. The clustered key (REGISTRO_CUIT, CODIGO)
    ''' lets each company keep its own codes, which is why every statement below filters on
    ''' mDB.REGISTRO_CUIT.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mDatosSQL.EJECUTAR(trs, "
        CREATE TABLE TABLA_CONCEPTOS_GASTOS (
            REGISTRO_CUIT INT NOT NULL,
            CODIGO NVARCHAR(12) NOT NULL,
            DESCRIPCION NVARCHAR(50),
            UNIDAD_MEDIDA NVARCHAR(10),
            TIPO_PORCENTAJE_IVA TINYINT,
            TIPO_CREDITO_FISCAL_IVA SMALLINT,
            CODIGO_IMPUTACION NVARCHAR(14),
            REGISTRO_CUENTA_COSTO INT,
            F_ALTA DATETIME,
            F_MODI DATETIME,
            USUARIO NVARCHAR(50),
            CONSTRAINT PK_TABLA_CONCEPTOS_GASTOS PRIMARY KEY CLUSTERED (REGISTRO_CUIT, CODIGO))")
    End Sub

    ''' <summary>
    ''' Reads one column of the current company's concept, with no transaction (Nothing). columna
    ''' becomes part of the SQL text, so it must be a column name; every caller in this class passes
    ''' a fixed one. codigo goes in as a parameter.
    ''' </summary>
    Private Shared Function VALOR(ByVal columna As String, ByVal codigo As String) As Object
        Return mDatosSQL.ESCALAR(Nothing, "SELECT " & columna & " FROM TABLA_CONCEPTOS_GASTOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@CODIGO", codigo)
    End Function

    ''' <summary>
    ''' Selecting CODIGO, which is NOT NULL, means a found row never yields DBNull.Value. So any
    ''' result other than DBNull.Value counts as present.
    ''' </summary>
    Public Shared Function EXISTE(ByVal codigo As String) As Boolean
        Return VALOR("CODIGO", codigo) IsNot DBNull.Value
    End Function

    Public Shared Function SELECT_DESCRIPCION(ByVal codigo As String) As String
        Return mDatosSQL.A_TEXTO(VALOR("DESCRIPCION", codigo))
    End Function

    Public Shared Function SELECT_UNIDAD_MEDIDA(ByVal codigo As String) As String
        Return mDatosSQL.A_TEXTO(VALOR("UNIDAD_MEDIDA", codigo))
    End Function

    Public Shared Function SELECT_CODIGO_IMPUTACION(ByVal codigo As String) As String
        Return mDatosSQL.A_TEXTO(VALOR("CODIGO_IMPUTACION", codigo))
    End Function

    ''' <summary>
    ''' The column is TINYINT, so the integer from A_ENTERO stays in CByte's 0–255 range.
    ''' </summary>
    Public Shared Function SELECT_TIPO_PORCENTAJE_IVA(ByVal codigo As String) As Byte
        Return CByte(mDatosSQL.A_ENTERO(VALOR("TIPO_PORCENTAJE_IVA", codigo)))
    End Function

    ''' <summary>registro_cuenta_costo Integer.MinValue = no cost account (NULL).</summary>
    Public Shared Sub INSERT(ByVal trs As SqlClient.SqlTransaction, ByVal codigo As String, ByVal descripcion As String, ByVal unidad_medida As String, ByVal tipo_porcentaje_iva As Byte,
                             ByVal tipo_credito_fiscal_iva As Short, ByVal codigo_imputacion As String, ByVal registro_cuenta_costo As Integer)
        ' F_ALTA takes the @FECHA timestamp and F_MODI is left NULL. INSERT and UPDATE share
        ' PARAMETROS, so both get the same parameter list and each statement uses the names it
        ' needs.
        mDatosSQL.EJECUTAR(trs, "
        INSERT INTO TABLA_CONCEPTOS_GASTOS (REGISTRO_CUIT, CODIGO, DESCRIPCION, UNIDAD_MEDIDA, TIPO_PORCENTAJE_IVA, TIPO_CREDITO_FISCAL_IVA, CODIGO_IMPUTACION, REGISTRO_CUENTA_COSTO, F_ALTA, USUARIO)
        VALUES (@REGISTRO_CUIT, @CODIGO, @DESCRIPCION, @UNIDAD_MEDIDA, @TIPO_PORCENTAJE_IVA, @TIPO_CREDITO_FISCAL_IVA, @CODIGO_IMPUTACION, @REGISTRO_CUENTA_COSTO, @FECHA, @USUARIO)",
            PARAMETROS(codigo, descripcion, unidad_medida, tipo_porcentaje_iva, tipo_credito_fiscal_iva, codigo_imputacion, registro_cuenta_costo))
    End Sub

    Public Shared Sub UPDATE(ByVal trs As SqlClient.SqlTransaction, ByVal codigo As String, ByVal descripcion As String, ByVal unidad_medida As String, ByVal tipo_porcentaje_iva As Byte,
                             ByVal tipo_credito_fiscal_iva As Short, ByVal codigo_imputacion As String, ByVal registro_cuenta_costo As Integer)
        mDatosSQL.EJECUTAR(trs, "
        UPDATE TABLA_CONCEPTOS_GASTOS SET DESCRIPCION = @DESCRIPCION, UNIDAD_MEDIDA = @UNIDAD_MEDIDA, TIPO_PORCENTAJE_IVA = @TIPO_PORCENTAJE_IVA, TIPO_CREDITO_FISCAL_IVA = @TIPO_CREDITO_FISCAL_IVA,
            CODIGO_IMPUTACION = @CODIGO_IMPUTACION, REGISTRO_CUENTA_COSTO = @REGISTRO_CUENTA_COSTO, F_MODI = @FECHA, USUARIO = @USUARIO
        WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO",
            PARAMETROS(codigo, descripcion, unidad_medida, tipo_porcentaje_iva, tipo_credito_fiscal_iva, codigo_imputacion, registro_cuenta_costo))
    End Sub

    ''' <summary>
    ''' Builds the flat array that mDatosSQL.EJECUTAR takes: each parameter name followed by its
    ''' value. Integer.MinValue becomes Nothing; for example 7 stays 7. CObj gives both If branches
    ''' the type Object; without it the If would be typed Integer and Nothing would turn into 0.
    ''' Date.Now is read once per call.
    ''' </summary>
    Private Shared Function PARAMETROS(ByVal codigo As String, ByVal descripcion As String, ByVal unidad_medida As String, ByVal tipo_porcentaje_iva As Byte,
                                       ByVal tipo_credito_fiscal_iva As Short, ByVal codigo_imputacion As String, ByVal registro_cuenta_costo As Integer) As Object()
        Return New Object() {"@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@CODIGO", codigo, "@DESCRIPCION", descripcion, "@UNIDAD_MEDIDA", unidad_medida,
            "@TIPO_PORCENTAJE_IVA", tipo_porcentaje_iva, "@TIPO_CREDITO_FISCAL_IVA", tipo_credito_fiscal_iva, "@CODIGO_IMPUTACION", codigo_imputacion,
            "@REGISTRO_CUENTA_COSTO", If(registro_cuenta_costo = Integer.MinValue, Nothing, CObj(registro_cuenta_costo)), "@FECHA", Date.Now, "@USUARIO", mDB.USUARIO}
    End Function

    ''' <summary>
    ''' Runs on its own with no transaction. Only this table is touched.
    ''' </summary>
    Public Shared Sub DELETE(ByVal codigo As String)
        mDatosSQL.EJECUTAR(Nothing, "DELETE FROM TABLA_CONCEPTOS_GASTOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@CODIGO", codigo)
    End Sub

End Class
