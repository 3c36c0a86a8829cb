''' <summary>
''' Delivery-note lines that a voucher line invoices (VENTAS_FACTURAS_REMITOS): voucher line,
''' delivery-note line and quantity. Links made from the invoicing screen are written in the local
''' transaction and, when given, in the central server's one. Each link adds its quantity to the
''' delivery-note line it invoices (CANTIDAD_FACTURADO) and to the voucher line (CANTIDAD_REMITIDO),
''' and takes it back when it changes or goes.
''' </summary>
Public Class oVENTAS_FACTURAS_REMITOS

    ''' <summary>
    ''' CANTIDAD is FLOAT while the methods below take Decimal. SALDAR adds this stored value to the
    ''' running totals of both lines.
    ''' </summary>
    Friend Const COLUMNAS As String = "
         REGISTRO_CUIT INT NOT NULL,
         NUMERO_LOCAL TINYINT NOT NULL,
         REGISTRO INT NOT NULL,
         RENGLON SMALLINT NOT NULL,
         NUMERO_LOCAL_REMITO TINYINT NOT NULL,
         REGISTRO_REMITO INT NOT NULL,
         RENGLON_REMITO SMALLINT NOT NULL,
         CANTIDAD FLOAT,"

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        ' The seven-column key allows one link per pair of voucher line and delivery-note line. A
        ' second INSERT for the same pair fails on the key, so check with EXISTE and use
        ' UPDATE_CANTIDAD instead.
        EJECUTAR_VENTAS(trs, "CREATE TABLE VENTAS_FACTURAS_REMITOS (" & COLUMNAS & " CONSTRAINT PK_VENTAS_FACTURAS_REMITOS PRIMARY KEY (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON, NUMERO_LOCAL_REMITO, REGISTRO_REMITO, RENGLON_REMITO))")
    End Sub

    Private Const CLAVE As String = "REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO AND RENGLON = @RENGLON AND NUMERO_LOCAL_REMITO = @NUMERO_LOCAL_REMITO AND REGISTRO_REMITO = @REGISTRO_REMITO AND RENGLON_REMITO = @RENGLON_REMITO"

    ''' <summary>
    ''' Runs the same statement with the same parameter array in the local transaction, then in the
    ''' central one, skipping whichever is Nothing. With both Nothing, nothing is written. Each run
    ''' sees only its own database.
    ''' </summary>
    Private Shared Sub EN_AMBAS(ByVal trs As SqlClient.SqlTransaction, ByVal trs_central As SqlClient.SqlTransaction, ByVal cSql As String, ByVal ParamArray valores() As Object)
        For Each t As SqlClient.SqlTransaction In {trs, trs_central}
            If t IsNot Nothing Then EJECUTAR_VENTAS(t, cSql, valores)
        Next
    End Sub

    Public Shared Sub INSERT(ByVal trs As SqlClient.SqlTransaction, ByVal trs_central As SqlClient.SqlTransaction, ByVal numero_local As Integer, ByVal registro As Integer, ByVal renglon As Integer,
                             ByVal numero_local_remito As Integer, ByVal registro_remito As Integer, ByVal renglon_remito As Integer, ByVal cantidad As Decimal)
        EN_AMBAS(trs, trs_central, "INSERT INTO VENTAS_FACTURAS_REMITOS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON, NUMERO_LOCAL_REMITO, REGISTRO_REMITO, RENGLON_REMITO, CANTIDAD) " &
                 "VALUES (@REGISTRO_CUIT, @NUMERO_LOCAL, @REGISTRO, @RENGLON, @NUMERO_LOCAL_REMITO, @REGISTRO_REMITO, @RENGLON_REMITO, @CANTIDAD)",
                 "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro, "@RENGLON", renglon, "@NUMERO_LOCAL_REMITO", numero_local_remito, "@REGISTRO_REMITO", registro_remito, "@RENGLON_REMITO", renglon_remito, "@CANTIDAD", cantidad)
        ' Balancing runs after the insert because SALDAR reads the quantity back from the stored
        ' link. Run before it, SALDAR would find no row and add 0.
        SALDAR(trs, trs_central, numero_local, registro, renglon, numero_local_remito, registro_remito, renglon_remito, 1)
    End Sub

    Public Shared Sub UPDATE_CANTIDAD(ByVal trs As SqlClient.SqlTransaction, ByVal trs_central As SqlClient.SqlTransaction, ByVal numero_local As Integer, ByVal registro As Integer, ByVal renglon As Integer,
                                      ByVal numero_local_remito As Integer, ByVal registro_remito As Integer, ByVal renglon_remito As Integer, ByVal cantidad As Decimal)
        ' Order matters: the old quantity is taken out while it is still stored, then the new one
        ' is put back. For example, changing a stored 5 to 3 gives -5 then +3, a net -2 on both
        ' CANTIDAD_FACTURADO and CANTIDAD_REMITIDO.
        SALDAR(trs, trs_central, numero_local, registro, renglon, numero_local_remito, registro_remito, renglon_remito, -1)
        EN_AMBAS(trs, trs_central, "UPDATE VENTAS_FACTURAS_REMITOS SET CANTIDAD = @CANTIDAD WHERE " & CLAVE,
                 "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro, "@RENGLON", renglon, "@NUMERO_LOCAL_REMITO", numero_local_remito, "@REGISTRO_REMITO", registro_remito, "@RENGLON_REMITO", renglon_remito, "@CANTIDAD", cantidad)
        SALDAR(trs, trs_central, numero_local, registro, renglon, numero_local_remito, registro_remito, renglon_remito, 1)
    End Sub

    Public Shared Sub DELETE(ByVal trs As SqlClient.SqlTransaction, ByVal trs_central As SqlClient.SqlTransaction, ByVal numero_local As Integer, ByVal registro As Integer, ByVal renglon As Integer,
                             ByVal numero_local_remito As Integer, ByVal registro_remito As Integer, ByVal renglon_remito As Integer)
        ' The quantity is taken out before the row goes. After the delete, the subquery would find
        ' nothing and the totals would keep the link's quantity.
        SALDAR(trs, trs_central, numero_local, registro, renglon, numero_local_remito, registro_remito, renglon_remito, -1)
        EN_AMBAS(trs, trs_central, "DELETE FROM VENTAS_FACTURAS_REMITOS WHERE " & CLAVE,
                 "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro, "@RENGLON", renglon, "@NUMERO_LOCAL_REMITO", numero_local_remito, "@REGISTRO_REMITO", registro_remito, "@RENGLON_REMITO", renglon_remito)
    End Sub

    ''' <summary>
    ''' Adds signo times the link's stored quantity to the delivery-note line it invoices
    ''' (CANTIDAD_FACTURADO) and to the voucher line (CANTIDAD_REMITIDO), in each transaction given.
    ''' </summary>
    Private Shared Sub SALDAR(ByVal trs As SqlClient.SqlTransaction, ByVal trs_central As SqlClient.SqlTransaction, ByVal numero_local As Integer, ByVal registro As Integer, ByVal renglon As Integer,
                              ByVal numero_local_remito As Integer, ByVal registro_remito As Integer, ByVal renglon_remito As Integer, ByVal signo As Integer)
        ' The quantity is read inside each UPDATE from the stored link, not passed in. A missing
        ' link counts as 0.
        Dim cantidad As String = "@SIGNO * ISNULL((SELECT CANTIDAD FROM VENTAS_FACTURAS_REMITOS WHERE " & CLAVE & "), 0)"
        ' One parameter set serves both UPDATEs. The delivery-note numbers select the
        ' delivery-note line in the first, and through CLAVE they select the link in the
        ' voucher-line update too.
        Dim valores() As Object = {"@SIGNO", signo, "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro, "@RENGLON", renglon, "@NUMERO_LOCAL_REMITO", numero_local_remito, "@REGISTRO_REMITO", registro_remito, "@RENGLON_REMITO", renglon_remito}
        ' This statement changes VENTAS_REMITOS_ITEMS only, so the next one reads the same link
        ' quantity and both totals move by the same amount.
        EN_AMBAS(trs, trs_central, "UPDATE VENTAS_REMITOS_ITEMS SET CANTIDAD_FACTURADO = ISNULL(CANTIDAD_FACTURADO, 0) + " & cantidad &
                 " WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL_REMITO AND REGISTRO = @REGISTRO_REMITO AND RENGLON = @RENGLON_REMITO", valores)
        EN_AMBAS(trs, trs_central, "UPDATE VENTAS_FACTURAS_ITEMS SET CANTIDAD_REMITIDO = ISNULL(CANTIDAD_REMITIDO, 0) + " & cantidad &
                 " WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO AND RENGLON = @RENGLON", valores)
    End Sub

    ''' <summary>SALDAR for every link of the voucher: signo 1 once its links are written, -1 before they are removed.</summary>
    Public Shared Sub SALDAR_COMPROBANTE(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Integer, ByVal registro As Integer, ByVal signo As Integer)
        ' Links are read through trs, so links written earlier in the same transaction are seen;
        ' REGISTRO_CUIT is passed explicitly here. Call with 1 once after the links are written
        ' and with -1 once before they are deleted. A second call with the same sign counts them
        ' twice.
        For Each r As DataRow In mDatosSQL.TABLA(trs, "SELECT RENGLON, NUMERO_LOCAL_REMITO, REGISTRO_REMITO, RENGLON_REMITO FROM VENTAS_FACTURAS_REMITOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO",
                                                 "@REGISTRO_CUIT", REGISTRO_CUIT, "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro).Rows
            ' Only the local transaction is balanced here; the central database is not touched.
            SALDAR(trs, Nothing, numero_local, registro, CInt(r("RENGLON")), CInt(r("NUMERO_LOCAL_REMITO")), CInt(r("REGISTRO_REMITO")), CInt(r("RENGLON_REMITO")), signo)
        Next
    End Sub

    Public Shared Function EXISTE(ByVal numero_local As Integer, ByVal registro As Integer, ByVal renglon As Integer, ByVal numero_local_remito As Integer, ByVal registro_remito As Integer, ByVal renglon_remito As Integer) As Boolean
        ' The result is at most 1, since the filter is the full primary key.
        Return CInt(ESCALAR_VENTAS("SELECT COUNT(*) FROM VENTAS_FACTURAS_REMITOS WHERE " & CLAVE, Nothing, "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro, "@RENGLON", renglon,
                                   "@NUMERO_LOCAL_REMITO", numero_local_remito, "@REGISTRO_REMITO", registro_remito, "@RENGLON_REMITO", renglon_remito)) > 0
    End Function

    ''' <summary>True when the voucher line invoices some delivery-note line.</summary>
    Public Shared Function EXISTE(ByVal numero_local As Integer, ByVal registro As Integer, ByVal renglon As Integer) As Boolean
        Return COUNT_VENTAS_FACTURAS_REMITOS(numero_local, registro, renglon) > 0
    End Function

    Public Shared Function COUNT_VENTAS_FACTURAS_REMITOS(ByVal numero_local As Integer, ByVal registro As Integer, ByVal renglon As Integer) As Integer
        ' Counts the links of one voucher line, across any delivery notes.
        Return CInt(ESCALAR_VENTAS("SELECT COUNT(*) FROM VENTAS_FACTURAS_REMITOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO AND RENGLON = @RENGLON", Nothing,
                                   "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro, "@RENGLON", renglon))
    End Function

    ''' <summary>Quantity of the voucher line already covered by delivery notes.</summary>
    Public Shared Function SELECT_SUM_CANTIDAD(ByVal numero_local As Integer, ByVal registro As Integer, ByVal renglon As Integer) As Decimal
        Dim o As Object = ESCALAR_VENTAS("SELECT SUM(CANTIDAD) FROM VENTAS_FACTURAS_REMITOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO AND RENGLON = @RENGLON", Nothing,
                                         "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro, "@RENGLON", renglon)
        ' A Nothing result gives 0; otherwise the FLOAT sum is converted to Decimal.
        Return If(o Is Nothing, 0D, Convert.ToDecimal(o))
    End Function

    ''' <summary>Links of the voucher to delivery notes.</summary>
    Public Shared Function SELECT_COUNT(ByVal numero_local As Integer, ByVal registro As Integer) As Integer
        ' Counts link rows, so three lines of one delivery note count as 3.
        Return CInt(ESCALAR_VENTAS("SELECT COUNT(*) FROM VENTAS_FACTURAS_REMITOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", Nothing,
                                   "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro))
    End Function

    ''' <summary>Links of the voucher to delivery notes that have been voided.</summary>
    Public Shared Function SELECT_COUNT_ANULADOS(ByVal numero_local As Integer, ByVal registro As Integer) As Integer
        ' A delivery note counts as void only when its header ANULADO is 1; NULL counts as not
        ' void. Each link to it is counted, not each delivery note.
        Return CInt(ESCALAR_VENTAS("SELECT COUNT(*) FROM VENTAS_FACTURAS_REMITOS INNER JOIN VENTAS_REMITOS ON VENTAS_REMITOS.REGISTRO_CUIT = VENTAS_FACTURAS_REMITOS.REGISTRO_CUIT AND " &
                                   "VENTAS_REMITOS.NUMERO_LOCAL = VENTAS_FACTURAS_REMITOS.NUMERO_LOCAL_REMITO AND VENTAS_REMITOS.REGISTRO = VENTAS_FACTURAS_REMITOS.REGISTRO_REMITO " &
                                   "WHERE VENTAS_FACTURAS_REMITOS.REGISTRO_CUIT = @REGISTRO_CUIT AND VENTAS_FACTURAS_REMITOS.NUMERO_LOCAL = @NUMERO_LOCAL AND VENTAS_FACTURAS_REMITOS.REGISTRO = @REGISTRO AND ISNULL(VENTAS_REMITOS.ANULADO, 0) = 1", Nothing,
                                   "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro))
    End Function

    ''' <summary>Vouchers that invoice lines of this delivery note; without incluir_anulados, void vouchers are not counted.</summary>
    Public Shared Function SELECT_COUNT_REGISTRO_REMITO(ByVal numero_local_remito As Integer, ByVal registro_remito As Integer, ByVal incluir_anulados As Boolean) As Integer
        ' Counts link rows with COUNT(*), so a voucher invoicing two lines of the delivery note
        ' counts as 2. Here @NUMERO_LOCAL and @REGISTRO carry the delivery note's numbers.
        Return CInt(ESCALAR_VENTAS("SELECT COUNT(*) FROM VENTAS_FACTURAS_REMITOS INNER JOIN VENTAS_FACTURAS ON VENTAS_FACTURAS.REGISTRO_CUIT = VENTAS_FACTURAS_REMITOS.REGISTRO_CUIT AND " &
                                   "VENTAS_FACTURAS.NUMERO_LOCAL = VENTAS_FACTURAS_REMITOS.NUMERO_LOCAL AND VENTAS_FACTURAS.REGISTRO = VENTAS_FACTURAS_REMITOS.REGISTRO " &
                                   "WHERE VENTAS_FACTURAS_REMITOS.REGISTRO_CUIT = @REGISTRO_CUIT AND VENTAS_FACTURAS_REMITOS.NUMERO_LOCAL_REMITO = @NUMERO_LOCAL AND VENTAS_FACTURAS_REMITOS.REGISTRO_REMITO = @REGISTRO" &
                                   If(incluir_anulados, "", " AND ISNULL(VENTAS_FACTURAS.ANULADO, 0) = 0"), Nothing, "@NUMERO_LOCAL", numero_local_remito, "@REGISTRO", registro_remito))
    End Function
End Class
