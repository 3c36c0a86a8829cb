' Lets the user pick which of one supplier's purchase invoices to include in a payment order,
' showing each invoice's amount available to pay. Before the refresh button is used, the caller
' must set the order register, the supplier number and the table of registers to exclude.
' Refreshing runs two queries into the same table, removes the excluded registers and binds the
' grid. Checking rows, whether in the grid or with the mark-all and mark-none buttons,
' recalculates the status-bar total. Accept and cancel only set CANCELADO and hide the form, so
' its public fields stay readable after it closes.
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Mensajes_Pantalla

Public Class frmMovimientos_ordenes_pago_compras_facturas

    ''' <summary>
    ''' Starts as True, so hiding the form by any path other than a successful accept reports a
    ''' cancellation.
    ''' </summary>
    Public CANCELADO As Boolean = True
    Public PARAMETRO_REGISTRO_ORDEN_PAGO As Integer
    Public PARAMETRO_NUMERO_PROVEEDOR As Integer
    ''' <summary>
    ''' Must be set before refreshing, and each row needs a REGISTRO column holding an invoice
    ''' register to hide from the list.
    ''' </summary>
    Public PARAMETRO_DATATABLE_REMOVES As DataTable
    ''' <summary>
    ''' Both queries fill this table, and the grid binds to it.
    ''' </summary>
    Public dtCOMPRAS_FACTURAS As New DataSetMovimientos_tesoreria_ordenes_pago.COMPRAS_FACTURASDataTable

    Private bsDATAGRID As New BindingSource

    Private SQL_WHERE As String
    Private nombre_modulo As String = "Lista de tique para liquidacion de compras"

    Private Sub ActualizarToolStripButton1_Click(sender As Object, e As EventArgs) Handles ActualizarToolStripButton1.Click

        'VALIDA FECHAS INGRESADAS
        Dim Desde As Date
        ' "  /  /" is the text of the empty date mask; an empty box means no lower bound.
        If txtFecha_desde.Text <> "  /  /" Then
            If Not DateTime.TryParse(txtFecha_desde.Text, Desde) Then
                'FECHA INVALIDA
                oMessageBox.MostrarError("Fecha inválida.", nombre_modulo, "", Nothing)
                txtFecha_desde.Focus()
                Exit Sub
            End If
        Else
            ' Nothing for a Date is Date.MinValue, so the later "<> Nothing" test skips this
            ' filter.
            Desde = Nothing
        End If

        Dim Hasta As Date
        If txtFecha_hasta.Text <> "  /  /" Then
            If Not DateTime.TryParse(txtFecha_hasta.Text, Hasta) Then
                'FECHA INVALIDA
                oMessageBox.MostrarError("Fecha inválida.", nombre_modulo, "", Nothing)
                txtFecha_hasta.Focus()
                Exit Sub
            End If
        Else
            Hasta = Nothing
        End If

        'VERIFICA SI SE DEFINIO ALGUN FILTRO 
        SQL_WHERE = ""

        ' Each filter is prefixed with " AND ", which is five characters; Substring(5) below
        ' removes the first one. With both dates set this leaves "CAST(...) >= 'yyyyMMdd' AND
        ' CAST(...) <= 'yyyyMMdd'".
        If Desde <> Nothing Then
            'FILTRO DESDE
            SQL_WHERE = SQL_WHERE & " AND CAST(COMPRAS_FACTURAS.FECHA_CONTABLE AS DATE) >= '" & Format(Desde, "yyyyMMdd") & "'"
        End If
        If Hasta <> Nothing Then
            'FILTRO HASTA
            SQL_WHERE = SQL_WHERE & " AND CAST(COMPRAS_FACTURAS.FECHA_CONTABLE AS DATE) <= '" & Format(Hasta, "yyyyMMdd") & "'"
        End If

        'QUITA EL AND INICIAL 
        If SQL_WHERE <> "" Then SQL_WHERE = SQL_WHERE.Substring(5)

        ' Clears rows and check marks from any earlier refresh before refilling.
        dtCOMPRAS_FACTURAS.Rows.Clear()

        Using cn As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            ' Keeps the "... AND " & SQL_WHERE & " AND ..." concatenation valid SQL when no date
            ' was entered.
            If SQL_WHERE = "" Then SQL_WHERE = "1 = 1"

            'TRAE LAS FACUTRAS ASOCIADAS AL PROVEEDOR PENDIENTES DE COBRO, QUE NO TIENE UN PAGO A CUENTA 
            Dim SQL_COMPRAS_FACTURAS As String = "SELECT COMPRAS_FACTURAS.*, TIPOS_COMPROBANTE.DESCRIPCION_CORTA AS DESCRIPCION_CORTA_TIPO_COMPROBANTE, " &
                "COMPRAS_FACTURAS.IMPORTE_TOTAL - COMPRAS_FACTURAS.IMPORTE_PAGADO - COMPRAS_FACTURAS.IMPORTE_OTROS_CREDITOS AS IMPORTE, " &
                "COMPRAS_FACTURAS.IMPORTE_TOTAL - COMPRAS_FACTURAS.IMPORTE_PAGADO - COMPRAS_FACTURAS.IMPORTE_OTROS_CREDITOS AS SALDO_FACTURA, " &
                "0 AS CHECKED " &
                "FROM COMPRAS_FACTURAS " &
                "LEFT JOIN TIPOS_COMPROBANTE " &
                "ON TIPOS_COMPROBANTE.TIPO = COMPRAS_FACTURAS.TIPO_COMPROBANTE " &
                "WHERE COMPRAS_FACTURAS.TIPO_INTERNO <> " & eTipoInterno.PedidosClientes & " AND " &
                "COMPRAS_FACTURAS.REGISTRO_CUIT = " & Fenix_Datos_GT.mDB.REGISTRO_CUIT & " AND " &
                "COMPRAS_FACTURAS.NUMERO_PROVEEDOR = " & PARAMETRO_NUMERO_PROVEEDOR & " AND " &
                "COMPRAS_FACTURAS.ANULADO = 0 AND " &
                "COMPRAS_FACTURAS.IMPORTE_TOTAL - COMPRAS_FACTURAS.IMPORTE_PAGADO - COMPRAS_FACTURAS.IMPORTE_OTROS_CREDITOS <> 0 AND " &
                SQL_WHERE & " AND " &
                "NOT EXISTS (" &
                "SELECT * FROM ORDENES_PAGO_FACTURAS " &
                "WHERE REGISTRO_CUIT = COMPRAS_FACTURAS.REGISTRO_CUIT AND " &
                "REGISTRO = " & PARAMETRO_REGISTRO_ORDEN_PAGO & " AND " &
                "REGISTRO_FACTURA = COMPRAS_FACTURAS.REGISTRO" &
                ")"

            'AGREGA LAS FACTURAS YA ADJUNTADAS AL PAGO 
            Dim SubSelectImporteOrdenPagoFacturas As String = "SELECT IMPORTE FROM ORDENES_PAGO_FACTURAS " &
                "WHERE REGISTRO_CUIT = COMPRAS_FACTURAS.REGISTRO_CUIT AND " &
                "REGISTRO = " & PARAMETRO_REGISTRO_ORDEN_PAGO & " AND " &
                "REGISTRO_FACTURA = COMPRAS_FACTURAS.REGISTRO"

            ' Invoices already linked to this order. The subselect adds back the amount this order
            ' assigns, so a balance of 200 with 300 linked gives IMPORTE 500. This query does not
            ' filter on ANULADO, TIPO_INTERNO or a zero balance, so a linked invoice is listed
            ' even when fully paid.
            Dim SQL_COMPRAS_FACTURAS_con_Facturas_en_cuestion As String = "SELECT COMPRAS_FACTURAS.*, TIPOS_COMPROBANTE.DESCRIPCION_CORTA AS DESCRIPCION_CORTA_TIPO_COMPROBANTE, " &
                "COMPRAS_FACTURAS.IMPORTE_TOTAL - COMPRAS_FACTURAS.IMPORTE_PAGADO - COMPRAS_FACTURAS.IMPORTE_OTROS_CREDITOS + (" & SubSelectImporteOrdenPagoFacturas & ") AS IMPORTE, " &
                "COMPRAS_FACTURAS.IMPORTE_TOTAL - COMPRAS_FACTURAS.IMPORTE_PAGADO - COMPRAS_FACTURAS.IMPORTE_OTROS_CREDITOS + (" & SubSelectImporteOrdenPagoFacturas & ") AS SALDO_FACTURA, " &
                "0 AS CHECKED " &
                "FROM COMPRAS_FACTURAS " &
                "LEFT JOIN TIPOS_COMPROBANTE " &
                "ON TIPOS_COMPROBANTE.TIPO = COMPRAS_FACTURAS.TIPO_COMPROBANTE " &
                "WHERE COMPRAS_FACTURAS.REGISTRO_CUIT = " & Fenix_Datos_GT.mDB.REGISTRO_CUIT & " AND " &
                "COMPRAS_FACTURAS.NUMERO_PROVEEDOR = " & PARAMETRO_NUMERO_PROVEEDOR & " AND " &
                SQL_WHERE & " AND " &
                "EXISTS (" &
                "SELECT * FROM ORDENES_PAGO_FACTURAS " &
                "WHERE REGISTRO_CUIT = COMPRAS_FACTURAS.REGISTRO_CUIT AND " &
                "REGISTRO = " & PARAMETRO_REGISTRO_ORDEN_PAGO & " AND " &
                "REGISTRO_FACTURA = COMPRAS_FACTURAS.REGISTRO" &
                ")"

            'USA DA PARA TODOS COMPARTAN EL MISMO DATATABLE
            Using ComprasFacturasCommand As New SqlClient.SqlDataAdapter(SQL_COMPRAS_FACTURAS, cn)
                ' First fill: non-voided invoices from this supplier with a nonzero balance that
                ' are not linked to this order. IMPORTE and SALDO_FACTURA both equal total − paid
                ' − other credits, for example 1000 − 300 − 200 = 500.
                ComprasFacturasCommand.Fill(dtCOMPRAS_FACTURAS)
            End Using

            ' The EXISTS and NOT EXISTS conditions on the same order make the two result sets
            ' disjoint, so the second fill adds rows rather than duplicating them.
            Using ComprasFacturasCommand As New SqlClient.SqlDataAdapter(SQL_COMPRAS_FACTURAS_con_Facturas_en_cuestion, cn)
                ComprasFacturasCommand.Fill(dtCOMPRAS_FACTURAS)
            End Using

        End Using

        'SACA DEL LISTADO CUALQUIER REGISTROS QUE TIENE UN PAGO A CUENTA ACTIVO 
        Dim dvOrdenPagoFacturas As DataRow
        ' Each register in the exclusion table is looked up by primary key; a register that is not
        ' loaded is ignored.
        For Each dvOrdenPagoFacturas In PARAMETRO_DATATABLE_REMOVES.Rows
            Dim dtComprasRegistro As DataSetMovimientos_tesoreria_ordenes_pago.COMPRAS_FACTURASRow
            dtComprasRegistro = dtCOMPRAS_FACTURAS.FindByREGISTRO(CInt(dvOrdenPagoFacturas("REGISTRO")))
            If Not dtComprasRegistro Is Nothing Then dtCOMPRAS_FACTURAS.Rows.Remove(dtComprasRegistro)
        Next

        ' The grid uses its predefined columns, so the extra columns returned by the queries are
        ' not shown.
        dg.AutoGenerateColumns = False

        bsDATAGRID.DataSource = dtCOMPRAS_FACTURAS
        bsDATAGRID.Sort = "FECHA, NUMERO1, NUMERO2"

        dg.DataSource = dtCOMPRAS_FACTURAS

        ' An empty result only shows a notice; the form stays open for another search.
        If dtCOMPRAS_FACTURAS.Rows.Count = 0 Then
            MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    Private Sub MarcarTodosToolStripButton_Click(sender As Object, e As EventArgs) Handles MarcarTodosToolStripButton.Click
        Dim drCOMPRAS_FACTURA As DataSetMovimientos_tesoreria_ordenes_pago.COMPRAS_FACTURASRow
        ' Sets CHECKED on every loaded row, not only the visible ones, then updates the total.
        For Each drCOMPRAS_FACTURA In dtCOMPRAS_FACTURAS
            drCOMPRAS_FACTURA.CHECKED = True
        Next
        TOTALIZA()
    End Sub

    Private Sub SeleccionarNingunoToolStripButton_Click(sender As Object, e As EventArgs) Handles SeleccionarNingunoToolStripButton.Click
        Dim drCOMPRAS_FACTURA As DataSetMovimientos_tesoreria_ordenes_pago.COMPRAS_FACTURASRow
        For Each drCOMPRAS_FACTURA In dtCOMPRAS_FACTURAS
            drCOMPRAS_FACTURA.CHECKED = False
        Next
        TOTALIZA()
    End Sub

    ''' <summary>
    ''' Adds IMPORTE for the checked rows only; for example, checked rows of 500 and 800 display as
    ''' 1,300.00. With nothing checked, the "0" placeholders still show 0.00.
    ''' </summary>
    Private Sub TOTALIZA()
        Dim Total_Importe As Decimal = 0D
        Dim drCOMPRAS_FACTURA As DataSetMovimientos_tesoreria_ordenes_pago.COMPRAS_FACTURASRow
        For Each drCOMPRAS_FACTURA In dtCOMPRAS_FACTURAS
            If drCOMPRAS_FACTURA.CHECKED Then Total_Importe += drCOMPRAS_FACTURA.IMPORTE
        Next

        TotalImporteToolStripStatusLabel.Text = Format(Total_Importe, "###,###,##0.00")

    End Sub

    Private Sub dtpHasta_CloseUp(sender As Object, e As EventArgs) Handles dtpHasta.CloseUp
        ' Copies the chosen picker date into the text box in day/month/year form, so the refresh
        ' validation reads it like a typed date.
        txtFecha_hasta.Text = Format(dtpHasta.Value, "dd/MM/yyyy")
    End Sub

    Private Sub dtpDesde_CloseUp(sender As Object, e As EventArgs) Handles dtpDesde.CloseUp
        txtFecha_desde.Text = Format(dtpDesde.Value, "dd/MM/yyyy")
    End Sub

    Private Sub txtFecha_desde_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFecha_desde.KeyPress
        KeyPressed(e, KeyPressedENUM.SoloNumeros)
    End Sub


    Private Sub txtFecha_hasta_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFecha_hasta.KeyPress
        KeyPressed(e, KeyPressedENUM.SoloNumeros)
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click

        ' Commits a pending cell edit so a checkbox that was just clicked is counted in the loop
        ' below.
        If dg.IsCurrentRowDirty Then
            dg.EndEdit()
        End If

        Dim seleccionaFacturas As Boolean = False
        Dim drCOMPRAS_FACTURA As DataSetMovimientos_tesoreria_ordenes_pago.COMPRAS_FACTURASRow
        For Each drCOMPRAS_FACTURA In dtCOMPRAS_FACTURAS
            If drCOMPRAS_FACTURA.CHECKED Then
                seleccionaFacturas = True
                Me.Hide()
            End If
        Next

        ' With nothing checked, the form stays open and CANCELADO keeps its value.
        If Not seleccionaFacturas Then
            oMessageBox.MostrarError("Debe marcar los registros que desea imputar.", nombre_modulo, "", Nothing)
            Exit Sub
        End If

        ' Only reached when at least one row is checked; this is the only place CANCELADO becomes
        ' False.
        CANCELADO = False

        Me.Hide()

    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        ' Resets CANCELADO to True in case an earlier accept set it to False.
        CANCELADO = True
        Me.Hide()
    End Sub


    Private Sub dg_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dg.CellClick

        ' When the current cell holds an uncommitted edit, accepts the table's changes and
        ' recalculates the total.
        If dg.IsCurrentCellDirty Then
            dtCOMPRAS_FACTURAS.AcceptChanges()
            TOTALIZA()
        End If

    End Sub

    Private Sub dg_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dg.CellContentClick
        ' A checkbox cell normally commits only when focus leaves it; committing on click raises
        ' CellValueChanged right away, so the total follows each click.
        dg.CommitEdit(DataGridViewDataErrorContexts.Commit)
    End Sub

    Private Sub dg_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dg.CellValueChanged
        ' Recalculates the total for every committed cell change, including changes to check
        ' marks.
        TOTALIZA()
    End Sub

End Class
