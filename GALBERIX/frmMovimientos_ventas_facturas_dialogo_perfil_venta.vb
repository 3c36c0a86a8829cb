' Shows a picker listing the sales profiles for the current REGISTRO_CUIT and hands the chosen
' profile back through its public fields. Before showing the form, the caller sets
' REGISTRO_PERFIL_VENTA so the matching row is preselected when it loads. A click, Enter or F12
' stores the selected row's REGISTRO and clears CANCELADO, while Escape or Cancel leave CANCELADO
' True. The form hides instead of closing, so the caller can read both fields afterwards.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmMovimientos_ventas_facturas_dialogo_perfil_venta

    ''' <summary>
    ''' Starts True so that every exit except a completed selection reports cancellation.
    ''' </summary>
    Public CANCELADO As Boolean = True

    ''' <summary>
    ''' Serves as both input and output: it preselects the matching row on load and receives the
    ''' chosen REGISTRO on selection.
    ''' </summary>
    Public REGISTRO_PERFIL_VENTA As Integer

    Private Sub frmMovimientos_ventas_facturas_dialogo_perfil_venta_load(sender As Object, e As EventArgs) Handles MyBase.Load

        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()

            Using da As New SqlDataAdapter("SELECT REGISTRO, DESCRIPCION FROM TABLA_PERFILES_VENTAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT ORDER BY REGISTRO", cn)

                da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)

                Dim dt As New DataTable

                da.Fill(dt)

                Dim f As ListViewItem

                For i As Int32 = 0 To dt.Rows.Count - 1

                    ' The first column holds empty text with image index 0, and REGISTRO goes into
                    ' subitem 1, which lv_Click later parses back.
                    f = lv.Items.Add("", 0)
                    f.SubItems.Add(dt.Rows(i).Item("registro").ToString)
                    f.SubItems.Add(dt.Rows(i).Item("descripcion").ToString)

                    If REGISTRO_PERFIL_VENTA = CInt(dt.Rows(i).Item("registro")) Then
                        f.Selected = True
                        f.Focused = True
                        f.EnsureVisible()
                    End If
                Next
            End Using
        End Using

    End Sub

    Private Sub frmMovimientos_ventas_facturas_dialogo_tipo_control_entrega_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.F12 Then
            ' Calls lv_Click without checking for a selection, so pressing F12 with nothing
            ' selected shows the error message.
            lv_Click(sender, e)
        End If

        If e.KeyCode = Keys.Escape Then
            CANCELADO = True
            Hide()
        End If

    End Sub

    Private Sub lv_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lv.Click

        If lv.SelectedItems.Count = 0 Then
            oMessageBox.MostrarError("Seleccione un perfil de venta.", "Lista para seleccionar perfil de venta.", "", Nothing)
            Exit Sub
        End If

        ' Subitem 1 holds the REGISTRO text written during load, so it parses back to the same
        ' integer.
        REGISTRO_PERFIL_VENTA = Integer.Parse(lv.SelectedItems(0).SubItems(1).Text)

        CANCELADO = False
        Hide()

    End Sub

    Private Sub lv_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles lv.KeyDown
        ' Runs only when a row is selected, so pressing a key here never shows the empty-selection
        ' error.
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F12) AndAlso lv.SelectedItems.Count > 0 Then lv_Click(sender, e)
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCancelar.Click

        CANCELADO = True
        Hide()

    End Sub

End Class
