' Tests of the purchase settlement of weighbridge tickets (liquidación de compra, 006) against the SQL Server stand-in
' (127.0.0.1:1433): the settlement screens A and B pick a supplier's priced tickets through the ticket dialogs
' (frmMovimientos_compras_liquidacion_imputar_tiques1/2), add their net weight less waste (PESO_NETO2, as the
' weighbridge wrote it) into lines of one material and price, total price x quantity and VAT, and save the voucher with
' its tickets, whose weight then counts as invoiced. Forms are shown under Xvfb; their dialogs are answered by a timer.
Imports System.Data.SqlClient
Imports System.Globalization
Imports System.Threading
Imports Fenix_Datos_GT
Imports Xunit

''' <summary>
''' Tests of this collection run one at a time. They set shared mDB statics and the thread culture,
''' and a new instance, with its own database, is built for each test.
''' </summary>
<Collection("mDB")>
Public Class WeighbridgeSettlementTests
    Implements IDisposable

    ''' <summary>
    ''' Eight upper-case hex characters from a new GUID give each test instance a database of its
    ''' own. Vouchers and tickets saved by one test therefore never reach another.
    ''' </summary>
    Private ReadOnly base As String = "GT_LIQUIDACION_" & Guid.NewGuid().ToString("N").Substring(0, 8).ToUpperInvariant()
    Private Const SERVIDOR As String = "127.0.0.1,1433"
    ''' <summary>
    ''' The culture is captured before the constructor replaces it, so Dispose can restore what the
    ''' thread had.
    ''' </summary>
    Private ReadOnly cultura As CultureInfo = Thread.CurrentThread.CurrentCulture
    ''' <summary>
    ''' The refusal test reads dialog texts from this log, because Respondedor keeps only dialog
    ''' titles.
    ''' </summary>
    Private ReadOnly dialogos As String = IO.Path.Combine(IO.Path.GetTempPath(), "gt-liquidacion-" & Guid.NewGuid().ToString("N") & ".log")

    ''' <summary>Answers the modal dialog on top as a user would, one step a tick, after the tick has returned (a step may open another dialog).</summary>
    Private Class Respondedor
        Implements IDisposable
        ''' <summary>
        ''' Holds the title of each message box answered, in order. Tests join it into their failure
        ''' text.
        ''' </summary>
        Public ReadOnly Mensajes As New List(Of String)
        ''' <summary>
        ''' Typed into the due-date dialog. The A settlement test sets it so the saved FECHA_VENCE
        ''' can be checked.
        ''' </summary>
        Public FechaVence As String = "  /  /"
        ''' <summary>
        ''' One-shot flag. The first time the first ticket dialog appears, its Agregar button is
        ''' pressed. Every later appearance is accepted.
        ''' </summary>
        Public AgregarTiques As Boolean = True
        ''' <summary>
        ''' Set while a reply is queued, so ticks that come before it runs do not queue a second
        ''' reply to the same dialog.
        ''' </summary>
        Private pendiente As Boolean
        ''' <summary>
        ''' A Windows Forms timer ticks on the UI thread, so it keeps firing while a modal dialog
        ''' runs its own message loop.
        ''' </summary>
        Private WithEvents Reloj As New Windows.Forms.Timer With {.Interval = 100}

        Public Sub New()
            Reloj.Start()
        End Sub

        Private Sub Reloj_Tick(sender As Object, e As EventArgs) Handles Reloj.Tick
            If pendiente Then Exit Sub
            ' Of the visible modal forms, the last one in OpenForms is the most recently opened,
            ' which is the one on top.
            Dim f = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(x) x.Visible AndAlso x.Modal)
            If f Is Nothing Then Exit Sub
            pendiente = True
            ' BeginInvoke posts the reply instead of running it inside the tick. If a step opens
            ' another modal dialog, that dialog's loop then runs outside this handler, and later
            ' ticks can answer it.
            f.BeginInvoke(New MethodInvoker(Sub()
                                                pendiente = False
                                                Responder(f)
                                            End Sub))
        End Sub

        Private Sub Responder(f As Form)
            ' The dialog may have closed between the tick and the queued reply.
            If f.IsDisposed OrElse Not f.Visible Then Exit Sub
            ' Mono leaves a dialog disabled once a dialog it opened has closed; the dialog on top is the one a user can use.
            f.Enabled = True
            If TypeOf f Is GALBERIX.frmMovimientos_compras_liquidacion_imputar_tiques2 Then
                Dim t2 = CType(f, GALBERIX.frmMovimientos_compras_liquidacion_imputar_tiques2)
                ' Marks every ticket offered and accepts, so all of the supplier's priced tickets
                ' reach the first dialog.
                t2.MarcarTodosToolStripButton.PerformClick()
                t2.cmdAceptar.PerformClick()
            ElseIf TypeOf f Is GALBERIX.frmMovimientos_compras_liquidacion_imputar_tiques1 Then
                Dim t1 = CType(f, GALBERIX.frmMovimientos_compras_liquidacion_imputar_tiques1)
                If AgregarTiques Then
                    AgregarTiques = False
                    ' Agregar opens the second dialog on top. When it closes, the next reply to
                    ' this dialog takes the Else branch and accepts.
                    t1.AgregarToolStripButton.PerformClick()
                Else
                    t1.cmdAceptar.PerformClick()
                End If
            ElseIf TypeOf f Is GALBERIX.frmMovimientos_compras_facturas_fecha_vence Then
                Dim v = CType(f, GALBERIX.frmMovimientos_compras_facturas_fecha_vence)
                v.txtFecha_vence.Text = FechaVence
                v.cmdAceptar.PerformClick()
            ElseIf f.GetType().Name.Contains("MessageBox") Then
                Mensajes.Add(f.Text)
                ' Setting DialogResult on a modally shown form closes it, which is how a user's OK
                ' press ends.
                f.DialogResult = DialogResult.OK
            Else
                ' Any other modal dialog is closed, so an unexpected one cannot leave a test
                ' waiting.
                f.Close()
            End If
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Reloj.Dispose()
        End Sub
    End Class

    Public Sub New()
        ' With es-AR, dates such as "10/03/2024" read as day/month. Format in the asserts produces
        ' the same separators the forms show.
        Thread.CurrentThread.CurrentCulture = New CultureInfo("es-AR")
        ' Every dialog the program shows is written to this test's own log.
        Fenix_Mensajes_Pantalla.oMessageBox.NOMBRE_ARCHVIVO_DIALOGOS_LOG = dialogos
        oSQLServerManagement.CREATE_DATABASE(SERVIDOR, "", base, "", "sa", "standin")
        ' Points the shared mDB connection at the new database. Every form and helper below reads
        ' and writes there.
        mDB.ParametrosConexionBaseDatos(SERVIDOR, "", "sa", "standin", base)
        ' Must match the 7 written as REGISTRO_CUIT in the raw inserts below, or the forms would
        ' not see those rows.
        mDB.REGISTRO_CUIT = 7
        mDB.USUARIO = "SUPERVISOR"
        ' A new folder per instance, so local configuration files written by one test are not read
        ' by another.
        Dim carpeta = IO.Path.Combine(IO.Path.GetTempPath(), "gt-liquidacion-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(carpeta)
        ZenlaNix.oConfiguracionPATHs.PATH_ACTUAL = carpeta
        ZenlaNix.oConfiguracionLocalEmpresa.Init(7)
        ' This point of sale becomes the settlement's first number. That is why a new A settlement
        ' shows "00003".
        ZenlaNix.oConfiguracionLocalEmpresa.PUNTO_VENTA_LIQUIDACION_COMPRA = 3
        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Dim trs = cn.BeginTransaction()
            ' All tables are created and filled in one transaction. Setup either completes or
            ' leaves nothing behind.
            oTIPOS_COMPROBANTE.CREATE(trs)
            oTIPOS_PORCENTAJE_IVA.CREATE(trs)
            oTIPOS_PRODUCTOR_MATERIA_PRIMA.CREATE(trs)
            oTIPOS_PRECIO_MATERIA_PRIMA.CREATE(trs)
            oTIPOS_COSECHADOR.CREATE(trs)
            oTABLA_PROVEEDORES.CREATE(trs)
            oTABLA_PROVEEDORES_OPERADOR_INYM.CREATE(trs)
            oTABLA_ITEMS_VENTA.CREATE(trs)
            oTABLA_CHACRAS.CREATE(trs)
            oTABLA_CUADRILLEROS.CREATE(trs)
            oTABLA_BASCULAS.CREATE(trs)
            oTIQUES_BASCULA.CREATE(trs)
            oCOMPRAS_FACTURAS.CREATE(trs)
            oCOMPRAS_FACTURAS_ITEMS.CREATE(trs)
            oCOMPRAS_FACTURAS_IMPUESTOS.CREATE(trs)
            oCOMPRAS_FACTURAS_ORDENES_COMPRA.CREATE(trs)
            oCOMPRAS_FACTURAS_ORDENES_COMPRA_ITEMS.CREATE(trs)
            oCOMPRAS_FACTURAS_RECEPCION.CREATE(trs)
            oCOMPRAS_FACTURAS_TIQUES_BASCULA.CREATE(trs)
            ' supplier 10 registered for VAT (type A settlements), 20 not (type B)
            For Each p In {New Object() {10, "ACOPIO SRL", CByte(mTiposGeneral.TiposCondicionIvaEmpresasENUM.Inscripto)}, New Object() {20, "JUAN PEREZ", CByte(6)}}
                oTABLA_PROVEEDORES.INSERT(trs, CInt(p(0)), CStr(p(1)), CByte(p(2)), CShort(80), "20111111112", "", "RUTA 12", "", "", "", "APOSTOLES", "3350", CShort(14), "",
                                          CByte(mTiposGeneral.TiposCondicionVentaENUM.CUENTA_CORRIENTE), "", "", "", False, "", Nothing)
            Next
            ' Raw statements share the same connection and transaction, so they commit together
            ' with the tables.
            Dim ejecutar = Sub(sql As String)
                               Using cmd As New SqlCommand(sql, cn, trs)
                                   cmd.ExecuteNonQuery()
                               End Using
                           End Sub
            ' Material 0-100 carries the 10.5 % VAT type. This rate produces the VAT figures
            ' asserted in the A tests.
            ejecutar("INSERT INTO TABLA_ITEMS_VENTA (REGISTRO_CUIT, CODIGO, DESCRIPCION, UNIDAD_MEDIDA, TIPO_PORCENTAJE_IVA) VALUES (7, '0-100', 'HOJA VERDE', 'KG', " & CByte(mTiposGeneral.TiposPorcentajeIvaENUM.IVA_10_5) & ")")
            ' tickets as the weighbridge writes them (PESO_NETO2 = net less the waste percentage, IMPORTE_TOTAL = PESO_NETO2 x price)
            Dim tique = Sub(registro As Integer, proveedor As Integer, neto As Integer, desperdicio As Integer, precio As String)
                            ' Net less its waste percentage. Ticket 1: 10000 × (100 − 5) / 100 =
                            ' 9500. Tickets with 0 % keep their full net.
                            Dim neto2 = neto * (100 - desperdicio) / 100
                            ' Gross is net plus a 2000 tare. The date's day equals the record
                            ' number, and the ticket number is 500 plus it. With no price, price,
                            ' price date and total are all NULL. Otherwise the total is computed
                            ' in SQL as PESO_NETO2 × price, for example 9500 × 0.30 = 2850.
                            ejecutar("INSERT INTO TIQUES_BASCULA (REGISTRO_CUIT, REGISTRO, FECHA, NUMERO_BASCULA, NUMERO_TIQUE, TIPO_PRODUCTOR, NUMERO_PROVEEDOR, CODIGO_MATERIA_PRIMA, PESO_BRUTO, PESO_TARA, PESO_NETO, PORCENTAJE_DESPERDICIO, PESO_NETO2, PRECIO_MATERIA_PRIMA, FECHA_PRECIO_MATERIA_PRIMA, IMPORTE_TOTAL, IMPORTE_PAGADO_CUADRILLERO, ANULADO) VALUES " &
                                     "(7, " & registro & ", '2024030" & registro & "', 1, " & (500 + registro) & ", " & CByte(eTIQUES_BASCULA.PROVEEDOR) & ", " & proveedor & ", '0-100', " & (neto + 2000) & ", 2000, " & neto & ", " & desperdicio & ", " & neto2 & ", " &
                                     If(precio Is Nothing, "NULL, NULL, NULL", precio & ", '20240301', " & neto2 & " * " & precio) & ", 0, 0)")
                        End Sub
            ' Tickets 1 and 2 have the same material and price, so they merge into one line.
            ' Ticket 3's 0.35 forces a second line. Ticket 4 has no price and ticket 5 belongs to
            ' supplier 11, so neither may be offered to supplier 10. Ticket 6 is the only ticket
            ' of supplier 20.
            tique(1, 10, 10000, 5, "0.30")
            tique(2, 10, 8000, 0, "0.30")
            tique(3, 10, 4000, 0, "0.35")
            tique(4, 10, 5000, 0, Nothing)
            tique(5, 11, 6000, 0, "0.30")
            tique(6, 20, 10000, 5, "0.30")
            trs.Commit()
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Puts back the culture and log name this instance changed, then removes its log file.
        Thread.CurrentThread.CurrentCulture = cultura
        Fenix_Mensajes_Pantalla.oMessageBox.NOMBRE_ARCHVIVO_DIALOGOS_LOG = ""
        IO.File.Delete(dialogos)
    End Sub

    ''' <summary>
    ''' The adapter opens and closes its own connection for each query. Reads therefore see only
    ''' committed data, after the forms have saved.
    ''' </summary>
    Private Shared Function Leer(ByVal sql As String) As DataTable
        Dim dt As New DataTable
        Using da As New SqlDataAdapter(sql, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            da.Fill(dt)
        End Using
        Return dt
    End Function

    <Fact>
    Public Sub A_settlement_adds_the_net_weight_of_the_suppliers_priced_tickets_into_lines_and_saves_the_totals()
        Using respondedor As New Respondedor With {.FechaVence = "31/03/2024"}
            Dim f As New frmMovimientos_compras_liquidacionA_grabar
            Try
                f.Show()
                Application.DoEvents()
                ' Number 1 is the first of point of sale 3, because the new database holds no
                ' settlements.
                Assert.Equal("00003", f.txtNumero1.Text)
                Assert.Equal("00000001", f.txtNumero2.Text)
                f.txtFecha.Text = "10/03/2024"
                f.txtNumero_proveedor.Text = "10"
                ' Opens the first ticket dialog modally. Respondedor then presses Agregar, marks
                ' all, accepts the second dialog, and accepts the first. Control returns here once
                ' all dialogs are closed.
                f.TiquesToolStripButton1.PerformClick()

                ' tickets 1 and 2 share material and price: 9500 + 8000 kg at 0.30; ticket 3 at 0.35; 4 (no price) and 5 (another supplier) left out
                Dim lineas = f.dg.Rows.Cast(Of DataGridViewRow)().ToDictionary(Function(r) CDec(r.Cells(f.dgcPrecio.Name).Value), Function(r) CDec(r.Cells(f.dgcCantidad.Name).Value))
                Assert.Equal(2, lineas.Count)
                Assert.Equal(17500D, lineas(0.3D))
                Assert.Equal(4000D, lineas(0.35D))
                ' 5250 + 1400 taxed, 10.5 % VAT
                Assert.Equal(Format(6650D, "###,###,##0.00"), f.txtImporte_gravado.Text)
                ' 6650 × 10.5 % = 698.25, and 6650 + 698.25 = 7348.25.
                Assert.Equal(Format(698.25D, "###,###,##0.00"), f.txtImporte_iva.Text)
                Assert.Equal(Format(7348.25D, "###,###,##0.00"), f.txtImporte_total.Text)

                ' Re-enables the settlement form, which may stay disabled after its dialogs close,
                ' so the save button's click is not ignored.
                f.Enabled = True ' see Respondedor.Responder
                f.cmdGrabar.PerformClick()
                Assert.False(f.CANCELADO, String.Join(" | ", respondedor.Mensajes))
                Dim cabecera = Leer("SELECT * FROM COMPRAS_FACTURAS WHERE REGISTRO = " & f.PARAMETRO_REGISTRO).Rows(0)
                Assert.Equal("A", cabecera("LETRA").ToString)
                Assert.Equal(3, CInt(cabecera("NUMERO1")))
                Assert.Equal(1, CInt(cabecera("NUMERO2")))
                Assert.Equal(6650D, CDec(cabecera("IMPORTE_GRAVADO")))
                Assert.Equal(698.25D, CDec(cabecera("IMPORTE_IVA")))
                Assert.Equal(7348.25D, CDec(cabecera("IMPORTE_TOTAL")))
                ' The due date typed by Respondedor into the due-date dialog during the save.
                Assert.Equal(#3/31/2024#, CDate(cabecera("FECHA_VENCE")))
                ' The items' IMPORTE_TOTAL holds no VAT, so adding each item's IMPORTE_IVA must
                ' give the header's total.
                Assert.Equal(7348.25D, CDec(Leer("SELECT SUM(IMPORTE_TOTAL + IMPORTE_IVA) FROM COMPRAS_FACTURAS_ITEMS WHERE REGISTRO = " & f.PARAMETRO_REGISTRO).Rows(0)(0)))
                ' each ticket follows its line, and its whole net weight counts as invoiced
                Dim tiques = Leer("SELECT T.REGISTRO, I.CANTIDAD, L.PESO, T.PESO_FACTURADO FROM COMPRAS_FACTURAS_TIQUES_BASCULA L INNER JOIN COMPRAS_FACTURAS_ITEMS I ON I.REGISTRO = L.REGISTRO AND I.RENGLON = L.RENGLON INNER JOIN TIQUES_BASCULA T ON T.REGISTRO = L.REGISTRO_TIQUE_BASCULA WHERE L.REGISTRO = " & f.PARAMETRO_REGISTRO & " ORDER BY T.REGISTRO")
                ' Each row holds the ticket, its line's quantity, the weight linked, and the
                ' ticket's invoiced weight. Tickets 1 and 2 both point at the 17500 line, and each
                ' has its own PESO_NETO2 fully invoiced.
                Assert.Equal({"1 17500 9500 9500", "2 17500 8000 8000", "3 4000 4000 4000"}, tiques.Rows.Cast(Of DataRow)().Select(Function(r) String.Join(" ", r.ItemArray.Select(Function(v) CDec(v).ToString("0.##", CultureInfo.InvariantCulture)))).ToArray())
            Finally
                f.Dispose()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub B_settlement_leaves_no_weight_of_its_tickets_to_invoice()
        Using respondedor As New Respondedor
            Dim f As New frmMovimientos_compras_liquidacionB_grabar
            Try
                f.Show()
                Application.DoEvents()
                f.txtFecha.Text = "10/03/2024"
                f.txtNumero_proveedor.Text = "20"
                f.TiquesToolStripButton1.PerformClick()
                ' Only ticket 6 is offered: 9500 kg × 0.30 = 2850.
                Assert.Equal(Format(2850D, "###,###,##0.00"), f.txtImporte_total.Text)
                f.Enabled = True ' see Respondedor.Responder
                f.cmdGrabar.PerformClick()
                Assert.False(f.CANCELADO, String.Join(" | ", respondedor.Mensajes))
                Assert.Equal(2850D, CDec(Leer("SELECT IMPORTE_TOTAL FROM COMPRAS_FACTURAS WHERE REGISTRO = " & f.PARAMETRO_REGISTRO).Rows(0)(0)))
                ' The link carries ticket 6's weight after waste, not its 10000 net.
                Assert.Equal(9500D, CDec(Leer("SELECT PESO FROM COMPRAS_FACTURAS_TIQUES_BASCULA WHERE REGISTRO_TIQUE_BASCULA = 6").Rows(0)(0)))
                ' The ticket listing's own query is filtered to rows where weight remains to
                ' invoice. An empty result means PESO_FACTURADO equals PESO_NETO2.
                Assert.Empty(Leer(oTIQUES_BASCULA.SQL & " WHERE TIQUES_BASCULA.REGISTRO = 6 AND TIQUES_BASCULA.PESO_NETO2 - TIQUES_BASCULA.PESO_FACTURADO <> 0").Rows)
            Finally
                f.Dispose()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub A_saved_settlement_reopens_with_its_tickets_takes_one_more_and_saves_as_the_same_voucher()
        ' settled before: tickets 1 and 2 (9500 + 8000 kg at 0.30) on one line
        Dim ds As New DataSetCOMPRAS_FACTURAS
        ' One line of 17500 kg at 0.30: 5250 taxed, and VAT 5250 × 10.5 % = 551.25.
        Dim item = ds.COMPRAS_FACTURAS_ITEMS.NewCOMPRAS_FACTURAS_ITEMSRow
        item.RENGLON = 1 : item.TIPO_CONCEPTO = 1 : item.CODIGO = "0-100" : item.DESCRIPCION = "HOJA VERDE" : item.UNIDAD_MEDIDA_COMPRA = "KG" : item.CANTIDAD = 17500 : item.PRECIO = 0.3D
        item.TIPO_PORCENTAJE_IVA = CByte(mTiposGeneral.TiposPorcentajeIvaENUM.IVA_10_5) : item.PORCENTAJE_IVA = 10.5 : item.IMPORTE_GRAVADO = 5250 : item.IMPORTE_EXENTO = 0 : item.IMPORTE_NO_GRAVADO = 0 : item.IMPORTE_IVA = 551.25D : item.IMPORTE_TOTAL = 5250
        ds.COMPRAS_FACTURAS_ITEMS.AddCOMPRAS_FACTURAS_ITEMSRow(item)
        For Each t In {New Integer() {1, 9500}, New Integer() {2, 8000}}
            Dim link = ds.COMPRAS_FACTURAS_TIQUES_BASCULA.NewCOMPRAS_FACTURAS_TIQUES_BASCULARow
            ' Each link's amount is its weight at 0.30: 2850 for ticket 1 and 2400 for ticket 2.
            ' Together they make the line's 5250.
            link.RENGLON = 1 : link.REGISTRO_TIQUE_BASCULA = t(0) : link.IMPORTE = t(1) * 0.3D : link.PESO = t(1)
            ds.COMPRAS_FACTURAS_TIQUES_BASCULA.AddCOMPRAS_FACTURAS_TIQUES_BASCULARow(link)
        Next
        Dim registro As Integer
        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Dim trs = cn.BeginTransaction()
            ' The stored header total is 5250 + 551.25 = 5801.25, and the reopened form must show
            ' it before any change.
            registro = oCOMPRAS_FACTURAS.INSERT(trs, TiposFormaEmisionFacturaCompraENUM.Liquidacion_de_compras_de_granos_a_productores, #3/10/2024#, #3/10/2024#, 68, "A", 3, 1, 10, CByte(1), CShort(80), "20111111112", "ACOPIO SRL", CShort(14), "",
                                                CByte(mTiposGeneral.TiposCondicionVentaENUM.CONTADO), Date.MinValue, 5250, 0, 0, 551.25D, 551.25D, 0, 0, 0, 0, 0, 0, 0, 0, 0, 5801.25D, 0, Short.MinValue, "", CByte(0), Short.MinValue, "", Date.MinValue, Nothing,
                                                "", "", "", "", 0, True, ds, Nothing)
            trs.Commit()
        End Using

        Using respondedor As New Respondedor
            ' A new Respondedor with AgregarTiques True, so the ticket dialog is driven the same
            ' way as for a new settlement.
            Dim f As New frmMovimientos_compras_liquidacionA_grabar With {.PARAMETRO_REGISTRO = registro}
            Try
                f.Show()
                Application.DoEvents()
                Assert.Equal("10/03/2024", f.txtFecha.Text)
                Assert.Equal("10", f.txtNumero_proveedor.Text)
                Assert.Equal(Format(5801.25D, "###,###,##0.00"), f.txtImporte_total.Text)
                ' the ticket dialog lists the tickets the voucher settles and offers ticket 3 besides (4000 kg at 0.35)
                f.TiquesToolStripButton1.PerformClick()
                ' The saved line keeps its 17500. Ticket 3 adds a second line. Ticket 4 (no price)
                ' and ticket 5 (other supplier) stay out.
                Assert.Equal({17500D, 4000D}, f.dg.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CDec(r.Cells(f.dgcCantidad.Name).Value)).ToArray())
                ' 5801.25 plus ticket 3's 1400 and its VAT of 147 gives 7348.25.
                Assert.Equal(Format(7348.25D, "###,###,##0.00"), f.txtImporte_total.Text)
                f.Enabled = True ' see Respondedor.Responder
                f.cmdGrabar.PerformClick()
                Assert.False(f.CANCELADO)
                ' The form keeps the reopened record, and the count of one shows no second voucher
                ' was written.
                Assert.Equal(registro, f.PARAMETRO_REGISTRO)
                Assert.Equal(1, CInt(Leer("SELECT COUNT(*) FROM COMPRAS_FACTURAS").Rows(0)(0)))
                Assert.Equal(7348.25D, CDec(Leer("SELECT IMPORTE_TOTAL FROM COMPRAS_FACTURAS WHERE REGISTRO = " & registro).Rows(0)(0)))
                ' Tickets 1 and 2 stay fully invoiced after the rewrite, and ticket 3 becomes so.
                Assert.Equal({9500D, 8000D, 4000D}, Leer("SELECT PESO_FACTURADO FROM TIQUES_BASCULA WHERE REGISTRO IN (1, 2, 3) ORDER BY REGISTRO").Rows.Cast(Of DataRow)().Select(Function(r) CDec(r(0))).ToArray())
            Finally
                f.Dispose()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub Deleting_a_ticket_link_of_a_credit_note_frees_the_ticket_and_keeps_the_line_as_shown()
        ' purchase credit note A (sign -1) whose line of 17500 kg settles tickets 1 and 2 (9500 + 8000 kg)
        Dim ds As New DataSetCOMPRAS_FACTURAS
        For Each t In {New Integer() {1, 9500}, New Integer() {2, 8000}}
            Dim link = ds.COMPRAS_FACTURAS_TIQUES_BASCULA.NewCOMPRAS_FACTURAS_TIQUES_BASCULARow
            link.RENGLON = 1 : link.REGISTRO_TIQUE_BASCULA = t(0) : link.IMPORTE = 0 : link.PESO = t(1)
            ds.COMPRAS_FACTURAS_TIQUES_BASCULA.AddCOMPRAS_FACTURAS_TIQUES_BASCULARow(link)
        Next
        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Dim trs = cn.BeginTransaction()
            ' Written by raw SQL, with the credit note's quantity and amounts stored negative:
            ' −17500 kg and −5250.
            For Each orden In {"INSERT INTO COMPRAS_FACTURAS (REGISTRO_CUIT, REGISTRO, FECHA, FECHA_CONTABLE, TIPO_COMPROBANTE, LETRA, NUMERO1, NUMERO2, TIPO_INTERNO, NUMERO_PROVEEDOR, NOMBRE) VALUES (7, 1, '20240310', '20240310', 10, 'A', 3, 1, 1, 10, 'ACOPIO SRL')",
                             "INSERT INTO COMPRAS_FACTURAS_ITEMS (REGISTRO_CUIT, REGISTRO, RENGLON, TIPO_CONCEPTO, CODIGO, DESCRIPCION, UNIDAD_MEDIDA, CANTIDAD, PRECIO, IMPORTE_GRAVADO, IMPORTE_TOTAL) VALUES (7, 1, 1, 1, '0-100', 'HOJA VERDE', 'KG', -17500, 0.3, -5250, -5250)"}
                Using cmd As New SqlCommand(orden, cn, trs)
                    cmd.ExecuteNonQuery()
                End Using
            Next
            oCOMPRAS_FACTURAS_TIQUES_BASCULA.INSERT(trs, 1, ds)
            trs.Commit()
        End Using

        Using respondedor As New Respondedor
            Using f As New GALBERIX.frmMovimientos_compras_facturas_imputacion_tiques_bascula With {.PARAMETRO_REGISTRO = 1}
                f.Show()
                Application.DoEvents()
                ' Selecting the line loads its ticket links into the second grid, where ticket 2's
                ' row is looked up.
                f.dgITEMS.CurrentCell = f.dgITEMS.Rows(0).Cells(f.dgcCodigo.Index)
                ' The line is shown as 17500 although it is stored as −17500.
                Assert.Equal(17500D, CDec(f.dgITEMS.Rows(0).Cells(f.dgcCantidad.Index).Value))
                f.dgTIQUES_BASCULA.CurrentCell = f.dgTIQUES_BASCULA.Rows.Cast(Of DataGridViewRow)().First(Function(r) CInt(r.Cells(f.dgc2Registro.Index).Value) = 2).Cells(f.dgc2Registro.Index)
                ' Deletes the link of the ticket whose row is current in the second grid, which is
                ' ticket 2.
                f.BorrarToolStripButton.PerformClick()
                ' the line is read again as it was shown, and ticket 2 has its whole weight to invoice again
                Assert.Equal(17500D, CDec(f.dgITEMS.Rows(f.dgITEMS.Rows.Count - 1).Cells(f.dgcCantidad.Index).Value))
                Assert.Equal({"1 9500"}, Leer("SELECT REGISTRO_TIQUE_BASCULA, PESO FROM COMPRAS_FACTURAS_TIQUES_BASCULA WHERE REGISTRO = 1").Rows.Cast(Of DataRow)().Select(Function(r) r(0).ToString & " " & CDec(r(1)).ToString("0.##", CultureInfo.InvariantCulture)).ToArray())
                ' With its only link gone, ticket 2 has nothing left invoiced.
                Assert.Equal(0D, CDec(Leer("SELECT PESO_FACTURADO FROM TIQUES_BASCULA WHERE REGISTRO = 2").Rows(0)(0)))
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub A_type_A_settlement_is_refused_to_a_supplier_not_registered_for_VAT()
        Using respondedor As New Respondedor
            Dim f As New frmMovimientos_compras_liquidacionA_grabar
            Try
                f.Show()
                Application.DoEvents()
                ' Supplier 20 has condition 6, so saving a type A settlement for it must be
                ' refused.
                f.txtNumero_proveedor.Text = "20"
                f.cmdGrabar.PerformClick()
                Assert.True(f.CANCELADO)
                ' The refusal text is read from this test's dialog log, because Respondedor
                ' records only a message box's title.
                Assert.Contains("No puede emitir comprobantes tipo A a sujetos que no están inscriptos en IVA.", IO.File.ReadAllText(dialogos))
                ' Nothing is written when the save is refused.
                Assert.Equal(0, CInt(Leer("SELECT COUNT(*) FROM COMPRAS_FACTURAS").Rows(0)(0)))
            Finally
                f.Dispose()
            End Try
        End Using
    End Sub
End Class

' The weighbridge ticket listings (grouped, by crew leader) on a database created by frmBase_datos_crear: tickets of
' December 2025 and January 2026 from supplier 20 and farms 30 and 31, harvested by crew leader 20.
<Collection("mDB")>
Public Class WeighbridgeListingsTests
    Implements IDisposable

    Private ReadOnly cajero As New PointOfSaleTests.Cajero()
    Private ReadOnly cultura As CultureInfo = Thread.CurrentThread.CurrentCulture

    Public Sub New()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("es-AR")
        mDB.P_NUMERO_LOCAL = 1
        ' Runs before the culture-dependent date boxes below are filled.
        PointOfSaleTests.Estacion("GTTBL", cajero)
        ZenlaNix.oConfiguracionLocal.INTERFAZ_MDI = False
        cajero.Mensajes.Clear()
        ' Every ticket has 1000 kg after waste, crew leader 20, a total of 4514, and a crew cost
        ' of 600. Type 1 tickets name supplier 20. Type 2 tickets name farm 30 or 31 in
        ' NUMERO_PROVEEDOR.
        Dim tique = Function(registro As Integer, fecha As String, productor As Integer, proveedor As Integer) "INSERT INTO TIQUES_BASCULA (REGISTRO_CUIT, REGISTRO, FECHA, NUMERO_BASCULA, NUMERO_TIQUE, TIPO_PRODUCTOR, NUMERO_PROVEEDOR, PESO_NETO2, TIPO_COSECHADOR, NUMERO_CUADRILLERO, TIPO_COSTO_CUADRILLERO, IMPORTE_TOTAL, IMPORTE_TOTAL_CUADRILLERO) " &
                                                                                                              "VALUES (@R, " & registro & ", '" & fecha & "', 1, " & registro & ", " & productor & ", " & proveedor & ", 1000, 1, 20, 1, 4514, 600)"
        PointOfSaleTests.Ejecutar("INSERT INTO TABLA_PROVEEDORES (REGISTRO_CUIT, NUMERO, NOMBRE) VALUES (@R, 20, 'PRODUCTOR 20')",
                                  "INSERT INTO TABLA_CUADRILLEROS (REGISTRO_CUIT, NUMERO, NOMBRE) VALUES (@R, 20, 'CUADRILLERO 20')",
                                  "INSERT INTO TABLA_CHACRAS (REGISTRO_CUIT, NUMERO, NOMBRE) VALUES (@R, 30, 'CHACRA A')",
                                  "INSERT INTO TABLA_CHACRAS (REGISTRO_CUIT, NUMERO, NOMBRE) VALUES (@R, 31, 'CHACRA B')",
                                  tique(1, "20251215", 1, 20), tique(2, "20260115", 1, 20),
                                  tique(3, "20251216", 2, 30), tique(4, "20260116", 2, 30), tique(5, "20260117", 2, 31))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        cajero.Dispose()
        oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE = Date.MinValue
        Thread.CurrentThread.CurrentCulture = cultura
    End Sub

    Private Shared Function Meses(lista As ListView) As String()
        ' Reads the second column of each row, which holds the month as "MM/yyyy" text.
        Return lista.Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(1).Text).ToArray()
    End Function

    <Fact>
    Public Sub Month_lists_run_in_date_order_over_the_turn_of_the_year()
        Using frm As New GALBERIX.frmListados_movimientos_compras_tiques_bascula()
            frm.Show()
            frm.txtFecha_desde.Text = "01/12/2025"
            frm.txtFecha_hasta.Text = "31/01/2026"
            frm.tc.SelectedTab = frm.TabPageMes
            Assert.Equal({"12/2025", "01/2026"}, Meses(frm.lvMeses))
        End Using
        Using frm As New GALBERIX.frmListados_movimientos_compras_tiques_bascula_cuadrillero()
            frm.Show()
            ' Chooses the first harvester type, matching the TIPO_COSECHADOR of 1 the tickets
            ' carry.
            frm.txtTipo_cosechador.SelectedIndex = 0
            frm.txtNumero_cuadrillero.Text = "20"
            frm.txtFecha_desde.Text = "01/12/2025"
            frm.txtFecha_hasta.Text = "31/01/2026"
            ' Tab index 3 is the one that fills lvMeses on this form.
            frm.tc.SelectedIndex = 3
            Assert.Equal({"12/2025", "01/2026"}, Meses(frm.lvMeses))
        End Using
        Assert.Empty(cajero.Mensajes)
    End Sub

    <Fact>
    Public Sub Crew_Excel_totals_a_checked_supplier_without_tickets_in_the_range_as_zero()
        Dim archivo = IO.Path.Combine(IO.Path.GetTempPath(), "tiques-" & Guid.NewGuid().ToString("N") & ".xlsx")
        cajero.Acciones("DialogForm") = Sub(f) DataMembersColumnsTests.GuardarComo(f, archivo)
        Using frm As New GALBERIX.frmListados_movimientos_compras_tiques_bascula_cuadrillero()
            frm.Show()
            frm.txtTipo_cosechador.SelectedIndex = 0
            frm.txtNumero_cuadrillero.Text = "20"
            frm.txtFecha_desde.Text = "01/12/2025"
            frm.txtFecha_hasta.Text = "31/01/2026"
            ' A TabControl raises SelectedIndexChanged only when the index changes. Going through
            ' −1 makes selecting tab 0 fill the supplier list, even if tab 0 was already selected.
            frm.tc.SelectedIndex = -1
            frm.tc.SelectedIndex = 0
            ' Only supplier 20 has type 1 tickets with crew leader 20, so it is the only supplier
            ' listed.
            Assert.Equal({"20"}, Meses(frm.lvProveedores))
            ' the user narrows the range to a day without tickets and exports the list as it stands
            frm.txtFecha_hasta.Text = "01/12/2025"
            Try
                ' The handler registered above answers the save dialog with the temporary file
                ' path.
                frm.ExcelToolStripButton.PerformClick()
            Catch ex As ComponentModel.Win32Exception
                ' the workbook written is then opened with the desktop's program for it, which this station lacks
            End Try
        End Using
        Assert.Empty(cajero.Mensajes)
        ' headers on row 9, no ticket rows, the totals on row 10
        Using libro As New ClosedXML.Excel.XLWorkbook(archivo)
            Dim hoja = libro.Worksheet(1)
            ' The column is found by its header on row 9, so the check does not depend on column
            ' order.
            Dim columna = hoja.Row(9).CellsUsed().First(Function(c) c.GetString() = "PESO_NETO2").Address.ColumnNumber
            ' Row 10 follows the headers directly, so it is the totals row, and with no tickets
            ' the weight total is 0.
            Assert.Equal(0.0, CDbl(hoja.Cell(10, columna).Value))
        End Using
    End Sub

    <Fact>
    Public Sub Excel_of_the_farm_tab_writes_each_checked_farm_with_its_tickets_total()
        Dim archivo = IO.Path.Combine(IO.Path.GetTempPath(), "chacras-" & Guid.NewGuid().ToString("N") & ".xlsx")
        cajero.Acciones("DialogForm") = Sub(f) DataMembersColumnsTests.GuardarComo(f, archivo)
        Using frm As New GALBERIX.frmListados_movimientos_compras_tiques_bascula()
            frm.Show()
            frm.txtFecha_desde.Text = "01/12/2025"
            frm.txtFecha_hasta.Text = "31/01/2026"
            ' The farm tab groups the type 2 tickets by farm: farm 30 has tickets 3 and 4, and
            ' farm 31 has ticket 5.
            frm.tc.SelectedTab = frm.TabPageChacra
            Try
                frm.ExcelToolStripButton.PerformClick()
            Catch ex As ComponentModel.Win32Exception
                ' the workbook written is then opened with the desktop's program for it, which this station lacks
            End Try
        End Using
        Assert.Empty(cajero.Mensajes)
        ' farm A: its two tickets on rows 10 and 11, their amounts summed on row 12
        Using libro As New ClosedXML.Excel.XLWorkbook(archivo)
            Dim hoja = libro.Worksheet(1)
            Assert.Equal("LISTADO DE TIQUES DE BASCULA POR MATERIA PRIMA (POR CHACRA)", hoja.Cell(5, 1).GetString())
            Dim columna = hoja.Row(9).CellsUsed().First(Function(c) c.GetString() = "IMPORTE_TOTAL").Address.ColumnNumber
            ' Farm 30's two tickets of 4514 each give 4514 × 2 = 9028 on row 12.
            Assert.Equal(9028.0, CDbl(hoja.Cell(12, columna).Value))
        End Using
    End Sub
End Class
