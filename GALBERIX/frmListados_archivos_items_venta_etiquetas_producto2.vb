''' <summary>
''' Shows a caller-supplied table of sale items in a grid sorted by description and lets the user
''' tick or untick every row. It hides rather than closes, so the caller can then read CANCELADO and
''' each row's CHECKED value.
''' </summary>
Public Class frmListados_archivos_items_venta_etiquetas_producto2
    Public CANCELADO As Boolean = False
    Public PARAMETRO_ITEMS_VENTA As DataSetListados_archivos_ventas_items_etiquetas.TABLA_ITEMS_VENTADataTable = New DataSetListados_archivos_ventas_items_etiquetas.TABLA_ITEMS_VENTADataTable()

    Private Sub frmListados_archivos_items_venta_etiquetas_producto3_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim bind = New BindingSource()
        ' The caller must fill PARAMETRO_ITEMS_VENTA before Load, since the grid binds to it only
        ' here.
        bind.DataSource = PARAMETRO_ITEMS_VENTA
        bind.Sort = "DESCRIPCION"
        ' Only columns defined on the grid at design time are shown.
        dg.AutoGenerateColumns = False
        dg.DataSource = bind
    End Sub


    Private Sub frmListados_archivos_items_venta_etiquetas_producto3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' Escape is treated the same as the Cancel button.
            CANCELADO = True
            Me.Hide()
        End If
    End Sub


    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub


    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        ' Reset explicitly, because a hidden instance keeps its earlier value if shown again.
        CANCELADO = False
        Me.Hide()
    End Sub


    Private Sub SeleccionarTodoToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SeleccionarTodoToolStripButton.Click
        ' Walks the underlying table rather than the sorted view, so the grid's order does not
        ' matter.
        For Each row As DataSetListados_archivos_ventas_items_etiquetas.TABLA_ITEMS_VENTARow In PARAMETRO_ITEMS_VENTA
            row.CHECKED = True
        Next
    End Sub


    Private Sub DeseleccionarTodoToolStripButton_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeseleccionarTodoToolStripButton.Click
        For Each row As DataSetListados_archivos_ventas_items_etiquetas.TABLA_ITEMS_VENTARow In PARAMETRO_ITEMS_VENTA
            row.CHECKED = False
        Next
    End Sub
End Class
