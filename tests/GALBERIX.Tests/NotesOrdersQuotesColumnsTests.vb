' Seeds rows with direct SQL, opens each sales screen the way its caller would, and checks what
' the bound grid columns show. Celda finds a column by its DataPropertyName, and Tipo reads the
' expected text from the code tables rather than fixing it in the test. Most tests start from the
' seller and invoice that VendedorYFactura writes. The constructor prepares the station through
' PointOfSaleTests.Estacion and then empties the Cajero's lists. Dialogs are answered through
' Cajero.Acciones, keyed by form name, and each action is registered before the click that opens
' its form. Sharing the mDB collection keeps these tests from running in parallel with the other
' classes in that collection.
Imports Fenix_Datos_GT
Imports Xunit
Imports ZenlaNix

' The delivery notes', orders' and quotes' lists and the notes' invoice-imputation dialogs, on a
' database created by frmBase_datos_crear on the SQL Server stand-in: each test enters its rows and
' opens the screen as the menu or its caller does, then reads the grid's columns.
<Collection("mDB")>
Public Class NotesOrdersQuotesColumnsTests
    Implements IDisposable

    ''' <summary>
    ''' Collects the messages shown (Mensajes) and the forms seen (Vistos), and runs the action
    ''' registered in Acciones when a form of that name appears; it is disposed with the test class.
    ''' </summary>
    Private ReadOnly cajero As New PointOfSaleTests.Cajero()
    ''' <summary>
    ''' Today's date as a quoted yyyyMMdd literal, a form T-SQL reads as a date in any session
    ''' language, so every inserted row is dated today.
    ''' </summary>
    Private ReadOnly hoy As String = "'" & Format(Date.Today, "yyyyMMdd") & "'"

    Public Sub New()
        ' Local 1 is the NUMERO_LOCAL of every row these tests insert and every screen parameter
        ' they pass.
        mDB.P_NUMERO_LOCAL = 1
        PointOfSaleTests.Estacion("GTNOQ", cajero)
        ' Set after Estacion, so this value is the one in force when the screens open.
        oConfiguracionLocal.INTERFAZ_MDI = False
        ' Emptied after Estacion, so anything shown while the station was being set up is not
        ' counted, for example by the two-message assertion in the order-number test.
        cajero.Mensajes.Clear()
        cajero.Vistos.Clear()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        cajero.Dispose()
        ' Resets the licence's variable expiry to Date.MinValue so a value set during this test
        ' doesn't carry into the next test of the collection.
        oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE = Date.MinValue
    End Sub

    ''' <summary>The description a code table gives to a code.</summary>
    Private Shared Function Tipo(tabla As String, codigo As Integer, Optional columna As String = "DESCRIPCION", Optional clave As String = "TIPO") As String
        ' The table and column names are concatenated into the statement and only the code is a
        ' parameter. For example, Tipo("TIPOS_PROVINCIA", 914, "NOMBRE", "CODIGO") reads NOMBRE
        ' where CODIGO = 914.
        Dim dt = PointOfSaleTests.Leer("SELECT " & columna & " FROM " & tabla & " WHERE " & clave & " = @P0", codigo)
        ' Exactly one row is required, so a missing or duplicated code fails here instead of
        ' yielding some arbitrary text.
        Assert.Equal(1, dt.Rows.Count)
        Return dt.Rows(0)(0).ToString()
    End Function

    ''' <summary>What a row of the grid shows in the column bound to that name.</summary>
    Private Shared Function Celda(dg As DataGridView, fila As Integer, nombre As String) As String
        ' The column is matched by the field it binds to, not by its designer name. Single fails
        ' if no column, or more than one, binds to that field.
        Dim columna = dg.Columns.Cast(Of DataGridViewColumn)().Single(Function(c) c.DataPropertyName = nombre)
        ' FormattedValue is the text as displayed, with dates and numbers already formatted. A
        ' Nothing value becomes "", so an unset cell compares equal to an empty expectation.
        Return If(dg.Rows(fila).Cells(columna.Index).FormattedValue, "").ToString()
    End Function

    ''' <summary>Seller 7 ANA and invoice A 00003-00000045 of today (local 1, register 1) with line 1 of 5 GAS.</summary>
    Private Sub VendedorYFactura(Optional registro_presupuesto As String = "NULL")
        ' Invoice register 1 has letter A and numbers 3 and 45, which the lists show as
        ' 00003-00000045 or A 00003-00000045. REGISTRO_PRESUPUESTO is spliced in as raw SQL: the
        ' default NULL leaves the invoice unlinked, and "1" ties it to quote register 1.
        PointOfSaleTests.Ejecutar("INSERT INTO TABLA_VENDEDORES (REGISTRO_CUIT, NUMERO, NOMBRE, ACTIVO) VALUES (@R, 7, 'ANA', 1)",
                 "INSERT INTO VENTAS_FACTURAS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, FECHA, TIPO_COMPROBANTE, LETRA, NUMERO1, NUMERO2, NUMERO_CLIENTE, NOMBRE, IMPORTE_TOTAL, ANULADO, REGISTRO_PRESUPUESTO) " &
                 "VALUES (@R, 1, 1, " & hoy & ", 1, 'A', 3, 45, 12, 'MOLINO SA', 100, 0, " & registro_presupuesto & ")",
                 "INSERT INTO VENTAS_FACTURAS_ITEMS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON, CODIGO, DESCRIPCION, CANTIDAD, TIPO_UNIDAD_MEDIDA, UNIDAD_MEDIDA, CANTIDAD_REMITIDO, CANTIDAD_ANULADO) " &
                 "VALUES (@R, 1, 1, 1, 'GAS', 'GASEOSA', 5, 7, 'UN', 0, 0)")
    End Sub

    <Fact>
    Public Sub Remitos_muestra_sus_hojas_y_las_descripciones_de_sus_codigos_y_su_listado_escribe_el_Excel()
        VendedorYFactura()
        ' Lookup rows for the codes the notes carry: carrier 3, warehouse 2, establishment 4 and
        ' business unit 5, whose names the grid must resolve.
        PointOfSaleTests.Ejecutar("INSERT INTO TABLA_TRANSPORTISTAS (REGISTRO_CUIT, NUMERO, NOMBRE) VALUES (@R, 3, 'EXPRESO SUR')",
                 "INSERT INTO TABLA_ALMACENES (REGISTRO_CUIT, NUMERO, DESCRIPCION) VALUES (@R, 2, 'DEPOSITO CENTRAL')",
                 "INSERT INTO TABLA_ESTABLECIMIENTOS (NUMERO, DESCRIPCION) VALUES (4, 'CHACRA NORTE')",
                 "INSERT INTO TABLA_UNIDADES_NEGOCIO (REGISTRO_CUIT, NUMERO, DESCRIPCION) VALUES (@R, 5, 'YERBA')")
        ' a note printed on two sheets: one row a sheet, both pointing at the first
        For Each hoja In {1, 2}
            PointOfSaleTests.Ejecutar("INSERT INTO VENTAS_REMITOS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, TIPO_FORMA_EMISION, FECHA, LETRA, NUMERO1, NUMERO2, TIPO_DESTINATARIO, NUMERO_CLIENTE, CONDICION_IVA, TIPO_DOCUMENTO, NOMBRE, " &
                     "CODIGO_PROVINCIA, NUMERO_TRANSPORTISTA, CONDICION_VENTA, NUMERO_VENDEDOR, TIPO_CONTROL_FACTURACION, NUMERO_ALMACEN, HOJA, REGISTRO_PRIMER_EJEMPLAR, NUMERO_UNIDAD_NEGOCIO, NUMERO_ESTABLECIMIENTO, ANULADO) " &
                     "VALUES (@R, 1, " & hoja & ", 1, " & hoy & ", 'R', 2, " & 344 + hoja & ", 1, 12, 1, 1, 'MOLINO SA', 914, 3, 2, 7, 1, 2, " & hoja & ", 1, 5, 4, 0)",
                     "INSERT INTO VENTAS_REMITOS_FACTURAS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON, NUMERO_LOCAL_FACTURA, REGISTRO_FACTURA, RENGLON_FACTURA, CANTIDAD) VALUES (@R, 1, " & hoja & ", 1, 1, 1, 1, 5)")
        Next
        Using frm As New GALBERIX.frmMovimientos_ventas_remitos()
            frm.Show()
            ' Both sheets stay in the list as separate rows, and each one reports 2 in HOJAS.
            Assert.Equal(2, frm.dg.Rows.Count)
            For fila = 0 To 1
                Assert.Equal("2", Celda(frm.dg, fila, "HOJAS"))
            Next
            ' The expected descriptions come from the code tables the database was created with,
            ' so the test holds whatever text those tables carry.
            Assert.Equal(Tipo("TIPOS_DESTINATARIO_REMITO", 1), Celda(frm.dg, 0, "DESCRIPCION_TIPO_DESTINATARIO"))
            Assert.Equal(Tipo("TIPOS_DOCUMENTO", 1), Celda(frm.dg, 0, "DESCRIPCION_TIPO_DOCUMENTO"))
            Assert.Equal(Tipo("TIPOS_CONDICION_IVA_CLIENTES", 1), Celda(frm.dg, 0, "DESCRIPCION_CONDICION_IVA"))
            Assert.Equal(Tipo("TIPOS_CONDICION_VENTA", 2), Celda(frm.dg, 0, "DESCRIPCION_CONDICION_VENTA"))
            ' Provinces are keyed by CODIGO and described in NOMBRE, unlike the other code tables,
            ' which use TIPO and DESCRIPCION.
            Assert.Equal(Tipo("TIPOS_PROVINCIA", 914, "NOMBRE", "CODIGO"), Celda(frm.dg, 0, "NOMBRE_PROVINCIA"))
            Assert.Equal(Tipo("TIPOS_CONTROL_FACTURACION_REMITO", 1), Celda(frm.dg, 0, "DESCRIPCION_TIPO_CONTROL_FACTURACION"))
            Assert.Equal(Tipo("TIPOS_FORMA_EMISION_REMITOS", 1), Celda(frm.dg, 0, "DESCRIPCION_TIPO_FORMA_EMISION"))
            Assert.Equal("EXPRESO SUR", Celda(frm.dg, 0, "NOMBRE_TRANSPORTISTA"))
            Assert.Equal("ANA", Celda(frm.dg, 0, "NOMBRE_VENDEDOR"))
            Assert.Equal("DEPOSITO CENTRAL", Celda(frm.dg, 0, "DESCRIPCION_ALMACEN"))
            Assert.Equal("CHACRA NORTE", Celda(frm.dg, 0, "DESCRIPCION_ESTABLECIMIENTO"))
            Assert.Equal("YERBA", Celda(frm.dg, 0, "DESCRIPCION_UNIDAD_NEGOCIO"))
            ' On the notes' list the invoice number appears without its letter, whereas the orders
            ' and quotes show A 00003-00000045.
            Assert.Equal("00003-00000045", Celda(frm.dg, 0, "NUMEROS_FACTURAS"))
        End Using

        ' Listados > Ventas > Remitos, Excel without grouping, saved where the user points the dialog
        Dim archivo = IO.Path.Combine(IO.Path.GetTempPath(), "remitos-" & Guid.NewGuid().ToString("N") & ".xlsx")
        ' Whichever DialogForm opens during the click is answered by saving to archivo. The GUID
        ' in the name keeps each run's file apart.
        cajero.Acciones("DialogForm") = Sub(f) DataMembersColumnsTests.GuardarComo(f, archivo)
        Using frm As New GALBERIX.frmListados_movimientos_ventas_remitos()
            frm.Show()
            ' From and to today, the date of the notes inserted above.
            frm.txtFecha_desde.Text = Date.Today.ToShortDateString()
            frm.txtFecha_hasta.Text = Date.Today.ToShortDateString()
            Try
                frm.ExcelToolStripButton.PerformClick()
            Catch ex As ComponentModel.Win32Exception
                ' the workbook written is then opened with the desktop's program for it, which this station lacks
            End Try
        End Using
        ' No message may appear while listing. Vistos is put in the failure text to show which
        ' forms opened instead of the save dialog.
        Assert.Empty(cajero.Mensajes)
        Assert.True(IO.File.Exists(archivo), String.Join(", ", cajero.Vistos))
    End Sub

    <Fact>
    Public Sub Pedidos_muestra_local_de_reparto_factura_reparto_y_descripciones()
        VendedorYFactura()
        PointOfSaleTests.Ejecutar("INSERT INTO DM_TABLA_LOCALES_REPARTO (REGISTRO_CUIT, NUMERO_CLIENTE, NUMERO, DESCRIPCION) VALUES (@R, 12, 1, 'SUCURSAL CENTRO')",
                 "INSERT INTO VENTAS_PEDIDOS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, FECHA, NUMERO1, NUMERO2, NUMERO_CLIENTE, CONDICION_IVA, TIPO_DOCUMENTO, NOMBRE, CODIGO_PROVINCIA, CONDICION_VENTA, " &
                 "IMPORTE_TOTAL, NUMERO_VENDEDOR, MAIL, FECHA_MAIL, NUMERO_LOCAL_REPARTO, ANULADO) VALUES (@R, 1, 1, " & hoy & ", 9, 1, 12, 1, 1, 'MOLINO SA', 914, 2, 100, 7, 'compras@molino.com', '20260310', 1, 0)",
                 "INSERT INTO VENTAS_FACTURAS_PEDIDOS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON, NUMERO_LOCAL_PEDIDO, REGISTRO_PEDIDO, RENGLON_PEDIDO, CANTIDAD) VALUES (@R, 1, 1, 1, 1, 1, 1, 5)",
                 "INSERT INTO DM_REPARTOS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, FECHA, ESTADO) VALUES (@R, 1, 8, '20260311', 0)",
                 "INSERT INTO DM_REPARTOS_PEDIDOS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, NUMERO_LOCAL_PEDIDO, REGISTRO_PEDIDO, ORDEN, ENTREGADO) VALUES (@R, 1, 8, 1, 1, 1, 0)")
        Using frm As New GALBERIX.frmMovimientos_ventas_pedidos()
            frm.Show()
            Assert.Equal(1, frm.dg.Rows.Count)
            Assert.Equal("SUCURSAL CENTRO", Celda(frm.dg, 0, "DESCRIPCION_LOCAL_REPARTO"))
            ' The orders' list shows the invoice number with its letter.
            Assert.Equal("A 00003-00000045", Celda(frm.dg, 0, "NUMERO_FACTURA"))
            ' Both sides use the current culture's short date, as the grid formats FE_FECHA_MAIL.
            Assert.Equal(New Date(2026, 3, 10).ToString("d"), Celda(frm.dg, 0, "FE_FECHA_MAIL"))
            Assert.Equal("ANA", Celda(frm.dg, 0, "NOMBRE_VENDEDOR"))
            Assert.Equal("8", Celda(frm.dg, 0, "NUMERO_REPARTO"))
            ' StartsWith leaves room for a time part after the run's short date.
            Assert.StartsWith(New Date(2026, 3, 11).ToString("d"), Celda(frm.dg, 0, "FECHA_REPARTO"))
            ' As on the notes' list, the expected descriptions are read from the code tables.
            Assert.Equal(Tipo("TIPOS_DOCUMENTO", 1), Celda(frm.dg, 0, "DESCRIPCION_TIPO_DOCUMENTO"))
            Assert.Equal(Tipo("TIPOS_CONDICION_IVA_CLIENTES", 1), Celda(frm.dg, 0, "DESCRIPCION_CONDICION_IVA"))
            Assert.Equal(Tipo("TIPOS_CONDICION_VENTA", 2), Celda(frm.dg, 0, "DESCRIPCION_CONDICION_VENTA"))
            Assert.Equal(Tipo("TIPOS_PROVINCIA", 914, "NOMBRE", "CODIGO"), Celda(frm.dg, 0, "NOMBRE_PROVINCIA"))
            ' the search box filters on the number and the customer
            frm.txtBuscar.Text = "00009-00000001 MOLINO"
            ' A search text holding the order's formatted number 00009-00000001 (point 9, number
            ' 1) and a word of the customer's name keeps the row; a text matching neither empties
            ' the grid.
            Assert.Equal(1, frm.dg.Rows.Count)
            frm.txtBuscar.Text = "OTRO"
            Assert.Equal(0, frm.dg.Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub Presupuestos_muestra_su_factura_y_descripciones_y_facturacion_de_presupuestos_los_pendientes()
        ' The invoice points at quote register 1, so only register 2 is still to be invoiced.
        VendedorYFactura(registro_presupuesto:="1")
        For Each registro In {1, 2}
            ' Quotes 9-1 and 9-2, with registers matching their numbers, both dated today.
            PointOfSaleTests.Ejecutar("INSERT INTO VENTAS_PRESUPUESTOS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, FECHA, NUMERO1, NUMERO2, NUMERO_CLIENTE, CONDICION_IVA, TIPO_DOCUMENTO, NOMBRE, CODIGO_PROVINCIA, CONDICION_VENTA, " &
                     "IMPORTE_TOTAL, NUMERO_VENDEDOR, FECHA_MAIL, ANULADO) VALUES (@R, 1, " & registro & ", " & hoy & ", 9, " & registro & ", 12, 1, 1, 'MOLINO SA', 914, 2, 100, 7, '20260310', 0)")
        Next
        Using frm As New GALBERIX.frmMovimientos_ventas_presupuestos()
            frm.Show()
            Assert.Equal(2, frm.dg.Rows.Count)
            ' Row 0 is register 1, which shows the invoice pointing at it; register 2 has no
            ' invoice and shows "".
            Assert.Equal({"A 00003-00000045", ""}, {Celda(frm.dg, 0, "NUMERO_FACTURA"), Celda(frm.dg, 1, "NUMERO_FACTURA")})
            Assert.Equal(New Date(2026, 3, 10).ToString("d"), Celda(frm.dg, 0, "FE_FECHA_MAIL"))
            Assert.Equal("ANA", Celda(frm.dg, 0, "NOMBRE_VENDEDOR"))
            Assert.Equal(Tipo("TIPOS_DOCUMENTO", 1), Celda(frm.dg, 0, "DESCRIPCION_TIPO_DOCUMENTO"))
            Assert.Equal(Tipo("TIPOS_CONDICION_IVA_CLIENTES", 1), Celda(frm.dg, 0, "DESCRIPCION_CONDICION_IVA"))
            Assert.Equal(Tipo("TIPOS_CONDICION_VENTA", 2), Celda(frm.dg, 0, "DESCRIPCION_CONDICION_VENTA"))
            Assert.Equal(Tipo("TIPOS_PROVINCIA", 914, "NOMBRE", "CODIGO"), Celda(frm.dg, 0, "NOMBRE_PROVINCIA"))
            ' Searching quote 9-2's formatted number keeps one row.
            frm.txtBuscar.Text = "00009-00000002"
            Assert.Equal(1, frm.dg.Rows.Count)
        End Using
        ' the quotes still to invoice sit on the central database, which for this station is its own
        oDBCentral.ParametrosConexionBaseDatosCentral(oConfiguracionLocal.SERVIDOR_SQLSERVER, oConfiguracionLocal.INSTANCIA_SQLSERVER, oConfiguracionLocal.LOGIN_NAME_SQLSERVER, oConfiguracionLocal.PASSWORD_SQLSERVER, oConfiguracionLocal.NOMBRE_BASE_DATOS)
        ' The list of quotes still to invoice, read through the central connection set just above.
        Using frm As New GALBERIX.frmMovimientos_ventas_facturacion_de_presupuestos()
            frm.Show()
            ' Runs the work posted while the screen opened before the grid is read.
            Application.DoEvents()
            ' Quote register 1 already has its invoice and drops out, which leaves register 2
            ' alone.
            Assert.Equal(1, frm.dg.Rows.Count)
            Assert.Equal("", Celda(frm.dg, 0, "NUMERO_FACTURA"))
            Assert.Equal("ANA", Celda(frm.dg, 0, "NOMBRE_VENDEDOR"))
            Assert.Equal(Tipo("TIPOS_DOCUMENTO", 1), Celda(frm.dg, 0, "DESCRIPCION_TIPO_DOCUMENTO"))
            Assert.Equal(Tipo("TIPOS_CONDICION_VENTA", 2), Celda(frm.dg, 0, "DESCRIPCION_CONDICION_VENTA"))
            frm.txtBuscar.Text = "MOLINO"
            Assert.Equal(1, frm.dg.Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub Imputar_facturas_modifica_la_cantidad_del_renglon_elegido_y_rectificar_borra_su_imputacion()
        VendedorYFactura()
        ' the note's invoice lines as the note's screen hands them to the imputation dialog
        Dim remito As New DataSetVENTAS_REMITOS()
        Dim imputacion = remito.VENTAS_REMITOS_FACTURAS.NewVENTAS_REMITOS_FACTURASRow()
        imputacion.RENGLON = 1
        imputacion.NUMERO_LOCAL_FACTURA = 1
        imputacion.REGISTRO_FACTURA = 1
        imputacion.RENGLON_FACTURA = 1
        imputacion.CANTIDAD = 5D
        remito.VENTAS_REMITOS_FACTURAS.AddVENTAS_REMITOS_FACTURASRow(imputacion)
        ' Registered before ModificarToolStripButton1 is clicked: when the quantity dialog
        ' appears, it enters 3 and accepts.
        cajero.Acciones("frmMovimientos_ventas_remitos_dialogo_imputar_facturas_modificar") =
            Sub(f)
                Dim cantidad = CType(f, GALBERIX.frmMovimientos_ventas_remitos_dialogo_imputar_facturas_modificar)
                cantidad.txtCantidad.Text = "3"
                cantidad.cmdAceptar.PerformClick()
            End Sub
        Using frm As New GALBERIX.frmMovimientos_ventas_remitos_dialogo_imputar_facturas()
            ' The dialog works on the table handed in, and the customer number 12 matches the
            ' invoice's customer.
            frm.PARAMETRO_DATATABLE_VENTAS_REMITOS_FACTURAS = remito.VENTAS_REMITOS_FACTURAS
            frm.PARAMETRO_NUMERO_CLIENTE = 12
            frm.Show()
            Application.DoEvents()
            Assert.Equal("GAS", Celda(frm.dg, 0, "CODIGO"))
            ' Row 0 is made current because it is the row the modify button acts on.
            frm.dg.CurrentCell = frm.dg.Rows(0).Cells(frm.dgcCodigo.Index)
            frm.ModificarToolStripButton1.PerformClick()
            ' The quantity in IMPUTACIONES_FACTURAS changes from 5 to 3.
            Assert.Equal(3D, frm.IMPUTACIONES_FACTURAS(0).CANTIDAD)
        End Using

        ' the note saved with that line linked to the invoice's line, opened as Rectificar imputación opens it
        PointOfSaleTests.Ejecutar("INSERT INTO TABLA_ITEMS_VENTA (REGISTRO_CUIT, CODIGO, DESCRIPCION, TIPO_UNIDAD_MEDIDA, UNIDAD_MEDIDA, ITEM_VENTA, ACTIVO) VALUES (@R, 'GAS', 'GASEOSA', 7, 'UN', 1, 1)",
                 "INSERT INTO VENTAS_REMITOS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, TIPO_REMITO, FECHA, LETRA, NUMERO1, NUMERO2, TIPO_DESTINATARIO, NUMERO_CLIENTE, NOMBRE, ANULADO) VALUES (@R, 1, 1, 1, " & hoy & ", 'R', 2, 345, 1, 12, 'MOLINO SA', 0)",
                 "INSERT INTO VENTAS_REMITOS_ITEMS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON, CODIGO, DESCRIPCION, CANTIDAD, CANTIDAD_FACTURADO, CANTIDAD_RECHAZADO, TIPO_UNIDAD_MEDIDA, UNIDAD_MEDIDA) VALUES (@R, 1, 1, 1, 'GAS', 'GASEOSA', 5, 5, 0, 7, 'UN')",
                 "INSERT INTO VENTAS_REMITOS_FACTURAS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON, NUMERO_LOCAL_FACTURA, REGISTRO_FACTURA, RENGLON_FACTURA, CANTIDAD) VALUES (@R, 1, 1, 1, 1, 1, 1, 5)")
        ' Note register 1 is written with its line fully invoiced (5 of 5) and its imputation of 5
        ' saved, and the screen opens on that note.
        Using frm As New GALBERIX.frmMovimientos_ventas_remitos_rectificar_imputacion_facturas()
            frm.PARAMETRO_NUMERO_LOCAL = 1
            frm.PARAMETRO_REGISTRO = 1
            frm.Show()
            ' the user enters the note's line to see the invoice lines it delivers (Mono's grid raises no RowEnter for the first row on its own)
            frm.dg1.CurrentCell = frm.dg1.Rows(0).Cells(frm.dgcCodigo.Index)
            ' OnRowEnter is protected, so it is invoked by reflection for row 0 and column
            ' dgcCodigo. That fills dg2 with the invoice lines the note line delivers.
            GetType(DataGridView).GetMethod("OnRowEnter", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm.dg1, {New DataGridViewCellEventArgs(frm.dgcCodigo.Index, 0)})
            ' The letter, customer number and name come from the invoice VendedorYFactura wrote.
            Assert.Equal({"A", "12", "MOLINO SA"}, {Celda(frm.dg2, 0, "LETRA"), Celda(frm.dg2, 0, "NUMERO_CLIENTE"), Celda(frm.dg2, 0, "NOMBRE")})
            ' Making the first invoice row current selects the imputation that Borrar deletes.
            frm.dg2.CurrentCell = frm.dg2.Rows(0).Cells(frm.dgcFecha.Index)
            frm.BorrarToolStripButton.PerformClick()
        End Using
        ' Checked in the database itself: the note's only imputation row is gone.
        Assert.Equal(0, PointOfSaleTests.Leer("SELECT * FROM VENTAS_REMITOS_FACTURAS WHERE REGISTRO_CUIT = @R").Rows.Count)
    End Sub

    <Fact>
    Public Sub Modificar_numero_de_pedido_avisa_el_numero_de_otro_pedido_del_mismo_local()
        ' orders 9-1 and 9-5 of local 1; the first is given the second's number
        For Each registro In {1, 2}
            ' NUMERO2 is 4 * registro - 3, so register 1 is 9-1 and register 2 is 9-5.
            PointOfSaleTests.Ejecutar("INSERT INTO VENTAS_PEDIDOS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, FECHA, NUMERO1, NUMERO2, NOMBRE, ANULADO) VALUES (@R, 1, " & registro & ", " & hoy & ", 9, " & 4 * registro - 3 & ", 'MOLINO SA', 0)")
        Next
        Using frm As New GALBERIX.frmMovimientos_ventas_pedidos_modificar_numero()
            frm.PARAMETRO_NUMERO_LOCAL = 1
            frm.PARAMETRO_REGISTRO = 1
            frm.Show()
            ' Asks to renumber register 1 as 9-5, the number register 2 already holds.
            frm.txtPunto_de_venta.Text = "9"
            frm.txtNumero_comprobante.Text = "5"
            frm.cmdAceptar.PerformClick()
        End Using
        ' the duplicate is asked about (Yes/No) before the number is saved (OK)
        Assert.Equal(2, cajero.Mensajes.Count)
        ' The first message is the one offering Yes and No, which comes before the confirmation.
        Assert.StartsWith("Yes No", cajero.Mensajes(0))
    End Sub

    ''' <summary>
    ''' A new order to a final consumer on its screen, list 1 at point of sale 9, with a 10 %
    ''' discount, and two of the code given entered in the scanner box at a price of 50 each.
    ''' </summary>
    Private Function PedidoEscaneado(codigo As String, tipo_porcentaje_iva As Integer) As GALBERIX.frmMovimientos_ventas_pedidos_grabar
        ' Price list 1; the item priced at 50 on that list, with the given VAT type in both the
        ' general and final-consumer columns and no other taxes; and point of sale 9.
        PointOfSaleTests.Ejecutar("INSERT INTO TABLA_LISTAS_PRECIOS (REGISTRO_CUIT, CODIGO, DESCRIPCION) VALUES (@R, 1, 'LISTA NORMAL')",
                 "INSERT INTO TABLA_ITEMS_VENTA (REGISTRO_CUIT, CODIGO, DESCRIPCION, TIPO_UNIDAD_MEDIDA, UNIDAD_MEDIDA, TIPO_PORCENTAJE_IVA, TIPO_PORCENTAJE_IVA_CF, PORCENTAJE_IMPUESTO_INTERNO, IMPUESTO_INTERNO_FIJO, IMPUESTO_ICLYGN, IMPUESTO_TH, ITEM_VENTA, ACTIVO) " &
                 "VALUES (@R, '" & codigo & "', 'ARTICULO', 7, 'UN', " & tipo_porcentaje_iva & ", " & tipo_porcentaje_iva & ", 0, 0, 0, 0, 1, 1)",
                 "INSERT INTO TABLA_ITEMS_VENTA_PRECIOS (REGISTRO_CUIT, CODIGO, CODIGO_LISTA_PRECIOS, PRECIO, TIPO_ACTUALIZACION_PRECIO) VALUES (@R, '" & codigo & "', 1, 50, 1)",
                 "INSERT INTO TABLA_PUNTOS_VENTA (REGISTRO_CUIT, NUMERO, NUMERO_UNIDAD_NEGOCIO, NUMERO_ESTABLECIMIENTO) VALUES (@R, 9, 1, 1)")
        ' Station settings in force before the screen is created: selling by scanner, and activity
        ' BLANCOS.
        oConfiguracionLocalEmpresa.VENDER_CON_ESCANER = True
        oConfiguracionLocalEmpresa.TIPO_ACTIVIDAD = TiposActividadENUM.BLANCOS
        GALBERIX.Module1.GLOBAL_CURRENT_PROCESS_ID = Process.GetCurrentProcess().Id
        ' The central connection points at this station's own database, as in the quotes test.
        oDBCentral.ParametrosConexionBaseDatosCentral(oConfiguracionLocal.SERVIDOR_SQLSERVER, oConfiguracionLocal.INSTANCIA_SQLSERVER, oConfiguracionLocal.LOGIN_NAME_SQLSERVER, oConfiguracionLocal.PASSWORD_SQLSERVER, oConfiguracionLocal.NOMBRE_BASE_DATOS)
        ' Not disposed here: the caller receives the open form and disposes it through its Using.
        Dim frm As New GALBERIX.frmMovimientos_ventas_pedidos_grabar()
        frm.PARAMETRO_PUNTO_VENTA = 9
        frm.PARAMETRO_CODIGO_LISTA_PRECIOS = 1
        ' Mono's grid opens its empty new row through the binding source (see DataMembersColumnsTests.PedidoEscaneado)
        frm.dg.AllowUserToAddRows = False
        frm.Show()
        ' A walk-in final consumer. The IVA condition and the price list are chosen by value
        ' through Elegir.
        frm.opCliente_eventual.Checked = True
        frm.txtNombre.Text = "CONSUMIDOR FINAL"
        Elegir(frm.txtTipo_condicion_iva, TiposCondicionIVAClientesENUM.CONSUMIDOR_FINAL)
        Elegir(frm.txtCodigo_lista_precios, 1)
        frm.txtPorcentaje_descuento.Text = "10"
        ' "*2" and then the code with a leading apostrophe, each ended with Enter as a scanner
        ' ends a reading; the summary above counts these as two of the item.
        For Each entrada In {"*2", "'" & codigo}
            frm.txtEscaner.Text = entrada
            PointOfSaleTests.Tecla(frm.txtEscaner, Keys.Enter)
        Next
        Return frm
    End Function

    <Fact>
    Public Sub Pedido_escaneado_muestra_el_precio_final_con_su_iva()
        ' IVA_21 on 50 net gives 50 × 1.21 = 60.5 as the final unit price in row 0.
        Using frm = PedidoEscaneado("GAS", TiposPorcentajeIvaENUM.IVA_21)
            ' 50 net at 21 %
            Assert.Equal(60.5D, Decimal.Parse(Celda(frm.dg, 0, "PRECIO_FINAL")))
        End Using
    End Sub

    <Fact>
    Public Sub Pedido_de_items_exentos_con_descuento_lo_resta_una_vez()
        ' An exempt item: 2 × 50 = 100, and the 10 % discount leaves 90. Taking the discount twice
        ' would give 81.
        Using frm = PedidoEscaneado("EXE", TiposPorcentajeIvaENUM.Exento)
            ' 2 x 50 exempt, less 10 %
            Assert.Equal(90D, Decimal.Parse(frm.txtImporte_total.Text))
        End Using
    End Sub

    ''' <summary>Selects the entry of a bound list whose value is the one given.</summary>
    Private Shared Sub Elegir(combo As ComboBox, valor As Integer)
        ' Steps through every entry because SelectedValue is only known once an entry is selected.
        ' Entries whose value is Nothing or DBNull are passed over.
        For i = 0 To combo.Items.Count - 1
            combo.SelectedIndex = i
            If combo.SelectedValue IsNot Nothing AndAlso combo.SelectedValue IsNot DBNull.Value AndAlso CInt(combo.SelectedValue) = valor Then Exit Sub
        Next
        ' No entry matched; the last entry is left selected and the exception names the combo and
        ' the value.
        Throw New ArgumentException(combo.Name & " has no " & valor)
    End Sub
End Class
