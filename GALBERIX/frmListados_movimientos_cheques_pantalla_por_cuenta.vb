' Shows treasury accounts in dg1 and, in dg2, only the records of the account row being entered,
' with their summed amount and count. Callers must set PARAMETRO_CUENTAS and PARAMETRO_REGISTROS
' before the form loads. Entering an account row refilters the shared bs2 and then calls TOTALIZA
' with that account's code.
Imports System.Drawing.Printing
Imports CrystalDecisions.Shared

Public Class frmListados_movimientos_cheques_pantalla_por_cuenta
    Public PARAMETRO_CUENTAS As DataSetListados_movimientos_tesoreria_cheques_propios.TABLA_CUENTAS_TESORERIADataTable
    Public PARAMETRO_REGISTROS As DataTable
    Dim SaveDlg As New Windows.Forms.SaveFileDialog()
    Private bs2 As New BindingSource

    Private Sub frmListados_movimientos_tesoreria_cheques_propios_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        bs2.DataSource = PARAMETRO_REGISTROS
        bs2.Sort = "FECHA_EMISION, REGISTRO"
        dg2.AutoGenerateColumns = False
        dg2.DataSource = bs2
        ' Records start filtered to code 0, so the first count reflects only records with that
        ' code.
        bs2.Filter = "CODIGO_CUENTA = 0"
        Me.RegistrosToolStripStatusLabel.Text = "REGISTROS:  " & dg2.Rows.Count
        Dim bs As New BindingSource
        bs.DataSource = PARAMETRO_CUENTAS
        bs.Sort = "CODIGO"
        dg1.AutoGenerateColumns = False
        dg1.DataSource = bs
    End Sub
    Private Sub dg1_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.RowEnter
        If dg1.RowCount = 0 Then
            bs2.Filter = "CODIGO_CUENTA = 0"
            TOTALIZA("")
            Exit Sub
        End If
        ' The code is joined straight into the filter text, so code 12 gives "CODIGO_CUENTA = 12".
        bs2.Filter = "CODIGO_CUENTA = " & dg1.Rows(e.RowIndex).Cells("dgc1Codigo").Value.ToString
        TOTALIZA(dg1.Rows(e.RowIndex).Cells("dgc1Codigo").Value.ToString)
    End Sub
    Private Sub TOTALIZA(ByVal codigo As String)
        ' With no current account row and no account code, the total and count keep their previous text.
        If Me.dg1.CurrentRow Is Nothing AndAlso codigo = "" Then Exit Sub
        Dim total As Decimal = 0
        ' The sum walks the whole table, not the filtered view, comparing codes as strings.
        For Each dRow As DataRow In PARAMETRO_REGISTROS.Rows
            If dRow("CODIGO_CUENTA").ToString = codigo Then
                total += CDec(dRow("monto"))
            End If
        Next
        Me.txtImporte_total.Text = Format(total, "#,###,##0.00")
        ' The count is read after dg1_RowEnter has already changed the filter.
        RegistrosToolStripStatusLabel.Text = "REGISTROS:  " & dg2.Rows.Count
    End Sub
End Class
