' Shows a lookup dialog of the payment methods stored for the current tax registration, read from
' SQL Server and listed as code plus description. On load, the row whose code equals CODIGO is
' selected and scrolled into view. Clicking a row, or pressing Enter or F12, stores that row's
' code in CODIGO, clears CANCELADO and hides the form. Escape or Cancel hides it with CANCELADO
' true. Because the form hides instead of closing, the caller can still read CANCELADO and CODIGO
' afterwards.
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmBuscar_medios_pago

    ''' <summary>
    ''' Starts true, so the result reads as cancelled unless a row is picked.
    ''' </summary>
    Public CANCELADO As Boolean = True
    Public CODIGO As Short

    Private Sub frmBuscar_medios_pago_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Call PoblarLista()

    End Sub

    Public Sub PoblarLista()

        lv.Items.Clear()
        Dim sql As String
        Dim dt As DataTable

        sql = "
         SELECT 
         CODIGO, 
         LTRIM(STR(CODIGO)) + ' - ' + DESCRIPCION AS DESCRIPCION 
         FROM TABLA_MEDIOS_PAGO 
         WHERE 
         REGISTRO_CUIT = @REGISTRO_CUIT 
         ORDER BY CODIGO
         "

        ' The registration filter is sent as a parameter, not joined into the SQL text.
        Using da As New SqlClient.SqlDataAdapter(sql, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)

            'obtengo los datos 
            dt = New DataTable
            da.Fill(dt)

            'publico los datos 
            For i As Integer = 0 To dt.Rows.Count - 1

                ' Column 0 is left blank, and the bare code goes in subitem 1, which lv_Click
                ' parses back.
                Dim item As ListViewItem = lv.Items.Add("", 0)
                item.SubItems.Add(dt.Rows(i)!CODIGO.ToString)
                item.SubItems.Add(dt.Rows(i)!DESCRIPCION.ToString)
                ' If CODIGO is 3, the row with code 3 is selected, focused and scrolled into view.
                ' If CODIGO is 0 or matches no row, nothing is selected here.
                If CODIGO = CShort(dt.Rows(i)!CODIGO) Then

                    item.Selected = True
                    item.Focused = True
                    item.EnsureVisible()

                End If
            Next
        End Using

        'selecciono el primero

        If lv.Items.Count > 0 And lv.SelectedItems.Count = 0 Then

            ' Falls back to the first row, so Enter works at once.
            lv.Items(0).Selected = True

        End If

    End Sub

    Private Sub frmBuscarVendedores_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F12 Then

            lv_Click(sender, e)

        ElseIf e.KeyCode = Keys.Escape Then

            Me.CANCELADO = True
            Me.Hide()

        End If

    End Sub

    Private Sub lv_Click(sender As Object, e As EventArgs) Handles lv.Click
        If lv.SelectedItems.Count = 0 Then

            oMessageBox.MostrarError("Seleccione una opción.", "Buscar caja.", "", Nothing)
            Exit Sub

        End If

        ' Reads the bare code column, not the "code - description" text.
        Me.CODIGO = Short.Parse(lv.SelectedItems(0).SubItems(1).Text)
        Me.CANCELADO = False
        Me.Hide()

    End Sub

    ''' <summary>
    ''' Acts only when a row is selected, so here the "select an option" error never appears.
    ''' </summary>
    Private Sub lv_KeyDown(sender As Object, e As KeyEventArgs) Handles lv.KeyDown
        If (e.KeyCode = Keys.Enter Or
       e.KeyCode = Keys.F12) AndAlso lv.SelectedItems.Count > 0 Then

            lv_Click(sender, e)

        End If
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click

        Me.CANCELADO = True
        Me.Hide()

    End Sub

    Private Sub chkActivos_CheckedChanged(sender As Object, e As EventArgs)

        Call PoblarLista()

    End Sub

    Private Sub chkNoactivos_CheckedChanged(sender As Object, e As EventArgs)

        Call PoblarLista()

    End Sub

End Class
