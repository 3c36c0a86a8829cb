' Shows the already loaded current-account rows of oListados_movimientos_ventas_cuentas.ds in a
' grid sorted by NOMBRE, with totals, the resulting balance and a row count, and closes on Escape.
Imports Fenix_Generador_Listados

Public Class frmListados_movimientos_ventas_saldos_cuenta_pantalla

    ''' <summary>
    ''' Set this before the form is shown, because Load reads it only once to show or hide the
    ''' optional debt-summary column.
    ''' </summary>
    Public PARAMETRO_OPCIONAL_RESUMEN_DEUDA As Boolean = False

    Private Sub frmListados_movimientos_ventas_cuentas_pantalla_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Dim bs As New BindingSource

        bs.DataSource = oListados_movimientos_ventas_cuentas.ds.CUENTAS_CORRIENTE
        bs.Sort = "NOMBRE"
        dg.AutoGenerateColumns = False
        dg.DataSource = bs

        dg.Columns(dgcOpcionalResumenDeuda.Index).Visible = PARAMETRO_OPCIONAL_RESUMEN_DEUDA

        Dim TOTAL_SALDO_INICIAL As Decimal = 0
        Dim TOTAL_DEBE As Decimal = 0
        Dim TOTAL_HABER As Decimal = 0

        ' Totals are summed from the table itself rather than the sorted view, so the grid order
        ' does not affect them.
        For Each row As DataSetListados_movimientos_ventas_saldos_cuenta.CUENTAS_CORRIENTERow In oListados_movimientos_ventas_cuentas.ds.CUENTAS_CORRIENTE
            TOTAL_SALDO_INICIAL += row.SALDO_INICIAL
            TOTAL_DEBE += row.TOTAL_DEBE
            TOTAL_HABER += row.TOTAL_HABER
        Next

        txtImporte_saldo_inicial.Text = Format(TOTAL_SALDO_INICIAL, "#,###,###,##0.00")
        txtImporte_debe.Text = Format(TOTAL_DEBE, "#,###,###,##0.00")
        txtImporte_haber.Text = Format(TOTAL_HABER, "#,###,###,##0.00")
        ' Balance is initial plus debit minus credit; for example 100 + 50 - 30 gives 120.00.
        txtImporte_saldo.Text = Format((TOTAL_SALDO_INICIAL + TOTAL_DEBE) - TOTAL_HABER, "#,###,###,##0.00")

        txtCantidad_registros.Text = oListados_movimientos_ventas_cuentas.ds.CUENTAS_CORRIENTE.Count.ToString

    End Sub

    Private Sub frmListados_movimientos_ventas_cuentas_pantalla_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If

    End Sub

End Class
