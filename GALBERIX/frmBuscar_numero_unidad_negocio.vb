''' <summary>
''' Shows a modal picker listing the business units in TABLA_UNIDADES_NEGOCIO for the current
''' REGISTRO_CUIT and hands back the chosen unit number. The caller puts a number in NUMERO before
''' showing the form so that row starts out selected. A click, Enter or F12 stores the selected
''' number and clears CANCELADO. Escape or Cancel sets CANCELADO and hides the form.
''' oBuscar_numero_unidad_negocio.Buscar seeds the form, shows it modally, reads the result,
''' disposes the form and reactivates the process window.
''' </summary>
Public Class frmBuscar_numero_unidad_negocio

    ''' <summary>
    ''' Starts True, so hiding the form without an explicit pick reads as a cancellation.
    ''' </summary>
    Public CANCELADO As Boolean = True
    Public NUMERO As Byte

    Private Sub frmBuscarVendedores_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        PoblarLista()
    End Sub

    Public Sub PoblarLista()

        Dim dt As New DataTable
        Dim sSQL As String

        lv.Items.Clear()

        Using oConn As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            sSQL = "SELECT " & _
                       "NUMERO, " & _
                       "LTRIM(STR(NUMERO)) + ' - ' + DESCRIPCION AS DESCRIPCION " & _
                   "FROM TABLA_UNIDADES_NEGOCIO " & _
                   "WHERE REGISTRO_CUIT = @REGISTRO_CUIT " & _
                   "ORDER BY NUMERO"

            Using oDataAdapter As New SqlClient.SqlDataAdapter(sSQL, oConn)

                oDataAdapter.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)

                oDataAdapter.Fill(dt)

                Dim o As ListViewItem
                Dim i As Integer = 0

                Do While i <= dt.Rows.Count - 1

                    ' The item's main text is empty, so SubItems(1) holds NUMERO and SubItems(2)
                    ' holds the label.
                    o = lv.Items.Add("", 0)

                    o.SubItems.Add(dt.Rows(i)("NUMERO").ToString)
                    o.SubItems.Add(dt.Rows(i)("DESCRIPCION").ToString)

                    ' Preselects the row whose number matches the seed. With the default seed 0,
                    ' no row matches unless a unit 0 exists.
                    If Me.NUMERO = CShort(dt.Rows(i)("NUMERO")) Then
                        o.Selected = True
                        o.Focused = True
                        o.EnsureVisible()
                    End If

                    i += 1

                Loop

            End Using

        End Using


        ' Falls back to the first row when no row matched the seed, so Enter or F12 works at once.
        If lv.Items.Count > 0 And lv.SelectedItems.Count = 0 Then lv.Items(0).Selected = True

    End Sub

    Private Sub frmBuscarVendedores_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown

        If e.KeyCode = Keys.F12 Then lv_Click(sender, e)

        If e.KeyCode = Keys.Escape Then
            Me.CANCELADO = True
            Me.Hide()
        End If

    End Sub

    Private Sub lv_Click(sender As Object, e As EventArgs) Handles lv.Click

        If lv.SelectedItems.Count = 0 Then

            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("Seleccione una opción.", "Buscar caja.", "", Nothing)

            Exit Sub

        Else

            ' Reads the number column, which Byte.Parse accepts only in the range 0 to 255.
            NUMERO = Byte.Parse(lv.SelectedItems(0).SubItems(1).Text)
            Me.CANCELADO = False

            Me.Hide()

        End If

    End Sub

    Private Sub lv_KeyDown(sender As Object, e As KeyEventArgs) Handles lv.KeyDown
        ' Enter and F12 do nothing when no row is selected, unlike a click, which shows an error.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F12 Then
            If lv.SelectedItems.Count > 0 Then
                lv_Click(sender, e)
            End If
        End If
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

    Private Sub chkActivos_CheckedChanged(sender As Object, e As EventArgs)

        PoblarLista()

    End Sub

    Private Sub chkNoactivos_CheckedChanged(sender As Object, e As EventArgs)

        PoblarLista()

    End Sub

End Class

Class oBuscar_numero_unidad_negocio

    Public Shared NUMERO As Byte

    Public Shared Function Buscar(Optional _numero As Byte = 0) As Byte

        With My.Forms.frmBuscar_numero_unidad_negocio
            .NUMERO = _numero
            .ShowDialog()

            If Not .CANCELADO Then
                NUMERO = .NUMERO
            Else
                ' A cancelled search returns 0.
                NUMERO = 0
            End If
            .Dispose()

        End With

        ' Brings this process's window back to the front after the modal form closes.
        AppActivate(GLOBAL_CURRENT_PROCESS_ID)

        Return NUMERO

    End Function

End Class
