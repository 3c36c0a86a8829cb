' Lets the user pick one remito line from the list lv and returns its local number, record and
' line number through the public fields. After the form hides, the caller reads cancelado: True
' means nothing was chosen, False means the three fields hold the selected row's values. F12 acts
' like Accept.
Imports Fenix_Mensajes_Pantalla

Public Class frmMovimientos_ventas_facturas_imputacion_remitos_agregar_imputacion

    Public NUMERO_LOCAL_REMITO As Byte
    Public REGISTRO_REMITO As Integer
    Public RENGLON_REMITO As Short
    ''' <summary>
    ''' Starts True, so it reads as cancelled unless Accept succeeds.
    ''' </summary>
    Public cancelado As Boolean = True

    Private Sub frmMovimientos_ventas_facturas_dialogo_imputar_remitos2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Totaliza()
    End Sub

    Private Sub frmMovimientos_ventas_facturas_dialogo_imputar_remitos_agregar_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F12 Then
            cmdAceptar_Click(sender, e)
        End If
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        cancelado = True
        Me.Hide()
    End Sub

    Private Sub MarcarTodosToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        For Each Item As ListViewItem In lv.Items
            Item.Checked = True
        Next
        Totaliza()
    End Sub

    Private Sub SeleccionarNingunoToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        For Each Item As ListViewItem In lv.Items
            Item.Checked = False
        Next
        Totaliza()
    End Sub

    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        ' Only the first selected row is used; checkbox states play no part here.
        If lv.SelectedItems.Count = 0 Then
            oMessageBox.MostrarError("Seleccione un registro.", "Imputar renglón de remito en Rectificar imputaciones de remitos.", "", Nothing)
            Exit Sub
        End If

        Dim Item As ListViewItem
        Item = lv.SelectedItems(0)

        ' Columns 1, 2 and 7 must parse as Byte, Integer and Short, or Parse throws before the
        ' form hides.
        NUMERO_LOCAL_REMITO = Byte.Parse(Item.SubItems(1).Text)
        REGISTRO_REMITO = Integer.Parse(Item.SubItems(2).Text)
        RENGLON_REMITO = Short.Parse(Item.SubItems(7).Text)

        cancelado = False
        ' Hiding instead of closing keeps the fields readable by the caller.
        Me.Hide()
    End Sub

    Private Sub Totaliza()
        ' Shows the total row count, not the checked count.
        CountToolStripStatusLabel2.Text = lv.Items.Count.ToString
    End Sub

End Class
