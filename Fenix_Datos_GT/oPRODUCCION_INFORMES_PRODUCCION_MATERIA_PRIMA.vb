''' <summary>
''' The raw materials that each production report consumed (PRODUCCION_INFORMES_PRODUCCION_MATERIA_PRIMA):
''' per report (REGISTRO_CUIT + NUMERO_LOCAL + REGISTRO) and line, the item made (CODIGO), the raw
''' material used (CODIGO_ITEM), its quantity, warehouse and lot.
''' </summary>
Public Class oPRODUCCION_INFORMES_PRODUCCION_MATERIA_PRIMA

    Public Const TABLE_NAME As String = "PRODUCCION_INFORMES_PRODUCCION_MATERIA_PRIMA"

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mDatosSQL.CREAR(trs, "CREATE TABLE PRODUCCION_INFORMES_PRODUCCION_MATERIA_PRIMA (REGISTRO_CUIT INT NOT NULL, NUMERO_LOCAL TINYINT NOT NULL, REGISTRO INT NOT NULL, RENGLON SMALLINT NOT NULL, " &
                           "CODIGO NVARCHAR(12) NOT NULL, CODIGO_ITEM NVARCHAR(12) NOT NULL, DESCRIPCION NVARCHAR(255), UNIDAD_MEDIDA NVARCHAR(30), CANTIDAD DECIMAL(18, 4) NOT NULL DEFAULT 0, " &
                           "NUMERO_ALMACEN SMALLINT, NUMERO_LOTE NVARCHAR(50), CONSTRAINT PK_PRODUCCION_INFORMES_PRODUCCION_MATERIA_PRIMA PRIMARY KEY CLUSTERED (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON))")
    End Sub

    ''' <summary>Moves the rows of the item made codigo_viejo to codigo_nuevo.</summary>
    Public Shared Sub UPDATE_CODIGO(ByVal trs As SqlClient.SqlTransaction, ByVal codigo_viejo As String, ByVal codigo_nuevo As String)
        mDatosSQL.EJECUTAR(trs, "UPDATE PRODUCCION_INFORMES_PRODUCCION_MATERIA_PRIMA SET CODIGO = @NUEVO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @VIEJO", "@NUEVO", codigo_nuevo, "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@VIEJO", codigo_viejo)
    End Sub

    ''' <summary>Moves the rows of the raw material codigo_viejo to codigo_nuevo.</summary>
    Public Shared Sub UPDATE_CODIGO_ITEM(ByVal trs As SqlClient.SqlTransaction, ByVal codigo_viejo As String, ByVal codigo_nuevo As String)
        mDatosSQL.EJECUTAR(trs, "UPDATE PRODUCCION_INFORMES_PRODUCCION_MATERIA_PRIMA SET CODIGO_ITEM = @NUEVO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO_ITEM = @VIEJO", "@NUEVO", codigo_nuevo, "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@VIEJO", codigo_viejo)
    End Sub

End Class
