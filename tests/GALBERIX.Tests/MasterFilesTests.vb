' Tests of the master-file screens and searches (006): a supplier is added through the supplier screen
' (frmArchivos_proveedores_grabar) against the SQL Server stand-in (127.0.0.1:1433) and found again through
' its search (oBuscar_proveedor / frmBuscar_proveedor). Forms are shown and clicked under Xvfb.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Xunit

''' <summary>
''' Tests in the "mDB" xUnit collection never run in parallel with one another. This matters because
''' every test overwrites mDB's connection settings, company and user, which are shared fields.
''' </summary>
<Collection("mDB")>
Public Class MasterFilesTests

    ''' <summary>
    ''' xUnit builds a new instance of the class for each test, so each test gets its own database.
    ''' The name ends in the first eight hex digits of a new GUID in upper case, for example
    ''' GT_ARCHIVOS_3F9A0C1B.
    ''' </summary>
    Private ReadOnly base As String = "GT_ARCHIVOS_" & Guid.NewGuid().ToString("N").Substring(0, 8).ToUpperInvariant()
    ''' <summary>
    ''' SqlClient reads "host,port" as a server address with an explicit TCP port.
    ''' </summary>
    Private Const SERVIDOR As String = "127.0.0.1,1433"

    ''' <summary>
    ''' Runs before each test. It creates the test's database and points mDB at it. It then builds
    ''' the supplier tables and the code tables the supplier screen reads, and stores one supplier.
    ''' </summary>
    Public Sub New()
        oSQLServerManagement.CREATE_DATABASE(SERVIDOR, "", base, "", "sa", "standin")
        mDB.ParametrosConexionBaseDatos(SERVIDOR, "", "sa", "standin", base)
        ' Company and user are set on mDB before any table is created or read, so every later
        ' query and insert in the test runs under them.
        mDB.REGISTRO_CUIT = 7
        mDB.USUARIO = "SUPERVISOR"
        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            ' All creation and seeding go through one transaction. If any statement throws, the
            ' connection is disposed without Commit, SQL Server rolls the work back and the
            ' constructor fails the test.
            Dim trs = cn.BeginTransaction()
            oTABLA_PROVEEDORES.CREATE(trs)
            oTABLA_PROVEEDORES_OPERADOR_INYM.CREATE(trs)
            oGT_MODULOS_HABILITADOS.CREATE(trs)
            ' the code tables the supplier screen fills its lists from (other parts' tables, with the columns read)
            For Each sql As String In {
                "CREATE TABLE TIPOS_DOCUMENTO (TIPO SMALLINT NOT NULL PRIMARY KEY, DESCRIPCION NVARCHAR(100), ADMITE_PROVEEDOR BIT)",
                "INSERT INTO TIPOS_DOCUMENTO (TIPO, DESCRIPCION, ADMITE_PROVEEDOR) VALUES (1, 'CUIT', 1), (99, 'SIN IDENTIFICAR', 0)",
                "CREATE TABLE TIPOS_CONDICION_IVA_EMPRESA (TIPO TINYINT NOT NULL PRIMARY KEY, DESCRIPCION NVARCHAR(100))",
                "INSERT INTO TIPOS_CONDICION_IVA_EMPRESA (TIPO, DESCRIPCION) VALUES (1, 'IVA RESPONSABLE INSCRIPTO')",
                "CREATE TABLE TIPOS_PROVINCIA (CODIGO TINYINT NOT NULL PRIMARY KEY, NOMBRE NVARCHAR(50))",
                "INSERT INTO TIPOS_PROVINCIA (CODIGO, NOMBRE) VALUES (14, 'MISIONES')",
                "CREATE TABLE TIPOS_CONDICION_VENTA (TIPO TINYINT NOT NULL PRIMARY KEY, DESCRIPCION NVARCHAR(100))",
                "INSERT INTO TIPOS_CONDICION_VENTA (TIPO, DESCRIPCION) VALUES (1, 'CONTADO'), (2, 'CUENTA CORRIENTE')",
                "CREATE TABLE TIPOS_OPERADOR_INYM (TIPO SMALLINT NOT NULL PRIMARY KEY, DESCRIPCION NVARCHAR(100), NUMERO_OPERADOR NVARCHAR(10))"}
                ' A command on a connection with an open local transaction must be given that
                ' transaction, or SqlClient refuses to execute it.
                Using cmd As New SqlCommand(sql, cn, trs)
                    cmd.ExecuteNonQuery()
                End Using
            Next
            ' a supplier already on file, which the search must leave out when its name is not typed
            oTABLA_PROVEEDORES.INSERT(trs, 1, "ACOPIO DEL SUR SA", CByte(1), CShort(1), "20222222223", "", "SAN MARTIN", "100", "", "", "POSADAS", "3300", CShort(14), "",
                                      CByte(1), "", "", "", False, "", Nothing)
            ' Only after this commit can other connections see the tables and supplier 1.
            trs.Commit()
        End Using
    End Sub

    ''' <summary>Runs <paramref name="accion"/> on the first visible form of type T once it is shown, and closes the message boxes the code shows meanwhile (their captions are kept).</summary>
    Private Shared Function Atender(Of T As Form)(ByVal accion As Action(Of T), ByVal mensajes As List(Of String)) As Timer
        ' Polls every 200 ms. A Windows Forms timer ticks on the UI thread, including inside the
        ' nested message loop of a modal dialog or message box. So it can act while the code under
        ' test is blocked showing one.
        Dim timer As New Timer With {.Interval = 200}
        AddHandler timer.Tick, Sub()
                                   ' The open forms are copied to a list first because closing a
                                   ' form removes it from Application.OpenForms while the loop
                                   ' walks it.
                                   For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
                                       ' Message boxes are matched by type name, not by type. This
                                       ' branch comes first, so the T branch never sees a message
                                       ' box; with accion Nothing only message boxes are handled.
                                       If f.Visible AndAlso f.GetType.Name = "MessageBoxForm" Then
                                           mensajes.Add(f.Text)
                                           f.Close()
                                       ElseIf f.Visible AndAlso TypeOf f Is T AndAlso accion IsNot Nothing Then
                                           ' The action is taken and cleared before it runs, so it
                                           ' runs at most once. If it clicks a button that shows a
                                           ' dialog, ticks fire again inside that dialog's loop
                                           ' and would otherwise run the action a second time on
                                           ' the same form.
                                           Dim a = accion
                                           accion = Nothing
                                           a(DirectCast(f, T))
                                       End If
                                   Next
                               End Sub
        ' The caller must dispose the returned timer, as the tests do with Using, which stops the
        ' polling. Until then every message box is closed as soon as a tick sees it.
        timer.Start()
        Return timer
    End Function

    <Fact>
    Public Sub A_supplier_added_on_the_supplier_screen_is_found_by_its_search()
        Dim mensajes As New List(Of String)

        ' Archivos > Compras > Proveedores > Nuevo: the screen suggests the next number and saves the typed supplier
        Dim alta As New frmArchivos_proveedores_grabar
        ' Show plus DoEvents lets the form's Load run, which fills the lists and proposes the
        ' number.
        alta.Show()
        Application.DoEvents()
        ' Supplier 1 is the only row stored by the constructor, so the next free number expected
        ' is 2.
        Assert.Equal("2", alta.txtNumero.Text)
        alta.txtNombre.Text = "YERBATERA DEL NORTE SRL"
        ' SelectedValue only finds an item whose value equals the one given, so each value is cast
        ' to its column's type. That is SMALLINT to Short here, and TINYINT to Byte for IVA
        ' condition, province and sale condition.
        alta.txtTipo_documento.SelectedValue = CShort(1)
        alta.txtNumero_documento.Text = "20111111112"
        alta.txtCondicion_iva.SelectedValue = CByte(1)
        alta.txtCalle.Text = "RUTA 12"
        alta.txtLocalidad.Text = "OBERA"
        alta.txtCP.Text = "3360"
        alta.txtCodigo_provincia.SelectedValue = CByte(14)
        alta.txtCondicion_venta.SelectedValue = CByte(2)
        ' Grabar runs while a timer with no action is active. Any message box it shows is closed
        ' and its caption kept instead of blocking the test.
        Using Atender(Of Form)(Nothing, mensajes)
            alta.cmdGrabar.PerformClick()
        End Using
        ' CANCELADO False is taken as "saved"; on failure the captured captions explain why.
        Assert.False(alta.CANCELADO, "not saved: " & String.Join(" / ", mensajes))
        alta.Dispose()
        ' Read back from the database by number 2, not from the form. This proves the row was
        ' written with the typed name and the province picked in its list.
        Assert.Equal("YERBATERA DEL NORTE SRL", oTABLA_PROVEEDORES.SELECT_NOMBRE(2))
        Assert.Equal(CShort(14), oTABLA_PROVEEDORES.SELECT_CODIGO_PROVINCIA(2))

        ' the supplier search: typing part of the name leaves only that supplier, and choosing it hands its number back
        Dim filas As Integer = -1
        ' The test expects Buscar to show frmBuscar_proveedor and wait on it. The action runs
        ' inside that wait: it types two words out of order and in lower case, counts the rows
        ' left and accepts. The count is taken there because the grid is gone once Buscar returns;
        ' filas stays -1 if the action never ran.
        Using Atender(Of frmBuscar_proveedor)(Sub(f)
                                                  f.txtBuscar.Text = "norte yerba"
                                                  filas = f.dg.Rows.Count
                                                  f.cmdAceptar.PerformClick()
                                              End Sub, mensajes)
            ' "norte yerba" must leave supplier 2 and drop ACOPIO DEL SUR SA. Accepting must make
            ' Buscar return 2 and leave 2 in NUMERO after the form is closed.
            Assert.Equal(2, oBuscar_proveedor.Buscar())
        End Using
        Assert.Equal(1, filas)
        Assert.Equal(2, oBuscar_proveedor.NUMERO)
    End Sub

    ''' <summary>
    ''' Each case gives one screen's table a single row whose text contains an asterisk, then types
    ''' that exact text into the screen's search box. A count of one means the asterisk in the
    ''' search did not lose the row.
    ''' </summary>
    <Theory>
    <InlineData("frmArchivos_chacras", "INSERT INTO TABLA_CHACRAS (REGISTRO_CUIT, NUMERO, NOMBRE) VALUES (@R, 1, 'LOTE 2*3')")>
    <InlineData("frmArchivos_cuentas_tesoreria", "INSERT INTO TABLA_CUENTAS_TESORERIA (REGISTRO_CUIT, CODIGO, DESCRIPCION, TIPO, TIPO_MONEDA) VALUES (@R, 1, 'LOTE 2*3', 1, 1)")>
    <InlineData("frmArchivos_cuadrilleros", "INSERT INTO TABLA_CUADRILLEROS (REGISTRO_CUIT, NUMERO, NOMBRE) VALUES (@R, 1, 'LOTE 2*3')")>
    <InlineData("frmArchivos_familias", "INSERT INTO TABLA_FAMILIAS_ITEMS (REGISTRO_CUIT, CODIGO, DESCRIPCION) VALUES (@R, 1, 'LOTE 2*3')")>
    Public Sub A_search_text_with_an_asterisk_finds_its_row_on_the_screen(pantalla As String, alta As String)
        Using cajero As New PointOfSaleTests.Cajero()
            PointOfSaleTests.Estacion("GTMF", cajero)
            PointOfSaleTests.Ejecutar(alta)
            ' The screen type is looked up by simple name in the assembly that holds
            ' frmArchivos_chacras, so each case must name a form in the GALBERIX namespace. An
            ' unknown name makes GetType return Nothing and CreateInstance throw.
            Using f = DirectCast(Activator.CreateInstance(GetType(GALBERIX.frmArchivos_chacras).Assembly.GetType("GALBERIX." & pantalla)), Form)
                f.Show()
                Application.DoEvents()
                ' Find with True also searches nested containers; Single fails the test unless
                ' exactly one control has that name.
                f.Controls.Find("txtBuscar", True).Single().Text = "LOTE 2*3"
                Assert.Equal(1, DirectCast(f.Controls.Find("dg", True).Single(), DataGridView).Rows.Count)
            End Using
        End Using
        ' Leaves the shared licence expiry at Date.MinValue for the next test, whatever the steps
        ' above set it to.
        oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE = Date.MinValue
    End Sub

    <Fact>
    Public Sub F12_saves_the_final_consumer_price_list_just_ticked()
        Using cajero As New PointOfSaleTests.Cajero()
            PointOfSaleTests.Estacion("GTMF", cajero)
            PointOfSaleTests.Ejecutar("INSERT INTO TABLA_LISTAS_PRECIOS (REGISTRO_CUIT, CODIGO, DESCRIPCION) VALUES (@R, 1, 'LISTA 1'), (@R, 2, 'LISTA 2')")
            Using f As New GALBERIX.frmArchivos_cajas_listas_consumidores_finales()
                f.Show()
                Application.DoEvents()
                ' Row 0 is taken as LISTA 1. The cell is made current and put into edit mode, so
                ' that setting the editing value works like ticking the box.
                f.dg.CurrentCell = f.dg.Rows(0).Cells(f.Column2.Index)
                f.dg.BeginEdit(False)
                CType(f.dg.CurrentCell, IDataGridViewEditingCell).EditingCellFormattedValue = True
                ' The cell is marked changed but not committed, so F12 has to save a tick that is
                ' still only in the editor.
                f.dg.NotifyCurrentCellDirty(True)
                PointOfSaleTests.Tecla(f, Keys.F12)
            End Using
            Assert.True(oTABLA_LISTAS_PRECIOS_CONSUMIDOR_FINAL.EXISTE(1))
        End Using
        oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE = Date.MinValue
    End Sub

    <Fact>
    Public Sub A_cancelled_supplier_search_returns_zero()
        ' Cancel is clicked inside Buscar's wait; a cancelled search must return 0 rather than a
        ' supplier number.
        Using Atender(Of frmBuscar_proveedor)(Sub(f) f.cmdCancelar.PerformClick(), New List(Of String))
            Assert.Equal(0, oBuscar_proveedor.Buscar())
        End Using
    End Sub

    <Fact>
    Public Sub Editing_a_raw_material_crew_cost_needs_the_right_to_modify_sales_items()
        Using cajero As New PointOfSaleTests.Cajero()
            PointOfSaleTests.Estacion("GTMF", cajero)
            ' Item HV gets a crew price, and MODIFICAR is switched off for the ITEMS DE VENTA
            ' module, so the Modificar click below must be refused.
            PointOfSaleTests.Ejecutar("INSERT INTO TABLA_ITEMS_VENTA (REGISTRO_CUIT, CODIGO, DESCRIPCION, ACTIVO) VALUES (@R, 'HV', 'HOJA VERDE', 1)",
                                      "INSERT INTO TABLA_ITEMS_VENTA_CUADRILLEROS (REGISTRO_CUIT, CODIGO, NUMERO_PROVEEDOR, NUMERO_CUADRILLERO, PRECIO) VALUES (@R, 'HV', 1, 1, 10)",
                                      "UPDATE SEGURIDAD_PERMISOS SET MODIFICAR = 0 WHERE MODULO = 'ITEMS DE VENTA'")
            Using f As New GALBERIX.frmArchivos_compras_materia_prima_cuadrilleros()
                f.PARAMETRO_CODIGO_MATERIA_PRIMA = "HV"
                f.Show()
                Application.DoEvents()
                f.ModificarToolStripButton.PerformClick()
            End Using
            ' the refusal of the permission check, as Nuevo and Borrar give it, and no edit dialog
            Assert.Contains(cajero.Mensajes, Function(m) m.EndsWith("SEGURIDAD > GESTION"))
            Assert.DoesNotContain("frmArchivos_compras_materia_prima_cuadrilleros_grabar", cajero.Vistos)
        End Using
        oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE = Date.MinValue
    End Sub

    <Fact>
    Public Sub Changing_an_item_code_shows_the_item_under_its_new_code()
        Using cajero As New PointOfSaleTests.Cajero()
            PointOfSaleTests.Estacion("GTMF", cajero)
            ' Two items, each priced on list 1; the action below renames whichever one is selected
            ' to GAS2.
            PointOfSaleTests.Ejecutar("INSERT INTO TABLA_LISTAS_PRECIOS (REGISTRO_CUIT, CODIGO, DESCRIPCION) VALUES (@R, 1, 'LISTA 1')",
                                      "INSERT INTO TABLA_ITEMS_VENTA (REGISTRO_CUIT, CODIGO, DESCRIPCION, ACTIVO) VALUES (@R, 'ALF', 'ALFAJOR', 1), (@R, 'GAS', 'GASEOSA', 1)",
                                      "INSERT INTO TABLA_ITEMS_VENTA_PRECIOS (REGISTRO_CUIT, CODIGO, CODIGO_LISTA_PRECIOS, PRECIO) VALUES (@R, 'ALF', 1, 100), (@R, 'GAS', 1, 50)")
            cajero.Acciones("frmHerramientasCambiarCodigoItem") =
                Sub(f)
                    Dim cambio = DirectCast(f, GALBERIX.frmHerramientasCambiarCodigoItem)
                    cambio.txtCodigo_nuevo.Text = "GAS2"
                    cambio.cmdAceptar.PerformClick()
                End Sub
            Using frm As New GALBERIX.frmArchivos_items_venta()
                frm.Show()
                Application.DoEvents()
                ' The grid is expected to list ALF before GAS, so row 1 is GAS. The assertion then
                ' needs the grid reloaded with the new code and ALF untouched.
                frm.dg.CurrentCell = frm.dg.Rows(1).Cells(frm.dgcCodigo.Index)
                frm.CambiarElCódigoToolStripMenuItem.PerformClick()
                Assert.Equal({"ALF", "GAS2"}, PointOfSaleTests.Celdas(frm.dg, "CODIGO"))
            End Using
        End Using
        oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE = Date.MinValue
    End Sub

    <Fact>
    Public Sub The_item_search_keeps_only_the_price_update_type_picked()
        Using cajero As New PointOfSaleTests.Cajero()
            PointOfSaleTests.Estacion("GTMF", cajero)
            ' GAS has price update type 1 and ALF type 2 on list 1, so picking type 2 must leave
            ' only ALF.
            PointOfSaleTests.Ejecutar("INSERT INTO TABLA_LISTAS_PRECIOS (REGISTRO_CUIT, CODIGO, DESCRIPCION) VALUES (@R, 1, 'LISTA 1')",
                                      "INSERT INTO TABLA_ITEMS_VENTA (REGISTRO_CUIT, CODIGO, DESCRIPCION, ACTIVO, PRECIO_COSTO) VALUES (@R, 'GAS', 'GASEOSA', 1, 0), (@R, 'ALF', 'ALFAJOR', 1, 0)",
                                      "INSERT INTO TABLA_ITEMS_VENTA_PRECIOS (REGISTRO_CUIT, CODIGO, CODIGO_LISTA_PRECIOS, PRECIO, TIPO_ACTUALIZACION_PRECIO) VALUES (@R, 'GAS', 1, 50, 1), (@R, 'ALF', 1, 100, 2)")
            cajero.Acciones("frmBuscar_items_venta_con_precio1") =
                Sub(f)
                    Dim buscar = DirectCast(f, GALBERIX.frmBuscar_items_venta_con_precio1)
                    ' The combo's rows are searched for TIPO 2, skipping rows whose TIPO is null.
                    ' FindIndex gives -1 when none matches, which would leave nothing selected.
                    buscar.txtTipo_actualizacion_precio.SelectedIndex = buscar.txtTipo_actualizacion_precio.Items.Cast(Of DataRowView)().ToList().FindIndex(Function(r) Not IsDBNull(r("TIPO")) AndAlso CInt(r("TIPO")) = 2)
                    buscar.cmdAceptar.PerformClick()
                End Sub
            Using frm As New GALBERIX.frmArchivos_items_venta()
                frm.Show()
                Application.DoEvents()
                frm.BuscarToolStripButton.PerformClick()
                Assert.Equal({"ALF"}, PointOfSaleTests.Celdas(frm.dg, "CODIGO"))
            End Using
            ' The price update screen takes the same search.
            Using frm As New GALBERIX.frmArchivos_ventas_actualizacion_precios()
                frm.Show()
                Application.DoEvents()
                frm.BuscarParametrosDeItemToolStripMenuItem.PerformClick()
                ' Empty codes are dropped because the price update grid can hold rows with an
                ' empty CODIGO besides the item rows.
                Assert.Equal({"ALF"}, PointOfSaleTests.Celdas(frm.dg, "CODIGO").Where(Function(c) c <> "").ToArray())
            End Using
        End Using
        oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE = Date.MinValue
    End Sub

    <Fact>
    Public Sub A_carrier_saved_on_its_screen_is_stored()
        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Dim trs = cn.BeginTransaction()
            ' The constructor does not make the carrier table, so this test creates it in its own
            ' database before opening the screen.
            oTABLA_TRANSPORTISTAS.CREATE(trs)
            trs.Commit()
        End Using
        Dim mensajes As New List(Of String)
        Using alta As New frmArchivos_transportistas_grabar
            ' The number is set before Show, and the saved carrier is read back under that number,
            ' 1.
            alta.txtNumero.Text = "1"
            alta.Show()
            Application.DoEvents()
            alta.txtNombre.Text = "FLETES DEL ALTO"
            alta.txtCUIT.Text = "20111111112"
            alta.txtTipo_condicion_iva.SelectedValue = CByte(1)
            alta.txtCodigo_provincia.SelectedValue = CByte(14)
            Using Atender(Of Form)(Nothing, mensajes)
                alta.cmdGrabar.PerformClick()
            End Using
            Assert.False(alta.CANCELADO, "not saved: " & String.Join(" / ", mensajes))
        End Using
        Assert.Equal("FLETES DEL ALTO", oTABLA_TRANSPORTISTAS.SELECT_NOMBRE(1))
    End Sub

    <Fact>
    Public Sub The_purchase_order_search_looks_the_supplier_up_among_suppliers()
        Using cajero As New PointOfSaleTests.Cajero()
            ' The purchase order search opens the supplier search. "acopio" leaves only the
            ' constructor's supplier 1, and accepting must fill both its number and its name on
            ' the order search.
            cajero.Acciones("frmBuscar_proveedor") =
                Sub(f)
                    Dim buscar = DirectCast(f, frmBuscar_proveedor)
                    buscar.txtBuscar.Text = "acopio"
                    buscar.cmdAceptar.PerformClick()
                End Sub
            Using f As New frmBuscar_compras_ordenes_compra1
                f.Show()
                Application.DoEvents()
                f.cmdBuscarProveedor.PerformClick()
                Assert.Equal("1", f.txtNumero_proveedor.Text)
                Assert.Equal("ACOPIO DEL SUR SA", f.txtNombre_proveedor.Text)
            End Using
        End Using
    End Sub
End Class
