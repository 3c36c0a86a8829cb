''' <summary>
''' Gross weighings (TIQUES_BASCULA_BRUTO) of the older weighbridge flow: the loaded truck's entry weight
''' for a supplier's or farm's raw material, before the final ticket (TIQUES_BASCULA) closes it.
''' </summary>
Public Class oTIQUES_BASCULA_BRUTO

    ''' <summary>
    ''' The key is REGISTRO_CUIT plus REGISTRO, so REGISTRO numbering is per company. ANULADO
    ''' defaults to 0.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mDatosSQL.EJECUTAR(trs, "
        CREATE TABLE TIQUES_BASCULA_BRUTO (
            REGISTRO_CUIT INT NOT NULL,
            REGISTRO INT NOT NULL,
            FECHA DATETIME,
            NUMERO_BASCULA SMALLINT,
            TIPO_PRODUCTOR TINYINT,
            NUMERO_PROVEEDOR INT,
            TIPO_OPERADOR TINYINT,
            NUMERO_OPERADOR NVARCHAR(10),
            CODIGO_MATERIA_PRIMA NVARCHAR(12),
            PESO_ENTRADA FLOAT,
            FECHA_ENTRADA DATETIME,
            CONDUCTOR NVARCHAR(50),
            DOMINIO NVARCHAR(10),
            DOMINIO_ACOPLADO NVARCHAR(10),
            OBSERVACIONES NVARCHAR(255),
            ANULADO BIT NOT NULL DEFAULT 0,
            F_ALTA DATETIME,
            F_MODI DATETIME,
            USUARIO NVARCHAR(50),
            CONSTRAINT PK_TIQUES_BASCULA_BRUTO PRIMARY KEY CLUSTERED (REGISTRO_CUIT, REGISTRO))")
    End Sub

    ''' <summary>
    ''' Returns True when this company has any gross weighing from the supplier with TIPO_PRODUCTOR
    ''' set to PROVEEDOR. TOP 1 stops at the first row, annulled rows count too, and the query runs
    ''' outside any transaction.
    ''' </summary>
    Public Shared Function EXISTE_PROVEEDOR(ByVal numero_proveedor As Integer) As Boolean
        Return mDatosSQL.ESCALAR(Nothing, "SELECT TOP 1 REGISTRO FROM TIQUES_BASCULA_BRUTO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND TIPO_PRODUCTOR = @TIPO AND NUMERO_PROVEEDOR = @NUMERO",
                                     "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@TIPO", CByte(eTIQUES_BASCULA.PROVEEDOR), "@NUMERO", numero_proveedor) IsNot DBNull.Value
    End Function

    ''' <summary>
    ''' Renames the raw material code on this company's weighings inside the caller's transaction,
    ''' so the change commits or rolls back with the caller's other statements.
    ''' </summary>
    Public Shared Sub UPDATE_CODIGO_ITEM(ByVal trs As SqlClient.SqlTransaction, ByVal codigo As String, ByVal codigo_nuevo As String)
        mDatosSQL.EJECUTAR(trs, "UPDATE TIQUES_BASCULA_BRUTO SET CODIGO_MATERIA_PRIMA = @NUEVO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO_MATERIA_PRIMA = @CODIGO", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@CODIGO", codigo, "@NUEVO", codigo_nuevo)
    End Sub

End Class
