''' <summary>
''' Lists the purchase-voucher rows of the dataset the caller assigns to PARAMETRO_DATASET before
''' showing the form, in a grid ordered by date, series and number, with three totals below it.
''' </summary>
Public Class frmListados_movimientos_tesoreria_vales_compra_pantalla

    Public PARAMETRO_DATASET As DataSetListados_movimientos_tesoreria_vales_compra

    Private Sub frmListados_movimientos_tesoreria_vales_compra_pantalla_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim LBindingSource As New BindingSource

        LBindingSource.DataSource = PARAMETRO_DATASET.VALES_COMPRA
        ' The sort applies only to the binding source's view, so the table's own row order is
        ' unchanged.
        LBindingSource.Sort = "FECHA, SERIE, NUMERO"

        dg.AutoGenerateColumns = False
        dg.DataSource = LBindingSource

        Totaliza()
    End Sub
    Private Sub Totaliza()

        Dim LTotal_vales As Decimal = 0
        Dim LTotal_usados As Decimal = 0
        Dim LTotal_circulante As Decimal = 0

        Dim row As DataSetListados_movimientos_tesoreria_vales_compra.VALES_COMPRARow
        ' The loop reads the table directly, so the totals cover every row whatever the grid's
        ' order.
        For Each row In PARAMETRO_DATASET.VALES_COMPRA
            LTotal_vales += row.IMPORTE_VALE
            LTotal_usados += row.IMPORTE_USADO
            LTotal_circulante += row.IMPORTE_CIRCULANTE
        Next

        ' Thousands are grouped and two decimals kept, so 1234.5 shows as 1,234.50 under an en-US
        ' culture.
        txtTotal_vales.Text = Format(LTotal_vales, "###,###,##0.00")
        txtTotal_usados.Text = Format(LTotal_usados, "###,###,##0.00")
        txtTotal_circulante.Text = Format(LTotal_circulante, "###,###,##0.00")

    End Sub
    Private Sub frmListados_movimientos_tesoreria_vales_compra_pantalla_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub
End Class
