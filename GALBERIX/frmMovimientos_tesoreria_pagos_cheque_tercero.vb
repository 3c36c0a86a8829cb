''' <summary>
''' A selection dialog for handing over or depositing third-party checks from one treasury account.
''' The caller sets the PARAMETRO_* fields and the selected-checks table before showing the form.
''' LoadLv queries the checks held in that account, fills dtCheques_en_cartera and the list view,
''' and leaves out checks the caller already holds. The search dialog can narrow the list through
''' SQL_WHERE, and TOTALIZA refreshes the checked count and total after every check change.
''' Accepting validates dates and the delivery type, may collect deposit details, then hides the
''' form with CANCELADO False, so the caller reads CANCELADO and the DEPOSITO_* fields afterwards.
''' </summary>
Public Class frmMovimientos_tesoreria_pagos_cheque_tercero
    'salidas
    Public CANCELADO As Boolean = True
    'entradas
    Public PARAMETRO_NUMERO_LOCAL As Byte = 0
    ''' <summary>
    ''' Together with PARAMETRO_NUMERO_LOCAL this forms the key of the entry being edited, so checks
    ''' already passed in this same entry are not excluded by the query.
    ''' </summary>
    Public PARAMETRO_REGISTRO_ASIENTO_TESORERIA As Integer = 0
    ''' <summary>
    ''' Must be assigned before Load, because LoadLv calls FindBy on it for every row, and any check
    ''' found in it is left out of the list.
    ''' </summary>
    Public PARAMETRO_TABLA_CHEQUES_SELECCIONADOS As Fenix_Datos_GT.DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOSDataTable
    ''' <summary>
    ''' cmdAceptar rejects a checked check whose treasury ingress date is later than this date.
    ''' </summary>
    Public PARAMETRO_FECHA_COMPROBANTE As Date
    ''' <summary>
    ''' Only checks imputed to this treasury account code are listed.
    ''' </summary>
    Public PARAMETRO_CODIGO_CUENTA_TESORERIA As Short
    ''' <summary>
    ''' The DEPOSITO_* fields hold the last deposit details so the deposit dialog can be prefilled
    ''' on a later accept, and choosing delivery blanks all four.
    ''' </summary>
    Public DEPOSITO_CODIGO_BANCO As String = ""
    Public DEPOSITO_CODIGO_SUCURSAL As String = ""
    Public DEPOSITO_NOMBRE_BANCO As String = ""
    Public DEPOSITO_NUMERO_CUENTA As String = ""
    ''' <summary>
    ''' Rows.Clear in LoadLv empties only the rows, so the columns created by the first Fill stay
    ''' for later reloads.
    ''' </summary>
    Private dtCheques_en_cartera As New DataTable
    ''' <summary>
    ''' "1 = 1" is a neutral condition, and the search dialog's Where text replaces it and is
    ''' appended verbatim to the query.
    ''' </summary>
    Private SQL_WHERE As String = "1 = 1"
    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        txtTipo_entrega_cheque.Items.Add("")
        ' The item positions matter: cmdAceptar treats index 0 as no choice, 1 as delivery and 2
        ' as deposit.
        txtTipo_entrega_cheque.Items.Add("1 - Entrega de cheque")
        txtTipo_entrega_cheque.Items.Add("2 - Deposito de cheque")
        txtTipo_entrega_cheque.SelectedIndex = 0

    End Sub
    Private Sub frmMovimientos_valores_cheques_terceros_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Load overrides the blank choice set in the constructor, so delivery is preselected.
        txtTipo_entrega_cheque.SelectedIndex = 1
        Call LoadLv()
    End Sub
    Private Sub LoadLv()
        Dim SQL As String
        ' The table has no primary key, so Fill would append, and clearing first keeps a reload
        ' from duplicating rows.
        dtCheques_en_cartera.Rows.Clear()
        lv.Items.Clear()
        Using SQLConnection As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            SQLConnection.Open()
            ' The NOT EXISTS hides checks recorded as passed under any entry other than the
            ' current one, comparing a text key built the same way on both sides: local 5 and
            ' entry 123 give '005123'.
            SQL = "SELECT " & _
                  "ASIENTOS_TESORERIA_IMPUTACIONES.CODIGO_CUENTA, " & _
                  "TABLA_CUENTAS_TESORERIA.DESCRIPCION AS DESCRIPCION_CUENTA, " & _
                  "ASIENTOS_TESORERIA.FECHA AS FECHA_INGRESO, " & _
                  "ASIENTOS_TESORERIA_CHEQUES_TERCEROS.NUMERO_LOCAL, " & _
                  "ASIENTOS_TESORERIA_CHEQUES_TERCEROS.REGISTRO_INTERNO, " & _
                  "ASIENTOS_TESORERIA_CHEQUES_TERCEROS.NOMBRE, " & _
                  "ASIENTOS_TESORERIA_CHEQUES_TERCEROS.BANCO, " & _
                  "ASIENTOS_TESORERIA_CHEQUES_TERCEROS.CODIGO_BANCO, " & _
                  "ASIENTOS_TESORERIA_CHEQUES_TERCEROS.CODIGO_SUCURSAL, " & _
                  "ASIENTOS_TESORERIA_CHEQUES_TERCEROS.NUMERO_CUENTA, " & _
                  "ASIENTOS_TESORERIA_CHEQUES_TERCEROS.CODIGO_BANCO, " & _
                  "ASIENTOS_TESORERIA_CHEQUES_TERCEROS.NUMERO_CHEQUE, " & _
                  "ASIENTOS_TESORERIA_CHEQUES_TERCEROS.TIPO_CLAUSULA, " & _
                  "ASIENTOS_TESORERIA_CHEQUES_TERCEROS.FECHA_EMISION, " & _
                  "ASIENTOS_TESORERIA_CHEQUES_TERCEROS.FECHA_COBRO, " & _
                  "ASIENTOS_TESORERIA_CHEQUES_TERCEROS.HABILITADO_PARA_PAGO, " & _
                  "ASIENTOS_TESORERIA_CHEQUES_TERCEROS.IMPORTE, " & _
                  "ASIENTOS_TESORERIA_CHEQUES_TERCEROS.NUMERO_LOCAL, " & _
                  "ASIENTOS_TESORERIA_CHEQUES_TERCEROS.REGISTRO_INTERNO " & _
                  "FROM ASIENTOS_TESORERIA_CHEQUES_TERCEROS " & _
                  "INNER JOIN ASIENTOS_TESORERIA_IMPUTACIONES ON ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT = ASIENTOS_TESORERIA_CHEQUES_TERCEROS.REGISTRO_CUIT AND ASIENTOS_TESORERIA_IMPUTACIONES.NUMERO_LOCAL = ASIENTOS_TESORERIA_CHEQUES_TERCEROS.NUMERO_LOCAL AND ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO = ASIENTOS_TESORERIA_CHEQUES_TERCEROS.REGISTRO AND ASIENTOS_TESORERIA_IMPUTACIONES.RENGLON = ASIENTOS_TESORERIA_CHEQUES_TERCEROS.RENGLON_IMPUTACION " & _
                  "INNER JOIN ASIENTOS_TESORERIA ON ASIENTOS_TESORERIA.REGISTRO_CUIT = ASIENTOS_TESORERIA_CHEQUES_TERCEROS.REGISTRO_CUIT AND ASIENTOS_TESORERIA.NUMERO_LOCAL = ASIENTOS_TESORERIA_CHEQUES_TERCEROS.NUMERO_LOCAL AND ASIENTOS_TESORERIA.REGISTRO = ASIENTOS_TESORERIA_CHEQUES_TERCEROS.REGISTRO " & _
                  "INNER JOIN TABLA_CUENTAS_TESORERIA ON TABLA_CUENTAS_TESORERIA.REGISTRO_CUIT = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT AND TABLA_CUENTAS_TESORERIA.CODIGO = ASIENTOS_TESORERIA_IMPUTACIONES.CODIGO_CUENTA " & _
                  "WHERE ASIENTOS_TESORERIA_CHEQUES_TERCEROS.REGISTRO_CUIT = @REGISTRO_CUIT AND " & _
                  "ASIENTOS_TESORERIA_CHEQUES_TERCEROS.IMPORTE > 0 AND " & _
                  "ASIENTOS_TESORERIA_CHEQUES_TERCEROS.HABILITADO_PARA_PAGO = 1 AND " & _
                  "ASIENTOS_TESORERIA_IMPUTACIONES.CODIGO_CUENTA = @CODIGO_CUENTA AND " & _
                  "NOT EXISTS " & _
                  "(SELECT * FROM ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS " & _
                  "WHERE RIGHT('000' + LTRIM(STR(ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS.NUMERO_LOCAL)), 3) + LTRIM(STR(ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS.REGISTRO)) <> '" & Format(PARAMETRO_NUMERO_LOCAL, "000") & PARAMETRO_REGISTRO_ASIENTO_TESORERIA.ToString.Trim & "' AND " & _
                        "ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS.REGISTRO_CUIT = ASIENTOS_TESORERIA_CHEQUES_TERCEROS.REGISTRO_CUIT AND " & _
                        "ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS.NUMERO_LOCAL_CHEQUE = ASIENTOS_TESORERIA_CHEQUES_TERCEROS.NUMERO_LOCAL AND " & _
                        "ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS.REGISTRO_INTERNO_CHEQUE = ASIENTOS_TESORERIA_CHEQUES_TERCEROS.REGISTRO_INTERNO) " & _
                  "AND " & SQL_WHERE & " ORDER BY FECHA_EMISION"
            ' The CUIT and account code go in as parameters, while the entry key and SQL_WHERE are
            ' joined into the SQL text itself.
            Using SQLDataAdapter As New SqlClient.SqlDataAdapter(SQL, SQLConnection)
                SQLDataAdapter.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
                SQLDataAdapter.SelectCommand.Parameters.AddWithValue("@CODIGO_CUENTA", PARAMETRO_CODIGO_CUENTA_TESORERIA)
                SQLDataAdapter.Fill(dtCheques_en_cartera)
            End Using
        End Using
        ' Rows are taken in issue-date order, and that is the order they appear in the list.
        For Each DataRow As DataRow In dtCheques_en_cartera.Select("1=1", "FECHA_EMISION")
            ' Checks already in the caller's selection table are skipped, looked up by local
            ' number and internal record, so a check cannot be picked twice.
            If PARAMETRO_TABLA_CHEQUES_SELECCIONADOS.FindByNUMERO_LOCAL_CHEQUEREGISTRO_INTERNO_CHEQUE(CByte(DataRow("NUMERO_LOCAL")), CInt(DataRow("REGISTRO_INTERNO"))) Is Nothing Then
                Dim oListViewItem As ListViewItem
                ' The first column stays blank to carry the checkbox, and the order of the
                ' following subitems must match the columns that cmdAceptar and TOTALIZA read by
                ' index.
                oListViewItem = lv.Items.Add("")
                oListViewItem.SubItems.Add(Format(DataRow("FECHA_INGRESO"), "dd/MM/yyyy"))
                oListViewItem.SubItems.Add(DataRow("NOMBRE").ToString)
                oListViewItem.SubItems.Add(DataRow("BANCO").ToString)
                oListViewItem.SubItems.Add(DataRow("CODIGO_BANCO").ToString)
                oListViewItem.SubItems.Add(DataRow("CODIGO_SUCURSAL").ToString)
                oListViewItem.SubItems.Add(DataRow("NUMERO_CUENTA").ToString)
                oListViewItem.SubItems.Add(DataRow("NUMERO_CHEQUE").ToString)
                oListViewItem.SubItems.Add(DataRow("TIPO_CLAUSULA").ToString)
                oListViewItem.SubItems.Add(Format(DataRow("FECHA_EMISION"), "dd/MM/yyyy"))
                ' A check with no collection date shows an empty cell instead of a formatted date.
                If DataRow("FECHA_COBRO") IsNot DBNull.Value Then
                    oListViewItem.SubItems.Add(Format(DataRow("FECHA_COBRO"), "dd/MM/yyyy"))
                Else
                    oListViewItem.SubItems.Add("")
                End If
                ' The amount is stored as formatted text, and TOTALIZA parses this text back under
                ' the current culture.
                oListViewItem.SubItems.Add(Format(DataRow("IMPORTE"), "###,###,##0.00"))
                oListViewItem.SubItems.Add(DataRow("CODIGO_CUENTA").ToString)
                oListViewItem.SubItems.Add(DataRow("DESCRIPCION_CUENTA").ToString)
                oListViewItem.SubItems.Add(DataRow("HABILITADO_PARA_PAGO").ToString)
                oListViewItem.SubItems.Add(DataRow("NUMERO_LOCAL").ToString)
                oListViewItem.SubItems.Add(DataRow("REGISTRO_INTERNO").ToString)
                oListViewItem.Checked = False
            End If
        Next
    End Sub
    Private Sub BuscarToolStripDropDownButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuscarToolStripDropDownButton.Click
        ' Disposing the form after each use means the next click gets a fresh default instance,
        ' and only a non-cancelled search replaces the filter and reloads.
        With frmBuscar_cheques_terceros
            .ShowDialog()
            If Not .cancelado Then
                SQL_WHERE = .Where
                Call LoadLv()
            End If
            .Dispose()
        End With
    End Sub
    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        ' Hiding instead of closing keeps the form alive so the caller can read CANCELADO.
        CANCELADO = True
        Me.Hide()
    End Sub
    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        For Each ListViewItem As ListViewItem In lv.CheckedItems
            ' Every checked item is checked for its date before anything else, and the first one
            ' dated after the voucher is selected and stops the accept; Date.Parse reads the
            ' dd/MM/yyyy text under the current culture.
            If Date.Parse(ListViewItem.SubItems(lvcFecha_ingres.Index).Text) > PARAMETRO_FECHA_COMPROBANTE Then
                Call Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("La fecha de ingreso a tesorería del cheque Nº " & ListViewItem.SubItems(lvcNumero_cheque.Index).Text & " de " & ListViewItem.SubItems(lvcNombre.Index).Text & " es posterior a la fecha indicada para este comprobante.", "MOVIMIENTOS > TESORERIA > EGRESO DE CHEQUES DE TERCEROS", "", Nothing)
                ListViewItem.Selected = True
                Exit Sub
            End If
        Next
        ' When nothing is checked the date loop above does nothing, so this message is the one
        ' that appears.
        If lv.CheckedItems.Count = 0 Then
            MessageBox.Show("No ha seleccionado cheques.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        ElseIf txtTipo_entrega_cheque.SelectedIndex = 0 Then
            Call Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("Seleccione la forma de entrega o depósito.", "MOVIMIENTOS > TESORERIA > EGRESO DE CHEQUES DE TERCEROS", "", Nothing)
            Exit Sub
        ElseIf txtTipo_entrega_cheque.SelectedIndex = 2 Then
            ' For a deposit the dialog is prefilled only when a previous bank code exists, and
            ' cancelling it disposes the dialog and aborts with CANCELADO left as it was.
            With frmMovimientos_tesoreria_pagos_cheque_propio_depositado
                If DEPOSITO_CODIGO_BANCO <> "" Then
                    .txtDeposito_codigo_banco.SelectedValue = DEPOSITO_CODIGO_BANCO
                    .txtDeposito_codigo_sucursal.Text = DEPOSITO_CODIGO_SUCURSAL
                    .txtDeposito_numero_cuenta.Text = DEPOSITO_NUMERO_CUENTA
                End If
                .ShowDialog()
                If Not .cancelado Then
                    ' The chosen values are read before Dispose, because the controls are gone
                    ' once it is disposed.
                    DEPOSITO_CODIGO_BANCO = .txtDeposito_codigo_banco.SelectedValue.ToString
                    DEPOSITO_CODIGO_SUCURSAL = .txtDeposito_codigo_sucursal.Text
                    DEPOSITO_NOMBRE_BANCO = .txtDeposito_codigo_banco.Text
                    DEPOSITO_NUMERO_CUENTA = .txtDeposito_numero_cuenta.Text
                    .Dispose()
                Else
                    .Dispose()
                    Exit Sub
                End If
            End With
        Else
            ' A delivery carries no deposit data, so the caller sees empty strings here.
            DEPOSITO_CODIGO_BANCO = ""
            DEPOSITO_CODIGO_SUCURSAL = ""
            DEPOSITO_NOMBRE_BANCO = ""
            DEPOSITO_NUMERO_CUENTA = ""
        End If

        ' CANCELADO is set to False only after every check above has passed.
        CANCELADO = False
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Checking each item raises ItemChecked, which already totals on every change, so this last
    ''' TOTALIZA call only confirms the final figures.
    ''' </summary>
    Private Sub MarcarTodosToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MarcarTodosToolStripButton.Click
        Dim ListViewItem As ListViewItem
        For Each ListViewItem In lv.Items
            ListViewItem.Checked = True
        Next
        TOTALIZA()
    End Sub

    Private Sub SeleccionarNingunoToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SeleccionarNingunoToolStripButton.Click
        Dim ListViewItem As ListViewItem
        For Each ListViewItem In lv.Items
            ListViewItem.Checked = False
        Next
        TOTALIZA()
    End Sub

    Private Sub lv_ItemChecked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles lv.ItemChecked
        TOTALIZA()
    End Sub
    ''' <summary>
    ''' Adds up the displayed amount text of the checked rows: rows showing 1,500.00 and 250.50 give
    ''' "2 Marcados" and a total of 1,750.50.
    ''' </summary>
    Private Sub TOTALIZA()
        Dim Total As Decimal = 0
        For Each ListViewItem As ListViewItem In lv.CheckedItems
            Total += Decimal.Parse(ListViewItem.SubItems(lvcImporte.Index).Text)
        Next
        CantidadToolStripStatusLabel.Text = lv.CheckedItems.Count & " Marcados"
        TotalToolStripStatusLabel1.Text = "TOTAL MARCADOS: $ " & Format(Total, "###,###,##0.00")
    End Sub
End Class
