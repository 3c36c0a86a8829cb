''' <summary>The lines of a goods reception (COMPRAS_RECEPCION_ITEMS, key REGISTRO + RENGLON); written by oCOMPRAS_RECEPCION.</summary>
Public Class oCOMPRAS_RECEPCION_ITEMS

    ''' <summary>
    ''' Lines are keyed by reception and RENGLON. The three quantities and BULTO default to 0, which
    ''' applies when oCOMPRAS_RECEPCION leaves a null column out of its insert. CANTIDAD_FACTURADO
    ''' and the invoice columns are filled later by UPDATE_COMPRAS_RECEPCION_ITEMS_FACTURADO.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mDatosSQL.EJECUTAR(trs, "
        CREATE TABLE COMPRAS_RECEPCION_ITEMS (
            REGISTRO_CUIT INT NOT NULL,
            REGISTRO INT NOT NULL,
            RENGLON SMALLINT NOT NULL,
            TIPO_CONCEPTO TINYINT,
            CODIGO NVARCHAR(12),
            DESCRIPCION NVARCHAR(255),
            CODIGO_BARRAS NVARCHAR(30),
            UNIDAD_MEDIDA NVARCHAR(30),
            UNIDAD_MEDIDA_COMPRA NVARCHAR(30),
            COEFICIENTE_UNIDAD_MEDIDA DECIMAL(18, 6),
            CANTIDAD_ACEPTADO DECIMAL(18, 4) NOT NULL DEFAULT 0,
            CANTIDAD_RECHAZADO DECIMAL(18, 4) NOT NULL DEFAULT 0,
            CANTIDAD_FACTURADO DECIMAL(18, 4) NOT NULL DEFAULT 0,
            LETRA_FACTURA NVARCHAR(1),
            NUMERO1_FACTURA INT,
            NUMERO2_FACTURA INT,
            OBSERVACIONES NVARCHAR(255),
            BULTO BIT NOT NULL DEFAULT 0,
            TIPO_ITEM_STOCK NVARCHAR(12),
            CONSTRAINT PK_COMPRAS_RECEPCION_ITEMS PRIMARY KEY CLUSTERED (REGISTRO_CUIT, REGISTRO, RENGLON))")
    End Sub

    ''' <summary>
    ''' Reads one column of one line of the current company outside any transaction. The column name
    ''' goes into the SQL text, so only the fixed names of the methods below are passed.
    ''' </summary>
    Private Shared Function VALOR(ByVal columna As String, ByVal registro As Integer, ByVal renglon As Integer) As Object
        Return mDatosSQL.ESCALAR(Nothing, "SELECT " & columna & " FROM COMPRAS_RECEPCION_ITEMS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO AND RENGLON = @RENGLON", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@REGISTRO", registro, "@RENGLON", renglon)
    End Function

    ''' <summary>
    ''' Accepted quantity only; the rejected part sits in CANTIDAD_RECHAZADO and is not added in.
    ''' </summary>
    Public Shared Function SELECT_CANTIDAD_ACEPTADA(ByVal registro As Integer, ByVal renglon As Integer) As Decimal
        Return mDatosSQL.A_DECIMAL(VALOR("CANTIDAD_ACEPTADO", registro, renglon))
    End Function

    ''' <summary>
    ''' Code of the line as text through mDatosSQL.A_TEXTO; DESCRIPCION below is read the same way.
    ''' </summary>
    Public Shared Function SELECT_CODIGO(ByVal registro As Integer, ByVal renglon As Integer) As String
        Return mDatosSQL.A_TEXTO(VALOR("CODIGO", registro, renglon))
    End Function

    Public Shared Function SELECT_DESCRIPCION(ByVal registro As Integer, ByVal renglon As Integer) As String
        Return mDatosSQL.A_TEXTO(VALOR("DESCRIPCION", registro, renglon))
    End Function

    ''' <summary>
    ''' Purchase unit of the line, stored apart from UNIDAD_MEDIDA.
    ''' </summary>
    Public Shared Function SELECT_UNIDAD_MEDIDA_COMPRA(ByVal registro As Integer, ByVal renglon As Integer) As String
        Return mDatosSQL.A_TEXTO(VALOR("UNIDAD_MEDIDA_COMPRA", registro, renglon))
    End Function

    ''' <summary>
    ''' COEFICIENTE_UNIDAD_MEDIDA has no NOT NULL or default, unlike the quantity columns; the value
    ''' comes through mDatosSQL.A_DECIMAL.
    ''' </summary>
    Public Shared Function SELECT_COEFICIENTE_UNIDAD_MEDIDA(ByVal registro As Integer, ByVal renglon As Integer) As Decimal
        Return mDatosSQL.A_DECIMAL(VALOR("COEFICIENTE_UNIDAD_MEDIDA", registro, renglon))
    End Function

    ''' <summary>Moves the lines of one concept kind from one code to another (item renumbering).</summary>
    Public Shared Sub UPDATE_CODIGO_ITEM(ByVal trs As SqlClient.SqlTransaction, ByVal tipo_concepto As mTiposGeneral.TiposConceptoCompraENUM, ByVal codigo As String, ByVal codigo_nuevo As String)
        ' Renames the code on every reception line of the company with that concept kind. The enum
        ' goes in as an Integer to match the TINYINT column. Quantities and invoice data of those
        ' lines stay as they are.
        mDatosSQL.EJECUTAR(trs, "UPDATE COMPRAS_RECEPCION_ITEMS SET CODIGO = @NUEVO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND TIPO_CONCEPTO = @TIPO AND CODIGO = @CODIGO",
                               "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@TIPO", CInt(tipo_concepto), "@CODIGO", codigo, "@NUEVO", codigo_nuevo)
    End Sub

End Class
