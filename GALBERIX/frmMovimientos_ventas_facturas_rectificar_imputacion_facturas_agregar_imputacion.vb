' Shows a list of invoice lines and lets the user pick one, starting with a row count. Accepting,
' by button or F12, parses the first selected row into the public fields, clears cancelado and
' hides the form. Cancelling sets cancelado and hides it. Hiding rather than closing keeps the
' instance and its fields readable afterwards.
Imports Fenix_Mensajes_Pantalla

Public Class frmMovimientos_ventas_facturas_rectificar_imputacion_facturas_agregar_imputacion

    Public NUMERO_LOCAL_FACTURA As Byte
    Public REGISTRO_FACTURA As Integer
    Public RENGLON_FACTURA As Int16
    ''' <summary>
    ''' Starts True, so the dialog counts as cancelled unless accept completes.
    ''' </summary>
    Public cancelado As Boolean = True

    Private Sub frmMovimientos_ventas_facturas_dialogo_imputar_facturas2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Totaliza()
    End Sub

    Private Sub frmMovimientos_ventas_facturas_dialogo_imputar_facturas_agregar_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F12 Then
            Me.cmdAceptar_Click(sender, e)
        End If
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        cancelado = True
        Me.Hide()
    End Sub

    Private Sub MarcarTodosToolStripButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        For Each i As ListViewItem In Me.lv.Items
            i.Checked = True
        Next
        Totaliza()
    End Sub

    Private Sub SeleccionarNingunoToolStripButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        For Each i As ListViewItem In Me.lv.Items
            i.Checked = False
        Next
        Totaliza()
    End Sub

    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        ' Row selection, not the checkboxes, decides which row is taken.
        If lv.SelectedItems.Count = 0 Then
            oMessageBox.MostrarError("Seleccione un registro.", "Imputar renglón de factura en Rectificar imputaciones de notas de crédito.", "", Nothing)
            Exit Sub
        End If

        With lv.SelectedItems.Item(0)
            ' Parse throws on non-numeric or out-of-range text, e.g. "300" for a Byte.
            NUMERO_LOCAL_FACTURA = Byte.Parse(.SubItems(1).Text)
            REGISTRO_FACTURA = Integer.Parse(.SubItems(2).Text)
            RENGLON_FACTURA = Int16.Parse(.SubItems(7).Text)
        End With

        ' Reached only after all three parses succeed.
        cancelado = False

        Me.Hide()
    End Sub

    Private Sub Totaliza()
        ' Counts all rows, so checking or unchecking never changes it.
        CountToolStripStatusLabel2.Text = Me.lv.Items.Count.ToString
    End Sub

End Class
