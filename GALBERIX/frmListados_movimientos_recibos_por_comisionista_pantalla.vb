''' <summary>
''' Shows the RECIBOS rows of a caller-supplied dataset in a grid sorted by date and receipt number,
''' and shows the sum of their commission totals in a text box. The caller must set the public
''' dataset field before the form loads.
''' </summary>
Public Class frmListados_movimientos_recibos_por_comisionista_pantalla
    Public PARAMETRO_DATASET_LISTADOS_MOVIMIENTOS_TESORERIA_ADELANTOS_COMISIONES As DataSetListados_movimientos_recibos_por_comisionista_imprimir
    Dim bs As New BindingSource



    Private Sub frmListados_movimientos_tesoreria_recibos_adelantos_comisiones_pantalla_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        bs.DataSource = PARAMETRO_DATASET_LISTADOS_MOVIMIENTOS_TESORERIA_ADELANTOS_COMISIONES.RECIBOS
        bs.Sort = "FECHA, NUMERO_RECIBO"
        ' Only columns already defined on the grid are shown.
        dg.AutoGenerateColumns = False
        dg.DataSource = bs
        TOTALIZA()
    End Sub

    Private Sub TOTALIZA()
        Dim Y_total As Decimal = 0

        ' Reads the table directly, so the grid's sort does not affect the total.
        For Each FILA_DS As DataSetListados_movimientos_recibos_por_comisionista_imprimir.RECIBOSRow In PARAMETRO_DATASET_LISTADOS_MOVIMIENTOS_TESORERIA_ADELANTOS_COMISIONES.RECIBOS
            Y_total = Y_total + FILA_DS.VENDEDOR_COMISION_TOTAL
        Next


        ' For example, 1234567.5 shows as "1,234,567.50", and an empty table shows "0.00".
        txtImporte_adelantos_comision.Text = Format(Y_total, "###,###,##0.00")
    End Sub


    Private Sub frmListados_movimientos_tesoreria_recibos_adelantos_comisiones_pantalla_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

End Class
