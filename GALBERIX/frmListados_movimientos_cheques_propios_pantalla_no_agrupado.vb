''' <summary>
''' Shows caller-supplied own-cheque movements in a grid sorted by issue date, bank and cheque
''' number, plus the summed amount and row count; PARAMETRO_REGISTROS must be set before the form
''' loads.
''' </summary>
Public Class frmListados_movimientos_cheques_propios_pantalla_no_agrupado

    Public PARAMETRO_REGISTROS As DataTable        'Parametro de ENTRADA VECTOR de registros
    Dim SaveDlg As New SaveFileDialog

    Private Sub frmListados_movimientos_tesoreria_cheques_propios_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim dtsource As New BindingSource

        '---------------------------------------------------------------------------------------------------
        '   Carga el dataGrid con el contenido del Array
        dtsource.DataSource = PARAMETRO_REGISTROS
        ' Sorting changes only the grid's view; the total below reads the table directly, so it is
        ' unaffected.
        dtsource.Sort = "FECHA_EMISION, BANCO, NUMERO_CHEQUE"
        dg.AutoGenerateColumns = False
        dg.DataSource = dtsource

        '   Importe total
        Dim importe_total As Decimal
        Dim unRow As DataRow

        importe_total = 0
        For Each unRow In PARAMETRO_REGISTROS.Rows
            ' CDec throws on a DBNull amount, so each row needs a monto value.
            importe_total = importe_total + CDec(unRow("monto"))
        Next
        txtImporte_total.Text = Format(importe_total, "#,###,##0.00")

        '   Status Bar
        RegistrosToolStripStatusLabel.Text = "REGISTROS:  " & CStr(dg.Rows.Count)        'y el contador

    End Sub
End Class
