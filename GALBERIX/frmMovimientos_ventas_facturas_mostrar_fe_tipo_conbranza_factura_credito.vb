' Shows credit-invoice collection types read from the database as a pick list, preselecting the
' row that matches TIPO_COBRANZA_FACTURA_CREDITO. Confirming a row writes its type back into that
' field and sets cancelado to False. Escape or the cancel button set cancelado to True. The form
' hides instead of closing, so the caller can set the field before showing it and read both fields
' afterwards.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral

Imports Fenix_Mensajes_Pantalla.oMessageBox

Public Class frmMovimientos_ventas_facturas_mostrar_fe_tipo_conbranza_factura_credito
    Public cancelado As Boolean = True
    Public TIPO_COBRANZA_FACTURA_CREDITO As TiposCobranzaFacturaCreditoENUM

    Private Sub frmMovimientos_ventas_facturas_mostrar_fe_tipo_conbranza_factura_credito_load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' LISTA
        Using oconexion As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            oconexion.Open()
            Using da As New SqlClient.SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_COBRANZA_FACTURA_CREDITO ORDER BY TIPO", oconexion)
                Dim dt As New DataTable
                da.Fill(dt)
                With dt
                    For i As Integer = 0 To dt.Rows.Count - 1
                        ' The item text stays empty, so TIPO lands in SubItems(1), which lv_Click
                        ' reads back.
                        Dim oItem As ListViewItem = lv.Items.Add("", 0)
                        oItem.SubItems.Add(dt.Rows(i).Item("TIPO").ToString)
                        oItem.SubItems.Add(dt.Rows(i).Item("DESCRIPCION").ToString)

                        ' TIPO is converted to Byte to compare with the enum; if the field holds
                        ' 2, the row with TIPO 2 is selected, focused and scrolled into view.
                        If TIPO_COBRANZA_FACTURA_CREDITO = CByte(dt.Rows(i).Item("TIPO")) Then
                            oItem.Selected = True
                            oItem.Focused = True
                            oItem.EnsureVisible()
                        End If
                    Next
                End With
            End Using
        End Using

        ' When no row matched the stored type, the first row is selected so Enter or F12 can
        ' confirm at once.
        If lv.Items.Count > 0 And lv.SelectedItems.Count = 0 Then
            lv.Items(0).Selected = True
        End If
    End Sub

    Private Sub frmMovimientos_ventas_facturas_dialogo_tipo_control_entrega_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F12 Then
            ' F12 confirms through the click path, which shows an error when nothing is selected.
            lv_Click(sender, e)
        ElseIf e.KeyCode = Keys.Escape Then
            cancelado = True
            Me.Hide()
        End If
    End Sub

    Private Sub lv_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lv.Click
        If lv.SelectedItems.Count = 0 Then
            MostrarError("Seleccione una opción.", "Tipo de control de entrega de producto vendido.", "", Nothing)
        Else
            ' Parses the TIPO text from the list and narrows it to Byte for the enum field.
            TIPO_COBRANZA_FACTURA_CREDITO = CByte(Integer.Parse(lv.SelectedItems.Item(0).SubItems(1).Text))
            cancelado = False
            Me.Hide()
        End If
    End Sub

    Private Sub lv_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lv.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F12 Then
            ' Within the list, Enter or F12 confirms only with a selection, so no error message
            ' appears.
            If lv.SelectedItems.Count > 0 Then
                lv_Click(sender, e)
            End If
        End If
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        cancelado = True
        Me.Hide()
    End Sub
End Class
