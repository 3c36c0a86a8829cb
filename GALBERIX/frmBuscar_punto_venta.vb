''' <summary>
''' Lists the points of sale for the current registration and returns the one the user picks.
''' PoblarLista fills the list, filtered by whether each point belongs to the local number or to
''' other locals. The caller sets NUMERO and the two Boolean flags before loading, then reads NUMERO
''' and CANCELADO once the form hides itself, since it never closes. Click, Enter or F12 accept a
''' row, while Escape or Cancel leave CANCELADO True.
''' </summary>
Public Class frmBuscar_punto_venta

    ''' <summary>
    ''' Starts True, so only an accepted selection clears it.
    ''' </summary>
    Public CANCELADO As Boolean = True
    Public PARAMETRO_MI_NUMERO_LOCAL As Boolean = True
    Public PARAMETRO_OTROS_NUMERO_LOCAL As Boolean = True
    Public NUMERO As Int16

    Private Sub frmBuscar_punto_venta_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        PoblarLista()

    End Sub

    Public Sub PoblarLista()

        lv.Items.Clear()

        Using oSQLConnection As New System.Data.SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            ' The flags are inserted as literal 1 or 0. With both True, every point of the
            ' registration appears; with only PARAMETRO_MI_NUMERO_LOCAL True, only rows whose
            ' NUMERO_LOCAL matches appear; with both False, none appear. DESCRIPCION pads the
            ' number to five digits, so 3 shows as "00003 - " followed by the observations.
            Dim sSQL As String = "SELECT " &
                                 "NUMERO, " &
                                 "RIGHT('00000' + LTRIM(STR(NUMERO)), 5) + ' - ' + OBSERVACIONES AS DESCRIPCION " &
                                 "FROM TABLA_PUNTOS_VENTA " &
                                 "WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND " &
                                 "(NUMERO_LOCAL = @NUMERO_LOCAL AND 1 = " & IIf(PARAMETRO_MI_NUMERO_LOCAL, "1", "0").ToString & " OR NUMERO_LOCAL <> @NUMERO_LOCAL AND 1 = " & IIf(PARAMETRO_OTROS_NUMERO_LOCAL, "1", "0").ToString & ") " &
                                 "ORDER BY NUMERO"

            Using oDataAdapter As New System.Data.SqlClient.SqlDataAdapter(sSQL, oSQLConnection)

                oDataAdapter.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
                oDataAdapter.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", Fenix_Datos_GT.mDB.P_NUMERO_LOCAL)

                Dim dt As New DataTable
                oDataAdapter.Fill(dt)
                For i As Integer = 0 To dt.Rows.Count - 1

                    ' Column 0 stays blank. Subitem 1 holds the raw number that lv_Click parses,
                    ' and subitem 2 holds the label.
                    Dim arrItem As ListViewItem = lv.Items.Add("", 0)
                    arrItem.SubItems.Add(dt.Rows(i)("NUMERO").ToString)
                    arrItem.SubItems.Add(dt.Rows(i)("DESCRIPCION").ToString)

                    ' Preselects the row whose number equals the NUMERO the caller set beforehand.
                    If Me.NUMERO = CType(dt.Rows(i)("NUMERO"), Short) Then

                        arrItem.Selected = True
                        arrItem.Focused = True
                        arrItem.EnsureVisible()

                    End If

                Next

            End Using

        End Using

        ' When no row matched NUMERO, the first row is selected so Enter can accept at once.
        If lv.Items.Count > 0 And lv.SelectedItems.Count = 0 Then

            lv.Items(0).Selected = True

        End If

    End Sub

    ''' <summary>
    ''' F12 at form level calls lv_Click, which shows an error if no row is selected.
    ''' </summary>
    Private Sub frmBuscarVendedores_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        If (e.KeyCode = Windows.Forms.Keys.F12) Then

            lv_Click(sender, e)
            Return

        End If

        If e.KeyCode = Windows.Forms.Keys.Escape Then

            Me.CANCELADO = True
            Me.Hide()

        End If

    End Sub

    Private Sub lv_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lv.Click

        If lv.SelectedItems.Count = 0 Then

            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("Seleccione una opción.", "Buscar punto de venta.", "", Nothing)
            Return

        End If

        ' Reads the unpadded number from subitem 1, not from the description.
        Me.NUMERO = Int16.Parse(lv.SelectedItems(0).SubItems(1).Text)
        Me.CANCELADO = False
        Me.Hide()

    End Sub

    Private Sub lv_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lv.KeyDown

        ' Unlike the form-level F12, this path ignores the key silently when nothing is selected.
        If e.KeyCode = Windows.Forms.Keys.Enter Or e.KeyCode = Windows.Forms.Keys.F12 Then

            If lv.SelectedItems.Count > 0 Then lv_Click(sender, e)

        End If

    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click

        Me.CANCELADO = True
        Me.Hide()

    End Sub

    ''' <summary>
    ''' Rebuilding the list reapplies the flags and reselects the row matching NUMERO.
    ''' </summary>
    Private Sub chkActivos_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        PoblarLista()

    End Sub

    Private Sub chkNoactivos_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        PoblarLista()

    End Sub

End Class
