' A seller-picking dialog that fills the list view lv on load with the sellers of the current
' REGISTRO_CUIT, sorted by name and filtered by the active and inactive flags, and preselects the
' row whose number equals NUMERO_VENDEDOR. A click, Enter or F12 stores the chosen number in
' NUMERO_VENDEDOR, clears CANCELADO and hides the form, while Escape or the cancel button sets
' CANCELADO and hides it. Callers set the public fields before showing the form and read them
' afterwards, because the form is hidden rather than closed.
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmBuscar_tabla_vendedores
    Public CANCELADO As Boolean = True
    Public PARAMETRO_ACTIVO As Boolean = True
    Public PARAMETRO_INACTIVO As Boolean = False
    Public NUMERO_VENDEDOR As Integer
    Private Sub frmBuscarVendedores_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call PoblarLista()
    End Sub

    Sub PoblarLista()
        lv.Items.Clear()

        ' The flags are inlined as 1 or 0, so with the defaults the clause reads "ACTIVO = 1 AND 1
        ' = 1 OR ACTIVO = 0 AND 1 = 0" and only active rows match; if both flags are False, no
        ' rows come back.
        Dim sSql As String = "SELECT * 
                           FROM TABLA_VENDEDORES 
                           WHERE 
                           REGISTRO_CUIT = @REGISTRO_CUIT AND (
                           ACTIVO = 1 AND 1 = " & IIf(PARAMETRO_ACTIVO = True, 1, 0).ToString() & " OR 
                           ACTIVO = 0 AND 1 = " & IIf(PARAMETRO_INACTIVO = True, 1, 0).ToString() & ") ORDER BY NOMBRE"

        Using DA As New SqlClient.SqlDataAdapter(sSql, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            DA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
            Dim DT As New DataTable
            DA.Fill(DT)
            Dim lvi As ListViewItem
            Dim i As Integer

            For i = 0 To DT.Rows.Count - 1
                ' Column 0 gets empty text; the seller number lives in subitem 1, which lv_Click
                ' reads back.
                lvi = lv.Items.Add("", 0)
                lvi.SubItems.Add(DT.Rows(i).Item("numero").ToString)
                lvi.SubItems.Add(DT.Rows(i).Item("nombre").ToString)

                ' Every matching row is selected and scrolled into view, so a caller can reopen
                ' the list positioned on the previous choice.
                If NUMERO_VENDEDOR = CInt(DT.Rows(i)("numero")) Then
                    lvi.Selected = True
                    lvi.Focused = True
                    lvi.EnsureVisible()
                End If
            Next i
        End Using

        ' When no row matched NUMERO_VENDEDOR, the first row is selected so that Enter or F12 has
        ' a target.
        If lv.Items.Count > 0 And lv.SelectedItems.Count = 0 Then
            lv.Items(0).Selected = True
        End If
    End Sub

    Private Sub frmBuscarVendedores_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F12 Then
            ' F12 on the form goes through the same path as a click, including the error shown
            ' when nothing is selected.
            Call lv_Click(sender, e)
        ElseIf e.KeyCode = Keys.Escape Then
            CANCELADO = True
            Me.Hide()
        End If
    End Sub

    Private Sub lv_Click(sender As Object, e As EventArgs) Handles lv.Click
        If lv.SelectedItems.Count = 0 Then
            oMessageBox.MostrarError("Seleccione una opción.", "Tipo de registro de venta.", "", Nothing)
            Exit Sub
        End If
        ' The number is parsed as Short from the second column.
        NUMERO_VENDEDOR = Short.Parse(Me.lv.SelectedItems(0).SubItems(1).Text)
        CANCELADO = False
        Me.Hide()
    End Sub

    Private Sub lv_KeyDown(sender As Object, e As KeyEventArgs) Handles lv.KeyDown
        ' Requiring a selection here keeps Enter and F12 in the list from raising the selection
        ' error.
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F12) AndAlso lv.SelectedItems.Count > 0 Then
            Call lv_Click(sender, e)
        End If
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

    Private Sub chkActivos_CheckedChanged(sender As Object, e As EventArgs)
        Call PoblarLista()
    End Sub

    Private Sub chkNoactivos_CheckedChanged(sender As Object, e As EventArgs)
        Call PoblarLista()
    End Sub
End Class
