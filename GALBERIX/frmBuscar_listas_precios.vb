''' <summary>
''' A modal price-list picker. On load, the form fills `lv` with the code and description of every
''' price list for the current `REGISTRO_CUIT`, ordered by code. It then selects the row whose code
''' equals `PARAMETRO_CODIGO_LISTA_PRECIOS`, or the first row if none matches. Click, Enter or F12
''' stores the chosen code back in `PARAMETRO_CODIGO_LISTA_PRECIOS` and clears `CANCELADO`, while
''' Escape or `cmdCancelar` sets `CANCELADO`, and each of these hides the form.
''' `oBuscar_listas_precio.Buscar` shows the form as a dialog, reads those two fields, returns 0 on
''' cancel and disposes the form. `oBuscar_familia_items` does the same with
''' `frmBuscar_tabla_familia_items`.
''' </summary>
Public Class frmBuscar_listas_precios

    Public CANCELADO As Boolean = True
    Public PARAMETRO_CODIGO_LISTA_PRECIOS As Integer


    Private Sub frmBuscar_listas_precios_Load(sender As Object, e As EventArgs) Handles Me.Load

        Using sqlConnection As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            sqlConnection.Open()

            Using da As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter("SELECT * FROM TABLA_LISTAS_PRECIOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT ORDER BY CODIGO", sqlConnection)
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)

                Dim DatosTabla As New DataTable

                da.Fill(DatosTabla)

                For i As Integer = 0 To DatosTabla.Rows.Count - 1
                    ' The first column is left empty, so the code lands in `SubItems(1)` and the
                    ' description in `SubItems(2)`. The selection code below and `lv_Click` parse
                    ' `SubItems(1)` for the code.
                    With lv.Items.Add("")
                        .SubItems.Add(DatosTabla.Rows(i).Item("codigo").ToString)
                        .SubItems.Add(DatosTabla.Rows(i).Item("descripcion").ToString)
                    End With
                Next
            End Using
        End Using


        For Each lvi As ListViewItem In lv.Items
            ' Every matching row gets selected. With the `Buscar` default of `Integer.MinValue`, a
            ' match happens only if a stored code equals that value.
            If Integer.Parse(lvi.SubItems(1).Text) = Me.PARAMETRO_CODIGO_LISTA_PRECIOS Then
                lvi.EnsureVisible()
                lvi.Selected = True
                lvi.Focused = True
            End If
        Next
        ' This fallback selects row 0 only when no preselection happened. For an empty list it
        ' does nothing.
        If lv.Items.Count > 0 And lv.SelectedItems.Count = 0 Then
            lv.Items(0).Selected = True
            lv.Items(0).EnsureVisible()
        End If

    End Sub

    Private Sub frmBuscar_listas_precios_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F12 Then
            ' F12 goes through the same path as a click, so an error message appears when no row
            ' is selected.
            lv_Click(sender, e)
            Exit Sub
        End If
        If e.KeyCode = Keys.Escape Then
            Me.CANCELADO = True
            Me.Hide()
        End If

    End Sub

    Private Sub lv_Click(sender As Object, e As EventArgs) Handles lv.Click

        If lv.SelectedItems.Count = 0 Then
            oMessageBox.MostrarError("Seleccione una opción.", "Tipo de registro de venta.", "", Nothing)
            Exit Sub
        End If

        Me.PARAMETRO_CODIGO_LISTA_PRECIOS = Integer.Parse(lv.SelectedItems(0).SubItems(1).Text)
        Me.CANCELADO = False
        Me.Hide()

    End Sub

    Private Sub lv_KeyDown(sender As Object, e As KeyEventArgs) Handles lv.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F12 Then
            If lv.SelectedItems.Count > 0 Then
                lv_Click(sender, e)
            End If
        End If
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        Me.CANCELADO = True
        Me.Hide()
    End Sub
End Class

Friend Class oBuscar_listas_precio

    Public Shared CODIGO As Integer

    Public Shared Function Buscar(Optional _codigo_lista_precios As Integer = Integer.MinValue) As Integer

        ' This uses the Visual Basic default form instance. Disposing it below means the next call
        ' gets a fresh instance with `CANCELADO` back at True.
        Dim objeto As frmBuscar_listas_precios = frmBuscar_listas_precios
        objeto.PARAMETRO_CODIGO_LISTA_PRECIOS = _codigo_lista_precios
        objeto.ShowDialog()

        ' 0 is returned on cancel, so a real list code of 0 cannot be told apart from a cancel.
        If objeto.CANCELADO = False Then
            CODIGO = objeto.PARAMETRO_CODIGO_LISTA_PRECIOS
        Else
            CODIGO = 0
        End If

        objeto.Dispose()
        objeto = Nothing

        ' Focus is handed back to the process whose id is `GLOBAL_CURRENT_PROCESS_ID` after the
        ' dialog closes.
        AppActivate(GLOBAL_CURRENT_PROCESS_ID)

        Return CODIGO

    End Function

End Class

Friend Class oBuscar_familia_items

    Public Shared CODIGO As Integer

    Public Shared Function Buscar() As Integer

        ' The same pattern as `oBuscar_listas_precio.Buscar`, but no initial code is passed and
        ' the result is read from the form's `CODIGO` field.
        Dim objeto As frmBuscar_tabla_familia_items = frmBuscar_tabla_familia_items
        objeto.ShowDialog()

        If objeto.CANCELADO = False Then
            CODIGO = objeto.CODIGO
        Else
            CODIGO = 0
        End If

        objeto.Dispose()
        objeto = Nothing

        AppActivate(GLOBAL_CURRENT_PROCESS_ID)

        Return CODIGO

    End Function

End Class
