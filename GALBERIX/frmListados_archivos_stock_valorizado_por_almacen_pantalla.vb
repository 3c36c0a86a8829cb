' Lists ds.STOCK_ITEMS in a grid and shows the sum of their IMPORTE_FINAL as the valued-stock
' total; ds must be filled before Load, which reads it once.
Imports Fenix_Datos_GT

Public Class frmListados_archivos_stock_valorizado_por_almacen_pantalla

    Public PARAMETRO_CODIGO_LISTA_PRECIOS As Integer
    Public ds As New DataSetListados_movimientos_stock_valorizado

    Sub New()
        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        dgcPrecio_venta.DefaultCellStyle.Format = FORMATO_PRECIO()
    End Sub

    Private Sub frmListados_movimientos_stock_por_almacen_valorizado_Load(sender As Object, e As EventArgs) Handles Me.Load

        Dim bs As New BindingSource
        bs.DataSource = ds.STOCK_ITEMS

        ' Stays 0 for an empty table, shown as 0.00.
        Dim PRECIO_VENTAS_TOTAL As Decimal = 0
        For f = 0 To ds.STOCK_ITEMS.Count - 1
            PRECIO_VENTAS_TOTAL = PRECIO_VENTAS_TOTAL + ds.STOCK_ITEMS.Item(f).IMPORTE_FINAL
        Next


        ' Only the columns defined in the designer are shown.
        dg1.AutoGenerateColumns = False
        dg1.DataSource = bs

        ' For example 1234567.5 displays as 1,234,567.50.
        txtTotal_stock_valorizado.Text = Format(PRECIO_VENTAS_TOTAL, "###,###,###,##0.00")
    End Sub

    Private Sub frmListados_archivos_items_venta_agrupado_por_familia_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub
End Class
