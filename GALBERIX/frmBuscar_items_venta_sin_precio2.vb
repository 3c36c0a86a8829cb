''' <summary>
''' Modal picker over a grid of sale items; the caller shows it, then reads Cancelado and the chosen
''' code as a String after it hides. Enter in the grid and F12 on the form both route to the same
''' accept handler. The buttons only hide the form, so it can be shown again with its grid intact.
''' Closing the window by hand marks the choice as cancelled.
''' </summary>
Public Class frmBuscar_items_venta_sin_precio2

    ''' <summary>
    ''' Starts False, so closing the window relies on the FormClosing handler to set it True.
    ''' </summary>
    Public Cancelado As Boolean = False
    Public codigo As String

    Public Sub New()
        ' Llamada necesaria para diseñador.
        InitializeComponent()

        Dim dgvCellStyle As New DataGridViewCellStyle
        dgvCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgvCellStyle.Format = Fenix_Datos_GT.mVariablesGlobales.FORMATO_PRECIO

    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click

        ' Checks the current row, not the selection, so a grid with a current cell but no selected
        ' row is still accepted.
        If dg.CurrentRow Is Nothing Then Exit Sub
        Me.Cancelado = False
        Me.codigo = dg.CurrentRow.Cells(dgcCodigo.Name).Value.ToString()
        Me.Hide()

    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click

        Me.Cancelado = True
        Me.Hide()

    End Sub

    Private Sub dg_KeyDown(sender As Object, e As KeyEventArgs) Handles dg.KeyDown

        If e.KeyCode = Keys.Return Then
            e.SuppressKeyPress = True
            cmdAceptar_Click(sender, e)
        End If

    End Sub

    Private Sub frmBuscar_items_venta_sin_precio2_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.F12 Then
            cmdAceptar_Click(sender, e)
        End If

    End Sub

    ''' <summary>
    ''' The buttons call Hide, which does not raise this event, so this handler only runs when the
    ''' form is actually closed. It marks the result cancelled only when the user closes it. Other
    ''' close reasons leave the flag as it was.
    ''' </summary>
    Private Sub frmBuscar_items_venta_sin_precio2_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        If e.CloseReason = CloseReason.UserClosing Then
            Me.Cancelado = True
        End If

    End Sub

    Private Sub frmBuscarCuenta2_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.RegistrosToolStripStatusLabel.Text = "REGISTROS: " & dg.Rows.Count.ToString

    End Sub
End Class
