' Dialog that lists the rows of TIPOS_ACTIVIDAD and lets the user pick one. The caller sets
' PARAMETRO_TIPO_ACTIVIDAD before showing it, and Load highlights the matching row. Click, Enter
' or F12 writes the chosen type back into that same field and clears CANCELADO; Escape or Cancel
' leave CANCELADO True. The form is hidden rather than closed, so the caller can still read both
' fields after ShowDialog returns.
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmBuscar_tipo_actividad

    ''' <summary>
    ''' Starts True, so any way of leaving other than a confirmed selection counts as cancelled.
    ''' </summary>
    Public CANCELADO As Boolean = True
    Public PARAMETRO_TIPO_ACTIVIDAD As mTiposGeneral.TiposActividadENUM

    Private Sub frmBuscar_listas_precios_Load(sender As Object, e As EventArgs) Handles Me.Load
        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Using da As New SqlClient.SqlDataAdapter("SELECT * FROM TIPOS_ACTIVIDAD ORDER BY TIPO", cn)
                Dim dt As New DataTable
                da.Fill(dt)
                For i = 0 To dt.Rows.Count - 1
                    Dim item As ListViewItem
                    ' The first column is left blank, so the type code sits in SubItems(1) and the
                    ' description in SubItems(2); the handlers below read SubItems(1).
                    item = lv.Items.Add("")
                    item.SubItems.Add(dt.Rows(i)("tipo").ToString)
                    item.SubItems.Add(dt.Rows(i)("descripcion").ToString)

                    ' Preselects the row whose code equals the incoming parameter; if none
                    ' matches, the block after the loop falls back to the first row.
                    If CInt(dt.Rows(i)("tipo")) = PARAMETRO_TIPO_ACTIVIDAD Then
                        item.Selected = True
                        item.Focused = True
                        item.EnsureVisible()
                    End If
                Next
            End Using
        End Using

        If lv.Items.Count > 0 And lv.SelectedItems.Count = 0 Then
            lv.Items(0).Selected = True
            lv.Items(0).EnsureVisible()
        End If
    End Sub

    Private Sub frmBuscar_listas_precios_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F12 Then
            ' Unlike lv_KeyDown, this path shows the "select an option" error when nothing is
            ' selected.
            lv_Click(sender, e)
        ElseIf e.KeyCode = Keys.Escape Then
            CANCELADO = True
            Me.Hide()
        End If
    End Sub

    Private Sub lv_Click(sender As Object, e As EventArgs) Handles lv.Click
        If lv.SelectedItems.Count = 0 Then
            oMessageBox.MostrarError("Seleccione una opción.", TITULO_MENSAJE_SISTEMA & "Tipo de registro de venta.")
        Else
            ' Converts the code text back to the enum, e.g. a row showing "3" yields the enum
            ' member with value 3.
            PARAMETRO_TIPO_ACTIVIDAD = lv.SelectedItems(0).SubItems(1).Text
            CANCELADO = False
            Me.Hide()
        End If
    End Sub
    Private Sub lv_KeyDown(sender As Object, e As KeyEventArgs) Handles lv.KeyDown
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.F12 Then
            If lv.SelectedItems.Count > 0 Then
                lv_Click(sender, e)
            End If
        End If
    End Sub
    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

    Private Sub lv_ItemSelectionChanged(sender As Object, e As ListViewItemSelectionChangedEventArgs) Handles lv.ItemSelectionChanged
        If lv.SelectedItems.Count = 0 Then
            Exit Sub
        End If

        ' Reloads the comments box whenever the highlighted row changes.
        Dim tipo As mTiposGeneral.TiposActividadENUM = lv.SelectedItems(0).SubItems(1).Text
        txtComentarios.Text = oTIPOS_ACTIVIDAD.SELECT_COMENTARIOS(tipo)

    End Sub
End Class
