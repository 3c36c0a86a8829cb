' Shows a caller-supplied list of payments on account so the user can check which ones to apply.
' The caller must set parametro_dtPagos_a_cuenta before the form loads. Load then looks up each
' row's order in ORDENES_PAGO, fills the list view and totals the balances. Checking items keeps a
' second total of the checked balances. Accept copies the checked rows into dtSeleccion and sets
' cancelado to False, while Cancel leaves it True, and both only hide the form so the caller can
' read these fields afterwards.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT.mDB
Public Class frmMovimientos_compras_ordenes_pago_dialogo_imputacion_pagos_a_cuenta

#Region "Declaración de variables"
    ''' <summary>
    ''' Starts True, so the dialog counts as cancelled unless Accept completes.
    ''' </summary>
    Public cancelado As Boolean = True
    ''' <summary>
    ''' Each row must hold the order's REGISTRO in column 0 and a saldo_importe_pago_a_cuenta value,
    ''' because Load reads both.
    ''' </summary>
    Public parametro_dtPagos_a_cuenta As DataTable
    Public dtSeleccion As DataTable
#End Region

    Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        dtSeleccion = New DataTable
        dtSeleccion.Columns.Add("REGISTRO", GetType(Int64))
        dtSeleccion.Columns.Add("IMPORTE", GetType(Decimal))
        ' Keying on REGISTRO lets each chosen payment appear only once in the result.
        dtSeleccion.PrimaryKey = New DataColumn() {dtSeleccion.Columns(0)}
    End Sub

    Private Sub frmMovimientos_compras_ordenes_pago_dialogo_imputacion_pagos_a_cuenta_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' F12 runs the same checks as the Accept button.
        If e.KeyCode = Keys.F12 Then
            Call cmdAceptar_Click(sender, e)

        End If
    End Sub

    Private Sub frmMovimientos_compras_ordenes_pago_dialogo_imputacion_pagos_a_cuenta_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim importe_pagos_a_cuenta As Decimal = 0
        pbToolStripProgressBar.Maximum = parametro_dtPagos_a_cuenta.Rows.Count - 1
        pbToolStripProgressBar.Visible = False

        Using dbConn As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            dbConn.Open()
            For fila_posicion As Int32 = 0 To parametro_dtPagos_a_cuenta.Rows.Count - 1 Step 1
                Dim filaPago_a_cuenta As DataRow = parametro_dtPagos_a_cuenta.Rows(fila_posicion)
                ' One query per passed row; the row is filtered by the current REGISTRO_CUIT as
                ' well as its own REGISTRO, and the result is read as a single row.
                Using dbComm As New SqlCommand("SELECT REGISTRO, NUMERO1, NUMERO2, FECHA, IMPORTE_PAGO_A_CUENTA - IMPORTE_PAGO_A_CUENTA_IMPUTADO AS IMPORTE_SALDO_PAGO_A_CUENTA, DESCRIPCION FROM ORDENES_PAGO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", dbConn)
                    dbComm.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    dbComm.Parameters.AddWithValue("@REGISTRO", filaPago_a_cuenta(0))
                    Dim dbdr As SqlDataReader = dbComm.ExecuteReader
                    dbdr.Read()

                    Dim lvi As ListViewItem
                    ' The item's own text is left empty, so the subitem indexes are 1 for registro
                    ' and 5 for the balance, which Totaliza and cmdAceptar_Click depend on.
                    lvi = Me.lv.Items.Add("")
                    lvi.SubItems.Add(dbdr.Item("registro").ToString)
                    lvi.SubItems.Add(Format(CInt(dbdr.Item("NUMERO1")), "00000"))
                    lvi.SubItems.Add(Format(CInt(dbdr.Item("NUMERO2")), "00000000"))
                    lvi.SubItems.Add(Format(CDate(dbdr.Item("FECHA")), "dd/MM/yyyy"))
                    ' The balance shown comes from the passed table, not from the
                    ' IMPORTE_SALDO_PAGO_A_CUENTA computed by the query.
                    lvi.SubItems.Add(Format(CDec(filaPago_a_cuenta("saldo_importe_pago_a_cuenta")), "###,###,##0.00"))
                    lvi.SubItems.Add(dbdr.Item("descripcion").ToString)

                    importe_pagos_a_cuenta += CDec(filaPago_a_cuenta("saldo_importe_pago_a_cuenta"))

                    dbdr.Close()
                    ' Position 0 to Count - 1 matches the Maximum set above.
                    pbToolStripProgressBar.Value = fila_posicion
                End Using
            Next
        End Using
        pbToolStripProgressBar.Visible = False

        Me.TotalToolStripStatusLabel.Text = "TOTAL PAGOS A CUENTA: " & Format(importe_pagos_a_cuenta, "###,###,##0.00")
    End Sub

    Private Sub cmdAceptar_Click(sender As System.Object, e As System.EventArgs) Handles cmdAceptar.Click
        ' Accept requires at least one checked item; with none it shows a message and leaves
        ' cancelado and dtSeleccion unchanged.
        If Me.lv.CheckedItems.Count = 0 Then
            MessageBox.Show("Debe marcar las facturas que se pagan.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        For Each lvi As ListViewItem In Me.lv.CheckedItems
            Dim dr As DataRow = Me.dtSeleccion.NewRow
            dr.Item("registro") = Int64.Parse(lvi.SubItems(1).Text)
            ' Parses the text formatted with ###,###,##0.00 back to a number, so the display
            ' format and the current culture's parsing must agree.
            dr.Item("importe") = Decimal.Parse(lvi.SubItems(5).Text)
            Me.dtSeleccion.Rows.Add(dr)
        Next

        cancelado = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancelar.Click
        cancelado = True
        Me.Hide()
    End Sub

    Private Sub MarcarTodosToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles MarcarTodosToolStripButton.Click
        For Each t As ListViewItem In Me.lv.Items
            t.Checked = True
        Next
        Call Totaliza()

    End Sub

    Private Sub SeleccionarNingunoToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles SeleccionarNingunoToolStripButton.Click
        For Each t As ListViewItem In Me.lv.Items
            t.Checked = False
        Next
        Call Totaliza()

    End Sub

    ''' <summary>
    ''' Acts only on highlighted items, not on the whole list.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As System.Object, e As System.EventArgs)
        For Each t As ListViewItem In Me.lv.SelectedItems
            t.Checked = True
        Next
        Call Totaliza()
    End Sub

    Private Sub InvertirSeleccionToolStripButton_Click(sender As System.Object, e As System.EventArgs)
        For Each t As ListViewItem In Me.lv.SelectedItems
            ' Flips the check state of each highlighted item, so checked ones become unchecked and
            ' the reverse.
            t.Checked = Not t.Checked
        Next
        Call Totaliza()
    End Sub

    ''' <summary>
    ''' Recomputes the checked total from scratch from column 5. For example, checked balances of
    ''' 1.000,00 and 250,50 give 1.250,50 under a culture whose group separator is a dot.
    ''' </summary>
    Private Sub Totaliza()
        Dim total As Decimal = 0
        For Each t As ListViewItem In Me.lv.Items
            If t.Checked Then
                total = total + Decimal.Parse(t.SubItems(5).Text)
            End If
        Next
        Me.TotalMarcadosToolStripStatusLabel.Text = "TOTAL MARCADOS: " & Format(total, "###,###,##0.00")

    End Sub

    Private Sub lv_ItemChecked(sender As System.Object, e As System.Windows.Forms.ItemCheckedEventArgs) Handles lv.ItemChecked
        ' Fires for every single check change, so the bulk buttons also recalculate once per item
        ' before their own final call.
        Call Totaliza()
    End Sub
End Class
