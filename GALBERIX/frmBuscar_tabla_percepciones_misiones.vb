' Lets the user pick a row of TABLA_PERCEPCIONES_MISIONES for the current REGISTRO_CUIT from a
' list showing code and description. On load it fills the list and preselects the row whose code
' equals PARAMETRO_CODIGO, or the first row if none matches. A click, Enter or F12 writes the
' selected code back into PARAMETRO_CODIGO, clears CANCELADO and hides the form. Escape or the
' cancel button sets CANCELADO and hides it, so the caller reads both fields once ShowDialog
' returns.
Imports System.Data.SqlClient
Imports Fenix_Mensajes_Pantalla

Public Class frmBuscar_tabla_percepciones_misiones
    ''' <summary>
    ''' Starts True, so the form counts as cancelled unless lv_Click sets it to False.
    ''' </summary>
    Public CANCELADO As Boolean = True
    Public PARAMETRO_CODIGO As Short    'codigo es short pq es tabla
    Private Sub frmBuscar_listas_precios_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Using oConexion As New SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            oConexion.Open()
            Using odaAdaptador As New SqlDataAdapter("SELECT * 
                                         FROM TABLA_PERCEPCIONES_MISIONES 
                                         WHERE 
                                         REGISTRO_CUIT = @REGISTRO_CUIT", oConexion)
                odaAdaptador.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
                Dim oDt As New DataTable
                odaAdaptador.Fill(oDt)
                For i = 0 To oDt.Rows.Count - 1
                    ' The first column stays empty. Code and description go into subitems 1 and 2,
                    ' which the selection code reads by index.
                    Dim oItem As ListViewItem = lv.Items.Add("")
                    oItem.SubItems.Add(oDt.Rows(i).Item("CODIGO").ToString)
                    oItem.SubItems.Add(oDt.Rows(i).Item("DESCRIPCION").ToString)
                Next
            End Using
        End Using

        'posiciono en el item seleccionado
        For Each item As ListViewItem In lv.Items
            If Short.Parse(item.SubItems(1).Text) = PARAMETRO_CODIGO Then
                item.EnsureVisible()
                item.Selected = True
                item.Focused = True
            End If
        Next

        ' Falls back to the first row when no code matched, for example when PARAMETRO_CODIGO is 0
        ' and no row has code 0.
        If lv.Items.Count > 0 And lv.SelectedItems.Count = 0 Then
            lv.Items(0).Selected = True
            lv.Items(0).EnsureVisible()
        End If
    End Sub
    Private Sub frmBuscar_listas_precios_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F12 Then
            lv_Click(sender, e)
        ElseIf e.KeyCode = 27 Then
            CANCELADO = True
            Call Me.Hide()
        End If
    End Sub
    Private Sub lv_Click(sender As Object, e As EventArgs) Handles lv.Click
        If lv.SelectedItems.Count = 0 Then
            oMessageBox.MostrarError("Seleccione una opción.", "BUSCAR > PERCEPCIONES > MISIONES", "", Nothing)
            Exit Sub
        End If
        ' Hide rather than Close keeps the form alive, so the caller can still read
        ' PARAMETRO_CODIGO before disposing it.
        PARAMETRO_CODIGO = Short.Parse(lv.SelectedItems(0).SubItems(1).Text)
        CANCELADO = False
        Call Me.Hide()
    End Sub
    Private Sub lv_KeyDown(sender As Object, e As KeyEventArgs) Handles lv.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F12 Then
            ' Unlike a click, Enter or F12 with nothing selected does nothing instead of showing
            ' the error.
            If lv.SelectedItems.Count > 0 Then lv_Click(sender, e)
        End If
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Call Me.Hide()
    End Sub
End Class
