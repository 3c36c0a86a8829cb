' A picker dialog that lists the invoice emission-form types from TIPOS_FORMA_EMISION_FACTURA and
' returns the chosen code. On load the list is filled, and the row whose code equals TIPO at that
' moment starts out selected. Clicking a row, or pressing Enter or F12, writes that row's code
' back into TIPO, clears CANCELADO and hides the form. Escape or the cancel button sets CANCELADO
' and hides the form instead, so the caller reads both fields once the form is hidden.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Mensajes_Pantalla


Public Class frmBuscar_tipo_forma_emision

    ''' <summary>
    ''' Starts True, so the result reads as cancelled unless a row is confirmed.
    ''' </summary>
    Public CANCELADO As Boolean = True
    Public TIPO As Fenix_Datos_GT.mTiposGeneral.TiposFormaEmisionFacturaENUM

    Private Sub frmBuscar_tipo_forma_emision_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        PoblarLista()


    End Sub

    Sub PoblarLista()

        lv.Items.Clear()


        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            ' STR pads numbers on the left, so LTRIM is needed. For example, code 3 with
            ' description X yields "3 - X".
            Dim SQL As String = "SELECT TIPO, LTRIM(STR(TIPO)) + ' - ' + DESCRIPCION AS DESCRIPCION FROM TIPOS_FORMA_EMISION_FACTURA ORDER BY TIPO"

            Using da As New SqlClient.SqlDataAdapter(SQL, cn)

                Dim dt As DataTable
                dt = New DataTable

                da.Fill(dt)

                For i As Integer = 0 To dt.Rows.Count - 1

                    ' The item's own text is empty. The code goes in SubItems(1) and the
                    ' description in SubItems(2), and lv_Click reads the code back from
                    ' SubItems(1).
                    Dim oItem As ListViewItem = lv.Items.Add("", 0)

                    oItem.SubItems.Add(dt.Rows.Item(i).Item("TIPO").ToString)
                    oItem.SubItems.Add(dt.Rows.Item(i).Item("DESCRIPCION").ToString)

                    If TIPO = CShort(dt.Rows.Item(i).Item("TIPO")) Then
                        oItem.Selected = True
                        oItem.Focused = True
                        oItem.EnsureVisible()

                    End If

                Next

            End Using

        End Using


        ' If no row matched TIPO, the first row is selected so that Enter and F12 still have a
        ' target.
        If lv.Items.Count > 0 And lv.SelectedItems.Count = 0 Then
            lv.Items(0).Selected = True
        End If

    End Sub

    Private Sub frmBuscar_tipo_forma_emision_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' F12 calls lv_Click without checking the selection first, so with no row selected it
        ' shows the error message rather than doing nothing.
        If e.KeyCode = Keys.F12 Then
            lv_Click(sender, e)
        ElseIf e.KeyCode = Keys.Escape Then
            CANCELADO = True
            Me.Hide()
        End If
    End Sub

    Private Sub lv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lv.Click

        If lv.SelectedItems.Count = 0 Then
            oMessageBox.MostrarError("Seleccione una opción.", "Buscar caja.")
            Exit Sub
        End If

        ' The conversion requires the code text to fit a Byte (0–255).
        TIPO = CByte(lv.SelectedItems(0).SubItems(1).Text)
        CANCELADO = False
        Me.Hide()

    End Sub

    Private Sub lv_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lv.KeyDown

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F12 Then
            If lv.SelectedItems.Count > 0 Then
                lv_Click(sender, e)
            End If
        End If

    End Sub


    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

    Private Sub chkActivos_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' PoblarLista clears lv before refilling it, so repeated calls do not duplicate rows.
        PoblarLista()

    End Sub

    Private Sub chkNoactivos_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        PoblarLista()

    End Sub

End Class
