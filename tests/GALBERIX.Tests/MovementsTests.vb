' Tests of the movement screens (006) against the SQL Server stand-in (127.0.0.1:1433): the means of payment of a
' treasury entry, as the explorers of orders of payment, receipts and sales invoices show them
' (frmMovimientos_ordenes_pago_consulta_medios_pago). Forms are shown under Xvfb.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Xunit

<Collection("mDB")>
Public Class MovementsTests

    ''' <summary>
    ''' Each test gets its own database, because xUnit builds a new instance of the class for each
    ''' test and the name ends in the first 8 hex digits of a fresh GUID, upper-cased. Tests
    ''' therefore cannot see each other's rows.
    ''' </summary>
    Private ReadOnly base As String = "GT_MOVIMIENTOS_" & Guid.NewGuid().ToString("N").Substring(0, 8).ToUpperInvariant()
    Private Const SERVIDOR As String = "127.0.0.1,1433"

    ''' <summary>
    ''' Creates the database, points mDB at it as company register 7 and user SUPERVISOR, then
    ''' creates and fills the three tables the screen reads. The 7 set here must match the
    ''' REGISTRO_CUIT written in the rows below, or the screen finds nothing.
    ''' </summary>
    Public Sub New()
        oSQLServerManagement.CREATE_DATABASE(SERVIDOR, "", base, "", "sa", "standin")
        mDB.ParametrosConexionBaseDatos(SERVIDOR, "", "sa", "standin", base)
        mDB.REGISTRO_CUIT = 7
        mDB.USUARIO = "SUPERVISOR"
        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            ' The tables and rows are written in one transaction. If a statement throws, the
            ' connection is disposed without Commit and nothing stays behind.
            Dim trs = cn.BeginTransaction()
            oTABLA_CUENTAS_TESORERIA.CREATE(trs)
            oTABLA_MEDIOS_PAGO.CREATE(trs)
            oASIENTOS_TESORERIA_IMPUTACIONES.CREATE(trs)
            ' Account codes 1 and 2 and payment-means codes 1 and 2 are the keys that
            ' CODIGO_CUENTA and CODIGO_MEDIO_PAGO in the entry lines refer to. The screen shows
            ' the names from these rows.
            oTABLA_CUENTAS_TESORERIA.INSERT(trs, 1, "CAJA", mTiposGeneral.TiposCuentaTesoreriaENUM.CajaLocal, "", True, mTiposGeneral.TiposMonedaENUM.PESOS)
            oTABLA_CUENTAS_TESORERIA.INSERT(trs, 2, "BANCO NACION", mTiposGeneral.TiposCuentaTesoreriaENUM.BANCO, "", False, mTiposGeneral.TiposMonedaENUM.PESOS)
            oTABLA_MEDIOS_PAGO.INSERT(trs, 1, "EFECTIVO", mTiposGeneral.TiposMedioPagoENUM.Efectivo, True, True, 1, 1, "EFECTIVO", True)
            oTABLA_MEDIOS_PAGO.INSERT(trs, 2, "TRANSFERENCIA", mTiposGeneral.TiposMedioPagoENUM.Efectivo, True, True, 2, 1, "TRANSFERENCIA", False)
            ' one treasury entry (local 1, register 10) paid half in cash and half by transfer, and a line of another entry
            For Each sql As String In {
                "INSERT INTO ASIENTOS_TESORERIA_IMPUTACIONES (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON, CODIGO_MEDIO_PAGO, CODIGO_CUENTA, DETALLE, IMPORTE_DEBE, IMPORTE_HABER) VALUES (7, 1, 10, 1, 1, 1, 'EFECTIVO', 0, 600.50)",
                "INSERT INTO ASIENTOS_TESORERIA_IMPUTACIONES (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON, CODIGO_MEDIO_PAGO, CODIGO_CUENTA, DETALLE, IMPORTE_DEBE, IMPORTE_HABER) VALUES (7, 1, 10, 2, 2, 2, 'TRANSF. 4411', 0, 399.50)",
                "INSERT INTO ASIENTOS_TESORERIA_IMPUTACIONES (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON, CODIGO_MEDIO_PAGO, CODIGO_CUENTA, DETALLE, IMPORTE_DEBE, IMPORTE_HABER) VALUES (7, 1, 11, 1, 1, 1, 'EFECTIVO', 50, 0)"}
                Using cmd As New SqlCommand(sql, cn, trs)
                    cmd.ExecuteNonQuery()
                End Using
            Next
            trs.Commit()
        End Using
    End Sub

    <Fact>
    Public Sub The_means_of_payment_of_a_treasury_entry_are_listed_with_their_totals()
        ' The parameters are set before Show because Show raises the form's Load.
        Dim f As New frmMovimientos_ordenes_pago_consulta_medios_pago
        f.PARAMETRO_NUMERO_LOCAL = 1
        f.PARAMETRO_REGISTRO = 10
        f.Show()
        ' Lets pending window messages run before the grid is read.
        Application.DoEvents()
        ' Only the two lines of register 10 in local 1 are listed. The line of register 11, a
        ' debit of 50, is left out, so the debit total stays 0.
        Assert.Equal(2, f.dg.Rows.Count)
        Assert.Equal("EFECTIVO", f.dg.Rows(0).Cells("MEDIO_PAGO").Value.ToString)
        Assert.Equal("BANCO NACION", f.dg.Rows(1).Cells("CUENTA").Value.ToString)
        Assert.Equal("TRANSF. 4411", f.dg.Rows(1).Cells("DETALLE").Value.ToString)
        Assert.Equal(Format(0D, "###,###,##0.00"), f.txtTotal_debe.Text)
        ' 600.50 + 399.50 = 1000. Expected values are formatted with the screen's own pattern so
        ' that the culture's separators match.
        Assert.Equal(Format(1000D, "###,###,##0.00"), f.txtTotal_haber.Text)
        f.Dispose()
    End Sub
End Class
