' Shows a lookup dialog listing the current CUIT's price lists that also have a consumer-final
' entry, and preselects the code passed in PARAMETRO_CODIGO_LISTA_PRECIOS. A pick writes the
' chosen code back into that same field and clears CANCELADO. Escape or the cancel button leaves
' CANCELADO True. The form hides itself instead of closing, so the caller sets the field, shows
' the form modally and then reads both fields.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmBuscar_listas_precios_consumidores_finales
    ''' <summary>
    ''' Starts True, so leaving the dialog without a pick counts as a cancel.
    ''' </summary>
    Public CANCELADO As Boolean = True
    Public PARAMETRO_CODIGO_LISTA_PRECIOS As Integer

    Private Sub frmBuscar_listas_precios_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim oTabla As New DataTable

        ' The EXISTS subquery keeps only lists that have a row with the same CUIT and code in
        ' TABLA_LISTAS_PRECIOS_CONSUMIDOR_FINAL.
        Using dp_listas_precios = New SqlDataAdapter("SELECT * FROM TABLA_LISTAS_PRECIOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND EXISTS (SELECT * FROM TABLA_LISTAS_PRECIOS_CONSUMIDOR_FINAL WHERE REGISTRO_CUIT = TABLA_LISTAS_PRECIOS.REGISTRO_CUIT AND CODIGO = TABLA_LISTAS_PRECIOS.CODIGO)", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            dp_listas_precios.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            dp_listas_precios.Fill(oTabla)

            Dim INDICE As Integer

            For INDICE = 0 To oTabla.Rows.Count - 1
                ' Column 0 stays blank and the code goes into subitem 1, which the preselection
                ' loop and lv_Click parse back.
                Dim oItem As ListViewItem = lv.Items.Add("")
                oItem.SubItems.Add(oTabla.Rows(INDICE)("codigo").ToString)
                oItem.SubItems.Add(oTabla.Rows(INDICE)("descripcion").ToString)
            Next
        End Using

        For Each oItem As ListViewItem In lv.Items
            ' With the default Integer.MinValue no row matches, so the fallback below selects the
            ' first row.
            If Integer.Parse(oItem.SubItems(1).Text) = PARAMETRO_CODIGO_LISTA_PRECIOS Then
                oItem.EnsureVisible()
                oItem.Selected = True
                oItem.Focused = True
            End If
        Next

        If lv.Items.Count > 0 And lv.SelectedItems.Count = 0 Then
            lv.Items(0).Selected = True
            lv.Items(0).EnsureVisible()
        End If
    End Sub

    Private Sub frmBuscar_listas_precios_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F12 Then
            lv_Click(sender, e)
            Return
        End If

        If e.KeyCode = Keys.Escape Then
            CANCELADO = True
            Hide()
        End If
    End Sub

    Private Sub lv_Click(sender As Object, e As EventArgs) Handles lv.Click
        If lv.SelectedItems.Count = 0 Then
            oMessageBox.MostrarError("Seleccione una opción.", "Tipo de registro de venta.", "", Nothing)
            Exit Sub
        End If

        ' This overwrites the input parameter, so the field now holds the result that the caller
        ' reads.
        PARAMETRO_CODIGO_LISTA_PRECIOS = Integer.Parse(lv.SelectedItems(0).SubItems(1).Text)
        CANCELADO = False
        Hide()
    End Sub

    Private Sub lv_KeyDown(sender As Object, e As KeyEventArgs) Handles lv.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F12 Then
            If lv.SelectedItems.Count > 0 Then
                lv_Click(sender, e)
            End If
        End If
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Hide()
    End Sub
End Class
