' Builds a running account statement for one cuadrillero over a date range and shows it in the
' grid, sends it to a report viewer, or exports it to an Excel workbook. Each of the three actions
' validates the number and both dates, then calls GenerarResumenCuenta, which reads the text boxes
' directly and refills the shared dtResumen_cuenta table. That table starts with an
' opening-balance row: scale-ticket amounts before the start date, minus linked payment orders
' before it. After that row come in-range tickets (debits) and payment orders (credits), merged by
' date with a running balance. proveedor_mostrado remembers which number the grid holds, so that a
' changed number clears stale results.
Imports Fenix_Datos_GT
Imports ZenlaNix

Public Class frmYerba_mate_listados_movimientos_compras_resumen_cuenta_cuadrilleros

    ''' <summary>
    ''' Statement rows shared by the grid, the report and the Excel export; GenerarResumenCuenta
    ''' clears and refills it on every call.
    ''' </summary>
    Private dtResumen_cuenta As DataSetListados_movimientos_compras_resumen_cuenta_cuadrillero.RESUMEN_CUENTADataTable = New DataSetListados_movimientos_compras_resumen_cuenta_cuadrillero.RESUMEN_CUENTADataTable
    ''' <summary>
    ''' Number of the cuadrillero whose statement the grid currently shows; 0 until the first
    ''' successful Mostrar.
    ''' </summary>
    Private proveedor_mostrado As Long = 0
    ''' <summary>
    ''' Column layout for the Excel export: each row names a statement column (campo), its heading,
    ''' its alignment, whether it gets a sum row, and an optional number format. Row order is column
    ''' order in the sheet.
    ''' </summary>
    Private dtEncabezadoXLSX As New DataSetLISTADOS_ENCABEZADOS_XLSX.ENCABEZADODataTable

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        Me.InitializeComponent()

        Dim dr As DataSetLISTADOS_ENCABEZADOS_XLSX.ENCABEZADORow = dtEncabezadoXLSX.NewENCABEZADORow
        dr("campo") = "FECHA_CONTABLE"
        dr("leyenda") = "FECHA CONTABLE"
        dr("alineado") = "IZQUIERDA"
        ' Columns with totaliza False get no SUM formula under them in the export.
        dr("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(dr)

        dr = dtEncabezadoXLSX.NewENCABEZADORow
        dr("campo") = "NUMERO COMPROBANTE"
        dr("leyenda") = "Nº COMPROBANTE"
        dr("alineado") = "IZQUIERDA"
        dr("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(dr)

        dr = dtEncabezadoXLSX.NewENCABEZADORow
        dr("campo") = "DESCRIPCION"
        dr("leyenda") = "DESCRIPCION"
        dr("alineado") = "IZQUIERDA"
        dr("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(dr)

        dr = dtEncabezadoXLSX.NewENCABEZADORow
        dr("campo") = "IMPORTE_DEBE"
        dr("leyenda") = "DEBE"
        dr("alineado") = "DERECHA"
        ' Debit and credit columns are summed in the export's totals row and formatted with the
        ' given pattern.
        dr("totaliza") = True
        dr("formato") = "###,###,##0.00"
        dtEncabezadoXLSX.Rows.Add(dr)

        dr = dtEncabezadoXLSX.NewENCABEZADORow
        dr("campo") = "IMPORTE_HABER"
        dr("leyenda") = "HABER"
        dr("alineado") = "DERECHA"
        dr("totaliza") = True
        dr("formato") = "###,###,##0.00"
        dtEncabezadoXLSX.Rows.Add(dr)

        dr = dtEncabezadoXLSX.NewENCABEZADORow
        dr("campo") = "SALDO ACUMULADO"
        dr("leyenda") = "SALDO"
        dr("alineado") = "DERECHA"
        ' The running balance is not summed, because adding up accumulated balances would not give
        ' a meaningful figure; its format is still applied to the data cells.
        dr("totaliza") = False
        dr("formato") = "###,###,##0.00"
        dtEncabezadoXLSX.Rows.Add(dr)


    End Sub

    ''' <summary>
    ''' Escape closes the form through the same path as the exit button.
    ''' </summary>
    Private Sub frmYerba_mate_listados_movimientos_compras_resumen_cuenta_cuadrilleros_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            SalirToolStripButton_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' In MDI mode the form sits at the parent's origin and is maximized if configured; otherwise
    ''' it takes the fixed window size and opens 110 pixels below the main menu window.
    ''' </summary>
    Private Sub frmListadosMovimientosComprasResumenCuenta_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If oConfiguracionLocal.INTERFAZ_MDI Then
            Me.Top = 0
            Me.Left = 0
            If oConfiguracionLocal.FORMS_MAXIMIZED Then
                Me.WindowState = FormWindowState.Maximized
            End If
        Else
            Me.Height = _HEIGHT_VENTANA
            Me.Width = _WIDTH_VENTANA
            Me.Top = frmMenu.Top + 110
            Me.Left = frmMenu.Left
        End If

    End Sub

    ''' <summary>
    ''' A result of 0 means the search returned no selection, and the box is left unchanged.
    ''' Otherwise the number is written and the LostFocus logic runs so the name is refreshed and
    ''' old results are cleared.
    ''' </summary>
    Private Sub cmdBuscarProveedor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBuscarCuadrillero.Click


        Dim numero_cuadrillero As Integer = mBuscarCuadrillero.BuscarCuadrillero()
        If numero_cuadrillero = 0 Then Exit Sub
        txtNumero_cuadrillero.Text = numero_cuadrillero.ToString
        Call txtNumero_proveedor_LostFocus(sender, e)

    End Sub

    Private Sub txtNumero_proveedor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNumero_cuadrillero.KeyDown

        ' F3 in the number box opens the same search as the button.
        If e.KeyCode = Keys.F3 Then Call cmdBuscarProveedor_Click(sender, e)

    End Sub

    Private Sub txtNumero_proveedor_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_cuadrillero.KeyPress

        KeyPressed(e, KeyPressedENUM.Numericos_)

    End Sub

    ''' <summary>
    ''' Trims the number, looks up its name, and clears the grid and totals when the number differs
    ''' from the one shown. Example: with 15 shown, typing 16 clears everything; typing 15 again
    ''' keeps the grid as it is.
    ''' </summary>
    Private Sub txtNumero_proveedor_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero_cuadrillero.LostFocus

        txtNumero_cuadrillero.Text = txtNumero_cuadrillero.Text.Trim
        Dim numero_cuadrillero As Integer
        ' The parse result is ignored; text that does not parse leaves 0, which never matches a
        ' shown number once one has been displayed.
        Integer.TryParse(txtNumero_cuadrillero.Text, numero_cuadrillero)
        txtNombre_cuadrillero.Text = oTABLA_CUADRILLEROS.SELECT_NOMBRE(numero_cuadrillero)
        If Me.proveedor_mostrado <> numero_cuadrillero Then
            dg.DataSource = Nothing
            txtImporte_debe.Text = Format(0, "#,###,##0.00")
            txtImporte_haber.Text = Format(0, "#,###,##0.00")
            txtImporte_saldo.Text = Format(0, "#,###,##0.00")
        End If

    End Sub

    ''' <summary>
    ''' Validates the inputs, rebuilds the statement, binds it, and computes the three totals.
    ''' </summary>
    Private Sub MostrarToolStripButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MostrarToolStripButton.Click

        Dim numero_cuadrillero As Integer
        If Integer.TryParse(txtNumero_cuadrillero.Text, numero_cuadrillero) = False Then
            MessageBox.Show("Número cuadrillero incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero_cuadrillero.Focus()
            Exit Sub
        End If
        ' The number must exist in the cuadrilleros table before any query concatenates it into
        ' SQL text.
        If oTABLA_CUADRILLEROS.EXISTE(numero_cuadrillero) = False Then
            MessageBox.Show("Número cuadrillero inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero_cuadrillero.Focus()
            Exit Sub
        End If

        ' These checks must run before GenerarResumenCuenta, which reparses the same text with
        ' DateTime.Parse and CDate and would throw on a bad date.
        Dim Fecha_desde, Fecha_hasta As DateTime
        If DateTime.TryParse(txtFecha_desde.Text, Fecha_desde) = False Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        If DateTime.TryParse(txtFecha_hasta.Text, Fecha_hasta) = False Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        dtResumen_cuenta.Rows.Clear()


        GenerarResumenCuenta()

        ' Sorting on RENGLON keeps the opening row (0) first and the movements in merge order.
        ' Columns come from the designer because auto-generation is off.
        Dim mBindingSource As New BindingSource
        mBindingSource.DataSource = dtResumen_cuenta
        mBindingSource.Sort = "RENGLON"
        dg.AutoGenerateColumns = False
        dg.DataSource = mBindingSource

        ' The sums include the opening row, so debit minus credit equals the last running balance.
        ' Example: opening 1000 debit, ticket 500, payment 300 gives debit 1500, credit 300,
        ' balance 1200.
        Dim import_debe, import_haber As Decimal
        import_debe = 0
        import_haber = 0
        For Each dr As DataSetListados_movimientos_compras_resumen_cuenta_cuadrillero.RESUMEN_CUENTARow In dtResumen_cuenta.Rows
            import_debe += dr.IMPORTE_DEBE
            import_haber += dr.IMPORTE_HABER
        Next
        txtImporte_debe.Text = Format(import_debe, "#,###,##0.00")
        txtImporte_haber.Text = Format(import_haber, "#,###,##0.00")
        txtImporte_saldo.Text = Format(import_debe - import_haber, "#,###,##0.00")

        ' The count includes the opening-balance row, so it is at least 1 after a successful run.
        RegistrosToolStripStatusLabel.Text = "REGISTROS: " & dtResumen_cuenta.Rows.Count

        ' Set only after a full successful build, so a failed query leaves the previous value.
        proveedor_mostrado = numero_cuadrillero

    End Sub

    ''' <summary>
    ''' Assumes the caller has already validated the number and both dates from the text boxes. It
    ''' computes the opening balance, then merges the two date-ordered result sets into
    ''' dtResumen_cuenta, numbering rows from 1 and carrying the balance forward.
    ''' </summary>
    Private Sub GenerarResumenCuenta()

        Dim dtTiquesBascula As New DataTable
        Dim dtOrdenesPago As New DataTable
        Dim importe_saldo_inicial, importe_saldo As Decimal
        Dim fecha As DateTime
        Dim renglon As Integer

        importe_saldo = 0

        ' The start date is used both as the cut-off parameter for payments and to date the
        ' opening row.
        fecha = DateTime.Parse(txtFecha_desde.Text)

        dtResumen_cuenta.Rows.Clear()

        Dim drw As DataSetListados_movimientos_compras_resumen_cuenta_cuadrillero.RESUMEN_CUENTARow
        ' The opening row is created here but filled and added only after both prior-period sums
        ' are known.
        drw = dtResumen_cuenta.NewRESUMEN_CUENTARow

        'Tomamos el saldo inicial hasta el período anterior al de reporte

        Dim SqlServerConn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))

        ' The Finally block disposes the connection even when a query throws; the exception itself
        ' still reaches the calling handler.
        Try
            SqlServerConn.Open()

            ' Sums non-voided tickets for this cuadrillero and cost type dated strictly before the
            ' start date. The date is sent as a yyyyMMdd literal, which SQL Server reads the same
            ' way regardless of language settings.
            Dim strQuery As String = "SELECT SUM(IMPORTE_TOTAL_CUADRILLERO) FROM TIQUES_BASCULA" & _
            " WHERE REGISTRO_CUIT = " & REGISTRO_CUIT & _
            " AND ANULADO = 0 AND TIPO_COSECHADOR = " & TiposDeComprobante.PROVEEDOR_ & _
            " AND NUMERO_CUADRILLERO = " & txtNumero_cuadrillero.Text & _
            " AND TIPO_COSTO_CUADRILLERO = " & TiposCostoCuadrillero.TONELADA_COSECHADA & _
            " AND FECHA < '" & Format(CDate(txtFecha_desde.Text), "yyyyMMdd") & "'"

            Using Command As New SqlClient.SqlCommand(strQuery, SqlServerConn)

                Dim Data As SqlClient.SqlDataReader = Command.ExecuteReader

                ' SUM over no matching rows still returns one row holding NULL, so the DBNull
                ' branch is what yields 0 for a cuadrillero with no earlier tickets.
                If Data.Read Then

                    If Not IsDBNull(Data(0)) Then
                        importe_saldo_inicial = Data(0)
                    Else
                        importe_saldo_inicial = 0
                    End If
                Else
                    importe_saldo_inicial = 0
                End If
                Data.Close()

            End Using

            'Restamos las órdenes de pago del cuadrillero anteriores al período
            strQuery = "SELECT SUM(IMPORTE_PAGO_A_CUENTA) FROM ORDENES_PAGO" & _
            " WHERE ORDENES_PAGO.REGISTRO_CUIT = @REGISTRO_CUIT" & _
            " AND ORDENES_PAGO.TIPO_FORMA_EMISION = " & FormaEmisionComprobante.PREIMPRESO & _
            " AND EXISTS (SELECT ORDENES_PAGO_TIQUES_BASCULA_CUADRILLEROS.* FROM ORDENES_PAGO_TIQUES_BASCULA_CUADRILLEROS" & _
            " INNER JOIN TIQUES_BASCULA ON TIQUES_BASCULA.REGISTRO_CUIT = ORDENES_PAGO_TIQUES_BASCULA_CUADRILLEROS.REGISTRO_CUIT AND TIQUES_BASCULA.REGISTRO = ORDENES_PAGO_TIQUES_BASCULA_CUADRILLEROS.REGISTRO_TIQUE_BASCULA" & _
            " WHERE TIQUES_BASCULA.REGISTRO_CUIT = ORDENES_PAGO.REGISTRO_CUIT" & _
            " AND TIQUES_BASCULA.NUMERO_CUADRILLERO = @NUMERO_CUADRILLERO" & _
            " AND ORDENES_PAGO_TIQUES_BASCULA_CUADRILLEROS.REGISTRO_CUIT = ORDENES_PAGO.REGISTRO_CUIT" & _
            " AND ORDENES_PAGO_TIQUES_BASCULA_CUADRILLEROS.REGISTRO = ORDENES_PAGO.REGISTRO)" & _
            " AND ORDENES_PAGO.ANULADO = 0" & _
            " AND ORDENES_PAGO.FECHA < @FECHA_DESDE"

            ' Payment orders count toward this cuadrillero only when they are linked to at least
            ' one of its tickets through the link table. Only pre-printed, non-voided orders dated
            ' before the start date are included.
            Using Command As New SqlClient.SqlCommand(strQuery, SqlServerConn)

                Command.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                Command.Parameters.AddWithValue("@NUMERO_CUADRILLERO", Integer.Parse(txtNumero_cuadrillero.Text))
                Command.Parameters.AddWithValue("@FECHA_DESDE", fecha.Date)
                Dim pagos As Object = Command.ExecuteScalar
                ' A NULL sum (no earlier orders) leaves the ticket total as the opening balance.
                If Not IsDBNull(pagos) Then importe_saldo_inicial -= CDec(pagos)

            End Using

            ' RENGLON 0 sorts first. DateSerial with day minus one rolls back across months: a
            ' start date of 1 March gives the last day of February.
            drw.RENGLON = 0
            drw.FECHA = DateSerial(fecha.Year, fecha.Month, fecha.Day - 1)
            drw.NUMERO_COMPROBANTE = ""
            drw.DESCRIPCION = "SALDO INICIAL"
            drw.IMPORTE_DEBE = 0
            drw.IMPORTE_HABER = 0

            ' A positive balance goes to DEBE; zero or negative goes to HABER as its absolute
            ' value, while SALDO_ACUMULADO keeps the sign. Example: -200 gives HABER 200 and SALDO
            ' -200; 0 gives both amounts 0.
            If importe_saldo_inicial > 0 Then
                drw.IMPORTE_DEBE = importe_saldo_inicial
                drw.SALDO_ACUMULADO = importe_saldo_inicial
                importe_saldo = importe_saldo_inicial
            Else
                drw.IMPORTE_HABER = -importe_saldo_inicial
                drw.SALDO_ACUMULADO = importe_saldo_inicial
                importe_saldo = importe_saldo_inicial
            End If

            dtResumen_cuenta.Rows.Add(drw)


            'Seleccionar TIQUES_BASCULA
            Using da As New SqlClient.SqlDataAdapter(Me.QUERY_TIQUES_BASCULA(), SqlServerConn)
                ' Both queries return rows ordered by FECHA, which the merge below depends on.
                da.Fill(dtTiquesBascula)
            End Using

            'Seleccionar ORDENES DE PAGO
            Using da As New SqlClient.SqlDataAdapter(Me.QUERY_ORDENES_PAGO(), SqlServerConn)
                da.Fill(dtOrdenesPago)
            End Using

        Finally

            If SqlServerConn IsNot Nothing Then SqlServerConn.Dispose()

        End Try

        'Vamos a avanzar los registros hasta mezclar los dos datasources de modo que las 
        'órdenes de pago se muestren en su fecha

        Dim Term As Boolean = False
        ' i walks the tickets and j walks the payment orders; each advances only when its row is
        ' emitted.
        Dim i As Integer = 0
        Dim j As Integer = 0

        renglon = 0

        ' Standard two-way merge. The loop stops as soon as either list is exhausted; Term is
        ' never changed, so Exit Do is the only way out.
        Do

            If i > dtTiquesBascula.Rows.Count - 1 OrElse j > dtOrdenesPago.Rows.Count - 1 Then Exit Do

            renglon += 1

            ' On equal dates the ticket goes first, so a same-day debit appears before the
            ' payment. Example: ticket and order both on 10/03 get renglon n and n+1.
            If CDate(dtTiquesBascula.Rows(i)("FECHA")) <= CDate(dtOrdenesPago.Rows(j)("FECHA")) Then

                With dtTiquesBascula.Rows(i)

                    ' The balance is updated before the row is added, so each row shows the
                    ' balance after its own movement.
                    importe_saldo += CDec(.Item("IMPORTE_TOTAL_CUADRILLERO"))
                    Call AgregarTique(dtTiquesBascula.Rows(i), renglon, importe_saldo, dtResumen_cuenta)
                    i = i + 1

                End With

            Else

                With dtOrdenesPago.Rows(j)
                    importe_saldo -= CDec(.Item("IMPORTE_PAGO_A_CUENTA"))
                    Call AgregarOrdenPago(dtOrdenesPago.Rows(j), renglon, importe_saldo, dtResumen_cuenta)
                    j = j + 1
                End With

            End If

        Loop While Term = False

        ' At most one of these two tail loops finds rows left, because the merge ended when one
        ' list ran out; row numbering continues from the merge.
        If i <= dtTiquesBascula.Rows.Count - 1 Then

            For i2 As Integer = i To dtTiquesBascula.Rows.Count - 1

                renglon += 1

                With dtTiquesBascula.Rows(i2)

                    importe_saldo += CDec(.Item("IMPORTE_TOTAL_CUADRILLERO"))
                    Call AgregarTique(dtTiquesBascula.Rows(i2), renglon, importe_saldo, dtResumen_cuenta)

                End With

            Next

        End If

        If j <= dtOrdenesPago.Rows.Count - 1 Then

            For j2 As Integer = j To dtOrdenesPago.Rows.Count - 1

                renglon += 1

                With dtOrdenesPago.Rows(j2)
                    importe_saldo -= CDec(.Item("IMPORTE_PAGO_A_CUENTA"))
                    Call AgregarOrdenPago(dtOrdenesPago.Rows(j2), renglon, importe_saldo, dtResumen_cuenta)
                End With

            Next

        End If

    End Sub

    ''' <summary>
    ''' Turns one ticket into a debit row, carrying unit, net weight as quantity, item description
    ''' and the running balance passed in. Callers pass the form's own statement table.
    ''' </summary>
    Private Sub AgregarTique(ByVal drowTique As DataRow, ByVal renglon As Integer, ByVal saldo_acumulado As Decimal, ByVal dtResumen_cuenta As DataSetListados_movimientos_compras_resumen_cuenta_cuadrillero.RESUMEN_CUENTADataTable)

        Dim drNew As DataSetListados_movimientos_compras_resumen_cuenta_cuadrillero.RESUMEN_CUENTARow

        drNew = dtResumen_cuenta.NewRESUMEN_CUENTARow
        drNew.RENGLON = renglon
        drNew.FECHA = drowTique.Item("FECHA")
        drNew.NUMERO_COMPROBANTE = drowTique.Item("NUMERO_COMPROBANTE").ToString
        drNew.UNIDAD_MEDIDA = drowTique.Item("UNIDAD_MEDIDA").ToString
        drNew.CANTIDAD = drowTique.Item("PESO_NETO2")
        drNew.DESCRIPCION = drowTique.Item("DESCRIPCION").ToString

        ' The debit is the ticket's own amount; the balance was already increased by the same
        ' value before this call.
        drNew.IMPORTE_DEBE = drowTique.Item("IMPORTE_TOTAL_CUADRILLERO")

        drNew.IMPORTE_HABER = 0
        drNew.SALDO_ACUMULADO = saldo_acumulado

        dtResumen_cuenta.Rows.Add(drNew)

    End Sub

    ''' <summary>
    ''' Turns one payment order into a credit row. Unit and quantity are left unset, since orders
    ''' have no weight.
    ''' </summary>
    Private Sub AgregarOrdenPago(ByVal drowOrdenesPago As DataRow, ByVal renglon As Integer, ByVal saldo_acumulado As Decimal, ByVal dtResumen_cuenta As DataSetListados_movimientos_compras_resumen_cuenta_cuadrillero.RESUMEN_CUENTADataTable)

        Dim drNew As DataSetListados_movimientos_compras_resumen_cuenta_cuadrillero.RESUMEN_CUENTARow

        drNew = dtResumen_cuenta.NewRESUMEN_CUENTARow
        drNew.RENGLON = renglon
        drNew.FECHA = drowOrdenesPago.Item("FECHA")
        drNew.NUMERO_COMPROBANTE = drowOrdenesPago.Item("NUMERO_COMPROBANTE").ToString
        drNew.DESCRIPCION = drowOrdenesPago.Item("DESCRIPCION").ToString
        drNew.IMPORTE_DEBE = 0
        ' The credit is the amount paid on account; the caller has already subtracted it from the
        ' balance.
        drNew.IMPORTE_HABER = drowOrdenesPago.Item("IMPORTE_PAGO_A_CUENTA")
        drNew.SALDO_ACUMULADO = saldo_acumulado

        dtResumen_cuenta.Rows.Add(drNew)

    End Sub

    ''' <summary>
    ''' Uses the same validation as Mostrar, then regenerates the statement and feeds it to the
    ''' report. The grid and its totals are not refreshed.
    ''' </summary>
    Private Sub ImpresoraToolStripButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ImpresoraToolStripButton.Click

        Dim numero_cuadrillero As Integer
        If Integer.TryParse(txtNumero_cuadrillero.Text, numero_cuadrillero) = False Then
            MessageBox.Show("Número de proveedor inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero_cuadrillero.Focus()
            Exit Sub
        End If
        If oTABLA_CUADRILLEROS.EXISTE(numero_cuadrillero) = False Then
            MessageBox.Show("Número de proveedor inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero_cuadrillero.Focus()
            Exit Sub
        End If

        Dim Fecha_desde, Fecha_hasta As DateTime
        If DateTime.TryParse(txtFecha_desde.Text, Fecha_desde) = False Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        If DateTime.TryParse(txtFecha_hasta.Text, Fecha_hasta) = False Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' Called outside the Try, so database errors here are not caught by this handler's message
        ' box.
        GenerarResumenCuenta()

        Dim cr As New crYerba_mate_listados_movimientos_compras_resumen_cuenta_cuadrillero

        Try

            ' The report's first table is bound to the statement rows before its parameters are
            ' set.
            cr.Database.Tables(0).SetDataSource(dtResumen_cuenta)
            cr.VerifyDatabase()
            cr.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(REGISTRO_CUIT))
            cr.SetParameterValue("CUIT_EMPRESA", oTABLA_CUITS.SELECT_CUIT(REGISTRO_CUIT))
            cr.SetParameterValue("NUMERO_CUADRILLERO", numero_cuadrillero)
            cr.SetParameterValue("NOMBRE_CUADRILLERO", oTABLA_CUADRILLEROS.SELECT_NOMBRE(numero_cuadrillero))
            cr.SetParameterValue("FECHA_DESDE", Fecha_desde)
            cr.SetParameterValue("FECHA_HASTA", Fecha_hasta)
            cr.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)


            ' The default viewer instance is shown modally and disposed afterwards, so the next
            ' print gets a fresh instance.
            frmReportesViewer.crv.ReportSource = cr
            frmReportesViewer.Text = Me.Text
            frmReportesViewer.ShowDialog()
            frmReportesViewer.Dispose()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Validates the inputs, regenerates the statement, asks for a file name, then writes headers,
    ''' data, totals and formats through Excel automation before saving and opening the file.
    ''' </summary>
    Private Sub ExcelToolStripButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ExcelToolStripButton.Click

        Dim numero_cuadrillero As Integer
        If Integer.TryParse(txtNumero_cuadrillero.Text, numero_cuadrillero) = False Then
            MessageBox.Show("Número de proveedor inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero_cuadrillero.Focus()
            Exit Sub
        End If
        If oTABLA_CUADRILLEROS.EXISTE(numero_cuadrillero) = False Then
            MessageBox.Show("Número de proveedor inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero_cuadrillero.Focus()
            Exit Sub
        End If

        Dim Fecha_desde, Fecha_hasta As DateTime
        If DateTime.TryParse(txtFecha_desde.Text, Fecha_desde) = False Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        If DateTime.TryParse(txtFecha_hasta.Text, Fecha_hasta) = False Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        GenerarResumenCuenta()

        Dim blnClose As Boolean = True
        Dim strFileName As String = ""
        ' The suggested file name uses whatever name is currently displayed, which may be empty if
        ' the box was never refreshed.
        strFileName = "RESUMEN DE CUENTA " & txtNombre_cuadrillero.Text
        SaveDlg.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        SaveDlg.DefaultExt = "XLSX"
        SaveDlg.FileName = strFileName
        SaveDlg.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        ' Cancelling here happens after the statement was regenerated but before Excel is started.
        If SaveDlg.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        Else
            strFileName = SaveDlg.FileName
        End If

        Me.Cursor = Cursors.WaitCursor

        Dim x1 As New Microsoft.Office.Interop.Excel.Application
        Dim mWorkbook As Microsoft.Office.Interop.Excel.Workbook
        Dim mWorksheet As Microsoft.Office.Interop.Excel.Worksheet
        Dim Sheet As Integer = 1

        mWorkbook = x1.Workbooks.Add
        ' Turning alerts off lets SaveAs overwrite an existing file without an Excel prompt.
        x1.DisplayAlerts = False
        mWorksheet = mWorkbook.Worksheets(Sheet)

        mWorksheet.Cells(1, 1) = oTABLA_CUITS.SELECT_NOMBRE(REGISTRO_CUIT)
        mWorksheet.Cells(2, 1) = oTABLA_CUITS.SELECT_CALLE(REGISTRO_CUIT) & " - " & oTABLA_CUITS.SELECT_LOCALIDAD(REGISTRO_CUIT) & " -  " & oTIPOS_PROVINCIA.SELECT_NOMBRE(oTABLA_CUITS.SELECT_CODIGO_PROVINCIA(REGISTRO_CUIT))
        ' The leading apostrophe makes Excel store the CUIT as text rather than converting it to a
        ' number.
        mWorksheet.Cells(3, 1) = "'CUIT " & oTABLA_CUITS.SELECT_CUIT(REGISTRO_CUIT)

        mWorksheet.Cells(5, 1) = "RESUMEN DE CUENTA"
        mWorksheet.Range(mWorksheet.Cells(5, 1), mWorksheet.Cells(5, 1)).Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle

        mWorksheet.Cells(6, 1) = "PROVEEDOR: " & txtNumero_cuadrillero.Text & " - " & txtNombre_cuadrillero.Text
        mWorksheet.Cells(7, 1) = "DESDE: " & txtFecha_desde.Text & " - HASTA: " & txtFecha_hasta.Text

        ' The heading row is 9; data rows start at 10 and the totals row sits at 9 plus the row
        ' count plus 1.
        Dim fila As Integer = 9

        For columna As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1
            mWorksheet.Cells(fila, columna + 1) = dtEncabezadoXLSX.Rows(columna).Item("leyenda")
        Next

        Dim rng As Microsoft.Office.Interop.Excel.Range = mWorksheet.Range(mWorksheet.Cells(fila, 1), mWorksheet.Cells(fila, dtEncabezadoXLSX.Rows.Count))
        rng.VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignTop

        With rng.Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeTop)
            .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
            .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
        End With

        With rng.Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)
            .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
            .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
        End With

        Me.ProgresoToolStripProgressBar.Visible = True
        Me.ProgresoToolStripProgressBar.Minimum = 0
        ' There is always at least the opening row, so Maximum is never below 0 and every Value
        ' set in the loop stays in range.
        Me.ProgresoToolStripProgressBar.Maximum = dtResumen_cuenta.Rows.Count - 1

        For i As Integer = 0 To dtResumen_cuenta.Rows.Count - 1
            For columna As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1
                ' Each cell takes the statement column named by the spec's campo, so a campo must
                ' match a statement column name exactly.
                mWorksheet.Cells(fila + 1 + i, columna + 1) = dtResumen_cuenta.Rows(i).Item(dtEncabezadoXLSX.Rows(columna).Item("campo").ToString)
            Next
            Me.ProgresoToolStripProgressBar.Value = i
        Next
        Me.ProgresoToolStripProgressBar.Visible = False


        For columna As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1
            If CBool(dtEncabezadoXLSX.Rows(columna).Item("totaliza")) Then
                ' The R1C1 formula is relative to the totals cell. With 5 data rows in rows 10 to
                ' 14, the totals go in row 15 and R[-5]C:R[-1]C covers rows 10 to 14, including
                ' the opening row.
                mWorksheet.Range(mWorksheet.Cells(fila + dtResumen_cuenta.Rows.Count + 1, columna + 1), mWorksheet.Cells(fila + dtResumen_cuenta.Rows.Count + 1, columna + 1)).FormulaR1C1 = "=SUM(R[-" & dtResumen_cuenta.Rows.Count & "]C:R[-1]C)"
                mWorksheet.Range(mWorksheet.Cells(fila + dtResumen_cuenta.Rows.Count + 1, columna + 1), mWorksheet.Cells(fila + dtResumen_cuenta.Rows.Count + 1, columna + 1)).NumberFormat = dtEncabezadoXLSX.Rows(columna).Item("formato").ToString
            End If
        Next

        ' Number formats apply only to the data rows, and only to columns whose spec has a
        ' non-empty formato.
        For columna As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1
            If dtEncabezadoXLSX.Rows(columna).Item("formato").ToString <> "" Then
                mWorksheet.Range(mWorksheet.Cells(fila + 1, columna + 1), mWorksheet.Cells(fila + dtResumen_cuenta.Rows.Count, columna + 1)).NumberFormat = dtEncabezadoXLSX.Rows(columna).Item("formato").ToString
            End If
        Next

        ' Right alignment covers the heading and every data row of the column, but not the totals
        ' row.
        For columna As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1
            If dtEncabezadoXLSX.Rows(columna).Item("alineado").ToString = "DERECHA" Then
                mWorksheet.Range(mWorksheet.Cells(fila, columna + 1), mWorksheet.Cells(fila + dtResumen_cuenta.Rows.Count, columna + 1)).HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignRight
            End If
        Next

        ' Draws a line under the last data row, separating the data from the totals.
        With mWorksheet.Range(mWorksheet.Cells(fila + dtResumen_cuenta.Rows.Count, 1), mWorksheet.Cells(fila + dtResumen_cuenta.Rows.Count, dtEncabezadoXLSX.Rows.Count)).Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)
            .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
            .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
        End With

        ' Autofit covers every column from the heading row through the totals row.
        mWorksheet.Range(mWorksheet.Cells(fila, 1), mWorksheet.Cells(fila + dtResumen_cuenta.Rows.Count + 1, mWorksheet.Columns.Count)).Columns.AutoFit()

        ' The cursor is restored before saving, so an error message appears with the normal
        ' pointer.
        Me.Cursor = Cursors.Default
        Try
            mWorkbook.SaveAs(strFileName, )
            blnClose = True
        Catch ex As Exception
            blnClose = False
            MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' The workbook is closed and Excel quit whether or not the save succeeded; the file opens
        ' in its associated program only after a successful save.
        mWorkbook.Close()
        x1.Quit()
        x1 = Nothing
        If blnClose Then Process.Start(strFileName)

    End Sub

    ''' <summary>
    ''' Returns the in-range ticket query using the same ticket criteria as the opening sum, with
    ''' both dates inclusive, ordered by FECHA for the merge. The voucher text pads the scale number
    ''' to 5 digits and the ticket number to 8: scale 3 and ticket 1234 give TB, spaces, then 00003
    ''' - 00001234. The LEFT JOIN keeps tickets with no matching item, whose description then
    ''' becomes empty text.
    ''' </summary>
    Private Function QUERY_TIQUES_BASCULA() As String

        Return "SELECT UNIDAD_MEDIDA, PESO_NETO2, FECHA, 'TB   ' + ' ' + RIGHT('00000' + LTRIM(STR(NUMERO_BASCULA)), 5) + ' - ' + RIGHT('00000000' + LTRIM(STR(NUMERO_TIQUE)),8) AS NUMERO_COMPROBANTE, TABLA_ITEMS_VENTA.DESCRIPCION AS DESCRIPCION, IMPORTE_TOTAL_CUADRILLERO" & _
        " FROM TIQUES_BASCULA" & _
        " LEFT JOIN TABLA_ITEMS_VENTA ON TABLA_ITEMS_VENTA.REGISTRO_CUIT = TIQUES_BASCULA.REGISTRO_CUIT AND TABLA_ITEMS_VENTA.CODIGO = TIQUES_BASCULA.CODIGO_MATERIA_PRIMA" & _
        " WHERE TIQUES_BASCULA.REGISTRO_CUIT = " & REGISTRO_CUIT & _
        " AND TIQUES_BASCULA.ANULADO = 0 AND TIQUES_BASCULA.TIPO_COSECHADOR = " & TiposDeComprobante.PROVEEDOR_ & _
        " AND TIQUES_BASCULA.NUMERO_CUADRILLERO = " & Int64.Parse(txtNumero_cuadrillero.Text) & _
        " AND TIPO_COSTO_CUADRILLERO = " & TiposCostoCuadrillero.TONELADA_COSECHADA & _
        " AND TIQUES_BASCULA.FECHA >= '" & Format(CDate(txtFecha_desde.Text), "yyyyMMdd") & "'" & _
        " AND TIQUES_BASCULA.FECHA <= '" & Format(CDate(txtFecha_hasta.Text), "yyyyMMdd") & "'" & _
        " ORDER BY TIQUES_BASCULA.FECHA"

    End Function

    ''' <summary>
    ''' Returns in-range payment orders linked to this cuadrillero's tickets, under the same
    ''' criteria as the prior-period sum. It also drops orders whose invoice, on-account and applied
    ''' amounts are all zero. An order with a zero on-account amount but a non-zero invoice amount
    ''' still appears, as a zero credit row.
    ''' </summary>
    Private Function QUERY_ORDENES_PAGO() As String

        Dim strExists As String

        ' Correlated subquery: it refers to ORDENES_PAGO from the outer query and works only when
        ' embedded in its EXISTS clause.
        strExists = "SELECT ORDENES_PAGO_TIQUES_BASCULA_CUADRILLEROS.*" & _
        " FROM ORDENES_PAGO_TIQUES_BASCULA_CUADRILLEROS" & _
        " INNER JOIN TIQUES_BASCULA ON TIQUES_BASCULA.REGISTRO_CUIT = ORDENES_PAGO_TIQUES_BASCULA_CUADRILLEROS.REGISTRO_CUIT AND TIQUES_BASCULA.REGISTRO = ORDENES_PAGO_TIQUES_BASCULA_CUADRILLEROS.REGISTRO_TIQUE_BASCULA" & _
        " WHERE TIQUES_BASCULA.REGISTRO_CUIT = ORDENES_PAGO.REGISTRO_CUIT" & _
        " AND TIQUES_BASCULA.NUMERO_CUADRILLERO = " & txtNumero_cuadrillero.Text & _
        " AND ORDENES_PAGO_TIQUES_BASCULA_CUADRILLEROS.REGISTRO_CUIT = ORDENES_PAGO.REGISTRO_CUIT" & _
        " AND ORDENES_PAGO_TIQUES_BASCULA_CUADRILLEROS.REGISTRO = ORDENES_PAGO.REGISTRO"

        Return "SELECT ORDENES_PAGO.FECHA, 'OP  X ' + RIGHT('00000' + LTRIM(STR(ORDENES_PAGO.NUMERO1)), 5) + ' - ' + RIGHT('00000000' + LTRIM(STR(ORDENES_PAGO.NUMERO2)), 8) AS NUMERO_COMPROBANTE, DESCRIPCION, IMPORTE_PAGO_A_CUENTA" & _
        " FROM ORDENES_PAGO" & _
        " WHERE ORDENES_PAGO.REGISTRO_CUIT = " & REGISTRO_CUIT & _
        " AND ORDENES_PAGO.TIPO_FORMA_EMISION = " & FormaEmisionComprobante.PREIMPRESO & _
        " AND EXISTS (" & strExists & ")" & _
        " AND ORDENES_PAGO.ANULADO = 0" & _
        " AND ORDENES_PAGO.FECHA >= '" & Format(CDate(txtFecha_desde.Text), "yyyyMMdd") & "'" & _
        " AND ORDENES_PAGO.FECHA <= '" & Format(CDate(txtFecha_hasta.Text), "yyyyMMdd") & "'" & _
        " AND (ORDENES_PAGO.IMPORTE_FACTURAS <> 0 OR ORDENES_PAGO.IMPORTE_PAGO_A_CUENTA <> 0 OR ORDENES_PAGO.IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA <> 0)" & _
        " ORDER BY ORDENES_PAGO.FECHA"

    End Function

    ''' <summary>
    ''' Selecting all on focus lets a typed date replace the previous one entirely.
    ''' </summary>
    Private Sub txtFecha_desde_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFecha_desde.GotFocus
        txtFecha_desde.SelectAll()
    End Sub

    Private Sub txtFecha_hasta_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFecha_hasta.GotFocus
        txtFecha_hasta.SelectAll()
    End Sub

    Private Sub txtFecha_hasta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_hasta.KeyPress
        KeyPressed(e, KeyPressedENUM.Numericos_)
    End Sub

    Private Sub txtFecha_desde_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_desde.KeyPress
        KeyPressed(e, KeyPressedENUM.Numericos_)
    End Sub

    ''' <summary>
    ''' The picker writes a day-first date; DateTime.TryParse uses the current culture, so this text
    ''' parses as intended only where the culture reads day before month.
    ''' </summary>
    Private Sub dtpHasta_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpHasta.CloseUp
        txtFecha_hasta.Text = Format(dtpHasta.Value, "dd/MM/yyyy")
    End Sub

    Private Sub dtpDesde_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpDesde.CloseUp
        txtFecha_desde.Text = Format(dtpDesde.Value, "dd/MM/yyyy")
    End Sub

    Private Sub SalirToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripButton.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Both exit controls simply close the form.
    ''' </summary>
    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

End Class
