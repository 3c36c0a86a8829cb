''' <summary>
''' The automatic stock adjustments (TRANSACCIONES_STOCK_AJUSTES): for a stock transaction made by
''' the adjustment screen, the count date, the physical and the recorded stock, and the ins and
''' outs since the count that gave the adjustment. Keyed by the transaction's REGISTRO.
''' </summary>
Public Class oTRANSACCIONES_STOCK_AJUSTES

    ''' <summary>
    ''' Creates the table on the caller's transaction. The key is REGISTRO_CUIT plus REGISTRO, so
    ''' each company can have at most one adjustment row per stock transaction. Every quantity
    ''' column is DECIMAL(18, 4) and defaults to 0.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mDatosSQL.CREAR(trs, "CREATE TABLE TRANSACCIONES_STOCK_AJUSTES (REGISTRO_CUIT INT NOT NULL, REGISTRO INT NOT NULL, FECHA_RECUENTO DATETIME NOT NULL, STOCK_FISICO DECIMAL(18, 4) NOT NULL DEFAULT 0, STOCK_REGISTRADO DECIMAL(18, 4) NOT NULL DEFAULT 0, ALTAS_COMPRAS_FACTURAS DECIMAL(18, 4) NOT NULL DEFAULT 0, ALTAS_COMPRAS_RECEPCION DECIMAL(18, 4) NOT NULL DEFAULT 0, ALTAS_VENTAS_REMITOS DECIMAL(18, 4) NOT NULL DEFAULT 0, ALTAS_TIQUES_BASCULA DECIMAL(18, 4) NOT NULL DEFAULT 0, ALTAS_TIQUES_BASCULA_INTERNOS DECIMAL(18, 4) NOT NULL DEFAULT 0, BAJAS_VENTAS_FACTURAS DECIMAL(18, 4) NOT NULL DEFAULT 0, BAJAS_VENTAS_REMITOS DECIMAL(18, 4) NOT NULL DEFAULT 0, BAJAS_TIQUES_BASCULA_INTERNOS DECIMAL(18, 4) NOT NULL DEFAULT 0, CONSTRAINT PK_TRANSACCIONES_STOCK_AJUSTES PRIMARY KEY CLUSTERED (REGISTRO_CUIT, REGISTRO))")
    End Sub

    ''' <summary>
    ''' Writes the row for stock transaction registro under the current company's mDB.REGISTRO_CUIT.
    ''' Because REGISTRO is part of the key, a second insert for the same registro fails. The insert
    ''' runs on trs, so the row commits or rolls back together with the stock transaction the caller
    ''' is writing.
    ''' </summary>
    Public Shared Sub INSERT(ByVal trs As SqlClient.SqlTransaction, ByVal registro As Integer, ByVal fecha_recuento As Date, ByVal stock_fisico As Decimal, ByVal stock_registrado As Decimal, ByVal altas_compras_facturas As Decimal, ByVal altas_compras_recepcion As Decimal, ByVal altas_ventas_remitos As Decimal, ByVal altas_tiques_bascula As Decimal, ByVal altas_tiques_bascula_internos As Decimal, ByVal bajas_ventas_facturas As Decimal, ByVal bajas_ventas_remitos As Decimal, ByVal bajas_tiques_bascula_internos As Decimal)
        mDatosSQL.EJECUTAR(trs, "INSERT INTO TRANSACCIONES_STOCK_AJUSTES (REGISTRO_CUIT, REGISTRO, FECHA_RECUENTO, STOCK_FISICO, STOCK_REGISTRADO, ALTAS_COMPRAS_FACTURAS, ALTAS_COMPRAS_RECEPCION, ALTAS_VENTAS_REMITOS, ALTAS_TIQUES_BASCULA, ALTAS_TIQUES_BASCULA_INTERNOS, BAJAS_VENTAS_FACTURAS, BAJAS_VENTAS_REMITOS, BAJAS_TIQUES_BASCULA_INTERNOS) VALUES (@REGISTRO_CUIT, @REGISTRO, @FECHA, @SF, @SR, @ACF, @ACR, @AVR, @ATB, @ATBI, @BVF, @BVR, @BTBI)",
                           "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@REGISTRO", registro, "@FECHA", fecha_recuento, "@SF", stock_fisico, "@SR", stock_registrado, "@ACF", altas_compras_facturas, "@ACR", altas_compras_recepcion,
                           "@AVR", altas_ventas_remitos, "@ATB", altas_tiques_bascula, "@ATBI", altas_tiques_bascula_internos, "@BVF", bajas_ventas_facturas, "@BVR", bajas_ventas_remitos, "@BTBI", bajas_tiques_bascula_internos)
    End Sub

    ''' <summary>
    ''' Reads a single column of the row for registro, outside any transaction (Nothing). columna is
    ''' concatenated into the SQL text, so only fixed column names such as the ones used below
    ''' belong there. Each getter costs one query, so reading all the columns of a row costs one
    ''' round trip per column.
    ''' </summary>
    Private Shared Function CAMPO(ByVal registro As Integer, ByVal columna As String) As Object
        Return mDatosSQL.ESCALAR(Nothing, "SELECT " & columna & " FROM TRANSACCIONES_STOCK_AJUSTES WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@REGISTRO", registro)
    End Function

    ''' <summary>Whether the stock transaction was made by an automatic adjustment.</summary>
    Public Shared Function EXISTE(ByVal registro As Integer) As Boolean
        ' REGISTRO is declared NOT NULL, so a DBNull.Value result here can only mean that no row
        ' exists for registro.
        Return CAMPO(registro, "REGISTRO") IsNot DBNull.Value
    End Function

    Public Shared Function SELECT_FECHA_RECUENTO(ByVal registro As Integer) As Date
        ' The count date of the adjustment, converted by mDatosSQL.A_FECHA.
        Return mDatosSQL.A_FECHA(CAMPO(registro, "FECHA_RECUENTO"))
    End Function

    Public Shared Function SELECT_STOCK_FISICO(ByVal registro As Integer) As Decimal
        ' The remaining getters repeat this pattern for one quantity column each, converting the
        ' raw value with mDatosSQL.A_DECIMAL.
        Return mDatosSQL.A_DECIMAL(CAMPO(registro, "STOCK_FISICO"))
    End Function

    Public Shared Function SELECT_STOCK_REGISTRADO(ByVal registro As Integer) As Decimal
        Return mDatosSQL.A_DECIMAL(CAMPO(registro, "STOCK_REGISTRADO"))
    End Function

    Public Shared Function SELECT_ALTAS_COMPRAS_FACTURAS(ByVal registro As Integer) As Decimal
        Return mDatosSQL.A_DECIMAL(CAMPO(registro, "ALTAS_COMPRAS_FACTURAS"))
    End Function

    Public Shared Function SELECT_ALTAS_COMPRAS_RECEPCION(ByVal registro As Integer) As Decimal
        Return mDatosSQL.A_DECIMAL(CAMPO(registro, "ALTAS_COMPRAS_RECEPCION"))
    End Function

    Public Shared Function SELECT_ALTAS_VENTAS_REMITOS(ByVal registro As Integer) As Decimal
        Return mDatosSQL.A_DECIMAL(CAMPO(registro, "ALTAS_VENTAS_REMITOS"))
    End Function

    Public Shared Function SELECT_ALTAS_TIQUES_BASCULA(ByVal registro As Integer) As Decimal
        Return mDatosSQL.A_DECIMAL(CAMPO(registro, "ALTAS_TIQUES_BASCULA"))
    End Function

    Public Shared Function SELECT_ALTAS_TIQUES_BASCULA_INTERNOS(ByVal registro As Integer) As Decimal
        Return mDatosSQL.A_DECIMAL(CAMPO(registro, "ALTAS_TIQUES_BASCULA_INTERNOS"))
    End Function

    Public Shared Function SELECT_BAJAS_VENTAS_FACTURAS(ByVal registro As Integer) As Decimal
        Return mDatosSQL.A_DECIMAL(CAMPO(registro, "BAJAS_VENTAS_FACTURAS"))
    End Function

    Public Shared Function SELECT_BAJAS_VENTAS_REMITOS(ByVal registro As Integer) As Decimal
        Return mDatosSQL.A_DECIMAL(CAMPO(registro, "BAJAS_VENTAS_REMITOS"))
    End Function

    Public Shared Function SELECT_BAJAS_TIQUES_BASCULA_INTERNOS(ByVal registro As Integer) As Decimal
        Return mDatosSQL.A_DECIMAL(CAMPO(registro, "BAJAS_TIQUES_BASCULA_INTERNOS"))
    End Function

End Class
