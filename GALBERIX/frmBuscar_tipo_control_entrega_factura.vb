' Shows a dialog that loads delivery control types from TIPOS_CONTROL_ENTREGA_FACTURA into a list
' view, preselects the one held in TIPO_CONTROL_ENTREGA and shows comments for whichever row is
' selected. The caller sets ADMITE_TIPO_PREGUNTAR and TIPO_CONTROL_ENTREGA before showing the
' form, then reads cancelado and TIPO_CONTROL_ENTREGA afterwards. Every exit path hides the form
' rather than closing it, so the caller can still read these fields.
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla
Imports System.Data.SqlClient

Public Class frmBuscar_tipo_control_entrega_factura

    ''' <summary>
    ''' Starts True, and only lv_Click sets it False, so leaving the dialog any other way counts as
    ''' cancelled.
    ''' </summary>
    Public cancelado As Boolean = True
    ''' <summary>
    ''' When False, the row whose tipo is 0 is left out of the list.
    ''' </summary>
    Public ADMITE_TIPO_PREGUNTAR As Boolean
    ''' <summary>
    ''' Serves as both input, choosing the row to preselect on load, and output, holding the type
    ''' confirmed in lv_Click.
    ''' </summary>
    Public TIPO_CONTROL_ENTREGA As mTiposGeneral.TiposControlEntregaFacturaVentaENUM


    Private Sub frmMovimientos_ventas_facturas_dialogo_tipo_control_entrega_load(ByVal sender As System.Object,
                                                                                 ByVal e As System.EventArgs) _
        Handles MyBase.Load

        Using sqlConn_MOVIMIENTOS As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            sqlConn_MOVIMIENTOS.Open()

            Using sdp As New SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_CONTROL_ENTREGA_FACTURA ORDER BY TIPO",
                                            sqlConn_MOVIMIENTOS)
                Dim dt As New DataTable()

                sdp.Fill(dt)

                With dt
                    For i As Integer = 0 To .Rows.Count - 1


                        Dim admiteTipo As Boolean

                        ' With ADMITE_TIPO_PREGUNTAR False, a row with tipo 0 gets admiteTipo
                        ' False and is skipped, while a row with tipo 3 is added.
                        If ADMITE_TIPO_PREGUNTAR = True Then

                            admiteTipo = True

                        Else

                            If CByte(.Rows(i)("tipo")) <> 0 Then

                                admiteTipo = True

                            Else

                                admiteTipo = False

                            End If

                        End If

                        If admiteTipo Then

                            Dim it As ListViewItem = lv.Items.Add("", 0)

                            With it
                                ' The item's own text is the empty first column, so tipo lands in
                                ' SubItems(1); lv_Click and lv_SelectedIndexChanged read it back
                                ' from that index.
                                .SubItems.Add(dt.Rows(i)("tipo").ToString())
                                .SubItems.Add(dt.Rows(i)("descripcion").ToString())

                                If TIPO_CONTROL_ENTREGA = CByte(dt.Rows(i)("tipo")) Then
                                    .Selected = True
                                    .Focused = True
                                    .EnsureVisible()
                                End If
                            End With

                        End If

                    Next

                End With

            End Using
        End Using

        ' If no row matched the incoming type, the first row is selected so that confirming still
        ' has a choice.
        If lv.Items.Count > 0 And lv.SelectedItems.Count = 0 Then

            lv.Items(0).Selected = True

        End If

    End Sub

    Private Sub frmMovimientos_ventas_facturas_dialogo_tipo_control_entrega_KeyDown(
        sender As System.Object,
        e As System.Windows.Forms.KeyEventArgs) _
        Handles Me.KeyDown

        If e.KeyCode = Keys.F12 Then

            ' Goes through lv_Click, which shows an error if nothing is selected.
            lv_Click(sender, e)

        ElseIf e.KeyCode = Keys.Escape Then

            cancelado = True

            Me.Hide()

        End If

    End Sub

    Private Sub lv_Click(
        ByVal sender As System.Object,
        ByVal e As System.EventArgs) _
        Handles lv.Click

        If lv.SelectedItems.Count = 0 Then
            oMessageBox.MostrarError("Seleccione una opción.", "Tipo de control de entrega de producto vendido.", "", Nothing)
            Exit Sub
        Else
            TIPO_CONTROL_ENTREGA = CType(CByte(Integer.Parse(lv.SelectedItems(0).SubItems(1).Text)),
                                         mTiposGeneral.TiposControlEntregaFacturaVentaENUM)
        End If

        cancelado = False

        Me.Hide()

    End Sub

    Private Sub lv_KeyDown(
            ByVal sender As System.Object,
            ByVal e As System.Windows.Forms.KeyEventArgs) _
        Handles lv.KeyDown

        If e.KeyCode = Keys.Enter Or (e.KeyCode = Keys.F12) Then
            ' Unlike F12 on the form, this checks the selection first, so no error message is
            ' shown.
            If lv.SelectedItems.Count > 0 Then
                lv_Click(sender, e)
            End If
        End If

    End Sub


    Private Sub cmdCancelar_Click(
        ByVal sender As System.Object,
        ByVal e As System.EventArgs) _
        Handles cmdCancelar.Click

        cancelado = True
        Me.Hide()

    End Sub

    Private Sub lv_SelectedIndexChanged(
        ByVal sender As Object,
        ByVal e As System.EventArgs) _
        Handles lv.SelectedIndexChanged

        ' Clearing the selection also raises this event; returning here leaves the previous
        ' comments on screen.
        If lv.SelectedItems.Count = 0 Then
            Exit Sub
        End If

        txtComentarios.Text =
            oTIPOS_CONTROL_ENTREGA_FACTURA.SELECT_COMENTARIOS(
                CType(CByte(Integer.Parse(lv.SelectedItems(0).SubItems(1).Text)),
                      mTiposGeneral.TiposControlEntregaFacturaVentaENUM))

    End Sub


End Class
