''' <summary>
''' Order lines taken by a purchase invoice, one summary row per code. The caller sets
''' PARAMETRO_DATASET_MOVIMIENTOS_COMPRAS_FACTURAS_ORDENES_COMPRA, shows the form, then reads CANCELADO
''' and DATASET_MOVIMIENTOS_COMPRAS_FACTURAS_ORDENES_COMPRA: every code left checked in
''' RESUMEN_ORDENES_COMPRA_ITEMS becomes an invoice item at its price.
''' </summary>
Public Class frmMovimientos_compras_facturas_ordenes_compra2
    ''' <summary>
    ''' Stays True unless Aceptar is pressed, so ESC or closing the window counts as cancel.
    ''' </summary>
    Public CANCELADO As Boolean = True
    Public PARAMETRO_DATASET_MOVIMIENTOS_COMPRAS_FACTURAS_ORDENES_COMPRA As DataSetMovimientos_compras_facturas_ordenes_compra
    Public DATASET_MOVIMIENTOS_COMPRAS_FACTURAS_ORDENES_COMPRA As New DataSetMovimientos_compras_facturas_ordenes_compra

    Private CALCULANDO As Boolean = False

    Private Sub frmMovimientos_compras_facturas_ordenes_compra2_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Me.CANCELADO = True

        ' Works on a copy, so a cancelled dialog leaves the caller's dataset as it was.
        DATASET_MOVIMIENTOS_COMPRAS_FACTURAS_ORDENES_COMPRA = CType(PARAMETRO_DATASET_MOVIMIENTOS_COMPRAS_FACTURAS_ORDENES_COMPRA.Copy(), DataSetMovimientos_compras_facturas_ordenes_compra)

        AddHandler DATASET_MOVIMIENTOS_COMPRAS_FACTURAS_ORDENES_COMPRA.RESUMEN_ORDENES_COMPRA_ITEMS.ColumnChanged, AddressOf RESUMEN_ORDENES_COMPRA_ITEMS_ColumnChanged

        dg.AutoGenerateColumns = True
        dg.DataSource = DATASET_MOVIMIENTOS_COMPRAS_FACTURAS_ORDENES_COMPRA.RESUMEN_ORDENES_COMPRA_ITEMS

        ' Only the choice, the price and the total are edited; the codes and quantities come from the orders.
        For Each COLUMNA As DataGridViewColumn In dg.Columns
            COLUMNA.ReadOnly = Not (COLUMNA.Name = "CHECKED" OrElse COLUMNA.Name = "PRECIO" OrElse COLUMNA.Name = "TOTAL")
        Next
    End Sub

    ''' <summary>
    ''' Price and total follow each other over the summed quantity: 8 at 12.50 is 100.00, and a total
    ''' of 100.00 over 8 is 12.50 each.
    ''' </summary>
    Private Sub RESUMEN_ORDENES_COMPRA_ITEMS_ColumnChanged(sender As Object, e As DataColumnChangeEventArgs)
        If CALCULANDO Then Exit Sub

        Dim ROW As DataSetMovimientos_compras_facturas_ordenes_compra.RESUMEN_ORDENES_COMPRA_ITEMSRow = CType(e.Row, DataSetMovimientos_compras_facturas_ordenes_compra.RESUMEN_ORDENES_COMPRA_ITEMSRow)

        CALCULANDO = True
        If e.Column.ColumnName = "PRECIO" AndAlso Not IsDBNull(ROW("PRECIO")) Then
            ROW.TOTAL = ROW.PRECIO * ROW.CANTIDAD
        ElseIf e.Column.ColumnName = "TOTAL" AndAlso Not IsDBNull(ROW("TOTAL")) AndAlso ROW.CANTIDAD <> 0 Then
            ROW.PRECIO = ROW.TOTAL / ROW.CANTIDAD
        End If
        CALCULANDO = False
    End Sub

    Private Sub cmdAceptar_Click(sender As System.Object, e As System.EventArgs) Handles cmdAceptar.Click
        ' A checkbox or price still being edited is committed before the caller reads the rows.
        dg.EndEdit()
        Me.CANCELADO = False
        ' Hidden, not closed, so the caller can still read the results.
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancelar.Click
        Me.CANCELADO = True
        Me.Hide()
    End Sub
End Class
