''' <summary>
''' Shows the account rows from oListados_movimientos_compras_cuentas.ds in a grid sorted by NOMBRE,
''' and on load sums their opening balance, debit and credit into the text boxes. The optional
''' debt-summary column is visible only if the public flag is set before the form loads.
''' </summary>
Public Class frmListados_movimientos_compras_saldos_cuenta_pantalla
    Public PARAMETRO_OPCIONAL_RESUMEN_DEUDA As Boolean = False

    Private Sub frmListados_movimientos_ventas_cuentas_pantalla_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim Bs As New BindingSource

        Bs.DataSource = oListados_movimientos_compras_cuentas.ds.CUENTAS_CORRIENTE
        Bs.Sort = "NOMBRE"

        ' With auto-generation off, the grid shows only its designer columns instead of adding one
        ' for every table field.
        dg.AutoGenerateColumns = False
        dg.DataSource = Bs
        dg.Columns(dgcOpcionalResumenDeuda.Index).Visible = PARAMETRO_OPCIONAL_RESUMEN_DEUDA

        Dim Saldo_inicial As Decimal = 0
        Dim Importe_debe As Decimal = 0
        Dim Importe_haber As Decimal = 0

        ' Sums run over the unsorted table, so the sort has no effect on them, and an empty table
        ' shows 0.00 in every box.
        For Each Rx As DataSetListados_movimientos_compras_saldos_cuenta.CUENTAS_CORRIENTERow In oListados_movimientos_compras_cuentas.ds.CUENTAS_CORRIENTE
            Saldo_inicial = Saldo_inicial + Rx.SALDO_INICIAL
            Importe_debe = Importe_debe + Rx.TOTAL_DEBE
            Importe_haber = Importe_haber + Rx.TOTAL_HABER
        Next

        txtImporte_saldo_inicial.Text = Format(Saldo_inicial, "#,###,###,##0.00")
        txtImporte_debe.Text = Format(Importe_debe, "#,###,###,##0.00")
        txtImporte_haber.Text = Format(Importe_haber, "#,###,###,##0.00")
        ' Closing balance is opening plus debit minus credit, for example 100 + 50 − 30 = 120.00.
        txtImporte_saldo.Text = Format((Saldo_inicial + Importe_debe - Importe_haber), "#,###,###,##0.00")
    End Sub

    Private Sub frmListados_movimientos_ventas_cuentas_pantalla_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

End Class
