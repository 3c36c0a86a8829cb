' Lists the scale tickets of the supplier and the cuadrillero that still have a pending
' cuadrillero amount, plus the tickets already on the payment order, so the user can choose which
' ones the order pays. ActualizarToolStripButton1_Click rebuilds dtDATAGRID on Load and on each
' refresh. It applies the optional raw-material code and date filters, then marks the tickets
' passed in PARAMETRO_TIQUES_IMPUTADOS as checked. The grid edits those rows, and TOTALIZA keeps
' the status-bar total of the checked amounts. Aceptar checks the checked rows, removes the
' unchecked ones and hides the form, so the caller reads CANCELADO and dtDATAGRID.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmMovimientos_ordenes_pago_cuadrilleros_bascula1

    ''' <summary>
    ''' Starts True; only an Aceptar that passes every check sets it False.
    ''' </summary>
    Public CANCELADO As Boolean = True

    ''' <summary>
    ''' Concatenated into both queries to find the tickets this order already holds.
    ''' </summary>
    Public PARAMETRO_REGISTRO_ORDEN_PAGO As Integer
    Public PARAMETRO_NUMERO_PROVEEDOR As Integer
    ''' <summary>
    ''' When 0, tickets with no cuadrillero are listed too; otherwise only tickets of this
    ''' cuadrillero are listed.
    ''' </summary>
    Public PARAMETRO_NUMERO_CUADRILLERO As Integer
    ' The tickets the order holds now. They show checked, with their amounts, and the dialog
    ' returns in dtDATAGRID the whole selection that replaces them.
    Public PARAMETRO_TIQUES_IMPUTADOS As DataSetMovimientos_compras_ordenes_pago_cuadrillero.DATAGRID_TIQUES_BASCULADataTable

    ''' <summary>
    ''' Replaced by a new table on every refresh, so references to it must be taken after the dialog
    ''' returns.
    ''' </summary>
    Public dtDATAGRID As New DataSetMovimientos_compras_ordenes_pago_cuadrillero.DATAGRID_TIQUES_BASCULADataTable
    Dim bsDATAGRID As New BindingSource
    ''' <summary>
    ''' Built by the refresh as conditions joined by AND, with no leading AND, or "1 = 1" when there
    ''' is no filter.
    ''' </summary>
    Dim SQL_WHERE As String

    Dim NOMBRE_MODULO As String = "ORDENES DE PAGO > PAGO DE SERVICIO DE COSECHA > IMPUTACION DE TIQUES"

    ''' <summary>
    ''' The same refresh runs here before the user sets any filter, so the first list is unfiltered.
    ''' </summary>
    Private Sub frmMovimientos_ordenes_pago_cuadrilleros_bascula1_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Shows every pending ticket plus the ones already on the order, before any filter.
        ActualizarToolStripButton1_Click(sender, e)
    End Sub

    Private Sub ActualizarToolStripButton1_Click(sender As Object, e As EventArgs) Handles ActualizarToolStripButton1.Click

        ' An empty code means every raw material.
        If txtCodigo.Text <> "" AndAlso Not oTABLA_ITEMS_VENTA.EXISTE(txtCodigo.Text) Then
            oMessageBox.MostrarError("Código de materia prima inexistente.", NOMBRE_MODULO & " > Actualizar", "", Nothing)
            Return

        End If

        Dim dtFechaDesde As Date
        ' An empty mask reads "  /  /", which means no lower bound.
        If Me.txtFecha_desde.Text <> "  /  /" Then
            If Not Date.TryParse(txtFecha_desde.Text, dtFechaDesde) Then
                oMessageBox.MostrarError("Fecha inválida.", NOMBRE_MODULO & " > Actualizar", "", Nothing)
                txtFecha_desde.Focus()
                Exit Sub
            End If
        Else
            ' Nothing for a Date is its minimum value, which the "<> Nothing" tests below use to
            ' mean no date typed.
            dtFechaDesde = Nothing
        End If

        Dim dtFechaHasta As Date
        If Me.txtFecha_hasta.Text <> "  /  /" Then
            If Not Date.TryParse(txtFecha_hasta.Text, dtFechaHasta) Then
                oMessageBox.MostrarError("Fecha inválida.", NOMBRE_MODULO & " > Actualizar", "", Nothing)
                txtFecha_hasta.Focus()
                Exit Sub
            End If
        Else
            dtFechaHasta = Nothing
        End If

        SQL_WHERE = ""
        If Me.txtCodigo.Text <> "" Then
            ' The code goes in as a parameter. The dates are written as yyyyMMdd literals, which
            ' SQL Server reads the same way whatever its language settings.
            SQL_WHERE &= " AND CODIGO_MATERIA_PRIMA = @CODIGO_MATERIA_PRIMA"
        End If
        If dtFechaDesde <> Nothing Then
            SQL_WHERE &= " AND FECHA >= '" & Format(dtFechaDesde, "yyyyMMdd") & "'"
        End If

        If dtFechaHasta <> Nothing Then
            SQL_WHERE &= " AND FECHA <= '" & Format(dtFechaHasta, "yyyyMMdd") & "'"
        End If

        If SQL_WHERE = "" Then
            ' Keeps the later " AND " & SQL_WHERE valid when no filter is set.
            SQL_WHERE = "1 = 1"
        Else
            ' Strips the leading " AND " (5 characters), so " AND CODIGO_MATERIA_PRIMA =
            ' @CODIGO_MATERIA_PRIMA" becomes "CODIGO_MATERIA_PRIMA = @CODIGO_MATERIA_PRIMA".
            SQL_WHERE = SQL_WHERE.Substring(5)
        End If

        ' Correlated on TIQUES_BASCULA.REGISTRO, so it only works inside a query over
        ' TIQUES_BASCULA. It finds the ticket on a purchase invoice with a non-zero paid amount.
        Dim SUBSELECT_CONSULTA_IMPUTACIONES As String = "SELECT * FROM COMPRAS_FACTURAS_TIQUES_BASCULA INNER JOIN COMPRAS_FACTURAS ON COMPRAS_FACTURAS.REGISTRO_CUIT = COMPRAS_FACTURAS_TIQUES_BASCULA.REGISTRO_CUIT AND COMPRAS_FACTURAS.REGISTRO = COMPRAS_FACTURAS_TIQUES_BASCULA.REGISTRO WHERE COMPRAS_FACTURAS_TIQUES_BASCULA.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND COMPRAS_FACTURAS_TIQUES_BASCULA.REGISTRO_TIQUE_BASCULA = TIQUES_BASCULA.REGISTRO AND COMPRAS_FACTURAS.IMPORTE_PAGADO <> 0"


        ' Correlated like the one above; it finds the ticket's rows on this payment order.
        Dim SUBSELECT_CONSULTA_OPC As String = "SELECT * FROM ORDENES_PAGO_TIQUES_BASCULA_CUADRILLEROS WHERE REGISTRO_CUIT = TIQUES_BASCULA.REGISTRO_CUIT AND REGISTRO_TIQUE_BASCULA = TIQUES_BASCULA.REGISTRO AND REGISTRO = " & PARAMETRO_REGISTRO_ORDEN_PAGO

        Me.dtDATAGRID.Rows.Clear()


        Dim dtIMPUTACIONES_SALDO_COSTO As New DataSetMovimientos_compras_ordenes_pago_cuadrillero.DATAGRID_TIQUES_BASCULADataTable
        Dim dtIMPUTACIONES_PAGOS As New DataSetMovimientos_compras_ordenes_pago_cuadrillero.DATAGRID_TIQUES_BASCULADataTable


        ' Both queries run on this one connection.
        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()

            'DECLARAR SQL LOCAL
            Dim SQL_LOCAL As String = "SELECT  " &
                                      "TIQUES_BASCULA.*, " &
                                      "TABLA_ITEMS_VENTA.DESCRIPCION AS DESCRIPCION_MATERIA_PRIMA, " &
                                      "TABLA_ITEMS_VENTA.UNIDAD_MEDIDA, " &
                                      "IMPORTE_TOTAL_CUADRILLERO - IMPORTE_PAGADO_CUADRILLERO AS IMPORTE FROM TIQUES_BASCULA " &
                                      "LEFT JOIN TABLA_ITEMS_VENTA ON TABLA_ITEMS_VENTA.REGISTRO_CUIT = TIQUES_BASCULA.REGISTRO_CUIT AND TABLA_ITEMS_VENTA.CODIGO = TIQUES_BASCULA.CODIGO_MATERIA_PRIMA " &
                                      "WHERE TIQUES_BASCULA.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT &
                                      " AND TIQUES_BASCULA.ANULADO = 0" &
                                      " AND NOT TIQUES_BASCULA.IMPORTE_TOTAL_CUADRILLERO IS NULL" &
                                      " AND TIQUES_BASCULA.NUMERO_PROVEEDOR = " & PARAMETRO_NUMERO_PROVEEDOR &
                                      " AND (TIQUES_BASCULA.NUMERO_CUADRILLERO = " & PARAMETRO_NUMERO_CUADRILLERO & " OR " &
                                        "TIQUES_BASCULA.NUMERO_CUADRILLERO IS NULL AND " & IIf(PARAMETRO_NUMERO_CUADRILLERO = 0, "1=1", "1=0").ToString & ")" &
                                      " AND TIQUES_BASCULA.TIPO_COSTO_CUADRILLERO = " & CByte(1) &
                                      " AND IMPORTE_TOTAL_CUADRILLERO - IMPORTE_PAGADO_CUADRILLERO <> 0" &
                                      " AND " & Me.SQL_WHERE &
                                      " AND NOT EXISTS (" & SUBSELECT_CONSULTA_OPC & ")" &
                                      " AND NOT EXISTS (" & SUBSELECT_CONSULTA_IMPUTACIONES & ")"

            ' First query: non-annulled, valued, cost type 1 tickets with a non-zero pending
            ' balance that pass the filter and are neither on this order nor on a paid invoice.
            ' IMPORTE is total minus paid. The code parameter is added even when the filter does
            ' not use it.
            Using da As New SqlDataAdapter(SQL_LOCAL, cn)
                da.SelectCommand.Parameters.AddWithValue("@CODIGO_MATERIA_PRIMA", txtCodigo.Text)
                da.Fill(dtIMPUTACIONES_SALDO_COSTO)
            End Using


            'SUPLEMENTANDO LOS REGISTROS CON LOS ADELANTOS REALIZADOS EN ORDEN DE PAGO
            Dim SQL_SUPLEMENTAR As String = "SELECT IMPORTE FROM ORDENES_PAGO_TIQUES_BASCULA_CUADRILLEROS WHERE REGISTRO_CUIT = TIQUES_BASCULA.REGISTRO_CUIT AND REGISTRO_TIQUE_BASCULA = TIQUES_BASCULA.REGISTRO AND REGISTRO = " & PARAMETRO_REGISTRO_ORDEN_PAGO

            ' Second query: tickets already on this order, with no filter, annulment or balance
            ' conditions. IMPORTE adds back what the order assigns, e.g. total 1000, paid 600,
            ' order 250 gives 650.
            Dim SQL_SOLO_OPC As String = "SELECT  " &
                                         "TIQUES_BASCULA.*, " &
                                         "TABLA_ITEMS_VENTA.DESCRIPCION AS DESCRIPCION_MATERIA_PRIMA, " &
                                         "TABLA_ITEMS_VENTA.UNIDAD_MEDIDA, " &
                                         "IMPORTE_TOTAL_CUADRILLERO - IMPORTE_PAGADO_CUADRILLERO + (" & SQL_SUPLEMENTAR & ") AS IMPORTE FROM TIQUES_BASCULA " &
                                         "LEFT JOIN TABLA_ITEMS_VENTA ON TABLA_ITEMS_VENTA.REGISTRO_CUIT = TIQUES_BASCULA.REGISTRO_CUIT AND TABLA_ITEMS_VENTA.CODIGO = TIQUES_BASCULA.CODIGO_MATERIA_PRIMA " &
                                         "WHERE TIQUES_BASCULA.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT &
                                         " AND TIQUES_BASCULA.NUMERO_PROVEEDOR = " & PARAMETRO_NUMERO_PROVEEDOR &
                                         " AND (TIQUES_BASCULA.NUMERO_CUADRILLERO = " & PARAMETRO_NUMERO_CUADRILLERO & " OR " &
                                        "TIQUES_BASCULA.NUMERO_CUADRILLERO IS NULL AND " & IIf(PARAMETRO_NUMERO_CUADRILLERO = 0, "1=1", "1=0").ToString & ")" &
                                      " AND EXISTS (" & SUBSELECT_CONSULTA_OPC & ")" &
                                      " AND NOT EXISTS (" & SUBSELECT_CONSULTA_IMPUTACIONES & ")"

            Using da As New SqlDataAdapter(SQL_SOLO_OPC, cn)
                da.Fill(dtIMPUTACIONES_PAGOS)
            End Using

        End Using

        ' Rows are matched by REGISTRO, so a ticket returned by both queries keeps the row from
        ' the first query.
        dtDATAGRID = dtIMPUTACIONES_SALDO_COSTO.Copy
        For Each row As DataSetMovimientos_compras_ordenes_pago_cuadrillero.DATAGRID_TIQUES_BASCULARow In dtIMPUTACIONES_PAGOS
            If dtDATAGRID.FindByREGISTRO(row.REGISTRO) Is Nothing Then
                dtDATAGRID.ImportRow(row)
            End If
        Next

        ' Every row starts unchecked; only the order's tickets are checked again below.
        For Each row As DataSetMovimientos_compras_ordenes_pago_cuadrillero.DATAGRID_TIQUES_BASCULARow In dtDATAGRID.Rows
            row.CHECKED = False
        Next

        ' The tickets already on the order stay in the list, checked and with the amount the order
        ' gives them, whatever the filter.
        If PARAMETRO_TIQUES_IMPUTADOS IsNot Nothing Then
            For Each row As DataSetMovimientos_compras_ordenes_pago_cuadrillero.DATAGRID_TIQUES_BASCULARow In PARAMETRO_TIQUES_IMPUTADOS.Rows
                ' Rows the caller deleted are skipped because their values can't be read.
                If row.RowState = DataRowState.Deleted Then Continue For
                Dim R As DataSetMovimientos_compras_ordenes_pago_cuadrillero.DATAGRID_TIQUES_BASCULARow = dtDATAGRID.FindByREGISTRO(row.REGISTRO)
                If R Is Nothing Then
                    ' A ticket the filter left out is copied in, then looked up again to get the
                    ' copied row.
                    dtDATAGRID.ImportRow(row)
                    R = dtDATAGRID.FindByREGISTRO(row.REGISTRO)
                Else
                    ' The amount the order gives replaces the computed pending balance.
                    R.IMPORTE = row.IMPORTE
                End If
                R.CHECKED = True
            Next
        End If

        dg.AutoGenerateColumns = False
        Me.bsDATAGRID.DataSource = dtDATAGRID
        ' The sort applies only through the BindingSource; the rows of dtDATAGRID keep their own
        ' order.
        bsDATAGRID.Sort = "FECHA, NUMERO_BASCULA, NUMERO_TIQUE"
        dg.DataSource = bsDATAGRID
        TOTALIZA()
        ' The notice appears only while the form is visible.
        If dtDATAGRID.Rows.Count = 0 AndAlso Me.Visible Then
            MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If

    End Sub

    ''' <summary>
    ''' Checks every row in the table, not just the ones on screen.
    ''' </summary>
    Private Sub MarcarTodosToolStripButton_Click(sender As Object, e As EventArgs) Handles MarcarTodosToolStripButton.Click
        For Each reg As DataSetMovimientos_compras_ordenes_pago_cuadrillero.DATAGRID_TIQUES_BASCULARow In Me.dtDATAGRID.Rows
            reg.CHECKED = True
        Next
        TOTALIZA()
    End Sub

    Private Sub SeleccionarNingunoToolStripButton_Click(sender As Object, e As EventArgs) Handles SeleccionarNingunoToolStripButton.Click
        For Each reg As DataSetMovimientos_compras_ordenes_pago_cuadrillero.DATAGRID_TIQUES_BASCULARow In Me.dtDATAGRID.Rows
            reg.CHECKED = False
        Next
        TOTALIZA()
    End Sub

    ''' <summary>
    ''' Sums IMPORTE over the checked rows, e.g. checked 650.00 and 1200.50 show "TOTAL: 1,850.50".
    ''' </summary>
    Private Sub TOTALIZA()
        Dim dImporte As Decimal = 0
        For Each reg As DataSetMovimientos_compras_ordenes_pago_cuadrillero.DATAGRID_TIQUES_BASCULARow In Me.dtDATAGRID.Rows
            If reg.CHECKED Then
                dImporte += reg.IMPORTE
            End If
        Next
        Me.TotalImporteToolStripStatusLabel.Text = "TOTAL: " & Format(dImporte, "###,###,##0.00")
    End Sub

    Private Sub txtCodigo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigo.KeyPress
        KeyPressed(e, KeyPressedENUM.Caracteres_alfanumericos)
    End Sub

    ''' <summary>
    ''' An unknown code is kept as typed with an empty description; it is rejected only when
    ''' Actualizar runs.
    ''' </summary>
    Private Sub txtCodigo_LostFocus(sender As Object, e As EventArgs) Handles txtCodigo.LostFocus
        txtCodigo.Text = txtCodigo.Text.Trim
        If Not oTABLA_ITEMS_VENTA.EXISTE(txtCodigo.Text) Then
            txtDescripcion.Text = ""
            Return
        End If
        txtDescripcion.Text = oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION(txtCodigo.Text, Nothing)
    End Sub

    ''' <summary>
    ''' Copies the picker date into the mask in dd/MM/yyyy, the form the refresh parses.
    ''' </summary>
    Private Sub dtpHasta_CloseUp(sender As Object, e As EventArgs) Handles dtpHasta.CloseUp
        txtFecha_hasta.Text = Format(Me.dtpHasta.Value, "dd/MM/yyyy")
    End Sub

    Private Sub dtpDesde_CloseUp(sender As Object, e As EventArgs) Handles dtpDesde.CloseUp
        txtFecha_desde.Text = Format(Me.dtpDesde.Value, "dd/MM/yyyy")
    End Sub

    Private Sub txtFecha_desde_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFecha_desde.KeyPress
        KeyPressed(e, KeyPressedENUM.Fechas)
    End Sub

    Private Sub txtFecha_hasta_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFecha_hasta.KeyPress
        KeyPressed(e, KeyPressedENUM.Fechas)
    End Sub

    Private Sub cmdBuscarCodigo_Click(sender As Object, e As EventArgs) Handles cmdBuscarCodigo.Click
        Dim cod As String = oBuscar_items_venta_sin_precio.Facil(True, True, True, False, True, True, True, True, True, Nothing)
        ' An empty code means the search was closed with no choice.
        If cod = "" Then
            Me.txtCodigo.Focus()
            Return
        End If
        txtCodigo.Text = cod
        Me.txtDescripcion.Text = oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION(cod, Nothing)
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click


        ' Commits a pending checkbox or amount edit so CHECKED and IMPORTE match the grid before
        ' the checks.
        If Me.dg.IsCurrentRowDirty Then
            dg.EndEdit()
        End If

        ' Every checked ticket needs an amount; one null blocks the whole acceptance.
        For Each reg As DataSetMovimientos_compras_ordenes_pago_cuadrillero.DATAGRID_TIQUES_BASCULARow In Me.dtDATAGRID.Rows
            If reg.CHECKED Then
                If reg.IsIMPORTENull Then
                    oMessageBox.MostrarError("Uno o más tiques marcados no están correctamente valorizados.", NOMBRE_MODULO & " > Aceptar", "Corrija en Tiques de báscula y reintente o bien desmarque el o los registros no valorizados.", Nothing)
                    Exit Sub
                End If
            End If
        Next

        ' A weighing date later than the cost due date rejects the ticket, e.g. weighed 15/03 with
        ' the cost due 10/03. A null due date never expires.
        For Each row As DataSetMovimientos_compras_ordenes_pago_cuadrillero.DATAGRID_TIQUES_BASCULARow In dtDATAGRID.Select("CHECKED = True")
            If Not IsDBNull(row("FECHA_VENCE_COSTO_CUADRILLERO")) AndAlso row.FECHA > row.FECHA_VENCE_COSTO_CUADRILLERO Then
                oMessageBox.MostrarError("La fecha de vencimiento del costo de cosecha en el tique Nº " & Format(row.NUMERO_BASCULA, "00000") & "-" & Format(row.NUMERO_TIQUE, "00000000") & " indica que estaba vencido al momento del pesaje en la báscula.", NOMBRE_MODULO & " > Aceptar", "Deberá realizar las correciones antes de imputar el tique.", Nothing)
                Exit Sub
            End If
        Next

        ' The caller takes every row of dtDATAGRID, so only the checked ones stay.
        For Each row As DataRow In dtDATAGRID.Select("CHECKED = False")
            ' Select returns an array, so removing rows inside this loop does not disturb the
            ' iteration.
            dtDATAGRID.Rows.Remove(row)
        Next

        'todo OK
        CANCELADO = False
        ' Hidden, not closed, so the caller can still read dtDATAGRID.
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Retotals after each cell edit, which includes checking or unchecking a ticket.
    ''' </summary>
    Private Sub dg_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dg.CellEndEdit
        TOTALIZA()
    End Sub

End Class
