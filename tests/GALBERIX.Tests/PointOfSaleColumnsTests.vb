' Checks that the point-of-sale screens and the site settings screens show the descriptions and
' values joined in from related tables. Each test gets a fresh station database from
' PointOfSaleTests.Estacion, which the constructor calls. The test enters its rows with raw SQL
' scoped by @R and opens the screen with Show. It then reads grid cells by the property they are
' bound to. The one Cajero answers modal screens and records message boxes, so a test can assert
' that its own steps raised none. Dispose stops that Cajero and undoes the licence expiry that
' Estacion set.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports Xunit
Imports ZenlaNix

' The columns the point-of-sale lists and the site settings screens bind, as their SQL members and
' typed DataSets give them, on a database created by frmBase_datos_crear on the SQL Server stand-in:
' each test enters its rows and opens the screen as the menu does; modal screens and message boxes
' are answered by PointOfSaleTests.Cajero.
<Collection("mDB")>
Public Class PointOfSaleColumnsTests
    Implements IDisposable

    ''' <summary>
    ''' A field initialiser runs before the constructor body, so this Cajero exists and its timer is
    ''' running before Estacion registers the frmLogin action on it.
    ''' </summary>
    Private ReadOnly cajero As New PointOfSaleTests.Cajero()

    Public Sub New()
        ' Local 1 matches the local number that Estacion gives the new database and the
        ' NUMERO_LOCAL written into the rows below.
        mDB.P_NUMERO_LOCAL = 1
        PointOfSaleTests.Estacion("GTPVC", cajero)
        ' This is set only after Estacion, because Estacion calls oConfiguracionLocal.Init and
        ' would otherwise come after it.
        oConfiguracionLocal.INTERFAZ_MDI = False
        ' The setup can already have recorded screens and messages, such as the login. Clearing
        ' both lists leaves only what the test's own steps produce.
        cajero.Mensajes.Clear()
        cajero.Vistos.Clear()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        cajero.Dispose()
        ' Estacion set the licence a year ahead on shared state, so it is reset here for the next
        ' test in the collection.
        oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE = Date.MinValue
    End Sub

    <Fact>
    Public Sub Recuperar_CAE_y_tique_fiscal_muestran_las_descripciones_de_lo_encolado()
        ' Salesperson 7 is the NUMERO_VENDEDOR of both queued rows, so NOMBRE_VENDEDOR should read
        ' ANA.
        PointOfSaleTests.Ejecutar("INSERT INTO TABLA_VENDEDORES (REGISTRO_CUIT, NUMERO, NOMBRE, ACTIVO) VALUES (@R, 7, 'ANA', 1)")
        For Each forma In {TiposFormaEmisionFacturaENUM.ELECTRONICA, TiposFormaEmisionFacturaENUM.Factura_impresa_RG_1415}
            ' Each queued invoice uses its emission form as both REGISTRO and TIPO_FORMA_EMISION,
            ' so the two rows get distinct keys. Each recovery screen must then list exactly one
            ' of them, which the Single at 92 enforces.
            PointOfSaleTests.Ejecutar("INSERT INTO COLA_VENTAS_FACTURAS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, TIPO_FORMA_EMISION, FECHA, TIPO_COMPROBANTE, LETRA, NUMERO1, NUMERO2, NUMERO_CLIENTE, CONDICION_IVA, TIPO_DOCUMENTO, " &
                     "NUMERO_DOCUMENTO, NOMBRE, CODIGO_PROVINCIA, CONDICION_VENTA, TIPO_CONCEPTO_FE, IMPORTE_TASA_FORESTAL, IMPORTE_TOTAL, NUMERO_VENDEDOR, BORRADO, FLAG_ARCHIVAR, ESTADO) " &
                     "VALUES (@R, 1, " & CInt(forma) & ", " & CInt(forma) & ", '20260305', 1, 'A', 3, 11, 10, 1, 1, '20123456786', 'CLIENTE 10', 914, 1, 1, 12.5, 1000, 7, 0, 1, " & CInt(TiposEstadoColaENUM.ORIGINAL) & ")")
        Next
        ' Most expected texts are read from the code tables the new database holds rather than
        ' written in, so they follow whatever it seeds. The province name and the salesperson are
        ' literal.
        Dim esperado = {Leer("SELECT DESCRIPCION FROM TIPOS_ESTADO_COLA WHERE TIPO = " & CInt(TiposEstadoColaENUM.ORIGINAL)), Leer("SELECT DESCRIPCION FROM TIPOS_DOCUMENTO WHERE TIPO = 1"),
                        Leer("SELECT DESCRIPCION FROM TIPOS_CONDICION_IVA_CLIENTES WHERE TIPO = 1"), Leer("SELECT DESCRIPCION FROM TIPOS_CONDICION_VENTA WHERE TIPO = 1"),
                        "MISIONES", Leer("SELECT DESCRIPCION FROM TIPOS_CONCEPTO_FE WHERE TIPO = 1"), "ANA"}
        ' Leer returns Nothing when a code has no row. This makes a missing lookup fail here
        ' rather than show up as a puzzling column mismatch.
        Assert.DoesNotContain(Nothing, esperado)
        ' Herramientas > Recuperar CAE pendiente lists the electronic one, Recuperar tique fiscal the printed one
        For Each abrir In New Func(Of Form)() {Function() New GALBERIX.frmHerramientas_recuperar_fe(), Function() New GALBERIX.frmHerramientas_recuperar_tique_fiscal()}
            ' A new instance is built each time through the loop, and End Using disposes it before
            ' the next screen opens.
            Using frm = abrir()
                frm.Show()
                ' Find searches nested controls too. Single fails if no grid, or more than one, is
                ' named dg.
                Dim dg = DirectCast(frm.Controls.Find("dg", True).Single(), DataGridView)
                ' Columns are matched by DataPropertyName, not by header. The Single on each one
                ' also asserts that the screen lists only its own queued row.
                Assert.Equal(esperado, {"DESCRIPCION_TIPO_ESTADO_COLA", "DESCRIPCION_TIPO_DOCUMENTO", "DESCRIPCION_CONDICION_IVA", "DESCRIPCION_CONDICION_VENTA", "NOMBRE_PROVINCIA",
                                        "DESCRIPCION_TIPO_CONCEPTO_FE", "NOMBRE_VENDEDOR"}.Select(Function(c) PointOfSaleTests.Celdas(dg, c).Single()).ToArray())
                ' The amount stored as IMPORTE_TASA_FORESTAL reaches the grid through a column
                ' bound to MONTO_TASA_FORESTAL, and 12.5 must arrive unchanged.
                Assert.Equal(12.5D, CDec(dg.Rows(0).Cells(dg.Columns.Cast(Of DataGridViewColumn)().Single(Function(x) x.DataPropertyName = "MONTO_TASA_FORESTAL").Index).Value))
            End Using
        Next
        Assert.Empty(cajero.Mensajes)
    End Sub

    ''' <summary>
    ''' Returns the first column of the query's only row as text, or Nothing when there is no row.
    ''' SingleOrDefault throws if the query returns two or more rows.
    ''' </summary>
    Private Shared Function Leer(sql As String) As String
        Return PointOfSaleTests.Leer(sql).Rows.Cast(Of DataRow)().Select(Function(r) r(0).ToString()).SingleOrDefault()
    End Function

    <Fact>
    Public Sub Cierres_Z_marcan_el_error_de_IVA_y_ventas_canceladas_su_modificacion()
        ' The dates are written in the yyyyMMdd form, which SQL Server reads the same way whatever
        ' the session language.
        Dim hoy = "'" & Date.Today.ToString("yyyyMMdd") & "'"
        ' the printer's IVA against the vouchers': equal, off by 5 on invoices, off by 5 on credit notes (stored negative in _S)
        PointOfSaleTests.Ejecutar("INSERT INTO PUNTOS_VENTAS_CIERRES_Z (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, FECHA, NUMERO1, NUMERO2, IMPORTE_TOTAL_FACTURADO_DF, IMPORTE_TOTAL_IVA_DF, IMPORTE_TOTAL_IVA_DF_S, IMPORTE_TOTAL_IVA_NC, IMPORTE_TOTAL_IVA_NC_S) " &
                 "VALUES (@R, 1, 1, " & hoy & ", 3, 1, 121, 21, 21, 2, -2)",
                 "INSERT INTO PUNTOS_VENTAS_CIERRES_Z (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, FECHA, NUMERO1, NUMERO2, IMPORTE_TOTAL_FACTURADO_DF, IMPORTE_TOTAL_IVA_DF, IMPORTE_TOTAL_IVA_DF_S, IMPORTE_TOTAL_IVA_NC, IMPORTE_TOTAL_IVA_NC_S) " &
                 "VALUES (@R, 1, 2, " & hoy & ", 3, 2, 121, 21, 16, 0, 0)",
                 "INSERT INTO PUNTOS_VENTAS_CIERRES_Z (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, FECHA, NUMERO1, NUMERO2, IMPORTE_TOTAL_FACTURADO_DF, IMPORTE_TOTAL_IVA_DF, IMPORTE_TOTAL_IVA_DF_S, IMPORTE_TOTAL_IVA_NC, IMPORTE_TOTAL_IVA_NC_S) " &
                 "VALUES (@R, 1, 3, " & hoy & ", 3, 3, 121, 21, 21, 5, 0)")
        Using frm As New GALBERIX.frmMovimientos_pv_cierre_z()
            frm.Show()
            ' Column12 holds the error flag. Row 1 balances only if the credit-note IVA stored as
            ' -2 counts against 2. Row 2 is off by 21 - 16 = 5 on invoices, and row 3 is off by 5
            ' against 0 on credit notes. The expected order assumes the grid lists the closures as
            ' REGISTRO 1, 2, 3.
            Assert.Equal({False, True, True}, frm.dg.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CBool(r.Cells(frm.Column12.Index).Value)).ToArray())
        End Using

        ' The cancelled sale is written through the data layer and committed before the screen
        ' opens, because the screen reads over its own connection.
        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Using trs = cn.BeginTransaction()
                oVENTAS_CANCELADAS.INSERT(trs, 3, 1, 25, Integer.MinValue, 1, 1)
                trs.Commit()
            End Using
        End Using
        Using frm As New GALBERIX.frmHerramientas_ventas_canceladas()
            frm.Show()
            Assert.Equal(1, frm.dg.Rows.Count)
            ' A record that was never modified should show the same modification and creation
            ' values, compared as raw cell values.
            Assert.Equal(frm.dg.Rows(0).Cells(frm.dgcF_alta.Index).Value, frm.dg.Rows(0).Cells(frm.dgcF_modi.Index).Value)
        End Using
        Assert.Empty(cajero.Mensajes)
    End Sub

    <Fact>
    Public Sub Puntos_de_venta_y_locales_muestran_sus_descripciones_y_la_ultima_transmision()
        ' Point of sale 5 refers to cost centre 41, business unit 2 and establishment 3, so each
        ' of the four description columns resolves through one of those keys.
        PointOfSaleTests.Ejecutar("INSERT INTO TABLA_CENTROS_COSTO (REGISTRO, REGISTRO_CUIT, CODIGO, DESCRIPCION, IMPUTABLE, TIPO) VALUES (41, @R, '01', 'ADMINISTRACION', 1, 0)",
                 "INSERT INTO TABLA_UNIDADES_NEGOCIO (REGISTRO_CUIT, NUMERO, DESCRIPCION) VALUES (@R, 2, 'MAYORISTA')",
                 "INSERT INTO TABLA_ESTABLECIMIENTOS (NUMERO, DESCRIPCION) VALUES (3, 'DEPOSITO CENTRAL')",
                 "INSERT INTO TABLA_PUNTOS_VENTA (REGISTRO_CUIT, NUMERO, TIPO_FORMA_EMISION_FACTURA, REGISTRO_CENTRO_COSTO, NUMERO_UNIDAD_NEGOCIO, NUMERO_LOCAL, NUMERO_ESTABLECIMIENTO) VALUES (@R, 5, " &
                 CInt(TiposFormaEmisionFacturaENUM.ELECTRONICA) & ", 41, 2, 1, 3)",
                 "INSERT INTO TABLA_LOCALES (NUMERO, DESCRIPCION, ACTIVO, FECHA_TRANSMITIO_MOVIMIENTOS) VALUES (2, 'SUCURSAL 2', 1, '20260305 18:30')")
        Using frm As New GALBERIX.frmArchivos_parametros_puntos_venta()
            frm.Show()
            ' The expected emission-form text comes from the data layer's own lookup, not from a
            ' literal.
            Assert.Equal({oTIPOS_FORMA_EMISION_FACTURAS.SELECT_DESCRIPCION(TiposFormaEmisionFacturaENUM.ELECTRONICA), "ADMINISTRACION", "MAYORISTA", "DEPOSITO CENTRAL"},
                         {"DESCRIPCION_TIPO_FORMA_EMISION", "DESCRIPCION_CENTRO_COSTO", "DESCRIPCION_UNIDAD_NEGOCIO", "DESCRIPCION_ESTABLECIMIENTO"}.Select(Function(c) PointOfSaleTests.Celdas(frm.dg, c).Single()).ToArray())
        End Using
        Using frm As New GALBERIX.frmArchivos_parametros_locales()
            frm.Show()
            ' Local 2 is picked out by its NUMERO cell, so other locals in the table do not
            ' matter. Single still requires it to appear once.
            Dim fila = frm.dg.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CInt(r.Cells(frm.dg.Columns.Cast(Of DataGridViewColumn)().First(Function(c) c.DataPropertyName = "NUMERO").Index).Value) = 2)
            ' The grid must keep the time 18:30 of the last transmission, not just its date.
            Assert.Equal(New Date(2026, 3, 5, 18, 30, 0), CDate(fila.Cells(frm.dg.Columns.Cast(Of DataGridViewColumn)().Single(Function(c) c.DataPropertyName = "FECHA_TRANSMITIO_MOVIMIENTOS").Index).Value))
        End Using
        Assert.Empty(cajero.Mensajes)
    End Sub

    <Fact>
    Public Sub Cliente_modificado_lista_sus_impuestos_y_el_formato_preimpreso_el_lugar_de_sus_titulos()
        ' Client 10 is added through the data layer and committed so the edit screen can load it
        ' over its own connection.
        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Using trs = cn.BeginTransaction()
                oTABLA_CLIENTES.INSERT(trs, 10, "CLIENTE 10", 1, 1, 80, "20123456786", "", "", "", "", "", "POSADAS", "3300", 14, "", 1, "", "", "", 1, 0D, 0D, False,
                                       CByte(TiposCuentaCorrienteENUM.LIMITE), 5000D, "", "", Nothing)
                trs.Commit()
            End Using
        End Using
        ' This adds sales tax 1 and an exclusion of that tax for client 10.
        PointOfSaleTests.Ejecutar("INSERT INTO TABLA_IMPUESTOS_VENTAS (REGISTRO_CUIT, CODIGO, DESCRIPCION, TIPO_IMPUESTO) VALUES (@R, 1, 'PERCEPCION IIBB MISIONES', 1)",
                 "INSERT INTO TABLA_CLIENTES_EXCLUSION_IMPUESTOS (REGISTRO_CUIT, NUMERO, CODIGO_IMPUESTO) VALUES (@R, 10, 1)")
        ' Archivos > Clientes > Modificar, as frmArchivos_clientes opens it for the chosen client
        Using frm As New GALBERIX.frmArchivos_clientes_grabar()
            ' The number is set and its box locked before Show, so the loading that Show triggers
            ' works on client 10 as an existing record.
            frm.PARAMETRO_NUMERO = 10
            frm.txtNumero.Text = "10"
            frm.txtNumero.Enabled = False
            frm.Show()
            Assert.Equal({"PERCEPCION IIBB MISIONES"}, PointOfSaleTests.Celdas(frm.dgImpuestos, "DESCRIPCION"))
            ' The first cell of the single tax row must display as True for the tax that client 10
            ' has an exclusion row for.
            Assert.Equal(True, frm.dgImpuestos.Rows(0).Cells(0).FormattedValue)
            Assert.Empty(cajero.Mensajes)
        End Using

        ' Archivos > Parámetros > Formato de factura A: a total placed with its title over the amount
        cajero.Acciones("frmArchivos_formato_factura_formula_total") =
            Sub(f)
                ' This runs when the toolbar button at 195 opens the total-formula dialog modally.
                ' It fills every field and accepts.
                Dim d = DirectCast(f, GALBERIX.frmArchivos_formato_factura_formula_total)
                d.txtTitulo.Text = "SUBTOTAL"
                ' The title-placement list index chosen here, 1, is what the totals grid is
                ' expected to show as "1" at 196.
                d.txtLugar_titulo.SelectedIndex = 1
                d.txtFormula.Text = "SUBTOTAL"
                d.txtFormato.Text = "0.00"
                d.txtLongitud.Text = "11"
                d.txtAlin.Text = "DERECHA"
                d.txtPosicion_X.Text = "1"
                d.txtPosicion_Y.Text = "22"
                d.cmdAceptar.PerformClick()
            End Sub
        Using frm As New GALBERIX.frmArchivos_formato_preimpreso()
            ' The voucher format is chosen before Show, so the screen loads the totals of invoice
            ' format A.
            frm.PARAMETRO_TIPO = "FACTURA_A"
            frm.Show()
            frm.NuevaFormulaTotal1ToolStripButton3.PerformClick()
            ' The column is bound to "LUGAR TITULO", with a space. A one-element array means the
            ' format now holds exactly this one total.
            Assert.Equal({"1"}, PointOfSaleTests.Celdas(frm.dgTotales1, "LUGAR TITULO"))
        End Using
    End Sub
End Class
