' Offers the stock item types stored for one sale item code and returns the chosen TIPO as text.
' PARAMETRO_CODIGO picks the item and TIPO picks the row to preselect, and Load reads both on the
' first show. The search box then filters the grid, and Aceptar, F12 or a double-click hand TIPO
' back and hide the form.
Imports Fenix_Datos_GT

Public Class frmBuscarTiposItemStock

    Public CANCELADO As Boolean = True
    Public TIPO As String = ""
    Public PARAMETRO_CODIGO As String = ""

    Private bsTabla As New BindingSource
    Private dtTabla As New DataTable

    Private Sub frmBuscarTiposItemStock_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' TEXTO_BUSCAR is only a copy of TIPO, so the word search runs on the type text alone.
        Using adapter As New SqlClient.SqlDataAdapter("SELECT TIPO, TIPO AS TEXTO_BUSCAR FROM TABLA_ITEMS_VENTA_TIPOS_ITEM_STOCK WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            adapter.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            adapter.SelectCommand.Parameters.AddWithValue("@CODIGO", PARAMETRO_CODIGO)
            adapter.Fill(dtTabla)
        End Using
        bsTabla.DataSource = dtTabla
        bsTabla.Sort = "TIPO"
        dg.AutoGenerateColumns = False
        dg.DataSource = bsTabla
        ' The value the caller passed in is shown selected.
        Dim posicion As Integer = bsTabla.Find("TIPO", TIPO)
        ' When TIPO matches no row, Find returns -1 and the first type in sort order stays
        ' selected.
        If posicion >= 0 Then bsTabla.Position = posicion
        lblRegistros.Text = "REGISTROS: " & dtTabla.Rows.Count
        txtBuscar.Focus()
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        If dg.CurrentRow Is Nothing Then Exit Sub
        ' TIPO is replaced only on accept, so cancelling leaves whatever the caller passed in.
        TIPO = CStr(dg.CurrentRow.Cells("dgcTipo").Value)
        CANCELADO = False
        Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Hide()
    End Sub

    Private Sub frmBuscarTiposItemStock_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F12 Then
            cmdAceptar_Click(sender, e)
        ElseIf e.KeyCode = Keys.F3 Then
            txtBuscar.Focus()
        End If
    End Sub

    Private Sub txtBuscar_KeyDown(sender As Object, e As KeyEventArgs) Handles txtBuscar.KeyDown
        If e.KeyCode = Keys.Down Then
            e.Handled = True
            dg.Focus()
        End If
    End Sub

    Private Sub dg_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dg.CellDoubleClick
        If e.RowIndex >= 0 Then cmdAceptar_Click(sender, e)
    End Sub

    Private Sub txtBuscar_TextChanged(sender As Object, e As EventArgs) Handles txtBuscar.TextChanged
        ' Each word typed must appear in the row's text, in any order.
        Dim strFiltro As String = ""
        ' An empty box gives an empty filter, which shows every row again. The words are joined
        ' with AND, so each one must appear somewhere in the type.
        For Each palabra As String In txtBuscar.Text.Replace("'", "''").Replace("[", "[[]").Replace("*", "[*]").Replace("%", "[%]").Split(" "c)
            If palabra <> "" Then
                If strFiltro <> "" Then strFiltro &= " AND "
                strFiltro &= "TEXTO_BUSCAR LIKE '%" & palabra & "%'"
            End If
        Next
        bsTabla.Filter = strFiltro
        ' Shows how many rows the filter left, not the table size set on Load.
        lblRegistros.Text = "REGISTROS: " & bsTabla.Count
    End Sub

End Class
