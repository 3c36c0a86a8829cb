''' <summary>
''' Purchase orders (COMPRAS_ORDENES_COMPRA) to a supplier, with their lines (COMPRAS_ORDENES_COMPRA_ITEMS);
''' receptions and invoices later take quantities from the lines. A void order stays, marked ANULADO.
''' </summary>
Public Class oCOMPRAS_ORDENES_COMPRA

    ''' <summary>The orders with their lookups' descriptions; a derived table named COMPRAS_ORDENES_COMPRA so callers add their own WHERE.</summary>
    Public Const SQL As String = "SELECT * FROM (SELECT COMPRAS_ORDENES_COMPRA.*, TIPOS_DOCUMENTO.DESCRIPCION AS DESCRIPCION_TIPO_DOCUMENTO, TIPOS_CONDICION_IVA_EMPRESA.DESCRIPCION AS DESCRIPCION_CONDICION_IVA " &
        "FROM COMPRAS_ORDENES_COMPRA LEFT JOIN TIPOS_DOCUMENTO ON TIPOS_DOCUMENTO.TIPO = COMPRAS_ORDENES_COMPRA.TIPO_DOCUMENTO LEFT JOIN TIPOS_CONDICION_IVA_EMPRESA ON TIPOS_CONDICION_IVA_EMPRESA.TIPO = COMPRAS_ORDENES_COMPRA.CONDICION_IVA) AS COMPRAS_ORDENES_COMPRA"

    ''' <summary>
    ''' Creates the header table inside trs. Every order is keyed by company (REGISTRO_CUIT) and
    ''' REGISTRO. ANULADO and BORRADO start at 0 when an insert leaves them out, so a new order
    ''' counts as live.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mDatosSQL.EJECUTAR(trs, "
        CREATE TABLE COMPRAS_ORDENES_COMPRA (
            REGISTRO_CUIT INT NOT NULL,
            REGISTRO INT NOT NULL,
            FECHA DATETIME,
            FECHA_VENCIMIENTO DATETIME,
            NUMERO1 INT,
            NUMERO2 INT,
            NUMERO_PROVEEDOR INT,
            NOMBRE NVARCHAR(50),
            CONDICION_IVA INT,
            TIPO_DOCUMENTO SMALLINT,
            NUMERO_DOCUMENTO NVARCHAR(20),
            DESCRIPCION NVARCHAR(255),
            LETRA_FACTURA NVARCHAR(1),
            NUMERO1_FACTURA INT,
            NUMERO2_FACTURA INT,
            ANULADO BIT NOT NULL DEFAULT 0,
            BORRADO BIT NOT NULL DEFAULT 0,
            F_BORR DATETIME,
            FLAG_ARCHIVAR BIT,
            F_ALTA DATETIME,
            F_MODI DATETIME,
            USUARIO NVARCHAR(50),
            CONSTRAINT PK_COMPRAS_ORDENES_COMPRA PRIMARY KEY CLUSTERED (REGISTRO_CUIT, REGISTRO))")
    End Sub

    ''' <summary>
    ''' Reads one column of one order of the current company (mDB.REGISTRO_CUIT) outside any
    ''' transaction. The column name is pasted into the SQL text, so only fixed column names are
    ''' passed, such as those of the SELECT_ methods below.
    ''' </summary>
    Private Shared Function VALOR(ByVal columna As String, ByVal registro As Integer) As Object
        Return mDatosSQL.ESCALAR(Nothing, "SELECT " & columna & " FROM COMPRAS_ORDENES_COMPRA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@REGISTRO", registro)
    End Function

    ''' <summary>
    ''' Void flag of the order, read through mDatosSQL.A_BOOLEANO. ANULADO is NOT NULL, so an
    ''' existing order always has a value here.
    ''' </summary>
    Public Shared Function SELECT_ANULADO(ByVal registro As Integer) As Boolean
        Return mDatosSQL.A_BOOLEANO(VALOR("ANULADO", registro))
    End Function

    ''' <summary>
    ''' FECHA is a DATETIME, so any time of day stored with it comes back too.
    ''' </summary>
    Public Shared Function SELECT_FECHA(ByVal registro As Integer) As Date
        Return mDatosSQL.A_FECHA(VALOR("FECHA", registro))
    End Function

    ''' <summary>
    ''' First of the two order numbers; SELECT_NUMERO2 reads the second the same way.
    ''' </summary>
    Public Shared Function SELECT_NUMERO1(ByVal registro As Integer) As Integer
        Return mDatosSQL.A_ENTERO(VALOR("NUMERO1", registro))
    End Function

    Public Shared Function SELECT_NUMERO2(ByVal registro As Integer) As Integer
        Return mDatosSQL.A_ENTERO(VALOR("NUMERO2", registro))
    End Function

    ''' <summary>
    ''' True once any order of the company names this supplier, whether void, marked BORRADO or
    ''' neither. TOP 1 stops at the first match, and comparing with DBNull.Value tells "no row"
    ''' apart from a found REGISTRO.
    ''' </summary>
    Public Shared Function EXISTE_PROVEEDOR(ByVal numero_proveedor As Integer) As Boolean
        Return mDatosSQL.ESCALAR(Nothing, "SELECT TOP 1 REGISTRO FROM COMPRAS_ORDENES_COMPRA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_PROVEEDOR = @NUMERO", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@NUMERO", numero_proveedor) IsNot DBNull.Value
    End Function

    ''' <summary>
    ''' Marks the order void and stamps the time and user. Its lines and their CANTIDAD_REMITIDO
    ''' stay as they are, and SELECT_CANTIDAD_ORDENES stops counting those lines from then on.
    ''' </summary>
    Public Shared Sub UPDATE_ANULAR(ByVal trs As SqlClient.SqlTransaction, ByVal registro As Integer)
        mDatosSQL.EJECUTAR(trs, "UPDATE COMPRAS_ORDENES_COMPRA SET ANULADO = 1, F_MODI = @AHORA, USUARIO = @USUARIO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@REGISTRO", registro, "@AHORA", Date.Now, "@USUARIO", mDB.USUARIO)
    End Sub

    ''' <summary>
    ''' Undoes UPDATE_ANULAR with the same stamps, so the order's pending lines count again in
    ''' SELECT_CANTIDAD_ORDENES.
    ''' </summary>
    Public Shared Sub UPDATE_REVERTIR_ANULAR(ByVal trs As SqlClient.SqlTransaction, ByVal registro As Integer)
        mDatosSQL.EJECUTAR(trs, "UPDATE COMPRAS_ORDENES_COMPRA SET ANULADO = 0, F_MODI = @AHORA, USUARIO = @USUARIO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@REGISTRO", registro, "@AHORA", Date.Now, "@USUARIO", mDB.USUARIO)
    End Sub

    ''' <summary>Deletes the order with its lines and their cost-centre destinations.</summary>
    Public Shared Sub DELETE(ByVal trs As SqlClient.SqlTransaction, ByVal registro As Integer)
        ' Deletes the line destinations, then the lines, then the header. Each delete is scoped to
        ' the company and REGISTRO, and all run inside trs, so they commit or roll back together.
        For Each tabla As String In {"COMPRAS_ORDENES_COMPRA_ITEMS_DESTINOS", "COMPRAS_ORDENES_COMPRA_ITEMS", "COMPRAS_ORDENES_COMPRA"}
            mDatosSQL.EJECUTAR(trs, "DELETE FROM " & tabla & " WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@REGISTRO", registro)
        Next
    End Sub

End Class
