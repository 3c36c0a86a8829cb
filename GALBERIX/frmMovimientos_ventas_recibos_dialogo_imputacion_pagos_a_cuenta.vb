' Shows the on-account payments passed in through PARAMETRO_DATATABLE_PAGOS_A_CUENTA, lets the
' user tick the ones to apply, and returns them in DATATABLE_PAGOS_A_CUENTA_SELECCIONADOS with
' CANCELADO set to False. The caller must fill the parameter table before the form loads. Load
' sets the business-unit combo to index 0, which fires SelectedIndexChanged and fills the list
' from that table, adding the number, date and description read from RECIBOS. Ticking rows keeps a
' running total through Totaliza. Both buttons hide rather than close the form, so the caller can
' still read the public fields afterwards.
Imports Fenix_Datos_GT

Public Class frmMovimientos_ventas_recibos_dialogo_imputacion_pagos_a_cuenta

    ''' <summary>
    ''' Starts True, so the dialog counts as cancelled unless cmdGrabar_Click gets past its check.
    ''' </summary>
    Public CANCELADO As Boolean = True
    Public PARAMETRO_DATATABLE_PAGOS_A_CUENTA As DataTable
    ''' <summary>
    ''' Result table of REGISTRO and IMPORTE keyed on REGISTRO, so adding the same REGISTRO twice
    ''' raises a constraint exception.
    ''' </summary>
    Public DATATABLE_PAGOS_A_CUENTA_SELECCIONADOS As DataTable

    Public Sub New()

        Call InitializeComponent()
        Me.DATATABLE_PAGOS_A_CUENTA_SELECCIONADOS = New DataTable
        DATATABLE_PAGOS_A_CUENTA_SELECCIONADOS.Columns.Add("REGISTRO", GetType(Long))
        DATATABLE_PAGOS_A_CUENTA_SELECCIONADOS.Columns.Add("IMPORTE", GetType(Decimal))
        DATATABLE_PAGOS_A_CUENTA_SELECCIONADOS.PrimaryKey = New DataColumn() {DATATABLE_PAGOS_A_CUENTA_SELECCIONADOS.Columns(0)}

    End Sub

    Private Sub frmMovimientos_ventas_recibos_dialogo_imputacion_pagos_a_cuenta_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' F12 acts as the save button and runs the same empty-selection check.
        If e.KeyCode = Keys.F12 Then Call cmdGrabar_Click(sender, e)

    End Sub
    Private Sub frmMovimientos_ventas_recibos_dialogo_facturas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Using DAUnidadesNegocio As New SqlClient.SqlDataAdapter("SELECT * FROM TABLA_UNIDADES_NEGOCIO WHERE REGISTRO_CUIT = @REGISTRO_CUIT ORDER BY NUMERO", CADENA_CONEXION_SQLSERVER)
            DAUnidadesNegocio.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
            Dim UnidadesNegocioDatatable As New Data.DataTable
            DAUnidadesNegocio.Fill(UnidadesNegocioDatatable)
            ' Index 0 stands for all units. Setting SelectedIndex to 0 below fills the list for
            ' it.
            txtUnidadNegocioToolStripComboBox1.Items.Add("(todas las unidades de negocio)")
            For i As Integer = 0 To UnidadesNegocioDatatable.Rows.Count - 1
                txtUnidadNegocioToolStripComboBox1.Items.Add(UnidadesNegocioDatatable.Rows(i).Item("NUMERO").ToString + " - " + UnidadesNegocioDatatable.Rows(i).Item("DESCRIPCION").ToString)
            Next
            txtUnidadNegocioToolStripComboBox1.SelectedIndex = 0
        End Using


    End Sub

    Private Sub cmdGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGrabar.Click

        ' Refuses to save with nothing ticked and leaves CANCELADO as it was.
        If lv.CheckedItems.Count = 0 Then
            MessageBox.Show("Debe marcar las facturas que se pagan.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim lvi As ListViewItem
        ' Subitem 1 holds the receipt REGISTRO and subitem 5 the formatted balance, which is
        ' parsed back with the current culture, e.g. "1,250.00" gives 1250.00 where comma groups
        ' thousands.
        For Each lvi In lv.CheckedItems
            Dim newRow As DataRow = DATATABLE_PAGOS_A_CUENTA_SELECCIONADOS.NewRow()
            newRow.Item("registro") = Long.Parse(lvi.SubItems(1).Text)
            newRow.Item("importe") = Decimal.Parse(lvi.SubItems(5).Text)
            DATATABLE_PAGOS_A_CUENTA_SELECCIONADOS.Rows.Add(newRow)
        Next

        CANCELADO = False
        Me.Hide()

    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click

        CANCELADO = True
        Me.Hide()

    End Sub

    Private Sub MarcarTodosToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MarcarTodosToolStripButton.Click

        Dim lvi As ListViewItem

        For Each lvi In lv.Items
            lvi.Checked = True
        Next

        Call Totaliza()

    End Sub

    Private Sub SeleccionarNingunoToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SeleccionarNingunoToolStripButton.Click

        Dim lvi As ListViewItem

        For Each lvi In lv.Items
            lvi.Checked = False
        Next

        Call Totaliza()

    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim lvi As ListViewItem

        ' Acts only on highlighted rows and ticks each of them.
        For Each lvi In lv.SelectedItems
            lvi.Checked = True
        Next

        Call Totaliza()

    End Sub

    Private Sub InvertirSeleccionToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim lvi As ListViewItem

        ' Flips the tick on each highlighted row and leaves the other rows alone.
        For Each lvi In lv.SelectedItems
            lvi.Checked = Not lvi.Checked
        Next

        Call Totaliza()

    End Sub

    Private Sub Totaliza()

        Dim lvi As ListViewItem
        Dim TOTAL As Decimal = 0
        ' Sums subitem 5 of the ticked rows. Ticking rows showing 1,500.00 and 250.50 displays
        ' "TOTAL MARCADOS: 1,750.50".
        For Each lvi In lv.Items
            If lvi.Checked = True Then
                TOTAL = TOTAL + Decimal.Parse(lvi.SubItems(5).Text)
            End If
        Next

        Me.TotalMarcadosToolStripStatusLabel.Text = "TOTAL MARCADOS: " & Format(TOTAL, "###,###,##0.00")


    End Sub

    Private Sub lv_ItemChecked(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles lv.ItemChecked

        ' Runs on every single check change, so the marked total stays current as the user clicks.
        Call Totaliza()

    End Sub

    Private Sub txtUnidadNegocioToolStripComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUnidadNegocioToolStripComboBox1.SelectedIndexChanged

        ' Rebuilds the list for each unit choice, so ticks made under the previous choice are
        ' lost.
        Me.lv.Items.Clear()

        Dim Total As Decimal = 0

        Dim DataRows() As DataRow
        If txtUnidadNegocioToolStripComboBox1.SelectedIndex <> 0 Then
            ' Takes the unit number from the combo text up to the space before the hyphen. For "12
            ' - Centro" the hyphen is at index 3, which gives "12" and the filter
            ' "NUMERO_UNIDAD_NEGOCIO = 12".
            DataRows = Me.PARAMETRO_DATATABLE_PAGOS_A_CUENTA.Select("NUMERO_UNIDAD_NEGOCIO = " + Me.txtUnidadNegocioToolStripComboBox1.Text.Substring(0, Me.txtUnidadNegocioToolStripComboBox1.Text.IndexOf("-") - 1))
        Else
            ' "1=1" matches every row of the parameter table.
            DataRows = Me.PARAMETRO_DATATABLE_PAGOS_A_CUENTA.Select("1=1")
        End If

        ' A single open connection serves all the per-row lookups below.
        Using DBSQL As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER)

            DBSQL.Open()

            For x As Integer = 0 To DataRows.Length - 1

                Dim dr As DataRow = DataRows(x)

                Dim consulta As String = "SELECT REGISTRO, NUMERO1, NUMERO2, FECHA, IMPORTE_PAGO_A_CUENTA - IMPORTE_PAGO_A_CUENTA_IMPUTADO AS IMPORTE_SALDO_PAGO_A_CUENTA, DESCRIPCION FROM RECIBOS WHERE RECIBOS.REGISTRO_CUIT = @REGISTRO_CUIT AND RECIBOS.REGISTRO = @REGISTRO"

                Using comando As New SqlClient.SqlCommand(consulta, DBSQL)

                    comando.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    ' The first column of the parameter row is used as the receipt REGISTRO to
                    ' look up.
                    comando.Parameters.AddWithValue("@REGISTRO", dr(0))

                    Dim rvent As SqlClient.SqlDataReader = comando.ExecuteReader()
                    ' Moves to the first matching receipt, and the subitems below read from that
                    ' row.
                    rvent.Read()

                    Dim LVI As ListViewItem = lv.Items.Add("")
                    LVI.SubItems.Add(rvent("REGISTRO").ToString)
                    LVI.SubItems.Add(Format(CInt(rvent("NUMERO1")), "00000"))
                    LVI.SubItems.Add(Format(CInt(rvent("NUMERO2")), "00000000"))
                    LVI.SubItems.Add(Format(CDate(rvent("FECHA")), "dd/MM/yyyy"))
                    ' The balance shown and totalled comes from the parameter row's
                    ' SALDO_IMPORTE_PAGO_A_CUENTA, not from the balance the query computes.
                    LVI.SubItems.Add(Format(CDec(dr.Item("SALDO_IMPORTE_PAGO_A_CUENTA")), "###,###,##0.00"))
                    LVI.SubItems.Add(rvent("DESCRIPCION").ToString)
                    Total = Total + CDec(dr.Item("SALDO_IMPORTE_PAGO_A_CUENTA"))
                    rvent.Close()

                End Using

            Next

        End Using

        ' Sums every listed payment for the chosen unit, whichever rows are ticked.
        Me.TotalToolStripStatusLabel.Text = "TOTAL PAGOS A CUENTA: " + Format(Total, "###,###,##0.00")

    End Sub
End Class
