''' <summary>
''' Modal picker for the delivery-control type of a purchase invoice. On load it reads every type
''' and description from TIPOS_CONTROL_ENTREGA_FACTURA_COMPRA into the list view and preselects the
''' caller's current type. The caller must set ADMITE_TIPO_PREGUNTAR and TIPO_CONTROL_ENTREGA before
''' showing the form. The form hides rather than closes, so afterwards the caller reads cancelado
''' and, when it is False, the chosen TIPO_CONTROL_ENTREGA. Changing the selection shows that type's
''' comments in txtComentarios.
''' </summary>
Public Class frmBuscar_tipo_factura
    ''' <summary>
    ''' Starts True so any exit without a confirmed choice reads as cancelled; only lv_Click sets it
    ''' to False.
    ''' </summary>
    Public cancelado As Boolean = True
    ''' <summary>
    ''' When False, rows whose tipo is zero are left out of the list, because CBool(CByte(0)) is
    ''' False; every nonzero tipo is always listed.
    ''' </summary>
    Public ADMITE_TIPO_PREGUNTAR As Boolean
    ''' <summary>
    ''' Serves as both input (the type to preselect on load) and output (the type confirmed in
    ''' lv_Click).
    ''' </summary>
    Public TIPO_CONTROL_ENTREGA As Fenix_Datos_GT.mTiposGeneral.TiposControlEntregaFacturaCompraENUM
    '
    Private Sub frmMovimientos_ventas_facturas_dialogo_tipo_control_entrega_load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '
        Using oConexion As New Data.SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            '
            oConexion.Open()
            '
            Using oComando As New Data.SqlClient.SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_CONTROL_ENTREGA_FACTURA_COMPRA ORDER BY TIPO", oConexion)
                '
                Dim oDatos As New Data.DataTable
                Dim oItem As ListViewItem
                '
                oComando.Fill(oDatos)
                '
                For f As Integer = 0 To oDatos.Rows.Count - 1
                    ' 
                    If (ADMITE_TIPO_PREGUNTAR) OrElse (CBool(CByte(oDatos.Rows(f).Item("tipo")))) Then
                        ' The first column holds only image 0, so SubItems(1) carries the tipo
                        ' text that lv_Click and lv_SelectedIndexChanged parse back into the enum.
                        oItem = lv.Items.Add("", 0)
                        oItem.SubItems.Add(oDatos.Rows(f).Item("tipo").ToString)
                        oItem.SubItems.Add(oDatos.Rows.Item(f).Item("descripcion").ToString)
                        ' Compares the enum's integer value with the row's byte, e.g.
                        ' TIPO_CONTROL_ENTREGA = 2 selects the row whose tipo is 2.
                        If CInt(TIPO_CONTROL_ENTREGA) = CByte(oDatos.Rows(f).Item("tipo")) Then
                            oItem.Selected = True
                            oItem.Focused = True
                            oItem.EnsureVisible()
                        End If
                    End If
                    '
                Next
                '
            End Using
            '
        End Using
        '
        If lv.Items.Count > 0 And lv.SelectedItems.Count = 0 Then
            ' Falls back to the first row when nothing matched, for instance when the preset type
            ' is zero but zero rows were filtered out.
            lv.Items(0).Selected = True
        End If
        '
    End Sub
    '

    Private Sub frmMovimientos_ventas_facturas_dialogo_tipo_control_entrega_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        '________________________________________________________________________________
        '
        ' Modificaciones [dd/mm/yyyy]
        ' - 28/09/2014
        '________________________________________________________________________________
        Select Case e.KeyCode
            Case Keys.F12
                ' Goes through lv_Click, so F12 with nothing selected shows the error rather than
                ' closing.
                lv_Click(sender, e)
            Case Keys.Escape
                cancelado = True
                Me.Hide()
        End Select
    End Sub
    '
    Private Sub lv_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lv.Click
        '__________________________________________________________________________________________
        '
        ' Modificaciones [dd/mm/yyyy]
        ' - 28/09/2014
        '________________________________________________________________________________________________________________
        If lv.SelectedItems.Count = 0 Then
            ' The dialog stays open and cancelado keeps its value, so the user must pick a row or
            ' cancel.
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("Seleccione una opción.", "Tipo de control de entrega de producto vendido.", "", Nothing)
            Exit Sub
        End If
        '
        TIPO_CONTROL_ENTREGA = CType(CByte(Integer.Parse(lv.SelectedItems(0).SubItems(1).Text)), Fenix_Datos_GT.mTiposGeneral.TiposControlEntregaFacturaCompraENUM)
        ' Set only after TIPO_CONTROL_ENTREGA holds the parsed choice, so a caller that sees False
        ' always has a valid type.
        cancelado = False
        Me.Hide()
    End Sub
    '
    '
    Private Sub lv_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lv.KeyDown
        '___________________________________________________________________________________
        '
        ' Modificaciones [dd/mm/yyyy]
        ' - 28/09/2014
        '__________________________________________________________________________________________________
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F12) AndAlso lv.SelectedItems.Count > 0 Then
            ' The selection check makes Enter and F12 do nothing on an empty selection, so the
            ' error message in lv_Click never appears from this path.
            lv_Click(sender, e)
        End If
    End Sub
    '
    '
    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        '____________________________________________________________________________________
        '
        ' Modificaciones [dd/mm/yyyy]
        ' - 28/09/2014
        '_______________________________________________________________________________________________________
        cancelado = True
        ' Leaves TIPO_CONTROL_ENTREGA at whatever value it held before, since only lv_Click writes
        ' it.
        Me.Hide()
    End Sub
    '
    Private Sub lv_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lv.SelectedIndexChanged
        '______________________________________________________________________________________
        '
        ' Modificaciones [dd/mm/yyyy]
        ' - 28/09/2014
        '_______________________________________________________________________________________________________
        If (lv.SelectedItems.Count = 0) Then
            '
            Exit Sub
            '
        End If
        '
        txtComentarios.Text = Fenix_Datos_GT.oTIPOS_CONTROL_ENTREGA_FACTURA_COMPRA.SELECT_COMENTARIOS(CType(Byte.Parse(lv.SelectedItems(0).SubItems(1).Text), Fenix_Datos_GT.mTiposGeneral.TiposControlEntregaFacturaCompraENUM))
        '
    End Sub
    '
End Class
