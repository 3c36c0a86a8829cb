' Shows the rows of TIPOS_ESTADO_FACTURA_CREDITO in a list and returns the user's choice through
' two public fields. Before showing the form, the caller sets
' PARAMETRO_TIPO_ESTADO_FACTURA_CREDITO so that Load can preselect the matching row. After the
' form hides, CANCELADO False means the field holds the chosen type. Click, Enter and F12 all go
' through lv_Click, while Escape and Cancelar only hide the form.
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmBuscar_tipo_estado_factura_credito

    ''' <summary>
    ''' Starts True, so hiding the form without a valid pick reads as cancelled.
    ''' </summary>
    Public CANCELADO As Boolean = True
    Public PARAMETRO_TIPO_ESTADO_FACTURA_CREDITO As mTiposGeneral.TiposEstadoFacturasCreditoENUM

    Private Sub frmBuscar_listas_precios_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Using cn As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Using da As New SqlDataAdapter("SELECT * FROM TIPOS_ESTADO_FACTURA_CREDITO ORDER BY TIPO", cn)
                Dim dt As New DataTable
                da.Fill(dt)
                For i As Integer = 0 To dt.Rows.Count - 1
                    ' The first column stays empty, so subitem 1 holds the tipo code that lv_Click
                    ' parses back.
                    Dim itmY As ListViewItem = lv.Items.Add("")
                    itmY.SubItems.Add(dt.Rows(i)("tipo").ToString)
                    itmY.SubItems.Add(dt.Rows(i)("descripcion").ToString)
                    ' For example, passing value 2 selects, focuses and scrolls to the row whose
                    ' tipo is 2.
                    If CInt(dt.Rows(i)("tipo")) = PARAMETRO_TIPO_ESTADO_FACTURA_CREDITO Then
                        itmY.Selected = True
                        itmY.Focused = True
                        itmY.EnsureVisible()
                    End If
                Next
            End Using
        End Using

        ' If no row matched, the first row is selected so that Enter and F12 still have a target.
        If lv.Items.Count > 0 And lv.SelectedItems.Count = 0 Then
            lv.Items(0).Selected = True
            lv.Items(0).EnsureVisible()
        End If

    End Sub

    Private Sub frmBuscar_listas_precios_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' F12 here does not check the selection first, so with nothing selected lv_Click shows the
        ' error message.
        If e.KeyCode = Keys.F12 Then
            lv_Click(sender, e)
        ElseIf e.KeyCode = Keys.Escape Then
            CANCELADO = True
            Me.Hide()
        End If
    End Sub

    Private Sub lv_Click(sender As Object, e As EventArgs) Handles lv.Click
        If lv.SelectedItems.Count = 0 Then
            Call oMessageBox.MostrarError("Seleccione una opción.", "Tipo de registro de venta.", "", Nothing)
            Exit Sub
        Else
            ' The enum is rebuilt from the tipo text in subitem 1 of the first selected item.
            PARAMETRO_TIPO_ESTADO_FACTURA_CREDITO = CType(CInt(lv.SelectedItems.Item(0).SubItems(1).Text), mTiposGeneral.TiposEstadoFacturasCreditoENUM)
        End If
        CANCELADO = False
        Me.Hide()
    End Sub

    Private Sub lv_ItemActivate(sender As Object, e As EventArgs) Handles lv.ItemActivate

    End Sub


    Private Sub lv_KeyDown(sender As Object, e As KeyEventArgs) Handles lv.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F12 Then
            ' This check skips the call when nothing is selected, so no error message appears.
            If lv.SelectedItems.Count > 0 Then
                lv_Click(sender, e)
            End If
        End If
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

End Class
