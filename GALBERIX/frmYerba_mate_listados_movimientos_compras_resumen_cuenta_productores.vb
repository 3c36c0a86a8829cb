' Builds a producer's account statement for a date range, then shows it in a grid, sends it to a
' report viewer or writes it to an Excel workbook. GENERA_RESUMEN_CUENTA does the work for all
' three. It first computes an opening balance from everything dated before the start date. It then
' merges purchase documents and payment orders by date into a working table, and finally merges
' scale tickets with that table into the form-level dtRESUMEN_CUENTA2, carrying a running balance
' through each pass. The show, print and export handlers each validate the provider number and
' both dates before calling it, because the generator and the query builders parse those text
' boxes again without checking. The provider last shown is remembered so that editing the provider
' box clears results belonging to a different provider.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Seguridad_SQLServer_GT
Imports ZenlaNix
Public Class frmYerba_mate_listados_movimientos_compras_resumen_cuenta_productores

    ''' <summary>
    ''' Final statement table, shared by the grid, the report and the Excel export;
    ''' GENERA_RESUMEN_CUENTA clears and refills it on every call, so each consumer sees only the
    ''' latest generation.
    ''' </summary>
    Private dtRESUMEN_CUENTA2 As New DataSetListados_movimientos_compras_resumen_cuenta_productor.RESUMEN_CUENTADataTable
    ''' <summary>
    ''' Provider whose statement is currently on screen; it stays 0 until the first successful show,
    ''' so a blank or unparsable provider box, which parses to 0, does not clear the grid before
    ''' then.
    ''' </summary>
    Private proveedor_mostrado As Long = 0

    ''' <summary>
    ''' Column layout for the Excel export: one row per sheet column, in order, read by
    ''' ExcelToolStripButton_Click for headers, values, totals, number formats and alignment.
    ''' </summary>
    Private dtEncabezadoXLSX As New DataSetLISTADOS_ENCABEZADOS_XLSX.ENCABEZADODataTable

    ''' <summary>
    ''' Fills the export layout once per form instance. Each row's campo is used as the column name
    ''' when reading dtRESUMEN_CUENTA2 rows, so it must name a column of that table. Leyenda becomes
    ''' the header text, alineado DERECHA right-aligns the column, totaliza True adds a SUM formula
    ''' under the data, and formato becomes the Excel number format.
    ''' </summary>
    Public Sub New()
        InitializeComponent()

        Dim drowEncabezado As DataSetLISTADOS_ENCABEZADOS_XLSX.ENCABEZADORow

        ' Text columns leave formato unset; the export reads it through ToString, so an unset
        ' value yields an empty string and the column keeps Excel's default format.
        drowEncabezado = dtEncabezadoXLSX.NewENCABEZADORow
        drowEncabezado("campo") = "FECHA_CONTABLE"
        drowEncabezado("leyenda") = "FECHA CONTABLE"
        drowEncabezado("alineado") = "IZQUIERDA"
        drowEncabezado("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(drowEncabezado)

        drowEncabezado = dtEncabezadoXLSX.NewENCABEZADORow
        drowEncabezado("campo") = "NUMERO COMPROBANTE"
        drowEncabezado("leyenda") = "Nº COMPROBANTE"
        drowEncabezado("alineado") = "IZQUIERDA"
        drowEncabezado("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(drowEncabezado)

        drowEncabezado = dtEncabezadoXLSX.NewENCABEZADORow
        drowEncabezado("campo") = "DESCRIPCION"
        drowEncabezado("leyenda") = "DESCRIPCION"
        drowEncabezado("alineado") = "IZQUIERDA"
        drowEncabezado("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(drowEncabezado)

        drowEncabezado = dtEncabezadoXLSX.NewENCABEZADORow
        drowEncabezado("campo") = "IMPORTE_DEBE"
        drowEncabezado("leyenda") = "DEBE"
        drowEncabezado("alineado") = "DERECHA"
        ' Debit and credit columns are totalled under the data; the running balance column further
        ' down is formatted but not totalled, since a sum of running balances would not be a
        ' balance.
        drowEncabezado("totaliza") = True
        drowEncabezado("formato") = "###,###,##0.00"
        dtEncabezadoXLSX.Rows.Add(drowEncabezado)

        drowEncabezado = dtEncabezadoXLSX.NewENCABEZADORow
        drowEncabezado("campo") = "IMPORTE_HABER"
        drowEncabezado("leyenda") = "HABER"
        drowEncabezado("alineado") = "DERECHA"
        drowEncabezado("totaliza") = True
        drowEncabezado("formato") = "###,###,##0.00"
        dtEncabezadoXLSX.Rows.Add(drowEncabezado)

        drowEncabezado = dtEncabezadoXLSX.NewENCABEZADORow
        drowEncabezado("campo") = "SALDO ACUMULADO"
        drowEncabezado("leyenda") = "SALDO"
        drowEncabezado("alineado") = "DERECHA"
        drowEncabezado("totaliza") = False
        drowEncabezado("formato") = "###,###,##0.00"
        dtEncabezadoXLSX.Rows.Add(drowEncabezado)

    End Sub

    ''' <summary>
    ''' Escape closes the form by reusing the exit button handler.
    ''' </summary>
    Private Sub frmYerba_mate_listados_movimientos_compras_resumen_cuenta_productores_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            SalirToolStripButton_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' In an MDI interface the form is pinned to the top-left corner and maximized if the local
    ''' configuration asks for it; otherwise it gets the standard window size and sits 110 pixels
    ''' below the main menu form, aligned to its left edge.
    ''' </summary>
    Private Sub frmListadosMovimientosComprasResumenCuenta_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If oConfiguracionLocal.INTERFAZ_MDI Then
            Top = 0
            Left = 0
            If oConfiguracionLocal.FORMS_MAXIMIZED Then
                Me.WindowState = FormWindowState.Maximized
            End If
        Else
            Height = _HEIGHT_VENTANA
            Width = _WIDTH_VENTANA
            Top = frmMenu.Top + 110
            Left = frmMenu.Left
        End If
    End Sub

    ''' <summary>
    ''' Opens the provider search; a result of 0 is taken as no selection and leaves the box
    ''' untouched.
    ''' </summary>
    Private Sub cmdBuscarProveedor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBuscarProveedor.Click
        Dim iNumero As Integer

        iNumero = oBuscar_proveedor.Buscar()

        If iNumero <> 0 Then
            Me.txtNumero_proveedor.Text = iNumero.ToString
            ' Calls the LostFocus handler directly, so the name is looked up and stale results are
            ' cleared exactly as when the user types a number and leaves the box.
            txtNumero_proveedor_LostFocus(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' F3 in the provider box opens the same search as the button.
    ''' </summary>
    Private Sub txtNumero_proveedor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNumero_proveedor.KeyDown
        If e.KeyCode = Keys.F3 Then
            cmdBuscarProveedor_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Key filtering is delegated to the shared KeyPressed helper, using the same mode as the date
    ''' boxes.
    ''' </summary>
    Private Sub txtNumero_proveedor_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNumero_proveedor.KeyPress
        KeyPressed(e, KeyPressedENUM.FECHAS)
    End Sub

    ''' <summary>
    ''' Normalizes the provider box and shows the provider name. If the number differs from the one
    ''' last shown, it empties the grid and resets the debit, credit and balance totals, so figures
    ''' of another provider are not left on screen.
    ''' </summary>
    Private Sub txtNumero_proveedor_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero_proveedor.LostFocus
        Dim proveedor As Integer

        txtNumero_proveedor.Text = txtNumero_proveedor.Text.Trim()

        ' A failed parse leaves proveedor at 0, so an empty or non-numeric entry is treated as
        ' provider 0 for the name lookup and the comparison below.
        Integer.TryParse(txtNumero_proveedor.Text, proveedor)

        txtNombre.Text = oTABLA_PROVEEDORES.SELECT_NOMBRE(proveedor)
        If proveedor_mostrado <> proveedor Then
            dg.DataSource = Nothing
            txtImporte_debe.Text = Format(0, "#,###,##0.00")
            txtImporte_haber.Text = Format(0, "#,###,##0.00")
            txtImporte_saldo.Text = Format(0, "#,###,##0.00")
        End If
    End Sub

    ''' <summary>
    ''' Validates input, rebuilds the statement and binds it to the grid. It then sums the table's
    ''' columns into the total boxes and records the provider as the one shown.
    ''' </summary>
    Private Sub MostrarToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MostrarToolStripButton.Click
        Dim objBindingSource As BindingSource
        Dim iNumero_proveedor As Integer
        Dim dTotalDebe, dTotalHaber, dTotalAdelantos As Decimal

        ' The provider must parse as Integer and exist before anything is generated; on failure
        ' focus returns to the provider box so the user can correct it.
        If Not Integer.TryParse(txtNumero_proveedor.Text, iNumero_proveedor) Then
            MessageBox.Show("Número proveedor incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.txtNumero_proveedor.Focus()
            Exit Sub
        Else
            If Not oTABLA_PROVEEDORES.EXISTE(iNumero_proveedor) Then
                MessageBox.Show("Número proveedor inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.txtNumero_proveedor.Focus()
                Exit Sub
            End If
        End If

        ' Both dates are checked here only to refuse bad input. GENERA_RESUMEN_CUENTA and the
        ' query builders parse the same text boxes again with Date.Parse and CDate, which would
        ' throw on invalid text.
        Dim dFecha_desde As Date
        If Not Date.TryParse(Me.txtFecha_desde.Text, dFecha_desde) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim dFecha_hasta As Date
        If Not Date.TryParse(Me.txtFecha_hasta.Text, dFecha_hasta) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' Must run after the checks above, because it reads the provider and date boxes directly
        ' and parses them without checking.
        GENERA_RESUMEN_CUENTA()

        objBindingSource = New BindingSource

        objBindingSource.DataSource = dtRESUMEN_CUENTA2
        ' Sorting by RENGLON keeps the grid in generation order, since each generated row gets a
        ' larger RENGLON than the one before it.
        objBindingSource.Sort = "RENGLON"

        ' The grid keeps its designer-defined columns instead of generating one column per table
        ' field.
        dg.AutoGenerateColumns = False
        dg.DataSource = objBindingSource

        dTotalDebe = 0
        dTotalHaber = 0
        dTotalAdelantos = 0

        ' The totals include the SALDO INICIAL row, which carries the whole prior balance in
        ' either DEBE or HABER. The resulting saldo is therefore the closing balance at the end
        ' date, not just the movement within the range.
        For Each drowCuenta As DataSetListados_movimientos_compras_resumen_cuenta_productor.RESUMEN_CUENTARow In dtRESUMEN_CUENTA2.Rows
            dTotalDebe += drowCuenta.IMPORTE_DEBE
            dTotalHaber += drowCuenta.IMPORTE_HABER
            dTotalAdelantos += drowCuenta.IMPORTE_PAGO_A_CUENTA
        Next

        txtImporte_debe.Text = Format(dTotalDebe, "#,###,##0.00")
        txtImporte_haber.Text = Format(dTotalHaber, "#,###,##0.00")
        ' Example: an opening DEBE of 350, tickets of 1,000 and payments of 1,200 give debe 1,350,
        ' haber 1,200 and saldo 150; a negative saldo means payments exceed charges.
        txtImporte_saldo.Text = Format(dTotalDebe - dTotalHaber, "#,###,##0.00")
        ' Adds up the per-row pago a cuenta amounts, including the accumulated value carried by
        ' the opening row.
        txtImporte_adelantos.Text = Format(dTotalAdelantos, "###,###,##0.00")

        RegistrosToolStripStatusLabel.Text = "REGISTROS: " & dtRESUMEN_CUENTA2.Rows.Count

        ' Recorded only after a successful show; the LostFocus handler compares against it to
        ' decide whether the grid must be cleared.
        proveedor_mostrado = iNumero_proveedor

    End Sub

    ''' <summary>
    ''' Builds dtRESUMEN_CUENTA2 in three stages over one connection. First comes an opening balance
    ''' row from aggregates dated before the start date, then a date-ordered merge of purchase
    ''' documents and payment orders into a local table, then a second date-ordered merge of scale
    ''' tickets with that local table. Each stage keeps a running balance that is written into
    ''' SALDO_ACUMULADO. The provider and both date boxes must hold valid values; callers check them
    ''' first.
    ''' </summary>
    Private Sub GENERA_RESUMEN_CUENTA()
        ' Intermediate table holding the opening row plus invoices and payment orders; it is the
        ' input to the final merge with tickets.
        Dim dtResumen_cuenta As New DataSetListados_movimientos_compras_resumen_cuenta_productor.RESUMEN_CUENTADataTable
        Dim dFecha_desde As Date
        Dim dtTiques As New DataTable
        Dim dtFacturas As New DataTable
        Dim dtOrdenesPago As New DataTable
        ' dImporte_debe_anterior receives tickets, dImporte_haber_anterior ordinary invoices and
        ' dImporte_adelantos_anterior the tax part of producer settlements; all three count as
        ' charges. dSaldo_anterior receives the payment orders, which count against them.
        Dim dImporte_debe_anterior, dImporte_haber_anterior, dImporte_adelantos_anterior, dSaldo_anterior As Decimal
        Dim dImporte_pagos_a_cuenta_anterior As Decimal
        Dim dSaldo_acumulado As Decimal

        dSaldo_acumulado = 0

        dFecha_desde = Date.Parse(txtFecha_desde.Text)

        ' Cleared up front so no rows of a previous run survive if the queries below fail.
        dtRESUMEN_CUENTA2.Rows.Clear()

        Dim drowResumen_cuenta As DataSetListados_movimientos_compras_resumen_cuenta_productor.RESUMEN_CUENTARow
        ' The opening row is created now and filled once all four aggregates have been read.
        drowResumen_cuenta = dtResumen_cuenta.NewRESUMEN_CUENTARow

        ' One connection serves every command and adapter in this method and is closed when the
        ' Using block ends.
        Using oSQLServerConnection As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            oSQLServerConnection.Open()

            ' Sums non-annulled scale tickets of common producers dated strictly before the start
            ' date. SQL SUM returns a single NULL row when nothing matches, which the IsDBNull
            ' check turns into 0.
            Dim consulta_tiques_sum As String = "SELECT SUM(IMPORTE_TOTAL)" & _
                                                " FROM TIQUES_BASCULA" & _
                                                " WHERE REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & _
                                                " AND ANULADO = 0 AND TIPO_PRODUCTOR = " & TiposProductor.COMUN & _
                                                " AND NUMERO_PROVEEDOR = " & Long.Parse(txtNumero_proveedor.Text) & _
                                                " AND FECHA < '" & Format(CDate(txtFecha_desde.Text), "yyyyMMdd") & "'"

            Using oComand As New SqlClient.SqlCommand(consulta_tiques_sum, oSQLServerConnection)
                ' Each reader is closed before the next command runs, because a connection
                ' normally allows only one open reader at a time.
                Dim oDatareader1 As SqlClient.SqlDataReader = oComand.ExecuteReader
                If oDatareader1.Read Then
                    If Not IsDBNull(oDatareader1(0)) Then
                        dImporte_debe_anterior = CDec(oDatareader1(0))
                    Else
                        dImporte_debe_anterior = 0
                    End If
                Else
                    dImporte_debe_anterior = 0
                End If
                oDatareader1.Close()
            End Using

            ' Ordinary purchase invoices, meaning any emission form other than PRODUCTOR, counted
            ' at their full total before the start date.
            Dim consultaFacturas As String = "SELECT SUM(IMPORTE_TOTAL)" & _
                                             " FROM COMPRAS_FACTURAS" & _
                                             " WHERE REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & _
                                             " AND COMPRAS_FACTURAS.ANULADO = 0 AND COMPRAS_FACTURAS.TIPO_FORMA_EMISION <> " & Tipos_forma_emision.PRODUCTOR & _
                                             " AND NUMERO_PROVEEDOR = " & Long.Parse(txtNumero_proveedor.Text) & _
                                             " AND FECHA_CONTABLE < '" & Format(CDate(txtFecha_desde.Text), "yyyyMMdd") & "'"

            Using oComand As New SqlClient.SqlCommand(consultaFacturas, oSQLServerConnection)
                Dim oDatareader1 As SqlClient.SqlDataReader = oComand.ExecuteReader
                If oDatareader1.Read Then
                    If Not IsDBNull(oDatareader1(0)) Then
                        dImporte_haber_anterior = CDec(oDatareader1(0))
                    Else
                        dImporte_haber_anterior = 0
                    End If
                Else
                    dImporte_haber_anterior = 0
                End If
                oDatareader1.Close()
            End Using

            ' Producer-issued settlements contribute only their tax and perception components,
            ' matching the IMPORTE_TOTAL used for them in QUERY_LIQUIDACION_COMPRA.
            Dim consultaLiquidaciones As String = "SELECT SUM(IMPORTE_IVA + IMPORTE_IMPUESTOS_INTERNOS + IMPORTE_PERCEPCION_IVA + IMPORTE_PERCEPCION_NACIONAL + IMPORTE_PERCEPCION_IIBB + IMPORTE_PERCEPCION_MUNICIPAL + IMPORTE_PAGO_A_CUENTA_IVA)" & _
                                                  " FROM COMPRAS_FACTURAS" & _
                                                  " WHERE REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & _
                                                  " AND COMPRAS_FACTURAS.ANULADO = 0 AND COMPRAS_FACTURAS.TIPO_FORMA_EMISION = " & Tipos_forma_emision.PRODUCTOR & _
                                                  " AND NUMERO_PROVEEDOR = " & Long.Parse(txtNumero_proveedor.Text) & _
                                                  " AND FECHA_CONTABLE < '" & Format(CDate(txtFecha_desde.Text), "yyyyMMdd") & "'"

            Using oComand As New SqlClient.SqlCommand(consultaLiquidaciones, oSQLServerConnection)
                Dim oDatareader1 As SqlClient.SqlDataReader = oComand.ExecuteReader
                If oDatareader1.Read Then
                    If Not IsDBNull(oDatareader1(0)) Then
                        dImporte_adelantos_anterior = CDec(oDatareader1(0))
                    Else
                        dImporte_adelantos_anterior = 0
                    End If
                Else
                    dImporte_adelantos_anterior = 0
                End If
                oDatareader1.Close()
            End Using

            ' Payment orders before the start date. sum_haber is the amount paid (invoices plus
            ' new advances minus advances applied), and sum_pagos_a_cuenta is the net advance.
            ' Example: facturas 500, pago a cuenta 200 and imputaciones 50 give 650 paid and a net
            ' advance of 150.
            Dim consulta_OP_FACTURAS_sum As String = "SELECT SUM(IMPORTE_FACTURAS + IMPORTE_PAGO_A_CUENTA - IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA) AS SUM_HABER," & _
                                                     " SUM(IMPORTE_PAGO_A_CUENTA - IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA) AS SUM_PAGOS_A_CUENTA" & _
                                                     " FROM ORDENES_PAGO" & _
                                                     " WHERE ORDENES_PAGO.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & _
                                                     " AND ORDENES_PAGO.NUMERO_PROVEEDOR = " & Long.Parse(txtNumero_proveedor.Text) & _
                                                     " AND ORDENES_PAGO.ANULADO = 0 AND ORDENES_PAGO.FECHA < '" & Format(CDate(txtFecha_desde.Text), "yyyyMMdd") & "'"

            Using oComand As New SqlClient.SqlCommand(consulta_OP_FACTURAS_sum, oSQLServerConnection)
                Dim oDatareader1 As SqlClient.SqlDataReader = oComand.ExecuteReader
                If oDatareader1.Read Then
                    If Not IsDBNull(oDatareader1("sum_haber")) Then
                        dSaldo_anterior = CDec(oDatareader1("sum_haber"))
                    Else
                        dSaldo_anterior = 0
                    End If

                    ' If this sum is NULL the variable keeps 0, the default value of a local
                    ' Decimal declared without an initializer.
                    If Not IsDBNull(oDatareader1("sum_pagos_a_cuenta")) Then
                        dImporte_pagos_a_cuenta_anterior = CDec(oDatareader1("sum_pagos_a_cuenta"))
                    End If

                End If
                oDatareader1.Close()
            End Using

            ' RENGLON 0 is provisional; the final merge gives this row a new RENGLON.
            drowResumen_cuenta.RENGLON = 0
            ' Dated the day before the start date; DateSerial rolls day 0 back into the previous
            ' month, so a start on the 1st gives the last day of the prior month. Every ticket in
            ' the range is dated later, so the final merge always places this row first.
            drowResumen_cuenta.FECHA = DateSerial(dFecha_desde.Year, dFecha_desde.Month, dFecha_desde.Day - 1)
            drowResumen_cuenta.NUMERO_COMPROBANTE = ""
            drowResumen_cuenta.IMPORTE_PAGO_A_CUENTA = dImporte_pagos_a_cuenta_anterior
            drowResumen_cuenta.DESCRIPCION = "SALDO INICIAL"
            drowResumen_cuenta.IMPORTE_DEBE = 0
            drowResumen_cuenta.IMPORTE_HABER = 0
            ' Charges are tickets plus invoices plus settlement taxes; payments are the orders.
            ' The difference goes to DEBE when charges are larger and to HABER otherwise, always
            ' as a positive amount. Example: 1,000 + 200 + 50 = 1,250 against 900 paid gives DEBE
            ' 350, and against 1,500 paid gives HABER 250. A tie lands in HABER with 0.
            If dImporte_debe_anterior + dImporte_adelantos_anterior + dImporte_haber_anterior > dSaldo_anterior Then
                drowResumen_cuenta.IMPORTE_DEBE = dImporte_debe_anterior + dImporte_adelantos_anterior + dImporte_haber_anterior - dSaldo_anterior
                drowResumen_cuenta.SALDO_ACUMULADO = dImporte_debe_anterior + dImporte_adelantos_anterior + dImporte_haber_anterior - dSaldo_anterior
                dSaldo_acumulado = dImporte_debe_anterior + dImporte_adelantos_anterior + dImporte_haber_anterior - dSaldo_anterior
            Else
                ' SALDO_ACUMULADO is stored as a positive amount here, but the final merge
                ' recomputes it as DEBE minus HABER, so the opening row ends up with a negative
                ' balance when payments exceed charges.
                drowResumen_cuenta.IMPORTE_HABER = dSaldo_anterior - dImporte_debe_anterior - dImporte_adelantos_anterior - dImporte_haber_anterior
                drowResumen_cuenta.SALDO_ACUMULADO = dSaldo_anterior - dImporte_debe_anterior - dImporte_adelantos_anterior - dImporte_haber_anterior
                dSaldo_acumulado = dSaldo_anterior - dImporte_debe_anterior - dImporte_adelantos_anterior - dImporte_haber_anterior
            End If

            dtResumen_cuenta.Rows.Add(drowResumen_cuenta)

            ' The detailed movements inside the range are loaded after the aggregates. Each
            ' adapter uses the already open connection and leaves it open for the next one.
            Using dataAdapterTiques As New SqlClient.SqlDataAdapter(QUERY_TIQUES_BASCULA, oSQLServerConnection)
                dataAdapterTiques.Fill(dtTiques)
            End Using

            ' Producer settlements and ordinary invoices share one column layout, so the second
            ' Fill appends its rows to the same table.
            Using dataAdapterMovimientosResumen_1 As New SqlClient.SqlDataAdapter(QUERY_LIQUIDACION_COMPRA, oSQLServerConnection)
                dataAdapterMovimientosResumen_1.Fill(dtFacturas)
            End Using

            Using dataAdapterMovimientosResumen_1_facturas As New SqlClient.SqlDataAdapter(QUERY_COMPRAS_FACTURAS, oSQLServerConnection)
                dataAdapterMovimientosResumen_1_facturas.Fill(dtFacturas)
            End Using
            ' The merge below needs both kinds in one date order.
            dtFacturas = New DataView(dtFacturas, "", "FECHA_CONTABLE", DataViewRowState.CurrentRows).ToTable()

            ' Payment orders come back already ordered by date and creation time from their query.
            Using dataAdapterMovimientosResumen_2 As New SqlClient.SqlDataAdapter(QUERY_ORDENES_PAGO, oSQLServerConnection)
                dataAdapterMovimientosResumen_2.Fill(dtOrdenesPago)
            End Using

        End Using

        ' First merge: invoices (i) and payment orders (j) are walked in date order. Invoice
        ' totals are added to the running balance and each order's paid amount is subtracted, so
        ' the balance continues from the opening value.
        Dim bImporte_debe_agregado As Boolean
        Dim i As Integer
        Dim j As Integer
        Dim renglon As Integer

        bImporte_debe_agregado = False

        i = 0 'Facturas
        j = 0 'Ordenes de pago

        renglon = 0

        ' The loop stops as soon as either list runs out; the two blocks after it append whatever
        ' remains of the other list.
        Do While (True)

            If i > dtFacturas.Rows.Count - 1 OrElse j > dtOrdenesPago.Rows.Count - 1 Then
                Exit Do
            Else
                renglon += 1
                ' On equal dates the invoice goes first, so same-day charges come before same-day
                ' payments.
                If CDate(dtFacturas.Rows(i)("FECHA_CONTABLE")) <= CDate(dtOrdenesPago.Rows(j)("FECHA")) Then
                    Dim drowFactura As DataRow

                    drowFactura = dtFacturas.Rows(i)

                    ' Example: an opening balance of 350 plus an invoice of 400 gives 750, and a
                    ' following order paying 600 leaves 150.
                    dSaldo_acumulado += CDec(drowFactura("IMPORTE_TOTAL"))

                    AgregarFactura(drowFactura, renglon, dSaldo_acumulado, dtResumen_cuenta)

                    i += 1
                Else
                    Dim drowOrdenesPago As DataRow

                    drowOrdenesPago = dtOrdenesPago.Rows(j)

                    ' The amount subtracted equals the HABER that AgregarOrdenPago writes, which
                    ' keeps the balance column consistent with the debit and credit columns.
                    dSaldo_acumulado -= (CDec(drowOrdenesPago("IMPORTE_FACTURAS")) + CDec(drowOrdenesPago("IMPORTE_PAGO_A_CUENTA")) - CDec(drowOrdenesPago("importe_imputaciones_pagos_a_cuenta")))

                    AgregarOrdenPago(drowOrdenesPago, renglon, dSaldo_acumulado, dtResumen_cuenta)

                    j += 1
                End If
            End If

        Loop

        ' At most one of these two tails has rows left, because the loop above ends only when at
        ' least one list is exhausted.
        If i <= dtFacturas.Rows.Count - 1 Then
            For i = i To dtFacturas.Rows.Count - 1
                renglon += +1
                Dim drowFactura As DataRow

                drowFactura = dtFacturas.Rows(i)

                dSaldo_acumulado += CDec(drowFactura("IMPORTE_TOTAL"))

                AgregarFactura(drowFactura, renglon, dSaldo_acumulado, dtResumen_cuenta)
            Next
        End If
        If j <= dtOrdenesPago.Rows.Count - 1 Then
            For j = j To dtOrdenesPago.Rows.Count - 1
                renglon += +1
                Dim drowOrdenesPago As DataRow

                drowOrdenesPago = dtOrdenesPago.Rows(j)

                dSaldo_acumulado -= (CDec(drowOrdenesPago("IMPORTE_FACTURAS")) + CDec(drowOrdenesPago("IMPORTE_PAGO_A_CUENTA")) - CDec(drowOrdenesPago("importe_imputaciones_pagos_a_cuenta")))

                AgregarOrdenPago(drowOrdenesPago, renglon, dSaldo_acumulado, dtResumen_cuenta)
            Next
        End If

        ' Second merge: tickets are interleaved with the working table. The balance restarts at 0
        ' because the working table's opening row re-adds the prior balance as its first movement.
        bImporte_debe_agregado = False

        i = 0
        j = 0

        dSaldo_acumulado = 0

        ' Cleared again so only rows from this merge end up in the final table. RENGLON keeps
        ' counting from where the first merge stopped, so the final numbering does not start at 1
        ' but still rises with each row.
        dtRESUMEN_CUENTA2.Rows.Clear()

        Do While (True)

            If i > dtTiques.Rows.Count - 1 OrElse j > dtResumen_cuenta.Rows.Count - 1 Then
                Exit Do
            Else
                renglon += 1
                Dim drowResumen = dtRESUMEN_CUENTA2.NewRESUMEN_CUENTARow
                ' On equal dates the ticket comes before the invoice or payment row from the
                ' working table.
                If CDate(dtTiques.Rows(i)("FECHA")) <= CDate(dtResumen_cuenta.Rows(j)("FECHA")) Then
                    Dim drowFactura As DataRow

                    drowFactura = dtTiques.Rows(i)

                    ' Tickets are charges and raise the balance by their total.
                    dSaldo_acumulado += CDec(drowFactura("IMPORTE_TOTAL"))

                    AgregarTique(drowFactura, renglon, dSaldo_acumulado, dtRESUMEN_CUENTA2)

                    i += 1
                Else
                    Dim drowResumen1 As DataRow

                    drowResumen1 = dtResumen_cuenta.Rows(j)

                    ' Working-table rows hold a positive DEBE or HABER with the other at 0, so
                    ' DEBE minus HABER applies the movement with its sign. In the earlier example
                    ' the opening row becomes +350 or -250.
                    dSaldo_acumulado += CDec(drowResumen1("IMPORTE_DEBE")) - CDec(drowResumen1("IMPORTE_HABER"))

                    AgregarResumen1(drowResumen1, renglon, dSaldo_acumulado, dtRESUMEN_CUENTA2)

                    j += 1
                End If
            End If

        Loop

        ' Drains whichever list still has rows, the same way as after the first merge.
        If i <= dtTiques.Rows.Count - 1 Then
            For i = i To dtTiques.Rows.Count - 1
                renglon += +1
                Dim drowFactura As DataRow

                drowFactura = dtTiques.Rows(i)

                dSaldo_acumulado += CDec(drowFactura("IMPORTE_TOTAL"))

                AgregarTique(drowFactura, renglon, dSaldo_acumulado, dtRESUMEN_CUENTA2)
            Next
        End If
        If j <= dtResumen_cuenta.Rows.Count - 1 Then
            For j = j To dtResumen_cuenta.Rows.Count - 1
                renglon += +1
                Dim drowResumen1 As DataRow

                drowResumen1 = dtResumen_cuenta.Rows(j)

                dSaldo_acumulado += CDec(drowResumen1("IMPORTE_DEBE")) - CDec(drowResumen1("IMPORTE_HABER"))

                AgregarResumen1(drowResumen1, renglon, dSaldo_acumulado, dtRESUMEN_CUENTA2)
            Next
        End If

    End Sub

    ''' <summary>
    ''' Copies an invoice or settlement row into the statement as a charge: IMPORTE_TOTAL becomes
    ''' DEBE, HABER and pago a cuenta are 0, and the running balance passed in, which already
    ''' includes this row, is stored.
    ''' </summary>
    Private Sub AgregarFactura(ByVal drowFactura As DataRow, ByVal renglon As Integer, ByVal saldo_acumulado As Decimal, ByVal dtResumen_cuenta As DataSetListados_movimientos_compras_resumen_cuenta_productor.RESUMEN_CUENTADataTable)
        Dim drowResumen_cuenta As DataSetListados_movimientos_compras_resumen_cuenta_productor.RESUMEN_CUENTARow

        drowResumen_cuenta = dtResumen_cuenta.NewRESUMEN_CUENTARow

        drowResumen_cuenta.RENGLON = renglon
        drowResumen_cuenta.FECHA = drowFactura("FECHA_CONTABLE")
        drowResumen_cuenta.NUMERO_COMPROBANTE = drowFactura("numero_comprobante").ToString
        drowResumen_cuenta.IMPORTE_PAGO_A_CUENTA = 0
        drowResumen_cuenta.DESCRIPCION = drowFactura("descripcion").ToString
        drowResumen_cuenta.IMPORTE_DEBE = drowFactura("IMPORTE_TOTAL")
        drowResumen_cuenta.IMPORTE_HABER = 0
        drowResumen_cuenta.SALDO_ACUMULADO = saldo_acumulado

        dtResumen_cuenta.Rows.Add(drowResumen_cuenta)

    End Sub

    ''' <summary>
    ''' Adds a payment order as a credit. HABER is facturas plus pago a cuenta minus imputaciones,
    ''' the same amount the caller subtracted from the balance, while IMPORTE_PAGO_A_CUENTA keeps
    ''' only pago a cuenta minus imputaciones. Example: 300, 100 and 40 give HABER 360 and pago a
    ''' cuenta 60.
    ''' </summary>
    Private Sub AgregarOrdenPago(ByVal drowOrdenesPago As DataRow, ByVal renglon As Integer, ByVal saldo_acumulado As Decimal, ByVal dtResumen_cuenta As DataSetListados_movimientos_compras_resumen_cuenta_productor.RESUMEN_CUENTADataTable)
        Dim drowResumen_cuenta As DataSetListados_movimientos_compras_resumen_cuenta_productor.RESUMEN_CUENTARow

        drowResumen_cuenta = dtResumen_cuenta.NewRESUMEN_CUENTARow

        drowResumen_cuenta.RENGLON = renglon
        drowResumen_cuenta.FECHA = drowOrdenesPago("FECHA")
        drowResumen_cuenta.NUMERO_COMPROBANTE = drowOrdenesPago("numero_comprobante").ToString
        drowResumen_cuenta.IMPORTE_PAGO_A_CUENTA = CDec(drowOrdenesPago("importe_pago_a_cuenta")) - CDec(drowOrdenesPago("importe_imputaciones_pagos_a_cuenta"))
        drowResumen_cuenta.DESCRIPCION = drowOrdenesPago("descripcion").ToString
        drowResumen_cuenta.IMPORTE_DEBE = 0
        drowResumen_cuenta.IMPORTE_HABER = CDec(drowOrdenesPago("importe_facturas")) + CDec(drowOrdenesPago("importe_pago_a_cuenta")) - CDec(drowOrdenesPago("importe_imputaciones_pagos_a_cuenta"))
        drowResumen_cuenta.SALDO_ACUMULADO = saldo_acumulado

        dtResumen_cuenta.Rows.Add(drowResumen_cuenta)

    End Sub

    ''' <summary>
    ''' Adds a scale ticket as a charge. Unlike the other row builders, it also fills the unit of
    ''' measure and takes the quantity from PESO_NETO2.
    ''' </summary>
    Private Sub AgregarTique(ByVal drowTique As DataRow, ByVal renglon As Integer, ByVal saldo_acumulado As Decimal, ByVal dtResumen_cuenta As DataSetListados_movimientos_compras_resumen_cuenta_productor.RESUMEN_CUENTADataTable)
        Dim drowResumen_cuenta As DataSetListados_movimientos_compras_resumen_cuenta_productor.RESUMEN_CUENTARow

        drowResumen_cuenta = dtResumen_cuenta.NewRESUMEN_CUENTARow

        drowResumen_cuenta.RENGLON = renglon
        drowResumen_cuenta.FECHA = drowTique("FECHA")
        drowResumen_cuenta.NUMERO_COMPROBANTE = drowTique("NUMERO_COMPROBANTE").ToString
        drowResumen_cuenta.IMPORTE_PAGO_A_CUENTA = 0
        drowResumen_cuenta.UNIDAD_MEDIDA = drowTique("UNIDAD_MEDIDA").ToString
        drowResumen_cuenta.CANTIDAD = drowTique("PESO_NETO2")
        drowResumen_cuenta.DESCRIPCION = drowTique("descripcion").ToString
        drowResumen_cuenta.IMPORTE_DEBE = drowTique("IMPORTE_TOTAL")
        drowResumen_cuenta.IMPORTE_HABER = 0
        drowResumen_cuenta.SALDO_ACUMULADO = saldo_acumulado

        dtResumen_cuenta.Rows.Add(drowResumen_cuenta)

    End Sub

    ''' <summary>
    ''' Copies a working-table row into the final table with a new RENGLON and the recomputed
    ''' running balance.
    ''' </summary>
    Private Sub AgregarResumen1(ByVal drowResumen1 As DataRow, ByVal renglon As Integer, ByVal saldo_acumulado As Decimal, ByVal dtResumen_cuenta As DataSetListados_movimientos_compras_resumen_cuenta_productor.RESUMEN_CUENTADataTable)
        Dim drowResumen_cuenta As DataSetListados_movimientos_compras_resumen_cuenta_productor.RESUMEN_CUENTARow

        drowResumen_cuenta = dtResumen_cuenta.NewRESUMEN_CUENTARow

        drowResumen_cuenta.RENGLON = renglon
        drowResumen_cuenta.FECHA = drowResumen1("FECHA")
        drowResumen_cuenta.NUMERO_COMPROBANTE = drowResumen1("numero_comprobante").ToString
        drowResumen_cuenta.IMPORTE_PAGO_A_CUENTA = drowResumen1("IMPORTE_PAGO_A_CUENTA")
        drowResumen_cuenta.DESCRIPCION = drowResumen1("descripcion").ToString
        ' A row is treated as a charge only when DEBE is strictly positive; otherwise its HABER is
        ' copied, so an opening row with DEBE 0 keeps its HABER.
        If CDec(drowResumen1("IMPORTE_DEBE")) > 0 Then
            drowResumen_cuenta.IMPORTE_DEBE = drowResumen1("IMPORTE_DEBE")
            drowResumen_cuenta.IMPORTE_HABER = 0
        Else
            drowResumen_cuenta.IMPORTE_DEBE = 0
            drowResumen_cuenta.IMPORTE_HABER = drowResumen1("IMPORTE_HABER")
        End If
        drowResumen_cuenta.SALDO_ACUMULADO = saldo_acumulado

        dtResumen_cuenta.Rows.Add(drowResumen_cuenta)

    End Sub

    ''' <summary>
    ''' Generates the statement and hands it to the report viewer, with company, provider and date
    ''' range as report parameters. It requires print permission and the same provider and date
    ''' checks as the show button.
    ''' </summary>
    Private Sub ImpresoraToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImpresoraToolStripButton.Click
        Dim iNumero_proveedor As Integer
        Dim crListadosMovimientosCompras_resumen_cuenta_productores As crListados_movimientos_compras_resumen_cuenta_productores
        Dim dFecha_desde, dFecha_hasta As Date

        ' Without print permission for this listing the handler returns at once.
        If Not oSeguridad.IMPRIMIR(USUARIO, "GESTION", "LISTADOS", "RESUMEN DE CUENTA DE PRODUCTOR") Then
            Exit Sub
        End If

        If Not Integer.TryParse(txtNumero_proveedor.Text, iNumero_proveedor) Then
            MessageBox.Show("Número de proveedor inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.txtNumero_proveedor.Focus()
            Exit Sub
        Else
            If Not oTABLA_PROVEEDORES.EXISTE(iNumero_proveedor) Then
                MessageBox.Show("Número de proveedor inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.txtNumero_proveedor.Focus()
                Exit Sub
            End If
        End If

        If Not Date.TryParse(Me.txtFecha_desde.Text, dFecha_desde) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        If Not Date.TryParse(Me.txtFecha_hasta.Text, dFecha_hasta) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' Regenerates dtRESUMEN_CUENTA2 from the current boxes, so the report matches them even if
        ' the grid still shows an earlier result.
        GENERA_RESUMEN_CUENTA()

        crListadosMovimientosCompras_resumen_cuenta_productores = New crListados_movimientos_compras_resumen_cuenta_productores

        Try

            ' The report reads the form's final table directly; VerifyDatabase runs after the
            ' source is set and before the parameters are assigned.
            crListadosMovimientosCompras_resumen_cuenta_productores.Database.Tables(0).SetDataSource(dtRESUMEN_CUENTA2)
            crListadosMovimientosCompras_resumen_cuenta_productores.VerifyDatabase()
            crListadosMovimientosCompras_resumen_cuenta_productores.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(REGISTRO_CUIT))
            crListadosMovimientosCompras_resumen_cuenta_productores.SetParameterValue("CUIT_EMPRESA", oTABLA_CUITS.SELECT_CUIT(REGISTRO_CUIT))
            crListadosMovimientosCompras_resumen_cuenta_productores.SetParameterValue("NUMERO_PROVEEDOR", iNumero_proveedor)
            crListadosMovimientosCompras_resumen_cuenta_productores.SetParameterValue("NOMBRE_PROVEEDOR", oTABLA_PROVEEDORES.SELECT_NOMBRE(iNumero_proveedor))
            crListadosMovimientosCompras_resumen_cuenta_productores.SetParameterValue("FECHA_DESDE", dFecha_desde)
            crListadosMovimientosCompras_resumen_cuenta_productores.SetParameterValue("FECHA_HASTA", dFecha_hasta)
            crListadosMovimientosCompras_resumen_cuenta_productores.SetParameterValue("NOMBRE_SOFTWARE", System.Windows.Forms.Application.ProductName)
            ' The viewer form is shown modally and disposed after it closes. Any error while
            ' setting up or showing the report is shown in a message instead of propagating.
            frmReportesViewer.crv.ReportSource = crListadosMovimientosCompras_resumen_cuenta_productores
            frmReportesViewer.Text = Me.Text
            frmReportesViewer.ShowDialog()
            frmReportesViewer.Dispose()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the statement to an .xlsx file through Excel automation, using dtEncabezadoXLSX for
    ''' the columns, then opens the saved file. It needs Excel installed, plus the same permission
    ''' and input checks as printing.
    ''' </summary>
    Private Sub ExcelToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExcelToolStripButton.Click
        Dim iNumero_proveedor As Integer
        Dim dFecha_desde, dFecha_hasta As Date

        If Not oSeguridad.IMPRIMIR(USUARIO, "GESTION", "LISTADOS", "RESUMEN DE CUENTA DE PRODUCTOR") Then
            Exit Sub
        End If

        If Not Integer.TryParse(txtNumero_proveedor.Text, iNumero_proveedor) Then
            MessageBox.Show("Número de proveedor inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.txtNumero_proveedor.Focus()
            Exit Sub
        Else
            If Not oTABLA_PROVEEDORES.EXISTE(iNumero_proveedor) Then
                MessageBox.Show("Número de proveedor inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.txtNumero_proveedor.Focus()
                Exit Sub
            End If
        End If

        If Not Date.TryParse(Me.txtFecha_desde.Text, dFecha_desde) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        If Not Date.TryParse(Me.txtFecha_hasta.Text, dFecha_hasta) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' Regenerated here as well, before the save dialog, so the sheet reflects the current
        ' boxes.
        GENERA_RESUMEN_CUENTA()

        Dim resultado As Boolean

        resultado = True

        Dim nombre_archivo As String

        ' The default file name is the title plus the provider name shown on the form.
        nombre_archivo = "RESUMEN DE CUENTA " & txtNombre.Text

        SaveDlg.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        SaveDlg.DefaultExt = "XLSX"
        SaveDlg.FileName = nombre_archivo
        SaveDlg.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        ' Cancelling the dialog returns before Excel is started.
        If SaveDlg.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If
        nombre_archivo = SaveDlg.FileName
        Me.Cursor = Cursors.WaitCursor

        Dim oExcelSheet As Microsoft.Office.Interop.Excel.Application
        Dim oWorkbook As Microsoft.Office.Interop.Excel.Workbook
        Dim oWorkSheet As Microsoft.Office.Interop.Excel.Worksheet
        ' A new Excel instance is created for this export; it is closed and quit at the end of the
        ' handler.
        oExcelSheet = New Microsoft.Office.Interop.Excel.Application
        oWorkbook = oExcelSheet.Workbooks.Add()
        ' Alerts are turned off so SaveAs overwrites an existing file without prompting.
        oExcelSheet.DisplayAlerts = False
        oWorkSheet = oWorkbook.Worksheets(1)
        oWorkSheet.Cells(1, 1) = oTABLA_CUITS.SELECT_NOMBRE(REGISTRO_CUIT)
        oWorkSheet.Cells(2, 1) = oTABLA_CUITS.SELECT_CALLE(REGISTRO_CUIT) & " - " & _
                                 oTABLA_CUITS.SELECT_LOCALIDAD(REGISTRO_CUIT) & " -  " & _
                                 oTIPOS_PROVINCIA.SELECT_NOMBRE(oTABLA_CUITS.SELECT_CODIGO_PROVINCIA(REGISTRO_CUIT))
        ' The leading apostrophe makes Excel store the CUIT as text.
        oWorkSheet.Cells(3, 1) = "'CUIT " & oTABLA_CUITS.SELECT_CUIT(REGISTRO_CUIT)

        oWorkSheet.Cells(5, 1) = "RESUMEN DE CUENTA"
        oWorkSheet.Range(oWorkSheet.Cells(5, 1), oWorkSheet.Cells(5, 1)).Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle

        oWorkSheet.Cells(6, 1) = "PROVEEDOR: " & txtNumero_proveedor.Text & " - " & txtNombre.Text
        oWorkSheet.Cells(7, 1) = "DESDE: " & txtFecha_desde.Text & " - HASTA: " & txtFecha_hasta.Text

        ' Sheet layout: company data in rows 1 to 3, title in row 5, provider in row 6, date range
        ' in row 7, column headers in row 9, data from row 10, and totals in the row right after
        ' the last data row.
        Dim renglon As Integer = 9

        ' Sheet column n+1 corresponds to layout row n, for headers and data alike.
        For columna As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1
            oWorkSheet.Cells(renglon, columna + 1) = dtEncabezadoXLSX.Rows(columna)("leyenda")
        Next

        Dim rango As Microsoft.Office.Interop.Excel.Range

        ' The header row gets top vertical alignment and a continuous border above and below.
        rango = oWorkSheet.Range(oWorkSheet.Cells(renglon, 1), oWorkSheet.Cells(renglon, dtEncabezadoXLSX.Rows.Count))

        rango.VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignTop

        ' Definir el Borde superior.
        With rango.Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeTop)
            .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
            .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
        End With

        'Definir el borde inferior.
        With rango.Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)
            .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
            .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
        End With

        ProgresoToolStripProgressBar.Visible = True
        ProgresoToolStripProgressBar.Minimum = 0
        ' Maximum is the last row index, so the bar is full when the last row has been written.
        ProgresoToolStripProgressBar.Maximum = dtRESUMEN_CUENTA2.Rows.Count - 1

        For fila As Integer = 0 To dtRESUMEN_CUENTA2.Rows.Count - 1
            For columna As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1
                ' Values are written one cell at a time, each looked up in the statement row by
                ' the layout's campo name.
                oWorkSheet.Cells(renglon + 1 + fila, columna + 1) = dtRESUMEN_CUENTA2.Rows(fila)(dtEncabezadoXLSX.Rows(columna)("campo").ToString)
            Next

            ProgresoToolStripProgressBar.Value = fila

        Next
        ProgresoToolStripProgressBar.Visible = False

        For columna As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1
            If CBool(dtEncabezadoXLSX.Rows(columna)("totaliza")) Then
                ' The R1C1 formula sums the whole data block above it. Example: with 5 rows the
                ' total lands in row 15 and reads =SUM(R[-5]C:R[-1]C), covering rows 10 to 14.
                oWorkSheet.Cells(renglon + dtRESUMEN_CUENTA2.Rows.Count + 1, columna + 1).FormulaR1C1 = "=SUM(R[-" & dtRESUMEN_CUENTA2.Rows.Count & "]C:R[-1]C)"
                oWorkSheet.Cells(renglon + dtRESUMEN_CUENTA2.Rows.Count + 1, columna + 1).NumberFormat = dtEncabezadoXLSX.Rows(columna)("formato").ToString
            End If
        Next

        ' Number formats apply to the data rows only; columns with an empty formato are skipped.
        For columna As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1
            If dtEncabezadoXLSX.Rows(columna)("formato").ToString <> "" Then
                oWorkSheet.Range(oWorkSheet.Cells(renglon + 1, columna + 1), oWorkSheet.Cells(renglon + dtRESUMEN_CUENTA2.Rows.Count, columna + 1)).NumberFormat = dtEncabezadoXLSX.Rows(columna)("formato").ToString
            End If
        Next

        ' Right alignment covers the header and data rows of DERECHA columns, but not the totals
        ' row.
        For columna As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1
            If dtEncabezadoXLSX.Rows(columna)("alineado").ToString = "DERECHA" Then
                oWorkSheet.Range(oWorkSheet.Cells(renglon, columna + 1), oWorkSheet.Cells(renglon + dtRESUMEN_CUENTA2.Rows.Count, columna + 1)).HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignRight
            End If
        Next

        ' A bottom border under the last data row separates the data from the totals.
        With oWorkSheet.Range(oWorkSheet.Cells(renglon + dtRESUMEN_CUENTA2.Rows.Count, 1), oWorkSheet.Cells(renglon + dtRESUMEN_CUENTA2.Rows.Count, dtEncabezadoXLSX.Rows.Count)).Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)
            .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
            .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
        End With

        ' AutoFit covers the header row through the totals row, across every sheet column.
        oWorkSheet.Range(oWorkSheet.Cells(renglon, 1), oWorkSheet.Cells(renglon + dtRESUMEN_CUENTA2.Rows.Count + 1, oWorkSheet.Columns.Count)).Columns.AutoFit()

        Me.Cursor = Cursors.Default

        ' If SaveAs fails, the error is shown and the file is not opened, but the workbook and
        ' Excel are still closed below.
        Try
            oWorkbook.SaveAs(nombre_archivo)
            resultado = True
        Catch ex As Exception
            resultado = False

            MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        oWorkbook.Close()
        oExcelSheet.Quit()
        oExcelSheet = Nothing

        ' On success the saved file is opened with the program associated with its extension.
        If resultado Then
            System.Diagnostics.Process.Start(nombre_archivo)
        End If
    End Sub

    ''' <summary>
    ''' Builds the ticket query for the selected provider and date range, inclusive at both ends,
    ''' ordered by date and then creation time. NUMERO_COMPROBANTE joins the scale and ticket
    ''' numbers zero-padded to 5 and 8 digits; scale 3 and ticket 1234 give TB, four spaces, then
    ''' 00003 - 00001234. The left join leaves DESCRIPCION NULL when no item matches, and the row
    ''' builder turns that into an empty string.
    ''' </summary>
    Private Function QUERY_TIQUES_BASCULA() As String
        QUERY_TIQUES_BASCULA = "SELECT UNIDAD_MEDIDA, PESO_NETO2, FECHA, 'TB   ' + ' ' + RIGHT('00000' + LTRIM(STR(NUMERO_BASCULA)), 5) + ' - ' + RIGHT('00000000' + LTRIM(STR(NUMERO_TIQUE)),8) AS NUMERO_COMPROBANTE, TABLA_ITEMS_VENTA.DESCRIPCION AS DESCRIPCION, IMPORTE_TOTAL" & _
                               " FROM TIQUES_BASCULA" & _
                               " LEFT JOIN TABLA_ITEMS_VENTA ON TABLA_ITEMS_VENTA.REGISTRO_CUIT = TIQUES_BASCULA.REGISTRO_CUIT" & _
                                                          " AND TABLA_ITEMS_VENTA.CODIGO = TIQUES_BASCULA.CODIGO_MATERIA_PRIMA" & _
                               " WHERE TIQUES_BASCULA.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & _
                               " AND TIQUES_BASCULA.ANULADO = 0 AND TIQUES_BASCULA.TIPO_PRODUCTOR = " & TiposProductor.COMUN & _
                               " AND TIQUES_BASCULA.NUMERO_PROVEEDOR = " & Long.Parse(txtNumero_proveedor.Text) & _
                               " AND TIQUES_BASCULA.FECHA >= '" & Format(CDate(txtFecha_desde.Text), "yyyyMMdd") & "'" & _
                               " AND TIQUES_BASCULA.FECHA <= '" & Format(CDate(txtFecha_hasta.Text), "yyyyMMdd") & "'" & _
                               " ORDER BY TIQUES_BASCULA.FECHA, TIQUES_BASCULA.F_ALTA"

    End Function

    ''' <summary>
    ''' Producer settlements in the range. IMPORTE_TOTAL is aliased to the sum of taxes and
    ''' perceptions only, so the merge charges just that part. IMPORTE_SALDO uses the table's own
    ''' IMPORTE_TOTAL column, because SQL Server resolves names in a SELECT list against the source
    ''' tables, not against aliases. FECHA_CONTABLE is cast to DATE so documents with a time of day
    ''' on the end date are still included. There is no ORDER BY; the caller sorts after adding
    ''' ordinary invoices.
    ''' </summary>
    Private Function QUERY_LIQUIDACION_COMPRA() As String
        QUERY_LIQUIDACION_COMPRA = "SELECT COMPRAS_FACTURAS.FECHA_CONTABLE, TIPOS_COMPROBANTE.DESCRIPCION_CORTA + ' ' + COMPRAS_FACTURAS.LETRA + ' ' + RIGHT('00000' + LTRIM(STR(COMPRAS_FACTURAS.NUMERO1)), 5) + ' - ' + RIGHT('00000000' + LTRIM(STR(COMPRAS_FACTURAS.NUMERO2)),8) AS NUMERO_COMPROBANTE, COMPRAS_FACTURAS.DESCRIPCION, IMPORTE_IVA + IMPORTE_IMPUESTOS_INTERNOS + IMPORTE_PERCEPCION_IVA + IMPORTE_PERCEPCION_NACIONAL + IMPORTE_PERCEPCION_IIBB + IMPORTE_PERCEPCION_MUNICIPAL + IMPORTE_PAGO_A_CUENTA_IVA AS IMPORTE_TOTAL, IMPORTE_PAGADO, IMPORTE_TOTAL - IMPORTE_PAGADO AS IMPORTE_SALDO" & _
                               " FROM COMPRAS_FACTURAS" &
                               " LEFT JOIN TIPOS_COMPROBANTE ON TIPOS_COMPROBANTE.TIPO = COMPRAS_FACTURAS.TIPO_COMPROBANTE" & _
                               " WHERE COMPRAS_FACTURAS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & _
                               " AND COMPRAS_FACTURAS.ANULADO = 0 AND COMPRAS_FACTURAS.TIPO_FORMA_EMISION = " & Tipos_forma_emision.PRODUCTOR & _
                               " AND COMPRAS_FACTURAS.NUMERO_PROVEEDOR = " & Long.Parse(txtNumero_proveedor.Text) & _
                               " AND CAST(COMPRAS_FACTURAS.FECHA_CONTABLE AS DATE) >= '" & Format(CDate(txtFecha_desde.Text), "yyyyMMdd") & "'" & _
                               " AND CAST(COMPRAS_FACTURAS.FECHA_CONTABLE AS DATE) <= '" & Format(CDate(txtFecha_hasta.Text), "yyyyMMdd") & "'"

    End Function

    ''' <summary>
    ''' The complement of QUERY_LIQUIDACION_COMPRA: every non-producer invoice in the range at its
    ''' full IMPORTE_TOTAL, with the same columns so both results can fill one table.
    ''' </summary>
    Private Function QUERY_COMPRAS_FACTURAS() As String
        QUERY_COMPRAS_FACTURAS = "SELECT COMPRAS_FACTURAS.FECHA_CONTABLE, TIPOS_COMPROBANTE.DESCRIPCION_CORTA + ' ' + COMPRAS_FACTURAS.LETRA + ' ' + RIGHT('00000' + LTRIM(STR(COMPRAS_FACTURAS.NUMERO1)), 5) + ' - ' + RIGHT('00000000' + LTRIM(STR(COMPRAS_FACTURAS.NUMERO2)),8) AS NUMERO_COMPROBANTE, COMPRAS_FACTURAS.DESCRIPCION, IMPORTE_TOTAL, IMPORTE_PAGADO, IMPORTE_TOTAL - IMPORTE_PAGADO AS IMPORTE_SALDO" & _
                               " FROM COMPRAS_FACTURAS" &
                               " LEFT JOIN TIPOS_COMPROBANTE ON TIPOS_COMPROBANTE.TIPO = COMPRAS_FACTURAS.TIPO_COMPROBANTE" & _
                               " WHERE COMPRAS_FACTURAS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & _
                               " AND COMPRAS_FACTURAS.ANULADO = 0 AND COMPRAS_FACTURAS.TIPO_FORMA_EMISION <> " & Tipos_forma_emision.PRODUCTOR & _
                               " AND COMPRAS_FACTURAS.NUMERO_PROVEEDOR = " & Long.Parse(txtNumero_proveedor.Text) & _
                               " AND CAST(COMPRAS_FACTURAS.FECHA_CONTABLE AS DATE) >= '" & Format(CDate(txtFecha_desde.Text), "yyyyMMdd") & "'" & _
                               "AND CAST(COMPRAS_FACTURAS.FECHA_CONTABLE AS DATE) <= '" & Format(CDate(txtFecha_hasta.Text), "yyyyMMdd") & "'"

    End Function

    ''' <summary>
    ''' Payment orders in the range, ordered by date and creation time. Orders whose three amounts
    ''' are all 0 are left out, since they would add a row with no effect on the balance. The
    ''' comprobante text is the OP X prefix followed by NUMERO1 and NUMERO2, zero-padded.
    ''' </summary>
    Private Function QUERY_ORDENES_PAGO() As String
        QUERY_ORDENES_PAGO = "SELECT ORDENES_PAGO.FECHA, 'OP  X ' + RIGHT('00000' + LTRIM(STR(ORDENES_PAGO.NUMERO1)), 5) + ' - ' + RIGHT('00000000' + LTRIM(STR(ORDENES_PAGO.NUMERO2)), 8) AS NUMERO_COMPROBANTE, DESCRIPCION, IMPORTE_FACTURAS, IMPORTE_PAGO_A_CUENTA, IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA" & _
                           " FROM ORDENES_PAGO" & _
                           " WHERE ORDENES_PAGO.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & _
                           " AND ORDENES_PAGO.NUMERO_PROVEEDOR = " & Long.Parse(txtNumero_proveedor.Text) & _
                           " AND ORDENES_PAGO.ANULADO = 0 AND ORDENES_PAGO.FECHA >= '" & Format(CDate(txtFecha_desde.Text), "yyyyMMdd") & "'" & _
                           " AND ORDENES_PAGO.FECHA <= '" & Format(CDate(txtFecha_hasta.Text), "yyyyMMdd") & "'" & _
                           " AND (ORDENES_PAGO.IMPORTE_FACTURAS <> 0 OR ORDENES_PAGO.IMPORTE_PAGO_A_CUENTA <> 0 OR ORDENES_PAGO.IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA <> 0)" & _
                           " ORDER BY ORDENES_PAGO.FECHA, ORDENES_PAGO.F_ALTA"

    End Function

    ''' <summary>
    ''' Selecting the whole text on focus lets a new date be typed over the old one.
    ''' </summary>
    Private Sub txtFecha_desde_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFecha_desde.GotFocus
        Me.txtFecha_desde.SelectAll()
    End Sub

    Private Sub txtFecha_hasta_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFecha_hasta.GotFocus
        Me.txtFecha_hasta.SelectAll()
    End Sub

    Private Sub txtFecha_hasta_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFecha_hasta.KeyPress
        KeyPressed(e, KeyPressedENUM.FECHAS)
    End Sub

    Private Sub txtFecha_desde_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFecha_desde.KeyPress
        KeyPressed(e, KeyPressedENUM.FECHAS)
    End Sub

    ''' <summary>
    ''' Choosing a date in the picker writes it to the text box as dd/MM/yyyy, and the text box is
    ''' what the rest of the form reads.
    ''' </summary>
    Private Sub dtpHasta_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpHasta.CloseUp
        Me.txtFecha_hasta.Text = Format(Me.dtpHasta.Value, "dd/MM/yyyy")
    End Sub

    Private Sub dtpDesde_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpDesde.CloseUp
        Me.txtFecha_desde.Text = Format(Me.dtpDesde.Value, "dd/MM/yyyy")
    End Sub

    ''' <summary>
    ''' The toolbar exit button just closes the form.
    ''' </summary>
    Private Sub SalirToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripButton.Click
        Close()
    End Sub

    ''' <summary>
    ''' Does the same as the toolbar exit button.
    ''' </summary>
    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click
        Close()
    End Sub
End Class
