' Loads the transport carriers tied to the current registration number into a grid, narrows them
' by name as the user types, and reports which row was picked. Poblar runs once when the form
' loads, and Filtro rewrites the binding-source filter on every text change. Accept and Cancel
' both hide the form instead of closing it, so the caller can read CANCELADO and NUMERO
' afterwards.
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmBuscar_tabla_transportista

    ''' <summary>
    ''' Only Cancel sets this to True, and Accept resets it to False.
    ''' </summary>
    Public CANCELADO As Boolean = False
    ''' <summary>
    ''' Set only on accept, from the dgcNumero cell of the current row.
    ''' </summary>
    Public NUMERO As Integer

    Private bsTabla As New BindingSource
    Private dtTabla As New DataTable

    Private Sub frmBuscar_items_venta_inscripto_vendedor_Load(sender As Object, e As EventArgs) Handles Me.Load
        Poblar()
    End Sub
    Private Sub Poblar()
        Dim queryString As String = oTABLA_TRANSPORTISTAS.SQL & " WHERE TABLA_TRANSPORTISTAS.REGISTRO_CUIT = @REGISTRO_CUIT"
        Using adapter As New SqlClient.SqlDataAdapter(queryString, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            ' The registration number is passed as a parameter, not joined into the SQL text.
            adapter.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            adapter.Fill(dtTabla)
        End Using
        bsTabla.DataSource = dtTabla
        bsTabla.Sort = "NOMBRE"
        ' The grid shows only its designer-defined columns, bound to the sorted source.
        dg.AutoGenerateColumns = False
        dg.DataSource = bsTabla
        ' Counts all loaded rows and is not updated when Filtro narrows the grid.
        RegistrosToolStripStatusLabel.Text = "REGISTROS: " & dtTabla.Rows.Count
    End Sub

    Private Sub cmdAceptar_Click(sender As System.Object, e As System.EventArgs) Handles cmdAceptar.Click
        ' If the table is empty or the filter hides every row, nothing is selected and the dialog
        ' stays open.
        If dg.CurrentRow Is Nothing Then Exit Sub
        NUMERO = CInt(dg.CurrentRow.Cells("dgcNumero").Value)
        CANCELADO = False
        Hide()
    End Sub

    Private Sub frmBuscar_items_venta_inscripto_vendedor_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Windows.Forms.Keys.F12 Then
            cmdAceptar_Click(sender, e)
        ElseIf e.KeyCode = Keys.F3 Then
            txtNombre.Focus()
        End If
    End Sub

    Private Sub cmdCancelar_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Hide()
    End Sub

    Private Sub txtDescripcion_item_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtNombre.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Vetor)
    End Sub

    Private Sub txtDescripcion_rubro_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs)
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Vetor)
    End Sub

    Private Sub txtNombre_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtNombre.KeyDown
        Select Case e.KeyCode
            Case Windows.Forms.Keys.Right
                e.Handled = True
                ' Right arrow moves focus to the next control by simulating Tab.
                SendKeys.Send("{TAB}")
            Case Windows.Forms.Keys.Enter, Windows.Forms.Keys.Down
                e.Handled = True
                dg.Focus()
        End Select
    End Sub

    Private Sub dg_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles dg.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            If dg.CurrentRow Is Nothing Then Exit Sub
            cmdAceptar_Click(sender, e)
        End If
    End Sub

    Private Sub txtDescripcion_TextChanged(sender As Object, e As EventArgs) Handles txtNombre.TextChanged
        Filtro()
    End Sub
    Private Sub Filtro()
        ' Each space-separated word becomes its own LIKE clause, so "juan per" gives NOMBRE LIKE
        ' '%juan%' AND NOMBRE LIKE '%per%' and matches both words in any order; single quotes are
        ' doubled.
        Dim strFiltro As String = "NOMBRE LIKE '%" & txtNombre.Text.Replace("'", "''").Replace(" ", "%' AND NOMBRE LIKE '%") & "%'"
        Try
            bsTabla.Filter = strFiltro
        Catch ex As Exception
            ' An expression the filter rejects is shown to the user instead of being thrown.
            oMessageBox.MostrarError(ex.Message, "BUSCAR > TRANSPORTISTAS", "La cadena de texto que introdujo contiene caracteres no válidos como ""-"".", Nothing)
        End Try

    End Sub

End Class
