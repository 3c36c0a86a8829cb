' Shows a grid of sale items with prices and lets the user pick one with the Aceptar button, Enter
' in the grid, or F12. A pick stores the current row's code in codigo and clears Cancelado, and
' Cancelar sets Cancelado. Either way the form is hidden rather than closed, so the caller reads
' both fields after the modal call returns.
Imports Fenix_Datos_GT

Public Class frmBuscar_items_venta_con_precio2

   Inherits System.Windows.Forms.Form

    Public Cancelado As Boolean = False
    Public codigo As String
    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        If dg.CurrentRow Is Nothing Then Return
        Cancelado = False
        ' Hiding next ends the modal call, and codigo stays readable.
        codigo = dg.CurrentRow.Cells(dgcCodigo.Name).Value.ToString
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        Cancelado = True
        Me.Hide()
    End Sub

    Private Sub frmBuscarCuenta2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Counted once at load, so the grid must be filled before showing.
        Me.RegistrosToolStripStatusLabel.Text = "REGISTROS: " & Me.dg.Rows.Count.ToString

    End Sub

    Private Sub frmBuscar_items_venta_inscripto2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F12 Then
            cmdAceptar_Click(sender, e)
        End If

    End Sub

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Dim cellstyle As New DataGridViewCellStyle()
        cellstyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ' Both price columns share one right-aligned price format.
        cellstyle.Format = FORMATO_PRECIO()
        Me.dgcPrecio_con_iva.DefaultCellStyle = cellstyle
        Me.dgcPrecio_venta.DefaultCellStyle = cellstyle

    End Sub
    Private Sub dg_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dg.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                ' Suppressing the key keeps the grid from moving down a row before the current row
                ' is read.
                e.SuppressKeyPress = True
                cmdAceptar_Click(sender, e)
        End Select
    End Sub

End Class
