' Lists the delivery-control types for purchase invoices, read from the database, in the list view
' lv and preselects the one held in TIPO_CONTROL_ENTREGA. The caller must set
' ADMITE_TIPO_PREGUNTAR and TIPO_CONTROL_ENTREGA before the form loads. A click, Enter or F12
' writes the chosen type back and clears cancelado, while Escape or the cancel button leave
' cancelado True. A second class shows another search dialog modally and returns its selected
' record, or 0 when cancelled.
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmBuscar_tipo_control_entrega_factura_compra
    'INFO: PROPIEDADES DE ENTRADAS/ SALIDA
    Public cancelado As Boolean = True         'INFO: SALIDA  -> Indica si se selecciono algun registro
    Public ADMITE_TIPO_PREGUNTAR As Boolean  'INFO: PROPIEDAD RECIBIDA MODULO X
    Public TIPO_CONTROL_ENTREGA As mTiposGeneral.TiposControlEntregaFacturaCompraENUM  'INFO: ENTRADA/ SALIDA


    Private Sub frmMovimientos_ventas_facturas_dialogo_tipo_control_entrega_load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Using da As New SqlClient.SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_CONTROL_ENTREGA_FACTURA_COMPRA ORDER BY TIPO", cn)
                Dim dt As New DataTable
                da.Fill(dt)
                With dt
                    For i As Integer = 0 To .Rows.Count - 1
                        Dim ok As Boolean
                        ' Type 0 is listed only when ADMITE_TIPO_PREGUNTAR is True, and every
                        ' other type is always listed.
                        If ADMITE_TIPO_PREGUNTAR Then
                            ok = True
                        Else
                            If CByte(.Rows(i).Item("tipo")) <> 0 Then
                                ok = True
                            Else
                                ok = False
                            End If
                        End If

                        If ok Then
                            Dim itm As ListViewItem = Me.lv.Items.Add("", 0)
                            itm.SubItems.Add(.Rows(i).Item("tipo").ToString)
                            itm.SubItems.Add(.Rows(i).Item("descripcion").ToString)
                            ' If no row matches, for example because the incoming type is 0 while
                            ' type 0 is filtered out, the first item is selected further down.
                            If TIPO_CONTROL_ENTREGA = CByte(.Rows(i).Item("tipo")) Then
                                itm.Selected = True
                                itm.Focused = True
                                itm.EnsureVisible()
                            End If
                        End If
                    Next
                End With
            End Using
        End Using

        ' This keeps Enter and F12 working right after opening, and with an empty table nothing is
        ' selected, so a click shows the error message.
        If Me.lv.Items.Count > 0 And Me.lv.SelectedItems.Count = 0 Then
            Me.lv.Items(0).Selected = True
        End If
    End Sub

    Private Sub frmMovimientos_ventas_facturas_dialogo_tipo_control_entrega_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F12 Then
            ' F12 on the form goes through lv_Click, so with no selection it shows the error
            ' instead of closing.
            lv_Click(sender, e)
        ElseIf e.KeyCode = Keys.Escape Then
            Me.cancelado = True
            Me.Hide()
        End If
    End Sub

    Private Sub lv_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lv.Click
        If Me.lv.SelectedItems.Count = 0 Then
            oMessageBox.MostrarError("Seleccione una opción.", "Tipo de control de entrega de producto vendido.", "", Nothing)
        Else
            ' The type comes from subitem 1, because the first column holds empty text.
            Me.TIPO_CONTROL_ENTREGA = CByte(Integer.Parse(Me.lv.SelectedItems(0).SubItems(1).Text))
            Me.cancelado = False
            ' The form is hidden rather than closed, so the caller can still read
            ' TIPO_CONTROL_ENTREGA and cancelado.
            Me.Hide()
        End If
    End Sub

    Private Sub lv_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lv.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F12 Then
            If Me.lv.SelectedItems.Count > 0 Then lv_Click(sender, e)
        End If
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        Me.cancelado = True
        Me.Hide()
    End Sub

    Private Sub lv_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lv.SelectedIndexChanged
        ' Count is used as a Boolean, so any nonzero count loads the comments for the selected
        ' type.
        If Me.lv.SelectedItems.Count Then
            Me.txtComentarios.Text = oTIPOS_CONTROL_ENTREGA_FACTURA_COMPRA.SELECT_COMENTARIOS(CByte(Byte.Parse(Me.lv.SelectedItems(0).SubItems(1).Text)))
        End If
    End Sub
End Class


Public Class oBuscar_tesoreria_vale_credito
    Public Shared REGISTRO As Integer
    Public Shared Function Buscar() As Integer
        With frmBuscar_tesoreria_vale_credito
            .ShowDialog()
            ' REGISTRO is shared and keeps the last result until the next call, and a cancelled
            ' search sets it to 0.
            If Not .CANCELADO Then
                REGISTRO = .REGISTRO
            Else
                REGISTRO = 0
            End If
            ' The default form instance is disposed after its values are read, so the next call
            ' starts with a fresh form.
            .Dispose()
        End With

        Return REGISTRO
    End Function
End Class
