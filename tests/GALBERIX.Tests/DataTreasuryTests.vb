' Tests of the data layer's treasury classes (009, Fenix_Datos_GT): the typed DataSetASIENTOS_TESORERIA, and against the
' SQL Server stand-in (127.0.0.1:1433) a payment entry with its withholdings, a payment order's total, advances and the
' supplier's month of withholdings, a cheque through deposit and debit, the cash register's closing number, a cash
' transaction and the means of payment.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Xunit

''' <summary>
''' Runs only in memory, with no database: it checks the typed DataSet's key on RENGLON, how a
''' copied table casts back to its typed class, and what an unset column does on read.
''' </summary>
Public Class DataTreasuryDataSetTests

    <Fact>
    Public Sub Entry_lines_are_found_by_line_and_copies_keep_the_typed_rows()
        Dim ds As New DataSetASIENTOS_TESORERIA
        ' Two lines are added with RENGLON 1 and 2, so each later lookup and sum has known
        ' numbers.
        For renglon As Short = 1 To 2
            Dim r = ds.ASIENTOS_TESORERIA_IMPUTACIONES.NewASIENTOS_TESORERIA_IMPUTACIONESRow()
            r.RENGLON = renglon
            r.IMPORTE_DEBE = renglon * 10D
            r.IMPORTE_HABER = 0D
            ds.ASIENTOS_TESORERIA_IMPUTACIONES.AddASIENTOS_TESORERIA_IMPUTACIONESRow(r)
        Next
        ' FindByRENGLON is the typed lookup on the table's key; a key that was never added, such
        ' as 3, yields Nothing rather than throwing.
        Assert.Equal(20D, ds.ASIENTOS_TESORERIA_IMPUTACIONES.FindByRENGLON(2).IMPORTE_DEBE)
        Assert.Null(ds.ASIENTOS_TESORERIA_IMPUTACIONES.FindByRENGLON(3))
        ' the line number is the key: a repeated line is refused
        Dim repetido = ds.ASIENTOS_TESORERIA_IMPUTACIONES.NewASIENTOS_TESORERIA_IMPUTACIONESRow()
        repetido.RENGLON = 1
        ' The exception comes from the Add call, not from setting RENGLON, so the rejected row
        ' never joins the table and the sum below still sees only two rows.
        Assert.Throws(Of ConstraintException)(Sub() ds.ASIENTOS_TESORERIA_IMPUTACIONES.AddASIENTOS_TESORERIA_IMPUTACIONESRow(repetido))

        Dim total As Decimal = 0
        For Each r As DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONESRow In ds.ASIENTOS_TESORERIA_IMPUTACIONES
            total += r.IMPORTE_DEBE
        Next
        ' 10 + 20 = 30. The refused duplicate adds nothing, which shows the failed Add left the
        ' table unchanged.
        Assert.Equal(30D, total)

        ' Copy returns a plain DataTable. The CType only works if the copy is of the typed table
        ' class, which is what lets copia(0) expose typed properties.
        Dim copia = CType(ds.ASIENTOS_TESORERIA_IMPUTACIONES.Copy(), DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONESDataTable)
        Assert.Equal(2, copia.Count)
        Assert.Equal(10D, copia(0).IMPORTE_DEBE)
        ' a column left unset reads as a typed DataSet's does
        Assert.Throws(Of StrongTypingException)(Function() copia(0).DETALLE)
    End Sub
End Class

