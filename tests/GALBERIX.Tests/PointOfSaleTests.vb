' Drives the program's own forms with no user present and checks what they record. Cajero polls
' the open forms every 100 ms and handles each modal form once: a message box is recorded and
' answered, a form with a registered action has that action posted to it, and any other form is
' closed. Estacion creates a new database and sets up the session globals; Sucursal then adds a
' till, items, prices and settings for selling. Each test registers its actions, clicks the menu
' entry, and checks the database through the data layer and Leer only after that click returns.
' Ejecutar and Leer bind @R to the current company, so every row they touch belongs to it.
Imports System.Data.SqlClient
Imports System.Reflection
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports Xunit
Imports ZenlaNix

' A point-of-sale sale on a branch database of the SQL Server stand-in, through the program's own
' screens: frmPV_Menu's "Ventas consumidor final" opens frmPV_Movimientos_punto_de_venta, items are
' entered in its scanner box, F10 opens the payment screen, cash is taken there and the sale is
' recorded. The station prints a non-fiscal voucher (type 1001) to no printer. The screens are
' driven by Cajero, as a cashier would; message boxes are answered with their first choice.
<Collection("mDB")>
Public Class PointOfSaleTests
    Implements IDisposable

    ''' <summary>
    ''' Drives each modal screen once with the action given for its class, answers message boxes
    ''' with Yes/OK and closes any other modal screen. Actions run posted, so a screen they open
    ''' is driven in turn.
    ''' </summary>
    Friend Class Cajero
        Implements IDisposable
        ''' <summary>
        ''' The key is the form's simple class name, GetType().Name, without its namespace.
        ''' </summary>
        Public ReadOnly Acciones As New Dictionary(Of String, Action(Of Form))
        ''' <summary>
        ''' Holds the type name of every modal form handled, message boxes included, in the order
        ''' they were first seen.
        ''' </summary>
        Public ReadOnly Vistos As New List(Of String)
        ''' <summary>
        ''' Each entry joins the box's control texts with spaces and then appends its caption with
        ''' no separator.
        ''' </summary>
        Public ReadOnly Mensajes As New List(Of String)
        ''' <summary>
        ''' A form stays here once handled, so one still open on later ticks is not driven twice.
        ''' Because the set compares instances, a new form of the same class is handled again.
        ''' </summary>
        Private ReadOnly atendidos As New HashSet(Of Form)
        ''' <summary>
        ''' A WinForms timer fires on the UI thread only while that thread pumps messages, as the
        ''' loop of a modal dialog does.
        ''' </summary>
        Private WithEvents Reloj As New Timer With {.Interval = 100}

        Public Sub New()
            ' Ticks begin at construction, so a Cajero must exist before the first modal screen it
            ' should answer opens.
            Reloj.Start()
        End Sub

        Private Sub Reloj_Tick(sender As Object, e As EventArgs) Handles Reloj.Tick
            ' The open forms are copied to a list first, because closing a form during the loop
            ' changes Application.OpenForms.
            For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                ' Skips forms that are hidden, shown modeless, or already handled.
                If Not f.Visible OrElse Not f.Modal OrElse atendidos.Contains(f) Then Continue For
                atendidos.Add(f)
                Dim nombre = f.GetType().Name
                Vistos.Add(nombre)
                ' A message box is recognised by its type name, since it appears here as an open
                ' form.
                If nombre.Contains("MessageBox") Then
                    Mensajes.Add(String.Join(" ", f.Controls.Cast(Of Control)().Select(Function(c) c.Text)) & f.Text)
                    ' Giving a modal form a DialogResult ends its dialog. The box is dismissed
                    ' with Yes whatever choices it offers.
                    f.DialogResult = DialogResult.Yes
                ElseIf Acciones.ContainsKey(nombre) Then
                    Dim accion = Acciones(nombre)
                    ' The action is posted rather than run inside Tick, so it executes in the
                    ' dialog's own message loop. If the action opens another modal screen, the
                    ' timer keeps ticking in that nested loop, which is how sale, payment and cash
                    ' screens are each reached in turn.
                    f.BeginInvoke(New Action(Sub() accion(f)))
                Else
                    ' An unexpected modal screen is closed so it cannot block the test. Its name
                    ' has still gone into Vistos.
                    f.Close()
                End If
            Next
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            ' Disposing the timer stops the ticks, and no later modal form is answered.
            Reloj.Dispose()
        End Sub
    End Class

    ''' <summary>A key pressed on a control, as the keyboard raises it.</summary>
    Friend Shared Sub Tecla(c As Control, k As Keys)
        ' OnKeyDown is protected, so reflection calls it, and the call still dispatches to the
        ' control's override. Only KeyDown is raised, with no KeyPress or KeyUp. An exception
        ' thrown by a handler comes back wrapped in TargetInvocationException.
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {New KeyEventArgs(k)})
    End Sub

    Friend Shared Sub Ejecutar(ParamArray ordenes() As String)
        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            For Each orden In ordenes
                Using cmd As New SqlCommand(orden, cn)
                    cmd.Parameters.AddWithValue("@R", mDB.REGISTRO_CUIT)
                    cmd.ExecuteNonQuery()
                End Using
            Next
        End Using
    End Sub

    ''' <summary>What the grid shows in that column, a row each.</summary>
    Friend Shared Function Celdas(dg As DataGridView, columna As DataGridViewColumn) As String()
        ' Uses FormattedValue, so a number or date comes back as the grid displays it, and a null
        ' cell comes back as "".
        Return dg.Rows.Cast(Of DataGridViewRow)().Select(Function(r) If(r.Cells(columna.Index).FormattedValue, "").ToString()).ToArray()
    End Function

    ''' <summary>What the grid shows in the column bound to propiedad, a row each.</summary>
    Friend Shared Function Celdas(dg As DataGridView, propiedad As String) As String()
        ' Single throws unless exactly one column is bound to that property.
        Return Celdas(dg, dg.Columns.Cast(Of DataGridViewColumn)().Single(Function(c) c.DataPropertyName = propiedad))
    End Function

    ''' <summary>The description a code table gives to a code.</summary>
    Friend Shared Function Descripcion(tabla As String, tipo As Integer) As String
        ' Unlike the Leer in PointOfSaleColumnsTests, this throws when the code has no row,
        ' because Rows(0) does not exist.
        Return Leer("SELECT DESCRIPCION FROM " & tabla & " WHERE TIPO = @P0", tipo).Rows(0)(0).ToString()
    End Function

    Friend Shared Function Leer(sql As String, ParamArray valores() As Object) As DataTable
        Dim dt As New DataTable
        ' The adapter opens and closes its own connection inside Fill.
        Using da As New SqlDataAdapter(sql, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            da.SelectCommand.Parameters.AddWithValue("@R", mDB.REGISTRO_CUIT)
            For i = 0 To valores.Length - 1
                da.SelectCommand.Parameters.AddWithValue("@P" & i, valores(i))
            Next
            da.Fill(dt)
        End Using
        Return dt
    End Function

    ''' <summary>
    ''' What Main leaves behind the licence check for a branch station: the database created by
    ''' frmBase_datos_crear and brought up to date, SUPERVISOR logged in, a company chosen, a
    ''' licence in force until next year, and the company's station settings.
    ''' </summary>
    Friend Shared Sub Estacion(prefijo As String, cajero As Cajero)
        ' Every call gets its own temporary folder, named by the prefix plus a new GUID, so runs
        ' share no files.
        Dim carpeta = IO.Path.Combine(IO.Path.GetTempPath(), prefijo & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(carpeta)
        ' The path settings are re-initialised and pointed at that folder before the database is
        ' created in it.
        oConfiguracionPATHs.Init()
        oConfiguracionPATHs.PATH_ACTUAL = carpeta
        oConfiguracionLocal.Init()
        oConfiguracionLocal.NOVEDADES_VERSION = "0099"
        ' The database name is the prefix plus eight upper-case hex digits of a new GUID, so each
        ' test works on a database of its own.
        Dim nombre = prefijo & Guid.NewGuid().ToString("N").Substring(0, 8).ToUpper()
        ' The creation screen is filled in and started as a user would do it. cancelado still
        ' being False afterwards means the creation ran through.
        Using crear As New GALBERIX.frmBase_datos_crear()
            crear.Show()
            crear.txtFolder.Text = carpeta
            crear.txtNombreServidor.Text = "127.0.0.1"
            crear.txtNombreInstancia.Text = ""
            crear.txtLogin_name.Text = "sa"
            crear.txtPassword.Text = "gt"
            crear.txtNombre_base_datos.Text = nombre
            ' Local 1 agrees with the mDB.P_NUMERO_LOCAL that the test classes set.
            crear.txtNumero_local.Value = 1
            crear.cmdIniciar.PerformClick()
            Assert.False(crear.cancelado)
        End Using
        ' The connection parameters are read back from oConfiguracionLocal after creation, which
        ' points mDB at the new database.
        mDB.ParametrosConexionBaseDatos(oConfiguracionLocal.SERVIDOR_SQLSERVER, oConfiguracionLocal.INSTANCIA_SQLSERVER, oConfiguracionLocal.LOGIN_NAME_SQLSERVER, oConfiguracionLocal.PASSWORD_SQLSERVER, oConfiguracionLocal.NOMBRE_BASE_DATOS)
        ' The schema is brought up to date before any further data access uses it.
        GALBERIX.VERSION.ACTUALIZA_BASE_DATOS()
        ' The action is registered before Login runs, so a modal frmLogin is answered by clicking
        ' Aceptar.
        cajero.Acciones("frmLogin") = Sub(f) f.Controls.OfType(Of Button)().First(Function(b) b.Text = "Aceptar").PerformClick()
        Assert.True(Fenix_Seguridad_SQLServer_GT.oSeguridad.Login("SUPERVISOR"))
                ' An expiry a year ahead keeps the licence checks passing. Each Dispose resets it,
                ' and the expired-licence test overrides it after setup.
                oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE = Today.AddYears(1)
        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Using trs = cn.BeginTransaction()
                ' The company's record number becomes mDB.REGISTRO_CUIT. That is what @R binds
                ' from here on, so it must be set before any Ejecutar or Leer call.
                mDB.REGISTRO_CUIT = oTABLA_CUITS.INSERT(trs, "EMPRESA DE PRUEBA SA", TiposCondicionIvaEmpresasENUM.RESPONSABLE_INSCRIPTO, TiposRegimenIngresosBrutosENUM.IngresosBrutosMisiones, "30-71234567-1", "", "", Today, "", "", "", "CALLE", "1", "", "", "", "", "", "POSADAS", "3300", 914, TiposPersonaEnum.Juridica, "", "", "", "", "", "", "", "", "", Nothing)
                trs.Commit()
            End Using
        End Using
        oConfiguracionLocal.REGISTRO_CUIT = mDB.REGISTRO_CUIT
        ' The per-company station settings are initialised for the new company before the
        ' warehouse is set, so Init cannot come after that value.
        oConfiguracionLocalEmpresa.Init(mDB.REGISTRO_CUIT)
        oConfiguracionLocalEmpresa.NUMERO_ALMACEN = 1
    End Sub

    Public Sub New()
        ' xUnit builds a new instance for each test, so every test starts on local 1.
        mDB.P_NUMERO_LOCAL = 1
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Puts the shared licence expiry back after each test.
        oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE = Date.MinValue
    End Sub

    ''' <summary>
    ''' A branch station ready to sell, its tables and settings as the master-file and parameter
    ''' screens leave them; the station prints its non-fiscal vouchers to no printer.
    ''' </summary>
    Friend Shared Sub Sucursal(cajero As Cajero)
        Estacion("GTPV", cajero)
        ' A till with cash as its means of payment, the cashier as salesperson of SUPERVISOR, the
        ' point of sale of the non-fiscal vouchers, two items of price list 1 and the ticket limits.
        For Each orden In {
            "INSERT INTO TABLA_CAJAS (REGISTRO_CUIT, NUMERO, DESCRIPCION, NUMERO_CIERRE, NUMERO_LOCAL) VALUES (@R, 1, 'CAJA 1', 1, 1)",
            "INSERT INTO TABLA_CUENTAS_TESORERIA (REGISTRO_CUIT, CODIGO, DESCRIPCION, TIPO, ARQUEA_SALDO, TIPO_MONEDA) VALUES (@R, 1, 'CAJA', 1, 1, 1)",
            "INSERT INTO TABLA_MEDIOS_PAGO (REGISTRO_CUIT, CODIGO, DESCRIPCION, TIPO_MEDIO_PAGO, COBROS, PAGOS, CODIGO_CUENTA_TESORERIA, TIPO_MONEDA, NOMBRE, ADMITE_VUELTO) VALUES (@R, 1, 'EFECTIVO', 1, 1, 1, 1, 1, 'EFECTIVO', 1)",
            "INSERT INTO TABLA_CAJAS_MEDIOS_PAGO (REGISTRO_CUIT, NUMERO, CODIGO) VALUES (@R, 1, 1)",
            "INSERT INTO TABLA_VENDEDORES (REGISTRO_CUIT, NUMERO, NOMBRE, NOMBRE_USUARIO, REGISTRO_PERFIL_VENTAS, ACTIVO) VALUES (@R, 7, 'CAJERO', 'SUPERVISOR', 1, 1)",
            "INSERT INTO TABLA_PUNTOS_VENTA (REGISTRO_CUIT, NUMERO, NUMERO_UNIDAD_NEGOCIO, NUMERO_ESTABLECIMIENTO) VALUES (@R, 9, 1, 1)",
            "INSERT INTO TABLA_ITEMS_VENTA (REGISTRO_CUIT, CODIGO, DESCRIPCION, UNIDAD_MEDIDA, TIPO_PORCENTAJE_IVA, PORCENTAJE_IMPUESTO_INTERNO, IMPUESTO_INTERNO_FIJO, IMPUESTO_ICLYGN, IMPUESTO_TH, ITEM_DEPARTAMENTO) VALUES (@R, 'ALF', 'ALFAJOR', 'UN', 2, 0, 0, 0, 0, 0)",
            "INSERT INTO TABLA_ITEMS_VENTA (REGISTRO_CUIT, CODIGO, DESCRIPCION, UNIDAD_MEDIDA, TIPO_PORCENTAJE_IVA, PORCENTAJE_IMPUESTO_INTERNO, IMPUESTO_INTERNO_FIJO, IMPUESTO_ICLYGN, IMPUESTO_TH, ITEM_DEPARTAMENTO) VALUES (@R, 'GAS', 'GASEOSA', 'UN', 2, 0, 0, 0, 0, 0)",
            "INSERT INTO TABLA_ITEMS_VENTA_PRECIOS (REGISTRO_CUIT, CODIGO, CODIGO_LISTA_PRECIOS, PRECIO) VALUES (@R, 'ALF', 1, 100)",
            "INSERT INTO TABLA_ITEMS_VENTA_PRECIOS (REGISTRO_CUIT, CODIGO, CODIGO_LISTA_PRECIOS, PRECIO) VALUES (@R, 'GAS', 1, 50)",
            "UPDATE TABLA_CUITS SET CODIGO_LISTA_PRECIOS_TIQUES = 1 WHERE REGISTRO = @R",
            "UPDATE TABLA_CONSTANTES SET IMPORTE_MAXIMO_EFECTIVO = 100000, IMPORTE_MAXIMO_TARJETA = 100000, IMPORTE_MAXIMO_TIQUE = 100000, IMPORTE_PROHIBIDO_PUNTO_VENTA_MINORISTA = 1000000"}
            ' Each statement runs through its own Ejecutar call, so any that fails leaves the
            ' earlier ones committed.
            Ejecutar(orden)
        Next
        ' Till 1 and point of sale 9 are the rows just inserted. With instant fiscal printing and
        ' printing of 1001 cash tickets both off, no printer is needed.
        oConfiguracionLocalEmpresa.NUMERO_CAJA = 1
        oConfiguracionLocalEmpresa.PUNTO_VENTA_OTROS = 9
        oConfiguracionLocalEmpresa.TIPO_COMPROBANTE_INICIAL_PUNTO_VENTA = TiposComprobanteENUM.COMPROBANTE_1001
        oConfiguracionLocalEmpresa.IMPRESION_COMPROBANTE_FISCAL_INSTANTANEA = False
        oConfiguracionLocalEmpresa.IMPRIMIR_TIQUES_1001_CONTADO = False
    End Sub

    <Fact>
    Public Sub Una_venta_de_mostrador_pagada_en_efectivo_queda_grabada_con_sus_items_y_su_caja()
        ' Disposing the Cajero at End Using stops its timer before the next test.
        Using cajero As New Cajero()
            Sucursal(cajero)

            ' The cashier: two alfajores and a soda, F10, cash 400 on the payment screen, F10.
            Dim total As String = Nothing
            ' The total is read before F10, while the screen still shows the sale. Closing after
            ' F10 ends this dialog, so the menu click can return.
            cajero.Acciones("frmPV_Movimientos_punto_de_venta") =
                Sub(f)
                    Dim pv = CType(f, GALBERIX.frmPV_Movimientos_punto_de_venta)
                    For Each entrada In {"*2", "'ALF", "'GAS"}
                        pv.txtEscaner.Text = entrada
                        Tecla(pv.txtEscaner, Keys.Enter)
                    Next
                    total = pv.txtImporte_total.Text
                    Tecla(pv, Keys.F10)
                    pv.Close()
                End Sub
            cajero.Acciones("frmPV_Movimientos_punto_de_venta_pago") =
                Sub(f)
                    Dim pago = CType(f, GALBERIX.frmPV_Movimientos_punto_de_venta_pago)
                    ' Row 0 is the only means of payment inserted, cash. Enter on it opens the
                    ' cash screen.
                    pago.dg.CurrentCell = pago.dg.Rows(0).Cells(pago.dgcDescripcion.Index)
                    Tecla(pago.dg, Keys.Enter)
                    ' Mono leaves a form disabled when the dialog it opened ends by Hide, as the
                    ' cash dialog does; Windows enables it again.
                    pago.Enabled = True
                    ' F10 on the payment grid completes the payment.
                    Tecla(pago.dg, Keys.F10)
                End Sub
            cajero.Acciones("frmPV_Movimientos_punto_de_venta_pago_efectivo") =
                Sub(f)
                    Dim efectivo = CType(f, GALBERIX.frmPV_Movimientos_punto_de_venta_pago_efectivo)
                    ' 400 more than covers the 302.50 total, so the sale is not left owing.
                    efectivo.txtImporte.Text = "400"
                    Tecla(efectivo.txtImporte, Keys.Enter)
                End Sub

            ' Messages from setup are dropped, so the assertion at 423 covers only the sale.
            cajero.Mensajes.Clear()
            Using menu As New GALBERIX.frmPV_Menu()
                menu.Show()
                ' The menu itself is modeless and never enters Vistos. The sale screen it opens is
                ' modal, and Cajero drives it.
                menu.MovimientosVentasConsumidorFinalToolStripMenuItem.PerformClick()
                menu.Close()
            End Using
            ' The frmPV prefix filters out the login and other dialogs. The expected array
            ' requires sale, payment and cash screens, each once and in that order.
            Assert.Equal({"frmPV_Movimientos_punto_de_venta", "frmPV_Movimientos_punto_de_venta_pago", "frmPV_Movimientos_punto_de_venta_pago_efectivo"}, cajero.Vistos.Where(Function(v) v.StartsWith("frmPV")).ToArray())
            Assert.Empty(cajero.Mensajes)
            ' 2 x 121.00 + 60.50 with VAT 21 %.
            Assert.Equal(Format(302.5D, "###,###,##0.00"), total)

            ' The voucher, as the data layer reads it.
            Dim registro = oVENTAS_FACTURAS.SELECT_REGISTRO(TiposComprobanteENUM.COMPROBANTE_1001, 9, 1)
            ' Point of sale 9, voucher 1001, number 1 is the first voucher, so the sale was
            ' recorded under the point of sale set in Sucursal.
            Assert.True(registro > 0)
            Assert.Equal(TiposCondicionVentaENUM.CONTADO, CType(oVENTAS_FACTURAS.SELECT_CONDICION_VENTA(1, registro), TiposCondicionVentaENUM))
            Assert.Equal(302.5D, oVENTAS_FACTURAS.SELECT_IMPORTE_TOTAL(1, registro))
            Assert.Equal(302.5D, oVENTAS_FACTURAS.SELECT_IMPORTE_PAGADO(1, registro))
            Assert.Equal(7, oVENTAS_FACTURAS.SELECT_NUMERO_VENDEDOR(1, registro))
            Assert.Equal(1, oVENTAS_FACTURAS.SELECT_NUMERO_CAJA(1, registro))
            ' One sale moves point of sale 9's counter for voucher type 1001 from 0 to 1.
            Assert.Equal(1, oTABLA_PUNTOS_VENTA.SELECT_CONTADOR_FACTURAS(9, 1001))
            ' Ordering by RENGLON keeps the scanning order, ALF then GAS.
            Dim items = Leer("SELECT CODIGO, CANTIDAD, IMPORTE_TOTAL FROM VENTAS_FACTURAS_ITEMS WHERE REGISTRO_CUIT = @R AND NUMERO_LOCAL = 1 AND REGISTRO = @P0 ORDER BY RENGLON", registro)
            Assert.Equal({"ALF", "GAS"}, items.Rows.Cast(Of DataRow)().Select(Function(r) r("CODIGO").ToString).ToArray())
            Assert.Equal({2D, 1D}, items.Rows.Cast(Of DataRow)().Select(Function(r) CDec(r("CANTIDAD"))).ToArray())

            ' The cash entry: 400 taken less 97.50 change, on the till's cash account.
            Dim asiento = oASIENTOS_TESORERIA.SELECT_REGISTRO(TiposMovimientosTesoreriaENUM.VENTAS_FACTURAS, 1, registro)
            ' A single imputation row of 302.50 means the 400 taken is recorded net of the 97.50
            ' change, with no separate change row.
            Dim caja = Leer("SELECT CODIGO_MEDIO_PAGO, CODIGO_CUENTA, IMPORTE_DEBE FROM ASIENTOS_TESORERIA_IMPUTACIONES WHERE REGISTRO_CUIT = @R AND REGISTRO = @P0", asiento)
            Assert.Equal(1, caja.Rows.Count)
            Assert.Equal(1, CInt(caja.Rows(0)("CODIGO_CUENTA")))
            Assert.Equal(302.5D, CDec(caja.Rows(0)("IMPORTE_DEBE")))
        End Using
    End Sub

    <Fact>
    Public Sub Un_precio_final_de_medio_centavo_se_redondea_hacia_arriba()
        ' This test uses the same setup and screen chain as the cash sale above, with a single
        ' item.
        Using cajero As New Cajero()
            Sucursal(cajero)
            ' A chocolate of 7.50 before VAT, 9.075 with VAT 21 %.
            Ejecutar("INSERT INTO TABLA_ITEMS_VENTA (REGISTRO_CUIT, CODIGO, DESCRIPCION, UNIDAD_MEDIDA, TIPO_PORCENTAJE_IVA, PORCENTAJE_IMPUESTO_INTERNO, IMPUESTO_INTERNO_FIJO, IMPUESTO_ICLYGN, IMPUESTO_TH, ITEM_DEPARTAMENTO) VALUES (@R, 'CHO', 'CHOCOLATE', 'UN', 2, 0, 0, 0, 0, 0)",
                     "INSERT INTO TABLA_ITEMS_VENTA_PRECIOS (REGISTRO_CUIT, CODIGO, CODIGO_LISTA_PRECIOS, PRECIO) VALUES (@R, 'CHO', 1, 7.5)")

            Dim total As String = Nothing
            cajero.Acciones("frmPV_Movimientos_punto_de_venta") =
                Sub(f)
                    Dim pv = CType(f, GALBERIX.frmPV_Movimientos_punto_de_venta)
                    pv.txtEscaner.Text = "'CHO"
                    Tecla(pv.txtEscaner, Keys.Enter)
                    total = pv.txtImporte_total.Text
                    Tecla(pv, Keys.F10)
                    pv.Close()
                End Sub
            cajero.Acciones("frmPV_Movimientos_punto_de_venta_pago") =
                Sub(f)
                    Dim pago = CType(f, GALBERIX.frmPV_Movimientos_punto_de_venta_pago)
                    pago.dg.CurrentCell = pago.dg.Rows(0).Cells(pago.dgcDescripcion.Index)
                    Tecla(pago.dg, Keys.Enter)
                    pago.Enabled = True
                    Tecla(pago.dg, Keys.F10)
                End Sub
            cajero.Acciones("frmPV_Movimientos_punto_de_venta_pago_efectivo") =
                Sub(f)
                    Dim efectivo = CType(f, GALBERIX.frmPV_Movimientos_punto_de_venta_pago_efectivo)
                    ' 10 covers the 9.08 total.
                    efectivo.txtImporte.Text = "10"
                    Tecla(efectivo.txtImporte, Keys.Enter)
                End Sub
            Using menu As New GALBERIX.frmPV_Menu()
                menu.Show()
                menu.MovimientosVentasConsumidorFinalToolStripMenuItem.PerformClick()
                menu.Close()
            End Using
            ' 7.50 × 1.21 = 9.075, which the screen shows as 9.08. The same format mask is used so
            ' the separators follow the current culture.
            Assert.Equal(Format(9.08D, "###,###,##0.00"), total)
        End Using
    End Sub

    <Fact>
    Public Sub F2_sobre_un_medio_de_pago_aun_sin_pago_no_corta_el_cobro()
        ' Checks that pressing F2 on a means of payment with nothing yet paid throws no exception
        ' and still lets the sale be paid.
        Using cajero As New Cajero()
            Sucursal(cajero)
            Dim fallo As Exception = Nothing
            cajero.Acciones("frmPV_Movimientos_punto_de_venta") =
                Sub(f)
                    Dim pv = CType(f, GALBERIX.frmPV_Movimientos_punto_de_venta)
                    pv.txtEscaner.Text = "'ALF"
                    Tecla(pv.txtEscaner, Keys.Enter)
                    Tecla(pv, Keys.F10)
                    pv.Close()
                End Sub
            ' F2 (modify) on cash before anything was paid with it, then the cash payment.
            cajero.Acciones("frmPV_Movimientos_punto_de_venta_pago") =
                Sub(f)
                    Dim pago = CType(f, GALBERIX.frmPV_Movimientos_punto_de_venta_pago)
                    pago.dg.CurrentCell = pago.dg.Rows(0).Cells(pago.dgcDescripcion.Index)
                    Try
                        ' Catching the exception lets the action still pay and close the screens,
                        ' and the assertion at 528 then reports the failure.
                        Tecla(pago.dg, Keys.F2)
                    Catch ex As Exception
                        fallo = ex
                    End Try
                    Tecla(pago.dg, Keys.Enter)
                    pago.Enabled = True
                    Tecla(pago.dg, Keys.F10)
                End Sub
            cajero.Acciones("frmPV_Movimientos_punto_de_venta_pago_efectivo") =
                Sub(f)
                    Dim efectivo = CType(f, GALBERIX.frmPV_Movimientos_punto_de_venta_pago_efectivo)
                    efectivo.txtImporte.Text = "200"
                    Tecla(efectivo.txtImporte, Keys.Enter)
                End Sub
            Using menu As New GALBERIX.frmPV_Menu()
                menu.Show()
                menu.MovimientosVentasConsumidorFinalToolStripMenuItem.PerformClick()
                menu.Close()
            End Using
            Assert.Null(fallo)
            ' One alfajor at 100 × 1.21 = 121. Paying 200 records 121 as paid.
            Assert.Equal(121D, oVENTAS_FACTURAS.SELECT_IMPORTE_PAGADO(1, oVENTAS_FACTURAS.SELECT_REGISTRO(TiposComprobanteENUM.COMPROBANTE_1001, 9, 1)))
        End Using
    End Sub

    <Fact>
    Public Sub Con_la_licencia_vencida_el_primer_item_no_abre_la_venta()
        Using cajero As New Cajero()
            Sucursal(cajero)
            ' Set after Sucursal, because Estacion had put the expiry a year ahead. Yesterday's
            ' date makes the licence expired.
            oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE = Today.AddDays(-1)
            ' Starting at -1 means a 0 at 553 shows that the action did run and read an empty
            ' grid.
            Dim renglones As Integer = -1
            cajero.Acciones("frmPV_Movimientos_punto_de_venta") =
                Sub(f)
                    Dim pv = CType(f, GALBERIX.frmPV_Movimientos_punto_de_venta)
                    pv.txtEscaner.Text = "'ALF"
                    Tecla(pv.txtEscaner, Keys.Enter)
                    renglones = pv.dg.Rows.Count
                    Tecla(pv, Keys.F10)
                    pv.Close()
                End Sub
            Using menu As New GALBERIX.frmPV_Menu()
                menu.Show()
                menu.MovimientosVentasConsumidorFinalToolStripMenuItem.PerformClick()
                menu.Close()
            End Using
            Assert.Equal(0, renglones)
            ' F10 with no item entered must not open the payment screen.
            Assert.DoesNotContain("frmPV_Movimientos_punto_de_venta_pago", cajero.Vistos)
            ' The voucher counter for point of sale 9 stays at 0, so no voucher was numbered.
            Assert.Equal(0, oTABLA_PUNTOS_VENTA.SELECT_CONTADOR_FACTURAS(9, 1001))
        End Using
    End Sub

End Class
