' A row picker: the caller supplies bs and numero before showing the form, and the grid opens on
' the row whose NUMERO matches. Typing in txtDescripcion narrows bs by word filter. Accept or
' cancel only hides the form, so the caller can read numero and Cancelado afterwards.
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Mensajes_Pantalla

Public Class frmBuscar_numero_generico
    ''' <summary>
    ''' Stays False unless cmdCancelar is pressed, so it must be checked together with numero.
    ''' </summary>
    Public Cancelado As Boolean = False
    Public numero
    Public bs As BindingSource

    Private Sub frmBuscar_items_gasto_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        dg.DataSource = bs
        bs.Position = bs.Find("NUMERO", Me.numero)
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        If Me.dg.CurrentRow IsNot Nothing Then
            ' Overwrites numero only when a grid row is current; otherwise the form stays open and
            ' numero keeps its incoming value.
            numero = Me.dg.CurrentRow.Cells("dgcNumero").Value
            Me.Cancelado = False
            Me.Hide()
        End If
    End Sub

    Private Sub frmBuscar_items_venta_inscripto_vendedor_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If (e.KeyCode = Keys.F12) Then
            ' F12 reuses the accept handler, so the same current-row check applies.
            Me.cmdAceptar_Click(sender, e)
        ElseIf (e.KeyCode = Keys.F2) Then
            Me.txtDescripcion.Focus()
        End If
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        Me.Cancelado = True
        Me.Hide()
    End Sub

    Private Sub txtDescripcion_item_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtDescripcion.KeyPress
        KeyPressed(e, KeyPressedENUM.soloCadenaCaracteres)
    End Sub

    Private Sub dg_KeyDown(sender As Object, e As KeyEventArgs) Handles dg.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Me.dg.CurrentRow IsNot Nothing Then
                Me.cmdAceptar_Click(sender, e)
            End If
        End If
    End Sub

    Private Sub txtDescripcion_TextChanged(sender As Object, e As EventArgs) Handles txtDescripcion.TextChanged
        Me.Filtro()
    End Sub

    Private Sub Filtro()
        Dim str As String = ""
        If (Me.txtDescripcion.Text <> "") Then
            ' Each space-separated word must appear: "tornillo 8" gives DESCRIPCION LIKE
            ' '%tornillo%' AND DESCRIPCION LIKE '%8%'. Single quotes are doubled for filter
            ' syntax.
            str = "DESCRIPCION LIKE '%" + Me.txtDescripcion.Text.Replace("'", "''").Replace(" ", "%' AND DESCRIPCION LIKE '%") + "%'"
        End If
        Try
            ' An empty string removes the filter and shows every row.
            bs.Filter = str
        Catch ex As Exception
            oMessageBox.MostrarError(ex.Message, "BUSCAR > " + Me.Text, "La cadena de texto que introdujo contiene caracteres no válidos como ""-"".", Nothing)
        End Try
    End Sub

    Private Sub txtCodigo_KeyPress(sender As Object, e As KeyPressEventArgs)
        KeyPressed(e, KeyPressedENUM.soloCadenaCaracteres)
    End Sub

    Private Sub txtCodigo_TextChanged(sender As Object, e As EventArgs)
        Me.Filtro()
    End Sub
End Class
