''' <summary>
''' The total cost computed by frmListados_movimientos_costos_costo_total, on screen: the accounts with
''' their total expense and cost (dgCuentas), the cost centres of the run (dgCentros, without those that
''' had no movements when the caller asks so) and the detail of the account selected (dgDetalle).
''' </summary>
Public Class frmListados_movimientos_costos_costo_total_pantalla

    Public PARAMETRO_FLAG_EXCLUIR_CENTRO_COSTO_SIN_MOVIMIENTOS As Boolean
    Public PARAMETRO_DATASET_LISTADOS_MOVIMIENTOS_COSTOS_TOTAL As DataSetListados_movimientos_costos_costo_total

    Dim dvDetalle As DataView

    Private Sub frmListados_movimientos_costos_costo_total_pantalla_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim ds As DataSetListados_movimientos_costos_costo_total = PARAMETRO_DATASET_LISTADOS_MOVIMIENTOS_COSTOS_TOTAL
        dvDetalle = New DataView(ds.INFORME_DETALLADO, "1 = 0", "FECHA_DESTINO, REGISTRO", DataViewRowState.CurrentRows)
        dgDetalle.DataSource = dvDetalle
        dgCentros.DataSource = New DataView(ds.CENTROS_COSTO, If(PARAMETRO_FLAG_EXCLUIR_CENTRO_COSTO_SIN_MOVIMIENTOS, "CANTIDAD_REGISTROS <> 0", ""), "", DataViewRowState.CurrentRows)
        dgCuentas.DataSource = New DataView(ds.CUENTAS, "", "CAMPO_SORT", DataViewRowState.CurrentRows)
        RegistrosToolStripStatusLabel.Text = ds.CUENTAS.Rows.Count & " CUENTAS"
    End Sub

    Private Sub dgCuentas_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgCuentas.RowEnter
        If dvDetalle Is Nothing OrElse e.RowIndex < 0 Then Exit Sub
        Dim drv As DataRowView = TryCast(dgCuentas.Rows(e.RowIndex).DataBoundItem, DataRowView)
        If drv Is Nothing Then Exit Sub
        dvDetalle.RowFilter = "REGISTRO_CUENTA_ANSESTRO = " & CInt(drv("REGISTRO"))
    End Sub

    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

End Class
