' Lets the user pick one row from a list view and returns it to the caller through public fields.
' The caller shows the form, the user accepts with the button or F12, and the form hides itself
' rather than closing. The cancelado flag starts True and turns False only on a successful accept,
' so the caller checks it after the form hides before reading the fields.
Imports Fenix_Mensajes_Pantalla

Public Class frmMovimientos_ventas_remitos_rectificar_imputacion_facturas_agregar_imputacion
    Public NUMERO_LOCAL As Byte
    Public REGISTRO_FACTURA As Integer
    Public RENGLON_FACTURA As Int16
    Public cancelado As Boolean = True

    Private Sub frmMovimientos_ventas_remitos_rectificar_imputacion_facturas_agregar_imputacion_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Totaliza()
    End Sub

    Private Sub frmMovimientos_ventas_remitos_rectificar_imputacion_facturas_agregar_imputacion_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' F12 runs the same accept path, including the empty-selection check.
        If e.KeyCode = Keys.F12 Then Call cmdAceptar_Click(sender, e)
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        cancelado = True
        Me.Hide()
    End Sub

    Private Sub MarcarTodosToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        For Each i As ListViewItem In lv.Items
            i.Checked = True
        Next
        Totaliza()
    End Sub

    Private Sub SeleccionarNingunoToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        For Each i As ListViewItem In lv.Items
            i.Checked = False
        Next
        Totaliza()
    End Sub

    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click

        If lv.SelectedItems.Count = 0 Then
            oMessageBox.MostrarError("Seleccione un registro.", "Imputar renglón de remito en Rectificar imputaciones de remitos.", "", Nothing)
            Exit Sub
        End If

        ' Only the first selected row is read, and subitems 1, 2 and 7 must hold numeric text, or
        ' Parse throws before cancelado is cleared.
        With lv.SelectedItems(0)
            NUMERO_LOCAL = Byte.Parse(.SubItems(1).Text)
            REGISTRO_FACTURA = Integer.Parse(.SubItems(2).Text)
            RENGLON_FACTURA = Int16.Parse(.SubItems(7).Text)
        End With
        cancelado = False

        Me.Hide()
    End Sub

    Private Sub Totaliza()
        ' Counts all rows, checked or not, so checking boxes never changes this total.
        CountToolStripStatusLabel2.Text = lv.Items.Count.ToString
    End Sub
End Class