''' <summary>
''' Runs against the SQL Server stand-in: a fresh database made through oSQLServerManagement and the
''' treasury classes' own CREATE methods.
''' </summary>
<Collection("mDB")>
Public Class DataTreasuryDatabaseTests

    ''' <summary>
    ''' Eight uppercase hex characters of a fresh GUID make the database name. xUnit builds a new
    ''' class instance for each test, so each test creates and uses its own database.
    ''' </summary>
    Private ReadOnly base As String = "GT_TESO_" & Guid.NewGuid().ToString("N").Substring(0, 8).ToUpperInvariant()
    ''' <summary>
    ''' Host and port joined by a comma, the form SQL Server connection addresses take.
    ''' </summary>
    Private Const SERVIDOR As String = "127.0.0.1,1433"

    ''' <summary>
    ''' Each test starts here: create an empty database, point the shared mDB settings at it, then
    ''' create every table the tests touch. The Collection attribute puts these tests in one xUnit
    ''' collection, so they run one at a time and never swap mDB's shared settings under each other.
    ''' </summary>
    Public Sub New()
        oSQLServerManagement.CREATE_DATABASE(SERVIDOR, "", base, "", "sa", "standin")
        mDB.ParametrosConexionBaseDatos(SERVIDOR, "", "sa", "standin", base)
        ' These shared mDB values are set anew for every test, right after the connection
        ' parameters are switched to this test's database.
        mDB.REGISTRO_CUIT = 1
        mDB.P_NUMERO_LOCAL = 1
        mDB.USUARIO = "PRUEBA"
        ' All CREATE calls share one transaction, so a failure in any of them commits none of the
        ' tables.
        EnTransaccion(Sub(trs)
                          oASIENTOS_TESORERIA.CREATE(trs)
                          oASIENTOS_TESORERIA_IMPUTACIONES.CREATE(trs)
                          oASIENTOS_TESORERIA_CHEQUES_PROPIOS.CREATE(trs)
                          oASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS.CREATE(trs)
                          oASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS.CREATE(trs)
                          oASIENTOS_TESORERIA_CHEQUES_TERCEROS.CREATE(trs)
                          oASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS.CREATE(trs)
                          oASIENTOS_TESORERIA_TRANSFERENCIAS_EGRESOS.CREATE(trs)
                          oASIENTOS_TESORERIA_DEPOSITOS_EGRESOS.CREATE(trs)
                          oASIENTOS_TESORERIA_TARJETAS_DEBITO.CREATE(trs)
                          oASIENTOS_TESORERIA_TARJETAS_CREDITO.CREATE(trs)
                          oASIENTOS_TESORERIA_VALES_COMPRA.CREATE(trs)
                          oASIENTOS_TESORERIA_RETENCION_IVA.CREATE(trs)
                          oASIENTOS_TESORERIA_RETENCION_IIBB.CREATE(trs)
                          oASIENTOS_TESORERIA_RETENCION_PRACTICADA_GANANCIAS.CREATE(trs)
                          oASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB.CREATE(trs)
                          oASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA.CREATE(trs)
                          oASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSS.CREATE(trs)
                          oASIENTOS_TESORERIA_RETENCION_PRACTICADA_OTROS.CREATE(trs)
                          oTABLA_CAJAS.CREATE(trs)
                          oTABLA_CAJAS_MEDIOS_PAGO.CREATE(trs)
                          oCIERRES_CAJA.CREATE(trs)
                          oTABLA_MEDIOS_PAGO.CREATE(trs)
                          oTABLA_CUENTAS_TESORERIA.CREATE(trs)
                          oTRANSACCIONES_TESORERIA.CREATE(trs)
                          oORDENES_PAGO.CREATE(trs)
                          oCOMPRAS_FACTURAS.CREATE(trs)
                          oTIQUES_BASCULA.CREATE(trs)
                          oORDENES_PAGO_FACTURAS.CREATE_ORDENES_PAGO_FACTURAS(trs)
                          oORDENES_PAGO_OTROS_CONCEPTOS.CREATE_ORDENES_PAGO_OTROS_CONCEPTOS(trs)
                          oORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA.CREATE(trs)
                          oORDENES_PAGO_TIQUES_BASCULA_CUADRILLEROS.CREATE(trs)
                      End Sub)
    End Sub

    ''' <summary>
    ''' Opens its own connection, begins a transaction, runs the action and commits. If the action
    ''' throws, Commit is never reached; closing the connection at End Using then discards the
    ''' uncommitted work, so a failed step leaves nothing behind.
    ''' </summary>
    Private Shared Sub EnTransaccion(ByVal accion As Action(Of SqlTransaction))
        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            ' The transaction is not disposed on its own. It ends either with the Commit below or
            ' with the connection it belongs to.
            Dim trs = cn.BeginTransaction()
            accion(trs)
            trs.Commit()
        End Using
    End Sub

    ''' <summary>
    ''' Adds one imputation line with both sides set explicitly. CODIGO_CUENTA is what the
    ''' SELECT_IMPUTACIONES_COUNT_CODIGO_CUENTA checks later count by.
    ''' </summary>
    Private Shared Sub Linea(ByVal ds As DataSetASIENTOS_TESORERIA, ByVal renglon As Short, ByVal cuenta As Short, ByVal debe As Decimal, ByVal haber As Decimal)
        Dim r = ds.ASIENTOS_TESORERIA_IMPUTACIONES.NewASIENTOS_TESORERIA_IMPUTACIONESRow()
        r.RENGLON = renglon
        r.CODIGO_CUENTA = cuenta
        r.IMPORTE_DEBE = debe
        r.IMPORTE_HABER = haber
        ds.ASIENTOS_TESORERIA_IMPUTACIONES.AddASIENTOS_TESORERIA_IMPUTACIONESRow(r)
    End Sub

    ''' <summary>
    ''' Inserts one treasury entry in its own committed transaction and returns the register INSERT
    ''' gives it. The movement register is passed twice, supplier code 7 and its name are fixed, and
    ''' ganancias defaults to Nothing.
    ''' </summary>
    Private Shared Function Asiento(ByVal tipo As mTiposGeneral.TiposMovimientosTesoreriaENUM, ByVal registro_movimiento As Integer, ByVal total As Decimal, ByVal ds As DataSetASIENTOS_TESORERIA,
                                    Optional ByVal ganancias As mTiposGeneral.TRetencionPracticadaGanancias = Nothing) As Integer
        Dim registro As Integer
        ' Integer.MinValue fills the argument just before supplier code 7. The later
        ' EXISTE_CLIENTE checks show that no client is stored this way.
        EnTransaccion(Sub(trs) registro = oASIENTOS_TESORERIA.INSERT(trs, tipo, 1, registro_movimiento, Short.MinValue, New Date(2026, 3, 2), "OP", "X", 1, registro_movimiento,
                                                                      Integer.MinValue, 7, 80, "20123456786", "PROVEEDOR SA", "", total, 1, 1D, 1, 1, ds, Nothing, ganancias, Nothing, Nothing, Nothing))
        ' VB lambdas capture the local itself, so the value assigned inside the transaction is
        ' visible here once EnTransaccion returns.
        Return registro
    End Function

    <Fact>
    Public Sub Payment_entry_keeps_its_lines_and_withholdings_and_goes_with_delete()
        Dim ds As New DataSetASIENTOS_TESORERIA
        ' The two credit lines, 900 on account 10 and 100 on account 20, add up to the 1000 the
        ' entry pays out.
        Linea(ds, 1, 10, 0D, 900D)
        Linea(ds, 2, 20, 0D, 100D)
        Dim iibb = ds.ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB.NewASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBRow()
        ' 3.31% of a net of 1000 is the 33.1 stored as retained.
        iibb.PORCENTAJE = 3.31F
        iibb.IMPORTE_NETO = 1000D
        iibb.IMPORTE_RETENIDO = 33.1D
        iibb.NUMERO_CERTIFICADO = 15
        iibb.CODIGO_REGIMEN = "R1"
        iibb.RENGLON_IMPUTACION = 2
        ds.ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB.AddASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBRow(iibb)
        Dim ganancias As New mTiposGeneral.TRetencionPracticadaGanancias With {.fecha = New Date(2026, 3, 2), .codigo_regimen = 78, .numero_certificado = 4, .importe_neto_orden_pago = 1000D, .porcentaje = 2D, .importe_retencion = 66.9D, .importe_retenido = 66.9D}

        ' A payment order's total is negative, -1000 for the two lines above. On a fresh database
        ' the first entry gets register 1.
        Dim registro = Asiento(mTiposGeneral.TiposMovimientosTesoreriaENUM.ORDENES_PAGO, 41, -1000D, ds, ganancias)
        Assert.Equal(1, registro)
        ' A second entry, with an empty DataSet and no ganancias, gets register 2. The check
        ' further down relies on that number.
        Assert.Equal(2, Asiento(mTiposGeneral.TiposMovimientosTesoreriaENUM.ORDENES_PAGO, 42, -5D, New DataSetASIENTOS_TESORERIA))

        ' SELECT_REGISTRO looks an entry up by movement type, 1 and movement register 41. Asking
        ' under RECIBOS for the same movement finds nothing and returns 0.
        Assert.Equal(registro, oASIENTOS_TESORERIA.SELECT_REGISTRO(mTiposGeneral.TiposMovimientosTesoreriaENUM.ORDENES_PAGO, 1, 41))
        Assert.Equal(0, oASIENTOS_TESORERIA.SELECT_REGISTRO(mTiposGeneral.TiposMovimientosTesoreriaENUM.RECIBOS, 1, 41))
        Assert.True(oASIENTOS_TESORERIA.EXISTE_PROVEEDOR(7))
        ' Only a supplier code was given, so code 7 exists as a supplier but not as a client.
        Assert.False(oASIENTOS_TESORERIA.EXISTE_CLIENTE(7))
        Assert.True(oASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB.EXISTE(1, registro))
        ' Counts the stored IIBB withholdings by regime code; "R1" was used once.
        Assert.Equal(1, oASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB.SELECT_COUNT("R1"))
        Assert.Equal(66.9D, oASIENTOS_TESORERIA_RETENCION_PRACTICADA_GANANCIAS.SELECT_IMPORTE_RETENIDO(1, registro))
        ' One line on account 10 plus one on account 20 gives 2.
        Assert.Equal(2, oASIENTOS_TESORERIA_IMPUTACIONES.SELECT_IMPUTACIONES_COUNT_CODIGO_CUENTA(10) + oASIENTOS_TESORERIA_IMPUTACIONES.SELECT_IMPUTACIONES_COUNT_CODIGO_CUENTA(20))

        ' a withholding that withholds nothing is not stored
        Assert.False(oASIENTOS_TESORERIA_RETENCION_PRACTICADA_GANANCIAS.EXISTE(1, 2))

        ' DELETE takes a reason text and runs inside its own committed transaction.
        EnTransaccion(Sub(trs) oASIENTOS_TESORERIA.DELETE(trs, 1, registro, "RECTIFICACION DE PAGO"))
        ' After the delete, the entry, both withholdings and its lines are all gone, so lookups
        ' return 0 or False.
        Assert.Equal(0, oASIENTOS_TESORERIA.SELECT_REGISTRO(mTiposGeneral.TiposMovimientosTesoreriaENUM.ORDENES_PAGO, 1, 41))
        Assert.False(oASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB.EXISTE(1, registro))
        Assert.False(oASIENTOS_TESORERIA_RETENCION_PRACTICADA_GANANCIAS.EXISTE(1, registro))
        Assert.Equal(0, oASIENTOS_TESORERIA_IMPUTACIONES.SELECT_IMPUTACIONES_COUNT_CODIGO_CUENTA(10))
    End Sub

    <Fact>
    Public Sub Cheques_received_passed_on_issued_and_debited_change_state()
        ' a third-party cheque comes in
        Dim dsEntrada As New DataSetASIENTOS_TESORERIA
        ' A debit of 500 on account 30 brings the cheque in. The cheque row points at this line
        ' through RENGLON_IMPUTACION 1.
        Linea(dsEntrada, 1, 30, 500D, 0D)
        Dim cheque = dsEntrada.ASIENTOS_TESORERIA_CHEQUES_TERCEROS.NewASIENTOS_TESORERIA_CHEQUES_TERCEROSRow()
        cheque.BANCO = "NACION"
        cheque.NUMERO_CHEQUE = "0001"
        cheque.IMPORTE = 500D
        cheque.RENGLON_IMPUTACION = 1
        dsEntrada.ASIENTOS_TESORERIA_CHEQUES_TERCEROS.AddASIENTOS_TESORERIA_CHEQUES_TERCEROSRow(cheque)
        Dim entrada = Asiento(mTiposGeneral.TiposMovimientosTesoreriaENUM.RECIBOS, 1, 500D, dsEntrada)
        ' The first two arguments name an entry to leave out of the count; 0, 0 leaves none out,
        ' so the single receipt counts once.
        Assert.Equal(1, oASIENTOS_TESORERIA_CHEQUES_TERCEROS.CUENTA_ENTRADAS(0, 0, "NACION", "0001"))
        Assert.Equal(0, oASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS.CUENTA_SALIDAS(0, 0, "NACION", "0001"))
        ' it got the local database's first internal number, by which it is passed on
        Assert.False(oASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS.EXISTE(1, 1))
        ' Before any deposit, no cheque from the receipt is marked as used.
        Assert.False(oASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS.SELECT_EXISTE_CHEQUES_TERCEROS_USADOS(1, entrada))

        ' it is deposited
        Dim dsDeposito As New DataSetASIENTOS_TESORERIA
        ' A credit of 500 on account 30 takes the cheque out again.
        Linea(dsDeposito, 1, 30, 0D, 500D)
        Dim pasado = dsDeposito.ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS.NewASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOSRow()
        ' Local number 1 and internal register 1 identify the incoming cheque, so the deposit
        ' refers to it by its internal number.
        pasado.NUMERO_LOCAL_CHEQUE = 1
        pasado.REGISTRO_INTERNO_CHEQUE = 1
        pasado.BANCO = "NACION"
        pasado.NUMERO_CHEQUE = "0001"
        pasado.IMPORTE = 500D
        pasado.DEPOSITO_NOMBRE_BANCO = "MACRO"
        dsDeposito.ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS.AddASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOSRow(pasado)
        ' The transfer entry carries a total of 0.
        Dim deposito = Asiento(mTiposGeneral.TiposMovimientosTesoreriaENUM.Traspaso_cheque, 2, 0D, dsDeposito)
        Assert.True(oASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS.EXISTE(1, 1))
        Assert.True(oASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS.SELECT_EXISTE_CHEQUES_TERCEROS_USADOS(1, entrada))
        Assert.Equal(1, oASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS.CUENTA_SALIDAS(0, 0, "NACION", "0001"))
        ' leaving the deposit itself out (when it is being edited) the cheque is back in the portfolio
        Assert.Equal(0, oASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS.CUENTA_SALIDAS(1, deposito, "NACION", "0001"))

        ' rewriting the receipt keeps the cheque's internal number, so the deposit still points at it
        EnTransaccion(Sub(trs)
                          Dim leido As New DataSetASIENTOS_TESORERIA
                          ' The query runs inside the open transaction. SqlClient refuses a
                          ' command on a connection with a pending transaction unless that command
                          ' is enlisted in it, hence the next line.
                          Using da As New SqlDataAdapter("SELECT * FROM ASIENTOS_TESORERIA_CHEQUES_TERCEROS WHERE REGISTRO = " & entrada, trs.Connection)
                              da.SelectCommand.Transaction = trs
                              da.Fill(leido.ASIENTOS_TESORERIA_CHEQUES_TERCEROS)
                          End Using
                          ' Before the rewrite the cheque holds internal number 1. That is the
                          ' number the deposit points at.
                          Assert.Equal(1, leido.ASIENTOS_TESORERIA_CHEQUES_TERCEROS(0).REGISTRO_INTERNO)
                          ' The receipt is rewritten from the rows just read, with client 5 and
                          ' Integer.MinValue in the supplier slot, the reverse of the Asiento
                          ' helper.
                          oASIENTOS_TESORERIA.UPDATE(trs, 1, entrada, mTiposGeneral.TiposMovimientosTesoreriaENUM.RECIBOS, 1, 1, Short.MinValue, New Date(2026, 3, 3), "REC", "X", 1, 1, 5, Integer.MinValue, 80, "", "CLIENTE", "", 500D, 1, 1D, leido)
                      End Sub)
        Assert.True(oASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS.SELECT_EXISTE_CHEQUES_TERCEROS_USADOS(1, entrada))
        ' The rewrite's client code 5 is now found as a client.
        Assert.True(oASIENTOS_TESORERIA.EXISTE_CLIENTE(5))

        ' an own cheque is issued from account 40 and later debited by the bank
        Dim dsPago As New DataSetASIENTOS_TESORERIA
        ' A credit of 250 on account 40 pays the supplier with an own cheque, which
        ' RENGLON_IMPUTACION 1 ties to that line.
        Linea(dsPago, 1, 40, 0D, 250D)
        Dim propio = dsPago.ASIENTOS_TESORERIA_CHEQUES_PROPIOS.NewASIENTOS_TESORERIA_CHEQUES_PROPIOSRow()
        propio.BANCO = "MACRO"
        propio.NUMERO_CHEQUE = "9"
        propio.IMPORTE = 250D
        propio.RENGLON_IMPUTACION = 1
        dsPago.ASIENTOS_TESORERIA_CHEQUES_PROPIOS.AddASIENTOS_TESORERIA_CHEQUES_PROPIOSRow(propio)
        Dim pago = Asiento(mTiposGeneral.TiposMovimientosTesoreriaENUM.ORDENES_PAGO, 3, -250D, dsPago)
        Assert.True(oASIENTOS_TESORERIA_CHEQUES_PROPIOS.EXISTE("MACRO", "9"))
        ' The own cheque is found by bank and number, and leads back to the paying entry and to
        ' its line's account, 40.
        Assert.Equal(pago, oASIENTOS_TESORERIA_CHEQUES_PROPIOS.SELECT_REGISTRO_ASIENTO_TESORERIA2("MACRO", "9"))
        ' CShort makes both sides Short, since Assert.Equal compares same-typed values.
        Assert.Equal(CShort(40), oASIENTOS_TESORERIA_CHEQUES_PROPIOS.SELECT_CODIGO_CUENTA("MACRO", "9"))
        ' Nothing has been debited yet for the paying entry.
        Assert.False(oASIENTOS_TESORERIA.SELECT_EXISTE_CHEQUES_PROPIOS_DEBITADOS(1, pago))

        Dim dsDebito As New DataSetASIENTOS_TESORERIA
        Linea(dsDebito, 1, 40, 250D, 0D)
        ' The debited-cheque row is filled through column names, including CHECKED set to True,
        ' rather than through typed properties.
        Dim cobrado = dsDebito.ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS.NewRow()
        cobrado("BANCO") = "MACRO"
        cobrado("NUMERO_CHEQUE") = "9"
        cobrado("IMPORTE") = 250D
        cobrado("CHECKED") = True
        dsDebito.ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS.Rows.Add(cobrado)
        ' A debit of 250 on account 40 offsets the earlier credit. The helper's register is not
        ' needed here.
        Asiento(mTiposGeneral.TiposMovimientosTesoreriaENUM.INGRESO_EGRESO_CAJA, 4, 0D, dsDebito)
        Assert.True(oASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS.EXISTE("MACRO", "9"))
        ' The paying entry now shows a debited own cheque, while the annulled checks stay False.
        Assert.True(oASIENTOS_TESORERIA.SELECT_EXISTE_CHEQUES_PROPIOS_DEBITADOS(1, pago))
        Assert.False(oASIENTOS_TESORERIA.SELECT_EXISTE_CHEQUES_PROPIOS_ANULADOS(1, pago))
        Assert.False(oASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS.EXISTE("MACRO", "9"))
    End Sub

    <Fact>
    Public Sub Cash_register_closing_number_moves_on_after_each_closing()
        EnTransaccion(Sub(trs)
                          ' Register 1 with local number 1, as SELECT_NUMERO_LOCAL confirms below.
                          ' The next line assigns means of payment 1 to it.
                          oTABLA_CAJAS.INSERT(trs, 1, "CAJA 1", 1)
                          oTABLA_CAJAS_MEDIOS_PAGO.INSERT(trs, 1, 1)
                      End Sub)
        Assert.Equal(1, oTABLA_CAJAS.SELECT_COUNT())
        Assert.Equal("CAJA 1", oTABLA_CAJAS.SELECT_DESCRIPCION(1))
        Assert.Equal(CByte(1), oTABLA_CAJAS.SELECT_NUMERO_LOCAL(1))
        ' A new register starts at closing number 1, and a register that does not exist reads 0.
        Assert.Equal(1, oTABLA_CAJAS.SELECT_NUMERO_CIERRE(1))
        Assert.Equal(0, oTABLA_CAJAS.SELECT_NUMERO_CIERRE(2))

        ' The current closing number is read before INSERT runs, so the closing is stored under 1.
        ' The next read is 2, then 3 after the second closing: one past the last closing made.
        EnTransaccion(Sub(trs) oCIERRES_CAJA.INSERT(trs, 1, 1, oTABLA_CAJAS.SELECT_NUMERO_CIERRE(1), New Date(2026, 3, 2, 20, 0, 0)))
        Assert.Equal(2, oTABLA_CAJAS.SELECT_NUMERO_CIERRE(1))
        EnTransaccion(Sub(trs) oCIERRES_CAJA.INSERT(trs, 1, 1, oTABLA_CAJAS.SELECT_NUMERO_CIERRE(1), New Date(2026, 3, 3, 20, 0, 0)))
        Assert.Equal(3, oTABLA_CAJAS.SELECT_NUMERO_CIERRE(1))

        ' deleting the register takes its means of payment with it
        Assert.Equal(1, oTABLA_CAJAS_MEDIOS_PAGO.SELECT_COUNT(1))
        ' DELETE runs without a transaction argument. It is checked by the register and its
        ' means-of-payment assignment both being gone.
        oTABLA_CAJAS.DELETE(1)
        Assert.False(oTABLA_CAJAS.EXISTE(1))
        Assert.Equal(0, oTABLA_CAJAS_MEDIOS_PAGO.SELECT_COUNT(1))
    End Sub

    <Fact>
    Public Sub Means_of_payment_follow_their_account_and_renumbering()
        EnTransaccion(Sub(trs)
                          ' Account 1, with its type and imputation code read back below.
                          oTABLA_CUENTAS_TESORERIA.INSERT(trs, 1, "CUENTA 1", mTiposGeneral.TiposCuentaTesoreriaENUM.CajaLocal, "1.1.01", False, mTiposGeneral.TiposMonedaENUM.MonedaLocal)
                          ' Means 3 and 2 are both of type Efectivo and both tied to account 1.
                          ' Only means 3 is assigned to cash register 1.
                          oTABLA_MEDIOS_PAGO.INSERT(trs, 3, "EFECTIVO", mTiposGeneral.TiposMedioPagoENUM.Efectivo, True, True, 1, 1, "EF", True)
                          oTABLA_MEDIOS_PAGO.INSERT(trs, 2, "EFECTIVO CAJA 2", mTiposGeneral.TiposMedioPagoENUM.Efectivo, True, False, 1, 1, "", False)
                          oTABLA_CAJAS_MEDIOS_PAGO.INSERT(trs, 1, 3)
                      End Sub)
        Assert.Equal(mTiposGeneral.TiposCuentaTesoreriaENUM.CajaLocal, oTABLA_CUENTAS_TESORERIA.SELECT_TIPO(1))
        Assert.Equal("1.1.01", oTABLA_CUENTAS_TESORERIA.SELECT_CODIGO_IMPUTACION(1))
        ' With two means of the same type, codes 3 and 2, the lookup by type is expected to give
        ' 2.
        Assert.Equal(CShort(2), oTABLA_MEDIOS_PAGO.SELECT_CODIGO_TIPO_MEDIO_PAGO(mTiposGeneral.TiposMedioPagoENUM.Efectivo))
        Assert.True(oTABLA_MEDIOS_PAGO.SELECT_ADMITE_VUELTO(3))
        Assert.False(oTABLA_MEDIOS_PAGO.SELECT_ADMITE_VUELTO(2))
        ' Both means were inserted against account 1, so that account counts 2.
        Assert.Equal(2, oTABLA_MEDIOS_PAGO.SELECT_COUNT_CODIGO_CUENTA(1))

        ' renumbering a means of payment moves the cash register's assignment with it
        EnTransaccion(Sub(trs) oTABLA_MEDIOS_PAGO.UPDATE_CODIGO(trs, 3, 9))
        Assert.False(oTABLA_MEDIOS_PAGO.EXISTE(3))
        Assert.Equal("EFECTIVO", oTABLA_MEDIOS_PAGO.SELECT_DESCRIPCION(9))
        Assert.True(oTABLA_CAJAS_MEDIOS_PAGO.EXISTE(1, 9))
        ' renumbering the account moves its means of payment
        EnTransaccion(Sub(trs)
                          ' The means of payment are moved to account 5 first, then the account
                          ' itself is renumbered from 1 to 5. Both steps commit together.
                          oTABLA_MEDIOS_PAGO.UPDATE_CODIGO_CUENTA_TESORERIA(trs, 1, 5)
                          oTABLA_CUENTAS_TESORERIA.UPDATE_CODIGO(trs, 1, 5)
                      End Sub)
        Assert.Equal(CShort(5), oTABLA_MEDIOS_PAGO.SELECT_CODIGO_CUENTA_TESORERIA(9))
        Assert.Equal("CUENTA 1", oTABLA_CUENTAS_TESORERIA.SELECT_DESCRIPCION(5))
        ' deleting the means of payment takes it off the cash register
        oTABLA_MEDIOS_PAGO.DELETE_PAGO(9)
        Assert.False(oTABLA_CAJAS_MEDIOS_PAGO.EXISTE(1, 9))
        Assert.Equal(1, oTABLA_MEDIOS_PAGO.SELECT_COUNT())
    End Sub

    <Fact>
    Public Sub Cash_transaction_posts_its_entry_in_the_open_closing_and_delete_takes_both()
        ' Register 2, then closing 1 of that register, so its open period is number 2 when the
        ' transaction is posted.
        EnTransaccion(Sub(trs) oTABLA_CAJAS.INSERT(trs, 2, "CAJA 2", 1))
        EnTransaccion(Sub(trs) oCIERRES_CAJA.INSERT(trs, 1, 2, 1, New Date(2026, 3, 1, 20, 0, 0)))
        Dim ds As New DataSetASIENTOS_TESORERIA
        ' 300 debited on account 10 and credited on account 50. Account 50 is what the line counts
        ' check.
        Linea(ds, 1, 10, 300D, 0D)
        Linea(ds, 2, 50, 0D, 300D)
        Dim registro As Integer
        ' The first transaction on a fresh database gets register 1. The register argument 2
        ' routes its entry to cash register 2.
        EnTransaccion(Sub(trs) registro = oTRANSACCIONES_TESORERIA.INSERT(trs, New Date(2026, 3, 2), "INGRESO", "", "", 1, 1, 0, 0, 80, "", "APORTE", "", 300D, 0D, 1, 1D, 2, ds, Nothing))
        Assert.Equal(1, registro)
        ' The transaction's entry is looked up as an INGRESO_EGRESO_CAJA movement under the
        ' transaction's register.
        Dim asiento = oASIENTOS_TESORERIA.SELECT_REGISTRO(mTiposGeneral.TiposMovimientosTesoreriaENUM.INGRESO_EGRESO_CAJA, 1, registro)
        Assert.NotEqual(0, asiento)
        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER())
            cn.Open()
            Using cmd As New SqlCommand("SELECT IMPORTE_TOTAL, NUMERO_CAJA, NUMERO_CIERRE_CAJA FROM ASIENTOS_TESORERIA WHERE REGISTRO = " & asiento, cn)
                Using rd = cmd.ExecuteReader()
                    Assert.True(rd.Read())
                    ' the entry moves ingreso - egreso, in the register's open period (one closing done)
                    Assert.Equal(300D, rd.GetDecimal(0))
                    ' CInt accepts whatever integer type the columns are stored as.
                    Assert.Equal(2, CInt(rd(1)))
                    Assert.Equal(2, CInt(rd(2)))
                End Using
            End Using
        End Using
        Assert.Equal(1, oASIENTOS_TESORERIA_IMPUTACIONES.SELECT_IMPUTACIONES_COUNT_CODIGO_CUENTA(50))

        ' Deleting the transaction removes its entry and its lines, so both lookups drop to 0.
        oTRANSACCIONES_TESORERIA.DELETE(registro)
        Assert.Equal(0, oASIENTOS_TESORERIA.SELECT_REGISTRO(mTiposGeneral.TiposMovimientosTesoreriaENUM.INGRESO_EGRESO_CAJA, 1, registro))
        Assert.Equal(0, oASIENTOS_TESORERIA_IMPUTACIONES.SELECT_IMPUTACIONES_COUNT_CODIGO_CUENTA(50))
    End Sub
    ''' <summary>
    ''' Inserts a payment order in its own transaction, with a one-line entry crediting account 10
    ''' for the total. The order's day of the month is 10 plus its number, so both orders fall in
    ''' the same month. The withholding's regime code and retained amount are passed both as plain
    ''' values and within the structure.
    ''' </summary>
    Private Shared Function Orden(ByVal numero2 As Integer, ByVal facturas As Decimal, ByVal adelanto As Decimal, ByVal imputado As Decimal, ByVal total As Decimal, ByVal ds As DataSetORDENES_PAGO,
                                  ByVal ganancias As mTiposGeneral.TRetencionPracticadaGanancias) As Integer
        Dim registro As Integer
        Dim dsAsiento As New DataSetASIENTOS_TESORERIA
        Linea(dsAsiento, 1, 10, 0D, total)
        EnTransaccion(Sub(trs) registro = oORDENES_PAGO.INSERT(trs, mTiposGeneral.TiposFormaEmisionOrdenPagoENUM.EMISION_OFF_LINE, New Date(2026, 3, 10 + numero2), 1, numero2, "", 7, "PROVEEDOR SA",
                                                                80, "20123456786", "", "", "", "", "", "", 0, "", facturas, 0D, adelanto, imputado, total, ganancias.importe_retenido,
                                                                1, 1D, 1, 1, ganancias.codigo_regimen, ds, dsAsiento, ganancias, Nothing, Nothing, "1.0", Nothing))
        Return registro
    End Function

    <Fact>
    Public Sub Payment_orders_total_advances_and_the_suppliers_month_of_income_tax_withholdings()
        ' order 1 pays invoice 500 (1000) and an advance of 200, withholding 66.90 of income tax on 1000
        Dim ds1 As New DataSetORDENES_PAGO
        ' Invoice register 500 with an amount of 1000 is the only invoice order 1 pays.
        Dim f = ds1.ORDENES_PAGO_FACTURAS.NewORDENES_PAGO_FACTURASRow()
        f.REGISTRO_FACTURA = 500
        f.DESCRIPCION = "FA A 0001-00000500"
        f.IMPORTE = 1000D
        ds1.ORDENES_PAGO_FACTURAS.AddORDENES_PAGO_FACTURASRow(f)
        Dim g1 As New mTiposGeneral.TRetencionPracticadaGanancias With {.fecha = New Date(2026, 3, 11), .codigo_regimen = 78, .numero_certificado = 1, .importe_neto_orden_pago = 1000D, .porcentaje = 2D, .importe_retencion = 66.9D, .importe_retenido = 66.9D}
        ' The total is invoices plus advance minus withholding: 1000 + 200 - 66.9 = 1133.1.
        Dim orden1 = Orden(1, 1000D, 200D, 0D, 1133.1D, ds1, g1)
        Assert.Equal(orden1, oORDENES_PAGO.SELECT_REGISTRO(1, 1))
        Assert.Equal(1133.1D, oORDENES_PAGO.SELECT_IMPORTE_TOTAL(orden1))
        ' Counts orders that pay invoice register 500. Order 1 is the one.
        Assert.Equal(1, oORDENES_PAGO.SELECT_COUNT_REGISTRO_FACTURA(500))
        Assert.True(oORDENES_PAGO_FACTURAS.EXISTE_REGISTRO_FACTURA(500))
        ' the treasury entry pays out the total, in the supplier's name
        Assert.NotEqual(0, oASIENTOS_TESORERIA.SELECT_REGISTRO(mTiposGeneral.TiposMovimientosTesoreriaENUM.ORDENES_PAGO, 1, orden1))
        Assert.True(oASIENTOS_TESORERIA.EXISTE_PROVEEDOR(7))
        ' Nothing has been applied yet, so the whole advance of 200 is still open.
        Assert.Equal(200D, oORDENES_PAGO.SELECT_SALDO_PAGO_A_CUENTA(orden1))

        ' order 2, same month, applies 150 of that advance; its net of 500 is below the minimum and withholds nothing
        Dim ds2 As New DataSetORDENES_PAGO
        ' The application row points at order 1's advance and uses 150 of it.
        Dim imp = ds2.ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA.NewORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTARow()
        imp.REGISTRO_ORDEN_PAGO = orden1
        imp.IMPORTE = 150D
        ds2.ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA.AddORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTARow(imp)
        ' g2 sets no retained amount, so the order passes a zero withholding.
        Dim g2 As New mTiposGeneral.TRetencionPracticadaGanancias With {.fecha = New Date(2026, 3, 12), .codigo_regimen = 78, .importe_neto_orden_pago = 500D}
        ' Total = invoices - applied advance = 500 - 150 = 350.
        Dim orden2 = Orden(2, 500D, 0D, 150D, 350D, ds2, g2)
        ' The month's net for the supplier and regime is 1000 from order 1 plus 500 from order 2,
        ' which gives 1500.
        Assert.Equal(1500D, oORDENES_PAGO.SELECT_PAGOS_NETO_FACTURAS_MES_POR_REGIMEN_RETENCION_GANANCIAS(80, "20123456786", New Date(2026, 3, 31), 78))
        ' Only order 1 withheld in that month. The following month has nothing.
        Assert.Equal(66.9D, oORDENES_PAGO.SELECT_IMPORTE_RETENCION_GANANCIAS_MES(80, "20123456786", 2026, 3, 78))
        Assert.Equal(0D, oORDENES_PAGO.SELECT_IMPORTE_RETENCION_GANANCIAS_MES(80, "20123456786", 2026, 4, 78))
        Assert.Equal(500D, oORDENES_PAGO.SELECT_IMPORTE_PAGOS_NETO_FACTURA_ORDEN_PAGO_RETENCION_GANANCIAS(orden2, 78))
        Assert.Equal(66.9D, oORDENES_PAGO.SELECT_IMPORTE_RETENCION_GANANCIAS_ORDEN_PAGO(orden1, 78))
        ' The open advance falls from 200 to 50 once order 2 applies 150.
        Assert.Equal(50D, oORDENES_PAGO.SELECT_SALDO_PAGO_A_CUENTA(orden1))
        Assert.Equal(150D, oORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA.SELECT_IMPUTACIONES_PAGOS_A_CUENTA_MONTO(orden2, orden1))
        ' The flag picks annulled (True) or live (False) applications. The counts before and after
        ' annulling order 2 show this.
        Assert.Equal(1, oORDENES_PAGO.SELECT_IMPUTACIONES_PAGOS_A_CUENTA_COUNT_REGISTRO_ORDEN_PAGO(orden1, False))

        ' annulling order 2 gives the advance back and takes it out of the month
        EnTransaccion(Sub(trs) oORDENES_PAGO.UPDATE_ANULAR(trs, orden2, New Date(2026, 3, 20)))
        Assert.True(oORDENES_PAGO.SELECT_ANULADO(orden2))
        Assert.Equal(200D, oORDENES_PAGO.SELECT_SALDO_PAGO_A_CUENTA(orden1))
        ' Queried with a different day of the same month, the net now counts only order 1's 1000.
        Assert.Equal(1000D, oORDENES_PAGO.SELECT_PAGOS_NETO_FACTURAS_MES_POR_REGIMEN_RETENCION_GANANCIAS(80, "20123456786", New Date(2026, 3, 1), 78))
        Assert.Equal(0, oORDENES_PAGO.SELECT_IMPUTACIONES_PAGOS_A_CUENTA_COUNT_REGISTRO_ORDEN_PAGO(orden1, False))
        Assert.Equal(1, oORDENES_PAGO.SELECT_IMPUTACIONES_PAGOS_A_CUENTA_COUNT_REGISTRO_ORDEN_PAGO(orden1, True))
        EnTransaccion(Sub(trs) oORDENES_PAGO.UPDATE_REVERTIR_ANULAR(trs, orden2))
        ' Reverting the annulment applies the 150 again, leaving 50 open.
        Assert.Equal(50D, oORDENES_PAGO.SELECT_SALDO_PAGO_A_CUENTA(orden1))

        ' annulling order 1 leaves order 2 applying an annulled advance
        EnTransaccion(Sub(trs) oORDENES_PAGO.UPDATE_ANULAR(trs, orden1, New Date(2026, 3, 21)))
        ' Order 2 now counts one application against an annulled advance.
        Assert.Equal(1, oORDENES_PAGO.SELECT_IMPUTACIONES_PAGOS_A_CUENTA_COUNT_ANULADOS(orden2))
        ' The annulled order 1 no longer counts as paying invoice 500.
        Assert.Equal(0, oORDENES_PAGO.SELECT_COUNT_REGISTRO_FACTURA(500))

        ' deleting order 2 takes its rows and its treasury entry
        oORDENES_PAGO.DELETE(orden2)
        Assert.Equal(0, oORDENES_PAGO.SELECT_REGISTRO(1, 2))
        Assert.Equal(0, oASIENTOS_TESORERIA.SELECT_REGISTRO(mTiposGeneral.TiposMovimientosTesoreriaENUM.ORDENES_PAGO, 1, orden2))
        Assert.Equal(0D, oORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA.SELECT_IMPUTACIONES_PAGOS_A_CUENTA_MONTO(orden2, orden1))
    End Sub
End Class
