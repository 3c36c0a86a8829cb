''' <summary>The lines of a purchase order (COMPRAS_ORDENES_COMPRA_ITEMS, key REGISTRO + RENGLON).</summary>
Public Class oCOMPRAS_ORDENES_COMPRA_ITEMS

    ''' <summary>
    ''' Lines are keyed by order and RENGLON. CANTIDAD_REMITIDO starts at 0 and is raised and
    ''' lowered by oCOMPRAS_RECEPCION as receptions of the line are saved or removed, so CANTIDAD -
    ''' CANTIDAD_REMITIDO is what is still to arrive.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mDatosSQL.EJECUTAR(trs, "
        CREATE TABLE COMPRAS_ORDENES_COMPRA_ITEMS (
            REGISTRO_CUIT INT NOT NULL,
            REGISTRO INT NOT NULL,
            RENGLON SMALLINT NOT NULL,
            TIPO_CONCEPTO TINYINT,
            CODIGO NVARCHAR(12),
            DESCRIPCION NVARCHAR(255),
            UNIDAD_MEDIDA NVARCHAR(30),
            CANTIDAD DECIMAL(18, 4) NOT NULL DEFAULT 0,
            CANTIDAD_REMITIDO DECIMAL(18, 4) NOT NULL DEFAULT 0,
            PRECIO DECIMAL(18, 6) NOT NULL DEFAULT 0,
            IMPORTE_TOTAL MONEY NOT NULL DEFAULT 0,
            CONSTRAINT PK_COMPRAS_ORDENES_COMPRA_ITEMS PRIMARY KEY CLUSTERED (REGISTRO_CUIT, REGISTRO, RENGLON))")
    End Sub

    ''' <summary>
    ''' Reads one column of one line of the current company outside any transaction. The column name
    ''' goes into the SQL text as given.
    ''' </summary>
    Private Shared Function VALOR(ByVal columna As String, ByVal registro As Integer, ByVal renglon As Integer) As Object
        Return mDatosSQL.ESCALAR(Nothing, "SELECT " & columna & " FROM COMPRAS_ORDENES_COMPRA_ITEMS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO AND RENGLON = @RENGLON", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@REGISTRO", registro, "@RENGLON", renglon)
    End Function

    ''' <summary>
    ''' Code of the line as text through mDatosSQL.A_TEXTO; DESCRIPCION and UNIDAD_MEDIDA below are
    ''' read the same way.
    ''' </summary>
    Public Shared Function SELECT_CODIGO(ByVal registro As Integer, ByVal renglon As Integer) As String
        Return mDatosSQL.A_TEXTO(VALOR("CODIGO", registro, renglon))
    End Function

    Public Shared Function SELECT_DESCRIPCION(ByVal registro As Integer, ByVal renglon As Integer) As String
        Return mDatosSQL.A_TEXTO(VALOR("DESCRIPCION", registro, renglon))
    End Function

    Public Shared Function SELECT_UNIDAD_MEDIDA(ByVal registro As Integer, ByVal renglon As Integer) As String
        Return mDatosSQL.A_TEXTO(VALOR("UNIDAD_MEDIDA", registro, renglon))
    End Function

    ''' <summary>
    ''' TIPO_CONCEPTO is a TINYINT, so its 0 to 255 range fits the CByte.
    ''' </summary>
    Public Shared Function SELECT_TIPO_CONCEPTO(ByVal registro As Integer, ByVal renglon As Integer) As Byte
        Return CByte(mDatosSQL.A_ENTERO(VALOR("TIPO_CONCEPTO", registro, renglon)))
    End Function

    ''' <summary>How much of the item the orders of the period (by order date, void ones left out) still have to receive.</summary>
    Public Shared Function SELECT_CANTIDAD_ORDENES(ByVal codigo As String, ByVal fecha_desde As Date, ByVal fecha_hasta As Date) As Decimal
        ' Sums ordered minus delivered over the lines with this code whose order is not void and
        ' is dated within the range. Both ends are inclusive and compared as dates, so time of day
        ' is ignored. Example: a line of 10 with 4 received and a line of 5 with 5 received give 6
        ' + 0 = 6.
        Return mDatosSQL.A_DECIMAL(mDatosSQL.ESCALAR(Nothing, "SELECT SUM(COMPRAS_ORDENES_COMPRA_ITEMS.CANTIDAD - COMPRAS_ORDENES_COMPRA_ITEMS.CANTIDAD_REMITIDO) FROM COMPRAS_ORDENES_COMPRA_ITEMS INNER JOIN COMPRAS_ORDENES_COMPRA ON COMPRAS_ORDENES_COMPRA.REGISTRO_CUIT = COMPRAS_ORDENES_COMPRA_ITEMS.REGISTRO_CUIT AND COMPRAS_ORDENES_COMPRA.REGISTRO = COMPRAS_ORDENES_COMPRA_ITEMS.REGISTRO " &
            "WHERE COMPRAS_ORDENES_COMPRA_ITEMS.REGISTRO_CUIT = @REGISTRO_CUIT AND COMPRAS_ORDENES_COMPRA_ITEMS.CODIGO = @CODIGO AND ISNULL(COMPRAS_ORDENES_COMPRA.ANULADO, 0) = 0 AND CAST(COMPRAS_ORDENES_COMPRA.FECHA AS DATE) >= @DESDE AND CAST(COMPRAS_ORDENES_COMPRA.FECHA AS DATE) <= @HASTA",
            "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@CODIGO", codigo, "@DESDE", fecha_desde.Date, "@HASTA", fecha_hasta.Date))
    End Function

    ''' <summary>Moves the lines of one concept kind from one code to another (item renumbering).</summary>
    Public Shared Sub UPDATE_CODIGO(ByVal trs As SqlClient.SqlTransaction, ByVal tipo_concepto As mTiposGeneral.TiposConceptoCompraENUM, ByVal codigo As String, ByVal codigo_nuevo As String)
        ' Renames the code on every line of the company with that concept kind, on any order, void
        ' or not. The enum goes in as an Integer to match the TINYINT column, and lines of other
        ' concept kinds with the same code keep it.
        mDatosSQL.EJECUTAR(trs, "UPDATE COMPRAS_ORDENES_COMPRA_ITEMS SET CODIGO = @NUEVO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND TIPO_CONCEPTO = @TIPO AND CODIGO = @CODIGO",
                               "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@TIPO", CInt(tipo_concepto), "@CODIGO", codigo, "@NUEVO", codigo_nuevo)
    End Sub

End Class
