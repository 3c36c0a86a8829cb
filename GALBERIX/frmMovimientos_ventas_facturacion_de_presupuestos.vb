''' <summary>
''' Lists the sales quotes of the current REGISTRO_CUIT, narrows them by period or by a
''' parameterised search, filters them in memory by text, and starts an invoice from the selected
''' quote. The constructor first loads today's quotes into dtRegistros, which reaches the grid dg
''' through bsRegistros. FiltroHoy (run on Load and on F5), the week, month and year menu items and
''' the parameterised search then clear and refill that same table from the central database, and
''' each refill ends in TOTALIZA so the status labels match the grid. The Facturar button and
''' Ctrl+F1 both check permission, reject quotes that already have an invoice, pass the quote
''' references to oMovimientosVentasFacturacion, and drop the row once the invoice exists. Grid
''' layouts are saved and restored under NOMBRE_VISTA.
''' </summary>
Public Class frmMovimientos_ventas_facturacion_de_presupuestos
    ''' <summary>
    ''' Single table reused by every query; its rows are cleared before each Fill, and the REGISTRO
    ''' primary key set in the constructor lets AcceptChanges and Fill work on rows by key.
    ''' </summary>
    Dim dtRegistros As New DataTable
    ''' <summary>
    ''' Sits between dtRegistros and dg and carries both the sort and the text filter, so
    ''' dg.Rows.Count counts the filtered view, not the whole table.
    ''' </summary>
    Dim bsRegistros As New BindingSource
    ''' <summary>
    ''' Key under which GuardarVista and RestablecerVista store the column layout of dg.
    ''' </summary>
    Dim NOMBRE_VISTA As String = "Movimientos_ventas_presupuestos"

    Public Sub New()
        InitializeComponent()
        ' Only members of the SUPERVISORES group see the creation date, modification date and user
        ' columns.
        If Fenix_Datos_GT.oSEGURIDAD_USUARIOS_GRUPOS.EXISTE(Fenix_Datos_GT.mDB.USUARIO, "SUPERVISORES") Then
            dgcF_alta.Visible = True
            dgcF_modi.Visible = True
            dgcUsuario.Visible = True
        Else
            dgcF_alta.Visible = False
            dgcF_modi.Visible = False
            dgcUsuario.Visible = False
        End If
        ' Today's date is inlined as a yyyyMMdd literal. Unlike the filter queries, this first
        ' load has no ANULADO or invoiced condition, and Load replaces its rows through FiltroHoy.
        Dim SQL As String = Fenix_Datos_GT.oVENTAS_PRESUPUESTOS.SQL & " WHERE VENTAS_PRESUPUESTOS.REGISTRO_CUIT = @REGISTRO_CUIT AND VENTAS_PRESUPUESTOS.FECHA = '" & Format(Date.Today, "yyyyMMdd") & "' ORDER BY VENTAS_PRESUPUESTOS.FECHA, VENTAS_PRESUPUESTOS.NUMERO1, VENTAS_PRESUPUESTOS.NUMERO2"
        Using oDA As New SqlClient.SqlDataAdapter(SQL, Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            oDA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
            oDA.Fill(dtRegistros)
            ' The key on REGISTRO is set after the first Fill, because the columns only exist once
            ' the adapter has created them.
            dtRegistros.PrimaryKey = New DataColumn() {dtRegistros.Columns("REGISTRO")}
            bsRegistros.DataSource = dtRegistros
            ' Sorting on the binding source keeps this order after each later refill, even when a
            ' query has no ORDER BY.
            bsRegistros.Sort = "FECHA, NUMERO1, NUMERO2"
            ' Only the columns defined in the designer (dgc*) are shown; the names in their
            ' DataPropertyName must match the query's columns.
            dg.AutoGenerateColumns = False
            dg.DataSource = bsRegistros
        End Using
        TOTALIZA()
    End Sub

    Private Sub frmMovimientos_ventas_presupuestos_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load

        ' In MDI mode the form is docked at the origin and can be maximised; otherwise it takes
        ' the fixed size and sits 110 pixels below frmMenu.
        If oConfiguracionLocal.INTERFAZ_MDI Then
            Top = 0
            Left = 0
            If oConfiguracionLocal.FORMS_MAXIMIZED Then
                Me.WindowState = FormWindowState.Maximized
            End If
        Else
            Height = Fenix_Datos_GT.mCONSTANTES._HEIGHT_VENTANA
            Width = Fenix_Datos_GT.mCONSTANTES._WIDTH_VENTANA
            Top = frmMenu.Top + 110
            Left = frmMenu.Left
        End If
        ' Reloads from the central database, keeping only today's quotes that are not voided and
        ' have no invoice.
        FiltroHoy()
    End Sub
    Private Sub cmdSalir_Click(sender As System.Object, e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub
    Private Sub SalirToolStripButton_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton.Click
        cmdSalir_Click(sender, e)
    End Sub
    Private Sub FiltroHoyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FiltroHoyToolStripMenuItem.Click
        FiltroHoy()
        ' Only this menu path reports an empty result; Load and F5 call FiltroHoy silently.
        If dg.Rows.Count = 0 Then
            oMessageBox.MostrarInformacion("No se encontraron registros.", "PUNTO DE VENTA > FACTURACION DE PRESUPUESTOS > Buscar")
        End If
    End Sub
    Private Sub FiltroHoy()

        ' Clearing the box fires txtBuscar_TextChanged, which resets the filter to LIKE '%%'
        ' before the new rows arrive.
        txtBuscar.Text = ""
        ' NOT EXISTS drops any quote that a VENTAS_FACTURAS row of the same CUIT references
        ' through REGISTRO_PRESUPUESTO, so invoiced quotes never come back here.
        Dim SQL As String = Fenix_Datos_GT.oVENTAS_PRESUPUESTOS.SQL & " 
      WHERE 
      VENTAS_PRESUPUESTOS.REGISTRO_CUIT = @REGISTRO_CUIT AND 
      VENTAS_PRESUPUESTOS.ANULADO = 0 AND 
      NOT EXISTS (
                     SELECT * 
                     FROM VENTAS_FACTURAS 
                     WHERE 
                     REGISTRO_CUIT = VENTAS_PRESUPUESTOS.REGISTRO_CUIT AND 
                     REGISTRO_PRESUPUESTO = VENTAS_PRESUPUESTOS.REGISTRO
                  ) 
      AND 
      VENTAS_PRESUPUESTOS.FECHA = '" & Format(Date.Today, "yyyyMMdd") & "' 
      ORDER BY 
      VENTAS_PRESUPUESTOS.FECHA, 
      VENTAS_PRESUPUESTOS.NUMERO1, 
      VENTAS_PRESUPUESTOS.NUMERO2"
        Using oDA As New SqlClient.SqlDataAdapter(SQL, Fenix_Datos_GT.oDBCentral.CADENA_CONEXION_SQLSERVER_CENTRAL)
            oDA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
            dtRegistros.Rows.Clear()
            oDA.Fill(dtRegistros)
            TOTALIZA()
        End Using
    End Sub
    Private Sub FiltroEstaSemanaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FiltroEstaSemanaToolStripMenuItem.Click
        txtBuscar.Text = ""
        dtRegistros.Rows.Clear()
        ' Week runs Sunday to Saturday, because DayOfWeek counts Sunday as 0. DateSerial carries
        ' out-of-range days into the next or previous month: on day 3 of a month that falls on a
        ' Thursday (4), the start is day -1, which is the second-to-last day of the previous
        ' month, and the end is day 5.
        Dim SQL As String = Fenix_Datos_GT.oVENTAS_PRESUPUESTOS.SQL & " 
      WHERE 
      VENTAS_PRESUPUESTOS.REGISTRO_CUIT = @REGISTRO_CUIT AND 
      VENTAS_PRESUPUESTOS.ANULADO = 0 AND 
      NOT EXISTS (
                  SELECT * 
                  FROM VENTAS_FACTURAS 
                  WHERE 
                  REGISTRO_CUIT = VENTAS_PRESUPUESTOS.REGISTRO_CUIT AND 
                  REGISTRO_PRESUPUESTO = VENTAS_PRESUPUESTOS.REGISTRO
              ) 
      AND
      VENTAS_PRESUPUESTOS.FECHA >= '" & Format(DateSerial(Date.Today.Year, Date.Today.Month, Date.Today.Day - Date.Today.DayOfWeek), "yyyyMMdd") & "' AND 
      VENTAS_PRESUPUESTOS.FECHA <= '" & Format(DateSerial(Date.Today.Year, Date.Today.Month, (Date.Today.Day - Date.Today.DayOfWeek) + 6), "yyyyMMdd") & "' 
      ORDER BY 
      VENTAS_PRESUPUESTOS.FECHA, 
      VENTAS_PRESUPUESTOS.NUMERO1, 
      VENTAS_PRESUPUESTOS.NUMERO2"
        Using oDA As New SqlClient.SqlDataAdapter(SQL, Fenix_Datos_GT.oDBCentral.CADENA_CONEXION_SQLSERVER_CENTRAL)
            oDA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
            dtRegistros.Rows.Clear()
            oDA.Fill(dtRegistros)
            TOTALIZA()
            If dg.Rows.Count = 0 Then
                MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End Using
    End Sub
    Private Sub FiltroEsteMesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FiltroEsteMesToolStripMenuItem.Click
        txtBuscar.Text = ""
        dtRegistros.Rows.Clear()
        ' Day 0 of the next month is the last day of the current one. In December, Month + 1 = 13
        ' rolls over into the next year, so day 0 gives December 31.
        Dim SQL As String = Fenix_Datos_GT.oVENTAS_PRESUPUESTOS.SQL & " 
      WHERE 
      VENTAS_PRESUPUESTOS.REGISTRO_CUIT = @REGISTRO_CUIT AND 
      VENTAS_PRESUPUESTOS.ANULADO = 0 AND 
      NOT EXISTS 
      (
         SELECT * 
         FROM VENTAS_FACTURAS 
         WHERE 
         REGISTRO_CUIT = VENTAS_PRESUPUESTOS.REGISTRO_CUIT AND 
         REGISTRO_PRESUPUESTO = VENTAS_PRESUPUESTOS.REGISTRO
      ) 
      AND
      VENTAS_PRESUPUESTOS.FECHA >= '" & Format(DateSerial(Date.Today.Year, Date.Today.Month, 1), "yyyyMMdd") & "' AND 
      VENTAS_PRESUPUESTOS.FECHA <= '" & Format(DateSerial(Date.Today.Year, Date.Today.Month + 1, 0), "yyyyMMdd") & "' 
      ORDER BY 
      VENTAS_PRESUPUESTOS.FECHA, 
      VENTAS_PRESUPUESTOS.NUMERO1, 
      VENTAS_PRESUPUESTOS.NUMERO2"
        Using oDA As New SqlClient.SqlDataAdapter(SQL, Fenix_Datos_GT.oDBCentral.CADENA_CONEXION_SQLSERVER_CENTRAL)
            oDA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
            dtRegistros.Rows.Clear()
            oDA.Fill(dtRegistros)
            TOTALIZA()
            If dg.Rows.Count = 0 Then
                MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End Using
    End Sub
    Private Sub FiltroEsteAñoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FiltroEsteAñoToolStripMenuItem.Click
        txtBuscar.Text = ""
        dtRegistros.Rows.Clear()
        ' The connection is opened here, so Fill leaves it open for the adapter and it closes only
        ' when the outer Using ends.
        Using ocn As New SqlClient.SqlConnection(Fenix_Datos_GT.oDBCentral.CADENA_CONEXION_SQLSERVER_CENTRAL)
            ocn.Open()
            Dim SQL As String = Fenix_Datos_GT.oVENTAS_PRESUPUESTOS.SQL & " 
         WHERE 
         VENTAS_PRESUPUESTOS.REGISTRO_CUIT = @REGISTRO_CUIT AND 
         VENTAS_PRESUPUESTOS.ANULADO = 0 AND 
         NOT EXISTS (
                        SELECT * 
                        FROM VENTAS_FACTURAS 
                        WHERE 
                        REGISTRO_CUIT = VENTAS_PRESUPUESTOS.REGISTRO_CUIT AND 
                        REGISTRO_PRESUPUESTO = VENTAS_PRESUPUESTOS.REGISTRO
                    ) 
         AND 
         VENTAS_PRESUPUESTOS.FECHA >= '" & Format(DateSerial(Date.Today.Year, 1, 1), "yyyyMMdd") & "' AND 
         VENTAS_PRESUPUESTOS.FECHA <= '" & Format(DateSerial(Date.Today.Year, 12, 31), "yyyyMMdd") & "' 
         ORDER BY 
         VENTAS_PRESUPUESTOS.FECHA, 
         VENTAS_PRESUPUESTOS.NUMERO1, 
         VENTAS_PRESUPUESTOS.NUMERO2"
            Using oDA As New SqlClient.SqlDataAdapter(SQL, ocn)
                oDA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
                dtRegistros.Rows.Clear()
                oDA.Fill(dtRegistros)
                TOTALIZA()
                If dg.Rows.Count = 0 Then
                    MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End Using
        End Using
    End Sub
    Private Sub EstablecerFiltroToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BuscarParametrizadoToolStripMenuItem.Click
        ' The dialog supplies cancelado and SQL_WHERE. The fragment is appended after the CUIT
        ' condition, so it must begin with a condition joined by AND. No ANULADO or invoiced
        ' filter is added here, so voided or invoiced quotes can appear.
        With frmBuscar_ventas_presupuestos1
            .ShowDialog()
            If Not .cancelado Then
                txtBuscar.Text = ""
                dtRegistros.Rows.Clear()
                Using ocn As New SqlClient.SqlConnection(Fenix_Datos_GT.oDBCentral.CADENA_CONEXION_SQLSERVER_CENTRAL)
                    ocn.Open()
                    Dim SQL As String = Fenix_Datos_GT.oVENTAS_PRESUPUESTOS.SQL & " 
               WHERE 
               VENTAS_PRESUPUESTOS.REGISTRO_CUIT = @REGISTRO_CUIT AND 
               " & .SQL_WHERE
                    Using oDA As New SqlClient.SqlDataAdapter(SQL, ocn)
                        oDA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
                        dtRegistros.Rows.Clear()
                        oDA.Fill(dtRegistros)
                        TOTALIZA()
                        If dg.Rows.Count = 0 Then
                            MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End Using
                End Using
            End If
            ' The dialog is disposed whether the user searched or cancelled.
            .Dispose()
        End With
    End Sub
    Private Sub TOTALIZA()
        Dim Total As Decimal = 0
        ' Sums importe_total over every row of the table, so rows hidden by the text filter still
        ' count, while the count label below uses only the visible grid rows. Example: rows of
        ' 100, 50 (voided) and 25.5 give TOTAL: $ 125.50 and REGISTROS: 3.
        For Each item As DataRow In dtRegistros.Rows
            ' A Deleted row throws when its values are read, so it is skipped before any field
            ' access.
            If item.RowState <> DataRowState.Deleted Then
                If CBool(item.Item("anulado")) = False Then
                    Total += CDec(item.Item("importe_total"))
                End If
            End If
        Next
        ' The format pattern uses the current culture's separators; in en-US, 1234.5 shows as
        ' 1,234.50.
        TotalToolStripStatusLabel2.Text = "TOTAL: $ " & Format(Total, "###,###,##0.00")
        RegistrosToolStripStatusLabel.Text = "REGISTROS: " & dg.Rows.Count.ToString
    End Sub
    Private Sub txtBuscar_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtBuscar.TextChanged
        ' The single quote is doubled to keep the literal closed, and [, * and % are bracketed so
        ' the DataView LIKE treats them as plain characters. Example: typing 50% yields
        ' TEXTO_BUSCAR LIKE '%50[%]%'.
        Dim SQL As String = "TEXTO_BUSCAR LIKE '%" & txtBuscar.Text.Replace("'", "''").Replace("[", "[[]").Replace("*", "[*]").Replace("%", "[%]") & "%'"
        bsRegistros.Filter = SQL
    End Sub
    Private Sub txtBuscar_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtBuscar.KeyPress
        ' Limits typed characters to the set of the given KeyPressedENUM mode, so few characters
        ' ever reach the filter escaping above.
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.KEYPRESS_SOLO_LETRAS_NUMEROS_PUNTO_GUION)
    End Sub
    Private Sub VerGuardarCuadriculaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VerGuardarCuadriculaToolStripMenuItem.Click
        ' Stores the current column layout of dg for this user under NOMBRE_VISTA.
        GuardarVista(dg, NOMBRE_VISTA, Fenix_Datos_GT.mDB.USUARIO)
    End Sub
    Private Sub VerCuadricualaUsuarioToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VerCuadricualaUsuarioToolStripMenuItem.Click
        RestablecerVista(dg, NOMBRE_VISTA, Fenix_Datos_GT.mDB.USUARIO)
    End Sub
    Private Sub VerCuadriculaPredeterminadaToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles VerCuadriculaPredeterminadaToolStripMenuItem2.Click
        ' Restores the shared layout stored under the DEFAULT key instead of the user's own.
        RestablecerVista(dg, NOMBRE_VISTA, "DEFAULT")
    End Sub
    Private Sub FacturarToolStripButton2_Click(sender As Object, e As EventArgs) Handles FacturarToolStripButton2.Click
        ' Without the FACTURAS DE VENTA permission the click does nothing further.
        If Fenix_Seguridad_SQLServer_GT.oSeguridad.INGRESO(Fenix_Datos_GT.mDB.USUARIO, "GESTION", "MOVIMIENTOS", "FACTURAS DE VENTA") Then
            If dg.CurrentRow Is Nothing Then
                Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("Seleccione un registro.", "MOVIMIENTOS > VENTAS > PRESUPUESTO", "", Nothing)
                Exit Sub
            End If
            Dim NUMERO_LOCAL_PRESUPUESTO As Byte = dg.CurrentRow.Cells(dgcNumero_local.Index).Value
            Dim REGISTRO_PRESUPUESTO As Integer = dg.CurrentRow.Cells(dgcRegistro.Index).Value
            ' Checked against the database rather than the grid, because the row may have been
            ' invoiced since the last load.
            If Fenix_Datos_GT.oVENTAS_FACTURAS.EXISTE_REGISTRO_PRESUPUESTO(REGISTRO_PRESUPUESTO) Then
                Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("Ya existe una factura del presupuesto.", "MOVIMIENTOS > VENTAS > PRESUPUESTO", "", Nothing)
                Exit Sub
            End If
            ' Clears the invoice and order references left in the shared invoicing object, so the
            ' new invoice is linked only to this quote.
            oMovimientosVentasFacturacion.NUMERO_LOCAL_FACTURA = 0
            oMovimientosVentasFacturacion.REGISTRO_FACTURA = Integer.MinValue
            oMovimientosVentasFacturacion.REFERENCIA_REGISTRO_PEDIDO = Integer.MinValue
            Try
                oMovimientosVentasFacturacion.REFERENCIA_NUMERO_LOCAL_PRESUPUESTO = NUMERO_LOCAL_PRESUPUESTO
                oMovimientosVentasFacturacion.REFERENCIA_REGISTRO_PRESUPUESTO = REGISTRO_PRESUPUESTO
                ' NO_ASIGNADO means no voucher type was chosen, and invoicing stops before Nuevo.
                If oMovimientos_ventas_facturas_dialogo_tipo_comprobante.Buscar() = mTiposGeneral.TiposComprobanteENUM.NO_ASIGNADO Then
                    Exit Sub
                End If
                oMovimientosVentasFacturacion.Nuevo(oMovimientos_ventas_facturas_dialogo_tipo_comprobante.TIPO_COMPROBANTE)
                ' The row is removed only if an invoice for the quote now exists in the database.
                ' Removing the bound row marks its DataRow Deleted, and AcceptChanges then drops
                ' it from the table before the totals are recomputed.
                If Fenix_Datos_GT.oVENTAS_FACTURAS.EXISTE_REGISTRO_PRESUPUESTO(REGISTRO_PRESUPUESTO) Then
                    dg.Rows.Remove(dg.CurrentRow)
                    dtRegistros.AcceptChanges()
                    TOTALIZA()
                End If
            Catch ex As Exception
                ' Any failure inside Nuevo or the checks after it lands here and is reported with
                ' a hint about losing the central server connection.
                oMessageBox.MostrarExepcion("No se pudo iniciar una nueva factura desde Presupuestos.", "PUNTO DE VENTA > FACTURACION DE PRESUPUESTOS > Facturar", ex, "Es posible que se haya perdido conexión con el Servidor central.")
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Ctrl+F1 repeats the Facturar button's steps but skips the voucher-type dialog; F5 without
    ''' Ctrl reloads today's quotes.
    ''' </summary>
    Private Sub frmPV_Movimientos_punto_de_venta_presupuestos_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.Control Then
            If e.KeyCode = Keys.F1 Then
                If Not Fenix_Seguridad_SQLServer_GT.oSeguridad.INGRESO(Fenix_Datos_GT.mDB.USUARIO, "GESTION", "MOVIMIENTOS", "FACTURAS DE VENTA") Then
                    Exit Sub
                End If
                If dg.CurrentRow Is Nothing Then
                    oMessageBox.MostrarError("Seleccione un registro.", "MOVIMIENTOS > VENTAS > PRESUPUESTO", "", Nothing)
                    Exit Sub
                End If
                Dim NUMERO_LOCAL_PRESUPUESTO As Byte = dg.CurrentRow.Cells(dgcNumero_local.Index).Value
                Dim REGISTRO_PRESUPUESTO As Integer = dg.CurrentRow.Cells(dgcRegistro.Index).Value
                If Fenix_Datos_GT.oVENTAS_FACTURAS.EXISTE_REGISTRO_PRESUPUESTO(REGISTRO_PRESUPUESTO) Then
                    oMessageBox.MostrarError("Ya existe una factura del presupuesto.", "MOVIMIENTOS > VENTAS > PRESUPUESTO", "", Nothing)
                    Exit Sub
                End If
                oMovimientosVentasFacturacion.NUMERO_LOCAL_FACTURA = 0
                oMovimientosVentasFacturacion.REGISTRO_FACTURA = Integer.MinValue
                oMovimientosVentasFacturacion.REFERENCIA_REGISTRO_PEDIDO = Integer.MinValue
                Try
                    oMovimientosVentasFacturacion.REFERENCIA_NUMERO_LOCAL_PRESUPUESTO = NUMERO_LOCAL_PRESUPUESTO
                    oMovimientosVentasFacturacion.REFERENCIA_REGISTRO_PRESUPUESTO = REGISTRO_PRESUPUESTO
                    ' The voucher type is fixed to FACTURA_B on this shortcut.
                    oMovimientosVentasFacturacion.Nuevo(mTiposGeneral.TiposComprobanteENUM.FACTURA_B)
                    If Fenix_Datos_GT.oVENTAS_FACTURAS.EXISTE_REGISTRO_PRESUPUESTO(REGISTRO_PRESUPUESTO) Then
                        dg.Rows.Remove(dg.CurrentRow)
                        dtRegistros.AcceptChanges()
                        TOTALIZA()
                    End If
                Catch ex As Exception
                    oMessageBox.MostrarExepcion("No se pudo iniciar una nueva factura desde Presupuestos.", "PUNTO DE VENTA > FACTURACION DE PRESUPUESTOS > Facturar", ex, "Es posible que se haya perdido conexión con el Servidor central.")
                End Try
            End If
        Else
            ' The refresh shows no message when nothing is found, unlike the menu item.
            If e.KeyCode = Keys.F5 Then
                FiltroHoy()
                Return
            End If
        End If
    End Sub
End Class
