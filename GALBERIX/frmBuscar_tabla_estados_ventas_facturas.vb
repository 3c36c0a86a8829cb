' Lookup dialog that loads the sales invoice status rows for the current REGISTRO_CUIT into a grid
' and lets the user narrow them by words of the description. It returns the chosen code through
' public fields. Accepting or cancelling only hides the form, so the caller can still read
' CANCELADO and CODIGO afterwards. F12, or Enter on the grid, accepts the current row.
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Datos_GT.oTABLA_ESTADOS_VENTAS_FACTURAS
Imports Fenix_Mensajes_Pantalla.oMessageBox
Imports System.Data.SqlClient

Public Class frmBuscar_tabla_estados_ventas_facturas

    ''' <summary>
    ''' Accepting sets this to False and cancelling sets it to True; read it before trusting CODIGO.
    ''' </summary>
    Public CANCELADO As Boolean = False
    Public CODIGO As Short


    Private bsTABLA As New BindingSource
    Private dtTABLA As New DataTable


    Private Sub frmBuscar_tabla_estados_ventas_facturas_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Poblar()
    End Sub

    Private Sub Poblar()
        ' The base query gets a parameterised condition, so only rows of the current REGISTRO_CUIT
        ' are loaded.
        Dim sSQL As String = SQL + " WHERE REGISTRO_CUIT = @REGISTRO_CUIT"
        Using adapter As New SqlDataAdapter(sSQL, Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            adapter.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
            adapter.Fill(dtTABLA)
        End Using
        bsTABLA.DataSource = dtTABLA
        ' Sorting the binding source orders the grid by code, whatever order the query returns.
        bsTABLA.Sort = "CODIGO"
        ' Only the grid's own columns are shown; the code is read by the dgcCodigo column's name
        ' on accept.
        dg.AutoGenerateColumns = False
        dg.DataSource = bsTABLA
        ' This counts all loaded rows, not the rows left after filtering.
        RegistrosToolStripStatusLabel.Text = "REGISTROS: " & dtTABLA.Rows.Count
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        ' With no current row, for example when the filter matches nothing, accepting does nothing
        ' and the dialog stays open.
        If Not dg.CurrentRow Is Nothing Then
            CODIGO = CShort(dg.CurrentRow.Cells(dgcCodigo.Name).Value)
            CANCELADO = False
            Me.Hide()
        End If
    End Sub

    Private Sub frmBuscar_tabla_estados_ventas_facturas_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F12 Then
            cmdAceptar_Click(sender, e)
        ElseIf e.KeyCode = Keys.F3 Then
            txtDescripcion.Focus()
        End If
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

    Private Sub txtDescripcion_item_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtDescripcion.KeyPress
        KeyPressed(e, KeyPressedENUM.LETRAS_NUMEROS_GUION)
    End Sub

    Private Sub txtDescripcion_rubro_KeyPress(sender As Object, e As KeyPressEventArgs)
        KeyPressed(e, KeyPressedENUM.LETRAS_NUMEROS_GUION)
    End Sub

    Private Sub txtDescripcion_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDescripcion.KeyDown
        Select Case e.KeyCode
            ' Enter or Down moves focus to the grid, so the arrow keys then pick rows.
            Case Keys.Enter, Keys.Down
                e.Handled = True
                dg.Focus()
            Case Keys.Right
                e.Handled = True
                Windows.Forms.SendKeys.Send("{TAB}")
        End Select
    End Sub

    Private Sub dg_KeyDown(sender As Object, e As KeyEventArgs) Handles dg.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Not dg.CurrentRow Is Nothing Then
                cmdAceptar_Click(sender, e)
            End If
        End If
    End Sub

    Private Sub txtDescripcion_TextChanged(sender As Object, e As EventArgs) Handles txtDescripcion.TextChanged
        Filtro()
    End Sub

    Private Sub txtCodigo_familia_KeyDown(sender As Object, e As KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Down
                e.Handled = True
                dg.Focus()
            Case Keys.Right
                e.Handled = True
                Windows.Forms.SendKeys.Send("{TAB}")
        End Select
    End Sub

    Private Sub Filtro()
        ' Each space starts a new condition, so every word must appear in any order. For example,
        ' "ROJO AZ" becomes DESCRIPCION LIKE '%ROJO%' AND DESCRIPCION LIKE '%AZ%'.
        Dim strFiltro As String = "DESCRIPCION LIKE '%" & txtDescripcion.Text.Replace(" ", "%' AND DESCRIPCION LIKE '%") & "%'"
        Try
            bsTABLA.Filter = strFiltro
        Catch ex As Exception
            ' Text that makes the filter expression invalid is reported to the user instead of
            ' being thrown.
            MostrarError(ex.Message, "BUSCAR > ESTADOS DE COMPROBANTE DE VENTA", "La cadena de texto que introdujo contiene caracteres no válidos como ""-"".", Nothing)
        End Try
    End Sub
End Class
