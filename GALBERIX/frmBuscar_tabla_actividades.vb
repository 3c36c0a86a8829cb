' Lets the user pick an activity code from TABLA_ACTIVIDADES rows filtered by REGISTRO_CUIT, shown
' in a modal list. oBuscar_tabla_actividades.Buscar puts a suggested code in
' PARAMETRO_CODIGO_ACTIVIDAD, shows the form, and reads back the code and the CANCELADO flag after
' the form hides itself. The accept, Escape and Cancel paths each set CANCELADO before Hide, so
' ShowDialog returns with a known outcome.
Imports System.Data.SqlClient

Imports Fenix_Datos_GT.mDB
Imports Fenix_Mensajes_Pantalla
Imports Fenix_Datos_GT.mTiposGeneral

Public Class frmBuscar_tabla_actividades

    ''' <summary>
    ''' Starts True, so a close that never sets it counts as a cancel.
    ''' </summary>
    Public CANCELADO As Boolean = True
    Public PARAMETRO_CODIGO_ACTIVIDAD As String

    Private Sub frmBuscar_listas_precios_Load(sender As System.Object, e As System.EventArgs) Handles MyClass.Load
        Using cn As New SqlConnection(CADENA_CONEXION_SQLSERVER())
            cn.Open()
            Using da As New SqlDataAdapter("SELECT * FROM TABLA_ACTIVIDADES WHERE REGISTRO_CUIT = @REGISTRO_CUIT ORDER BY CODIGO", cn)
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", CStr(REGISTRO_CUIT))
                Dim dt As New DataTable
                da.Fill(dt)
                For reg = 0 To dt.Rows.Count - 1
                    ' Column 0 stays empty. The code is subitem 1 and the description is subitem
                    ' 2, which lv_Click relies on.
                    Dim lvi As ListViewItem = lv.Items.Add("")
                    lvi.SubItems.Add(dt.Rows.Item(reg).Item("codigo").ToString)
                    lvi.SubItems.Add(dt.Rows.Item(reg).Item("descripcion").ToString)
                    ' Preselects the row matching the suggested code. For example, the suggestion
                    ' "5" highlights the row with code "5" and scrolls to it.
                    If dt.Rows.Item(reg).Item("codigo").ToString = PARAMETRO_CODIGO_ACTIVIDAD Then
                        lvi.Selected = True
                        lvi.Focused = True
                        lvi.EnsureVisible()
                    End If
                Next
            End Using
        End Using
        '--- si no hay seleccionado nada, posiciono al primero
        If lv.Items.Count > 0 And lv.SelectedItems.Count = 0 Then
            lv.Items.Item(0).Selected = True
            lv.Items.Item(0).EnsureVisible()
        End If
    End Sub

    Private Sub frmBuscar_listas_precios_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyClass.KeyDown
        If e.KeyCode = Keys.F12 Then
            ' F12 accepts the current selection.
            Call lv_Click(sender, e)
        ElseIf e.KeyCode = Keys.Escape Then
            CANCELADO = True
            Me.Hide()
        End If
    End Sub

    Private Sub lv_Click(sender As Object, e As System.EventArgs) Handles lv.Click
        If lv.SelectedItems.Count = 0 Then
            oMessageBox.MostrarError("Seleccione una opción.", "Tipo de registro de venta.", "", Nothing)
            Return
        End If
        ' Reads subitem 1, the code column, not the empty first column.
        PARAMETRO_CODIGO_ACTIVIDAD = lv.SelectedItems.Item(0).SubItems(1).Text
        CANCELADO = False
        Me.Hide()
    End Sub

    Private Sub lv_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles lv.KeyDown
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F12) Then
            ' Forwards only when a row is selected, so the keyboard never triggers lv_Click's
            ' empty-selection error.
            If lv.SelectedItems.Count > 0 Then
                Call lv_Click(sender, e)
            End If
        End If
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

End Class

Class oBuscar_tabla_actividades
    Public Shared CODIGO As String
    Public Shared Function Buscar(ByVal codigo_sugerido As String) As String
        ' Uses the form's default instance. Hide ends ShowDialog, and Dispose runs only after the
        ' values are read.
        With frmBuscar_tabla_actividades
            .PARAMETRO_CODIGO_ACTIVIDAD = codigo_sugerido
            .ShowDialog()
            If .CANCELADO = False Then
                CODIGO = .PARAMETRO_CODIGO_ACTIVIDAD
            Else
                ' Cancelling returns an empty string.
                CODIGO = ""
            End If
            .Dispose()
        End With
        ' Gives focus back to this process's window after the dialog.
        AppActivate(GLOBAL_CURRENT_PROCESS_ID)
        Return CODIGO
    End Function
End Class
