' Shows a picker of sales tax table rows for the current REGISTRO_CUIT, ordered by code, with code
' and description columns. The caller can set PARAMETRO_CODIGO before showing the form to
' preselect a row. Afterwards the caller reads CANCELADO and, when it is False, PARAMETRO_CODIGO.
' Every exit path hides the form instead of closing it, so these fields stay readable on the same
' instance.
Imports Fenix_Datos_GT.mDB
Imports Fenix_Mensajes_Pantalla.oMessageBox

Public Class frmBuscar_tabla_impuestos_ventas

    ''' <summary>
    ''' Starts True, so only a confirmed choice in lv_Click makes it False; Escape and the cancel
    ''' button set it back to True.
    ''' </summary>
    Public CANCELADO As Boolean = True
    Public PARAMETRO_CODIGO As Short

    Private Sub frmBuscar_listas_precios_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Using c As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            c.Open()

            Using q As New SqlClient.SqlDataAdapter("SELECT * 
                                         FROM TABLA_IMPUESTOS_VENTAS 
                                         WHERE 
                                         REGISTRO_CUIT = @REGISTRO_CUIT 
                                         ORDER BY CODIGO", c)
                q.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                Dim t As New DataTable
                q.Fill(t)
                For X As Integer = 0 To t.Rows.Count - 1
                    ' The first column is left empty, so the code lands in SubItems(1) and the
                    ' description in SubItems(2); the code is read back from index 1.
                    With Me.lv.Items.Add("")
                        .SubItems.Add(t.Rows(X).Item("codigo").ToString)
                        .SubItems.Add(t.Rows(X).Item("descripcion").ToString)
                    End With
                Next
            End Using
        End Using

        ' Selects each row whose code equals PARAMETRO_CODIGO, e.g. 3 matches the row showing "3";
        ' when no row matches, the block below selects the first row.
        For Each Arti As ListViewItem In Me.lv.Items
            If Short.Parse(Arti.SubItems(1).Text) = Me.PARAMETRO_CODIGO Then
                Arti.EnsureVisible()
                Arti.Selected = True
                Arti.Focused = True
            End If
        Next

        'selecciona el primero por defecto si no hubo seleccion previa
        If Me.lv.Items.Count > 0 And Me.lv.SelectedItems.Count = 0 Then
            Me.lv.Items(0).Selected = True
            Me.lv.Items(0).EnsureVisible()
        End If
    End Sub

    Private Sub frmBuscar_listas_precios_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.F12 Then
            Me.lv_Click(sender, e)
        ElseIf e.KeyCode = Keys.Escape Then
            Me.CANCELADO = True
            Me.Hide()
        End If
    End Sub

    Private Sub lv_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lv.Click
        If Me.lv.SelectedItems.Count = 0 Then
            Call MostrarError("Seleccione una opción.", "BUSCAR > IMPUESTOS DE VENTA", "", Nothing)
        Else
            ' Takes the first selected row's code and parses it back to Short.
            Me.PARAMETRO_CODIGO = Short.Parse(Me.lv.SelectedItems(0).SubItems(1).Text)
            Me.CANCELADO = False

            Me.Hide()
        End If
    End Sub

    Private Sub lv_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lv.KeyDown
        ' Only acts when a row is selected.
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F12) AndAlso Me.lv.SelectedItems.Count > 0 Then
            Me.lv_Click(sender, e)
        End If
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        Me.CANCELADO = True
        Me.Hide()
    End Sub
End Class
