''' <summary>
''' Purchase vouchers (VALES_COMPRA) handed to customers: an amount the customer later spends
''' (IMPORTE_USADO, set by the sales that take it) or pays (IMPORTE_PAGADO, by receipts). A partly used
''' voucher can give a counter-voucher for the rest: the new one keeps the voucher it came from
''' (REGISTRO_PRIMITIVO) and the first voucher of the chain (REGISTRO_ORIGINAL).
''' </summary>
Public Class oVALES_COMPRA

    ''' <summary>
    ''' Joins the client, its document type, and the voucher table twice (as PRIMITIVO and ORIGINAL)
    ''' to show the chain's voucher numbers as SERIE-NNNNNNNN. For example, serie 'A' with number
    ''' 123 shows as 'A-00000123'. The LEFT JOINs keep vouchers that have no client or no chain; for
    ''' those, the numbers come out NULL. There is no WHERE clause, so filters can be appended.
    ''' </summary>
    Public Const SQL As String = "SELECT VALES_COMPRA.REGISTRO_CUIT, VALES_COMPRA.REGISTRO, VALES_COMPRA.FECHA, VALES_COMPRA.SERIE, VALES_COMPRA.NUMERO, VALES_COMPRA.NUMERO_CLIENTE, TABLA_CLIENTES.NOMBRE, TABLA_CLIENTES.TIPO_DOCUMENTO, TIPOS_DOCUMENTO.DESCRIPCION AS DESCRIPCION_TIPO_DOCUMENTO, TABLA_CLIENTES.NUMERO_DOCUMENTO, VALES_COMPRA.IMPORTE, VALES_COMPRA.IMPORTE_PAGADO, VALES_COMPRA.IMPORTE_USADO, VALES_COMPRA.OBSERVACIONES, VALES_COMPRA.REGISTRO_PRIMITIVO, PRIMITIVO.SERIE + '-' + RIGHT('00000000' + LTRIM(STR(PRIMITIVO.NUMERO)), 8) AS NUMERO_PRIMITIVO, VALES_COMPRA.REGISTRO_ORIGINAL, ORIGINAL.SERIE + '-' + RIGHT('00000000' + LTRIM(STR(ORIGINAL.NUMERO)), 8) AS NUMERO_ORIGINAL, VALES_COMPRA.IMPRESO, VALES_COMPRA.ANULADO, VALES_COMPRA.MOTIVO_ANULADO, VALES_COMPRA.FECHA_ANULADO, VALES_COMPRA.BORRADO, VALES_COMPRA.F_BORR, VALES_COMPRA.NUMERO_UNIDAD_NEGOCIO, VALES_COMPRA.F_ALTA, VALES_COMPRA.F_MODI, VALES_COMPRA.USUARIO FROM VALES_COMPRA LEFT JOIN TABLA_CLIENTES ON TABLA_CLIENTES.REGISTRO_CUIT = VALES_COMPRA.REGISTRO_CUIT AND TABLA_CLIENTES.NUMERO = VALES_COMPRA.NUMERO_CLIENTE LEFT JOIN TIPOS_DOCUMENTO ON TIPOS_DOCUMENTO.TIPO = TABLA_CLIENTES.TIPO_DOCUMENTO LEFT JOIN VALES_COMPRA AS PRIMITIVO ON PRIMITIVO.REGISTRO_CUIT = VALES_COMPRA.REGISTRO_CUIT AND PRIMITIVO.REGISTRO = VALES_COMPRA.REGISTRO_PRIMITIVO LEFT JOIN VALES_COMPRA AS ORIGINAL ON ORIGINAL.REGISTRO_CUIT = VALES_COMPRA.REGISTRO_CUIT AND ORIGINAL.REGISTRO = VALES_COMPRA.REGISTRO_ORIGINAL"

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        ' REGISTRO_PRIMITIVO and REGISTRO_ORIGINAL are nullable; NULL marks a first voucher.
        ' IMPRESO, ANULADO and BORRADO default to 0.
        mDatosSQL.EJECUTAR(trs, "
        CREATE TABLE VALES_COMPRA (
            REGISTRO_CUIT INT NOT NULL,
            REGISTRO INT NOT NULL,
            FECHA DATETIME,
            SERIE NVARCHAR(4),
            NUMERO INT,
            NUMERO_CLIENTE INT,
            IMPORTE MONEY NOT NULL DEFAULT 0,
            IMPORTE_PAGADO MONEY NOT NULL DEFAULT 0,
            IMPORTE_USADO MONEY NOT NULL DEFAULT 0,
            OBSERVACIONES NVARCHAR(255),
            REGISTRO_PRIMITIVO INT,
            REGISTRO_ORIGINAL INT,
            IMPRESO BIT NOT NULL DEFAULT 0,
            ANULADO BIT NOT NULL DEFAULT 0,
            MOTIVO_ANULADO NVARCHAR(255),
            FECHA_ANULADO DATETIME,
            BORRADO BIT NOT NULL DEFAULT 0,
            F_BORR DATETIME,
            NUMERO_UNIDAD_NEGOCIO TINYINT,
            F_ALTA DATETIME,
            F_MODI DATETIME,
            USUARIO NVARCHAR(50),
            CONSTRAINT PK_VALES_COMPRA PRIMARY KEY CLUSTERED (REGISTRO_CUIT, REGISTRO))")
    End Sub

    Private Shared Function VALOR(ByVal columna As String, ByVal registro As Integer) As Object
        ' Reads one column of one voucher of the current company, outside any transaction. columna
        ' is concatenated into the SQL, so only fixed column names belong there.
        Return mDatosSQL.ESCALAR(Nothing, "SELECT " & columna & " FROM VALES_COMPRA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@REGISTRO", registro)
    End Function

    Public Shared Function SELECT_IMPORTE(ByVal registro As Integer) As Decimal
        ' This getter and the ones below each issue one query through VALOR and convert the value
        ' with the matching mDatosSQL.A_ helper.
        Return mDatosSQL.A_DECIMAL(VALOR("IMPORTE", registro))
    End Function

    Public Shared Function SELECT_IMPORTE_PAGADO(ByVal registro As Integer) As Decimal
        Return mDatosSQL.A_DECIMAL(VALOR("IMPORTE_PAGADO", registro))
    End Function

    Public Shared Function SELECT_IMPORTE_USADO(ByVal registro As Integer) As Decimal
        Return mDatosSQL.A_DECIMAL(VALOR("IMPORTE_USADO", registro))
    End Function

    Public Shared Function SELECT_ANULADO(ByVal registro As Integer) As Boolean
        Return mDatosSQL.A_BOOLEANO(VALOR("ANULADO", registro))
    End Function

    Public Shared Function SELECT_IMPRESO(ByVal registro As Integer) As Boolean
        Return mDatosSQL.A_BOOLEANO(VALOR("IMPRESO", registro))
    End Function

    Public Shared Function SELECT_SERIE(ByVal registro As Integer) As String
        Return mDatosSQL.A_TEXTO(VALOR("SERIE", registro))
    End Function

    Public Shared Function SELECT_NUMERO(ByVal registro As Integer) As Integer
        Return mDatosSQL.A_ENTERO(VALOR("NUMERO", registro))
    End Function

    ''' <summary>The first voucher of the chain this one belongs to: its REGISTRO_ORIGINAL, or itself when it is a first voucher.</summary>
    Public Shared Function SELECT_REGISTRO_ORIGINAL(ByVal registro As Integer) As Integer
        Dim v As Object = VALOR("REGISTRO_ORIGINAL", registro)
        ' For example, take the chain A (1) → B (2, primitivo 1, original 1) → C (3, primitivo 2,
        ' original 1). Voucher 1 has NULL, so it returns 1; voucher 3 returns its stored 1.
        If v Is DBNull.Value Then Return registro
        Return CInt(v)
    End Function

    ''' <summary>Whether a counter-voucher has already been made from this voucher.</summary>
    Public Shared Function EXISTE_REGISTRO_DERIVADO(ByVal registro As Integer) As Boolean
        ' Looks for any non-voided voucher whose REGISTRO_PRIMITIVO is this one. A voided
        ' counter-voucher is ignored, so after voiding it, this returns False again. BORRADO is
        ' not checked.
        Return mDatosSQL.ESCALAR(Nothing, "SELECT TOP 1 REGISTRO FROM VALES_COMPRA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO_PRIMITIVO = @REGISTRO AND ISNULL(ANULADO, 0) = 0",
                                     "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@REGISTRO", registro) IsNot DBNull.Value
    End Function

    ''' <summary>The last number used in the series; 0 when the series has none yet.</summary>
    Public Shared Function SELECT_ULTIMO_NUMERO(ByVal trs As SqlClient.SqlTransaction, ByVal serie As String) As Integer
        ' The MAX covers every voucher in the series, voided ones included. It runs on trs, so it
        ' sees numbers inserted earlier in the same transaction.
        Return mDatosSQL.A_ENTERO(mDatosSQL.ESCALAR(trs, "SELECT MAX(NUMERO) FROM VALES_COMPRA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND SERIE = @SERIE", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@SERIE", serie))
    End Function

    ''' <summary>
    ''' Inserts a voucher under the next REGISTRO and returns it. registro_primitivo and
    ''' registro_original Integer.MinValue = none (a first voucher).
    ''' </summary>
    Public Shared Function INSERT(ByVal trs As SqlClient.SqlTransaction, ByVal numero_cliente As Integer, ByVal fecha As Date, ByVal serie As String, ByVal numero As Integer, ByVal importe As Decimal,
                                  ByVal importe_pagado As Decimal, ByVal importe_usado As Decimal, ByVal observaciones As String, ByVal registro_primitivo As Integer, ByVal registro_original As Integer,
                                  ByVal numero_unidad_negocio As Integer) As Integer
        ' REGISTRO comes from mDatosSQL.PROXIMO on the same trs as the insert.
        Dim registro As Integer = mDatosSQL.PROXIMO(trs, "VALES_COMPRA", "REGISTRO")
        ' IMPRESO, ANULADO and BORRADO start at 0, and F_MODI stays NULL until UPDATE runs. An
        ' Integer.MinValue chain argument is passed as Nothing instead of the number. For example,
        ' a counter-voucher made from voucher 2 whose chain starts at 1 passes primitivo 2 and
        ' original 1.
        mDatosSQL.EJECUTAR(trs, "
        INSERT INTO VALES_COMPRA (REGISTRO_CUIT, REGISTRO, FECHA, SERIE, NUMERO, NUMERO_CLIENTE, IMPORTE, IMPORTE_PAGADO, IMPORTE_USADO, OBSERVACIONES, REGISTRO_PRIMITIVO, REGISTRO_ORIGINAL,
            IMPRESO, ANULADO, BORRADO, NUMERO_UNIDAD_NEGOCIO, F_ALTA, USUARIO)
        VALUES (@REGISTRO_CUIT, @REGISTRO, @FECHA, @SERIE, @NUMERO, @NUMERO_CLIENTE, @IMPORTE, @IMPORTE_PAGADO, @IMPORTE_USADO, @OBSERVACIONES, @REGISTRO_PRIMITIVO, @REGISTRO_ORIGINAL,
            0, 0, 0, @NUMERO_UNIDAD_NEGOCIO, @F_ALTA, @USUARIO)",
            "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@REGISTRO", registro, "@FECHA", fecha, "@SERIE", serie, "@NUMERO", numero, "@NUMERO_CLIENTE", numero_cliente, "@IMPORTE", importe,
            "@IMPORTE_PAGADO", importe_pagado, "@IMPORTE_USADO", importe_usado, "@OBSERVACIONES", observaciones,
            "@REGISTRO_PRIMITIVO", If(registro_primitivo = Integer.MinValue, Nothing, CObj(registro_primitivo)), "@REGISTRO_ORIGINAL", If(registro_original = Integer.MinValue, Nothing, CObj(registro_original)),
            "@NUMERO_UNIDAD_NEGOCIO", numero_unidad_negocio, "@F_ALTA", Date.Now, "@USUARIO", mDB.USUARIO)
        Return registro
    End Function

    ''' <summary>
    ''' numero_cliente comes before registro in this signature, unlike INSERT and the other methods,
    ''' so swapping the two arguments would silently update another voucher. REGISTRO_PRIMITIVO,
    ''' REGISTRO_ORIGINAL, IMPRESO, ANULADO and F_ALTA are not touched.
    ''' </summary>
    Public Shared Sub UPDATE(ByVal trs As SqlClient.SqlTransaction, ByVal numero_cliente As Integer, ByVal registro As Integer, ByVal fecha As Date, ByVal serie As String, ByVal numero As Integer, ByVal importe As Decimal,
                             ByVal importe_pagado As Decimal, ByVal importe_usado As Decimal, ByVal observaciones As String, ByVal numero_unidad_negocio As Integer)
        mDatosSQL.EJECUTAR(trs, "
        UPDATE VALES_COMPRA SET NUMERO_CLIENTE = @NUMERO_CLIENTE, FECHA = @FECHA, SERIE = @SERIE, NUMERO = @NUMERO, IMPORTE = @IMPORTE, IMPORTE_PAGADO = @IMPORTE_PAGADO,
            IMPORTE_USADO = @IMPORTE_USADO, OBSERVACIONES = @OBSERVACIONES, NUMERO_UNIDAD_NEGOCIO = @NUMERO_UNIDAD_NEGOCIO, F_MODI = @F_MODI, USUARIO = @USUARIO
        WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO",
            "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@REGISTRO", registro, "@FECHA", fecha, "@SERIE", serie, "@NUMERO", numero, "@NUMERO_CLIENTE", numero_cliente, "@IMPORTE", importe,
            "@IMPORTE_PAGADO", importe_pagado, "@IMPORTE_USADO", importe_usado, "@OBSERVACIONES", observaciones, "@NUMERO_UNIDAD_NEGOCIO", numero_unidad_negocio, "@F_MODI", Date.Now, "@USUARIO", mDB.USUARIO)
    End Sub

    ''' <summary>Sets (not adds) the amount of the voucher spent on sales.</summary>
    Public Shared Sub UPDATE_IMPORTE_USADO(ByVal trs As SqlClient.SqlTransaction, ByVal registro As Integer, ByVal importe_usado As Decimal)
        ' The caller must pass the new total. For example, if a 1000 voucher has 300 used and a
        ' sale takes 200 more, the caller passes 500. F_MODI and USUARIO are left unchanged.
        mDatosSQL.EJECUTAR(trs, "UPDATE VALES_COMPRA SET IMPORTE_USADO = @IMPORTE_USADO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO",
                               "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@REGISTRO", registro, "@IMPORTE_USADO", importe_usado)
    End Sub

    ''' <summary>Voids the voucher with its reason and date, or reverts the void (reason and date cleared).</summary>
    Public Shared Sub UPDATE_ANULADO(ByVal trs As SqlClient.SqlTransaction, ByVal registro As Integer, ByVal anulado As Boolean, ByVal motivo As String)
        ' When anulado is False, motivo is ignored and both MOTIVO_ANULADO and FECHA_ANULADO
        ' receive Nothing. Voiding the voucher again stamps a fresh Date.Now. F_MODI is not
        ' changed.
        mDatosSQL.EJECUTAR(trs, "UPDATE VALES_COMPRA SET ANULADO = @ANULADO, MOTIVO_ANULADO = @MOTIVO, FECHA_ANULADO = @FECHA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO",
                               "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@REGISTRO", registro, "@ANULADO", anulado, "@MOTIVO", If(anulado, CObj(motivo), Nothing), "@FECHA", If(anulado, CObj(Date.Now), Nothing))
    End Sub

    Public Shared Sub DELETE(ByVal trs As SqlClient.SqlTransaction, ByVal registro As Integer)
        ' Removes the row outright rather than setting BORRADO. Counter-vouchers that point to it
        ' keep their REGISTRO_PRIMITIVO, and after the deletion the SQL join shows their
        ' NUMERO_PRIMITIVO as NULL.
        mDatosSQL.EJECUTAR(trs, "DELETE FROM VALES_COMPRA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@REGISTRO", registro)
    End Sub

End Class
