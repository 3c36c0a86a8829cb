''' <summary>
''' Lets the user tick which of a fixed list of tables to transfer. New adds one ListView row per
''' entry of TABLAS, showing the caption in column 0 and the table name in column 1. chkTodas ticks
''' or clears them all. Aceptar requires at least one tick before hiding the form with CANCELADO
''' False.
''' </summary>
Public Class frmArchivos_descargas_tablas_menu_apareo

    ' The caller reads the checked rows of lv (column 1 = table name) when CANCELADO is False.
    Public CANCELADO As Boolean = True

    ' The tables that the download and upload by matching know how to transfer.
    Private Shared ReadOnly TABLAS(,) As String = {
        {"Items de venta", "TABLA_ITEMS_VENTA"},
        {"Familias de items", "TABLA_FAMILIAS_ITEMS"},
        {"Clientes", "TABLA_CLIENTES"},
        {"Listas de precios", "TABLA_LISTAS_PRECIOS"},
        {"Almacenes", "TABLA_ALMACENES"},
        {"Medios de pago", "TABLA_MEDIOS_PAGO"},
        {"Cuentas de tesorería", "TABLA_CUENTAS_TESORERIA"},
        {"Impuestos de ventas", "TABLA_IMPUESTOS_VENTAS"},
        {"Cuentas de costos", "TABLA_CUENTAS_COSTOS"},
        {"Centros de costo", "TABLA_CENTROS_COSTO"},
        {"Actividades", "TABLA_ACTIVIDADES"},
        {"Puntos de venta", "TABLA_PUNTOS_VENTA"},
        {"Medios de pago de cajas", "TABLA_CAJAS_MEDIOS_PAGO"},
        {"Monedas", "TIPOS_MONEDA"},
        {"Constantes", "TABLA_CONSTANTES"}}

    Public Sub New()
        InitializeComponent()
        ' GetUpperBound(0) is the last row index, 14 for the 15 pairs, so every pair is listed.
        For i As Integer = 0 To TABLAS.GetUpperBound(0)
            lv.Items.Add(New ListViewItem(New String() {TABLAS(i, 0), TABLAS(i, 1)}))
        Next
    End Sub

    Private Sub chkTodas_CheckedChanged(sender As Object, e As EventArgs) Handles chkTodas.CheckedChanged
        For Each item As ListViewItem In lv.Items
            ' Setting Checked on each item overrides any individual ticks the user made.
            item.Checked = chkTodas.Checked
        Next
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        ' An empty selection keeps the form open with CANCELADO still True.
        If lv.CheckedItems.Count = 0 Then
            MessageBox.Show("Marque al menos una tabla.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        CANCELADO = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

End Class
