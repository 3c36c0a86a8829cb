' Lets the user pick an active item for the current CUIT from a filterable grid and returns its
' code. A caller sets the public PARAMETRO flags, and may also supply a ready
' PARAMETRO_TABLA_ITEMS, before the form loads. Load then calls Poblar, which queries the items
' only when no table was supplied and binds them through bsItems. Every change to the code,
' description, family, brand or barcode boxes rebuilds the bsItems filter in Filtro. Accepting
' stores the selected row's code in CODIGO and cancelling sets CANCELADO; both only hide the form,
' so its public fields can still be read.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla.oMessageBox

Public Class frmBuscar_items_venta_sin_precio

    ''' <summary>
    ''' Set to True only by cmdCancelar and back to False only by cmdAceptar.
    ''' </summary>
    Public CANCELADO As Boolean = False
    ''' <summary>
    ''' Each _TRUE/_FALSE pair decides which values of one item flag column Poblar admits. With both
    ''' True, rows with 1 or 0 pass. Making one False drops that value.
    ''' </summary>
    Public PARAMETRO_ITEMS_VENTA_TRUE As Boolean = True
    Public PARAMETRO_ITEMS_VENTA_FALSE As Boolean = True
    Public PARAMETRO_ITEMS_PRODUCCION_TRUE As Boolean = True
    Public PARAMETRO_ITEMS_PRODUCCION_FALSE As Boolean = True
    Public PARAMETRO_ITEMS_MATERIA_PRIMA_TRUE As Boolean = True
    Public PARAMETRO_ITEMS_MATERIA_PRIMA_FALSE As Boolean = True
    Public PARAMETRO_ELEMENTOS_TRUE As Boolean = True
    Public PARAMETRO_ELEMENTOS_FALSE As Boolean = True
    Public PARAMETRO_BULTOS As Boolean = True
    Public PARAMETRO_DEPARTAMENTO_TRUE As Boolean = True
    Public PARAMETRO_DEPARTAMENTO_FALSE As Boolean = True

    ''' <summary>
    ''' Code of the accepted row, taken from the grid cell bound to dgcCodigo.
    ''' </summary>
    Public CODIGO As String

    ''' <summary>
    ''' When a caller fills this before Load, Poblar uses it as is and runs no query.
    ''' </summary>
    Public PARAMETRO_TABLA_ITEMS As DataTable

    ''' <summary>
    ''' Carries the sort and the row filter for the item table shown in dg.
    ''' </summary>
    Private bsItems As New BindingSource

    Public Sub New()

        ' Llamada necesaria para el Diseñador.
        InitializeComponent()

        ' Fills the family combo with this CUIT's families before Load runs. Both value and
        ' display are DESCRIPCION, which matches how Filtro compares DESCRIPCION_FAMILIA.
        Using CONEXION As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            CONEXION.Open()

            Using ADAPTADOR2 As New SqlClient.SqlDataAdapter("SELECT * FROM TABLA_FAMILIAS_ITEMS WHERE REGISTRO_CUIT = @REGISTRO_CUIT", CONEXION)
                ADAPTADOR2.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                Dim DATATABLE2 As New DataTable
                ADAPTADOR2.Fill(DATATABLE2)

                Dim source As New BindingSource
                source.DataSource = DATATABLE2

                Me.txtCodigo_familia.DataSource = source
                Me.txtCodigo_familia.ValueMember = "DESCRIPCION"
                Me.txtCodigo_familia.DisplayMember = "DESCRIPCION"
                ' With no family selected, the combo text is empty and Filtro adds no family
                ' condition.
                Me.txtCodigo_familia.SelectedIndex = -1
            End Using

        End Using

    End Sub

    Private Sub frmBuscar_items_venta_sin_precio_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Poblar()

    End Sub

    Private Sub Poblar()

        ' Queries only on first use or after cmdNuevo sets the table back to Nothing.
        If PARAMETRO_TABLA_ITEMS Is Nothing Then

            PARAMETRO_TABLA_ITEMS = New DataTable

            ' Each flag pair becomes "(A AND col = 1 OR B AND col = 0)", where A and B are "1 = 1"
            ' or "1 = 0". Because AND binds tighter than OR, PARAMETRO_ITEMS_VENTA_TRUE = False
            ' and _FALSE = True give "1 = 0 AND ITEM_VENTA = 1 OR 1 = 1 AND ITEM_VENTA = 0", so
            ' only ITEM_VENTA = 0 rows pass. The ELEMENTOS pair is inverted: _TRUE admits BULTO =
            ' 0 and _FALSE admits BULTO = 1. STOCK_CALCULADO sums CANTIDAD_INGRESO minus
            ' CANTIDAD_EGRESO over the item's stock entries, or 0 when it has none.
            Dim STR_SELECT As String = "SELECT TABLA_ITEMS_VENTA.*, TABLA_FAMILIAS_ITEMS.DESCRIPCION AS DESCRIPCION_FAMILIA, TABLA_ITEMS_VENTA.MARCA AS DESCRIPCION_MARCA, TIPOS_UNIDAD_MEDIDA.DESCRIPCION AS UNIDAD_MEDIDA, TIPOS_PORCENTAJE_IVA.DESCRIPCION AS DESCRIPCION_TIPO_PORCENTAJE_IVA, ISNULL((SELECT SUM(CANTIDAD_INGRESO - CANTIDAD_EGRESO) FROM ASIENTOS_STOCK_ITEMS WHERE REGISTRO_CUIT = TABLA_ITEMS_VENTA.REGISTRO_CUIT AND CODIGO = TABLA_ITEMS_VENTA.CODIGO), 0) AS STOCK_CALCULADO FROM TABLA_ITEMS_VENTA LEFT JOIN TIPOS_UNIDAD_MEDIDA ON TIPOS_UNIDAD_MEDIDA.TIPO = TABLA_ITEMS_VENTA.TIPO_UNIDAD_MEDIDA LEFT JOIN TIPOS_PORCENTAJE_IVA ON TIPOS_PORCENTAJE_IVA.TIPO = TABLA_ITEMS_VENTA.TIPO_PORCENTAJE_IVA LEFT JOIN TABLA_FAMILIAS_ITEMS ON TABLA_FAMILIAS_ITEMS.REGISTRO_CUIT = TABLA_ITEMS_VENTA.REGISTRO_CUIT AND TABLA_FAMILIAS_ITEMS.CODIGO = TABLA_ITEMS_VENTA.CODIGO_FAMILIA WHERE TABLA_ITEMS_VENTA.REGISTRO_CUIT = @REGISTRO_CUIT AND TABLA_ITEMS_VENTA.ACTIVO = 1 AND ( " & IIf(PARAMETRO_ITEMS_VENTA_TRUE = True, "1 = 1", "1 = 0").ToString & " AND TABLA_ITEMS_VENTA.ITEM_VENTA = 1 OR " & IIf(PARAMETRO_ITEMS_VENTA_FALSE = True, "1 = 1", "1 = 0").ToString & " AND TABLA_ITEMS_VENTA.ITEM_VENTA = 0) AND ( " & IIf(PARAMETRO_ITEMS_PRODUCCION_TRUE = True, "1 = 1", "1 = 0").ToString & " AND TABLA_ITEMS_VENTA.ITEM_PRODUCCION = 1 OR " & IIf(PARAMETRO_ITEMS_PRODUCCION_FALSE = True, "1 = 1", "1 = 0").ToString & " AND TABLA_ITEMS_VENTA.ITEM_PRODUCCION = 0) AND ( " & IIf(PARAMETRO_ITEMS_MATERIA_PRIMA_TRUE = True, "1 = 1", "1 = 0").ToString & " AND TABLA_ITEMS_VENTA.ITEM_MATERIA_PRIMA = 1 OR " & IIf(PARAMETRO_ITEMS_MATERIA_PRIMA_FALSE = True, "1 = 1", "1 = 0").ToString & " AND TABLA_ITEMS_VENTA.ITEM_MATERIA_PRIMA = 0) AND ( " & IIf(PARAMETRO_ELEMENTOS_TRUE = True, "1 = 1", "1 = 0").ToString & " AND TABLA_ITEMS_VENTA.BULTO = 0 OR " & IIf(PARAMETRO_ELEMENTOS_FALSE = True, "1 = 1", "1 = 0").ToString & " AND TABLA_ITEMS_VENTA.BULTO = 1) AND ( " & IIf(PARAMETRO_DEPARTAMENTO_TRUE = True, "1 = 1", "1 = 0").ToString & " And TABLA_ITEMS_VENTA.ITEM_DEPARTAMENTO = 1 OR " & IIf(PARAMETRO_DEPARTAMENTO_FALSE = True, "1 = 1", "1 = 0").ToString & " And TABLA_ITEMS_VENTA.ITEM_DEPARTAMENTO = 0)"

            Using CONEXIONV3 As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                CONEXIONV3.Open()
                Using ADAPTADOR As New SqlDataAdapter(STR_SELECT, CONEXIONV3)
                    ADAPTADOR.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    ADAPTADOR.Fill(PARAMETRO_TABLA_ITEMS)

                End Using

            End Using

        End If

        bsItems.DataSource = PARAMETRO_TABLA_ITEMS

        ' Sorting by description is reapplied on every reload, because cmdNuevo calls Poblar
        ' again.
        bsItems.Sort = "DESCRIPCION"

        dg.AutoGenerateColumns = False
        ' The grid binds to the same table as bsItems, so the sort and the filter set through
        ' bsItems show in it. Columns come only from the designer.
        dg.DataSource = PARAMETRO_TABLA_ITEMS

        ' Counts every loaded row, not the filtered ones, and changes only when Poblar runs.
        RegistrosToolStripStatusLabel.Text = "REGISTROS: " & PARAMETRO_TABLA_ITEMS.Rows.Count

    End Sub

    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click

        ' With no current row, for example when the filter leaves none, nothing is returned and
        ' the form stays open.
        If dg.CurrentRow Is Nothing = False Then
            CODIGO = dg.CurrentRow.Cells(dgcCodigo.Name).Value.ToString
            CANCELADO = False
            ' Hides instead of closing, so the caller can still read CODIGO and CANCELADO.
            Me.Hide()
        End If

    End Sub

    Private Sub frmBuscar_items_venta_inscripto_vendedor_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' F12 accepts the current row from anywhere on the form. F3 jumps to the description
        ' search.
        If e.KeyCode = Keys.F12 Then

            cmdAceptar_Click(sender, e)
        Else

            If e.KeyCode = Keys.F3 Then
                txtDescripcion.Focus()
            End If

        End If

    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

    Private Sub txtDescripcion_item_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDescripcion.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.SoloLetrasNumerosSignosPuntuacion)
    End Sub

    Private Sub txtDescripcion_rubro_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.SoloLetrasNumerosSignosPuntuacion)
    End Sub

    Private Sub txtDescripcion_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDescripcion.KeyDown


        Select Case e.KeyCode
            ' Right arrow moves on as Tab would, and Down or Enter moves to the grid. Handled
            ' keeps the text box from processing the key too.
            Case Keys.Right

                e.Handled = True
                SendKeys.Send("{TAB}")

            Case Keys.Down, Keys.Enter

                e.Handled = True
                dg.Focus()

        End Select

    End Sub

    Private Sub dg_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dg.KeyDown

        ' Enter on the grid accepts the current row.
        If e.KeyCode = Keys.Enter Then
            If dg.CurrentRow Is Nothing = False Then
                cmdAceptar_Click(sender, e)
            End If
        End If

    End Sub

    Private Sub txtDescripcion_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDescripcion.TextChanged
        Filtro()
    End Sub

    Private Sub txtCodigo_familia_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCodigo_familia.TextChanged
        Filtro()
    End Sub

    Private Sub txtCodigo_familia_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigo_familia.KeyDown


        Select Case e.KeyCode
            Case Keys.Right

                e.Handled = True
                SendKeys.Send("{TAB}")

            Case Keys.Down, Keys.Enter

                e.Handled = True
                dg.Focus()

        End Select
    End Sub

    Private Sub txtMarca_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMarca.TextChanged
        Filtro()
    End Sub

    Private Sub txtMarca_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMarca.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.SoloLetrasNumerosSignosPuntuacion)
    End Sub

    Private Sub txtCodigo_familia_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo_familia.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.SoloLetrasNumerosSignosPuntuacion)
    End Sub

    Private Sub txtMarca_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMarca.KeyDown


        Select Case e.KeyCode
            Case Keys.Right

                e.Handled = True
                SendKeys.Send("{TAB}")

            Case Keys.Down, Keys.Enter

                e.Handled = True
                dg.Focus()

        End Select
    End Sub

    Private Sub txtCodigo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigo.KeyDown


        Select Case e.KeyCode
            Case Keys.Right

                e.Handled = True
                SendKeys.Send("{TAB}")

            Case Keys.Down, Keys.Enter

                e.Handled = True
                dg.Focus()


        End Select
    End Sub

    Private Sub Filtro()

        Dim STR_WHERE As String

        ' A typed code takes priority: the filter is an exact code match and the other boxes are
        ' ignored.
        If txtCodigo.Text <> "" Then
            STR_WHERE = "CODIGO = '" & txtCodigo.Text & "'"
        Else

            ' Each space starts a new LIKE term, so the words match in any order. For example,
            ' "tornillo 8mm" gives "DESCRIPCION LIKE '%tornillo%' AND DESCRIPCION LIKE '%8mm%'".
            ' An empty box gives "LIKE '%%'", which leaves the description unrestricted.
            STR_WHERE = "DESCRIPCION LIKE '%" & txtDescripcion.Text.Replace(" ", "%' AND DESCRIPCION LIKE '%") & "%'"

            If Me.txtCodigo_familia.Text <> "" Then
                STR_WHERE &= " AND DESCRIPCION_FAMILIA LIKE '%" & Me.txtCodigo_familia.Text & "%'"
            End If

            If Me.txtMarca.Text <> "" Then
                STR_WHERE &= " AND MARCA LIKE '%" & Me.txtMarca.Text & "%'"
            End If

            ' A barcode replaces the description, family and brand conditions built above with one
            ' exact barcode match.
            If Me.txtCodigo_barras.Text <> "" Then
                STR_WHERE = "CODIGO_BARRAS = '" & Me.txtCodigo_barras.Text & "'"
            End If

        End If


        ' If the typed text makes the filter expression invalid, setting Filter throws. The error
        ' is then shown to the user instead of stopping the form.
        Try
            bsItems.Filter = STR_WHERE

        Catch ex As Exception
            MostrarError(ex.Message, "BUSCAR > ITEMS DE VENTA", "La cadena de texto que introdujo contiene caracteres no válidos como ""-"".", Nothing)

        End Try

    End Sub

    Private Sub cmdNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNuevo.Click

        ' Opens the item editor modally. When it is saved, the table is dropped so Poblar queries
        ' the database again, even if the caller supplied it.
        With frmArchivos_items_venta_grabar

            .ShowDialog()

            If .CANCELADO = False Then
                PARAMETRO_TABLA_ITEMS = Nothing
                Poblar()
                ' Runs after the reload, so the filter that this text change triggers is applied
                ' to the fresh rows and narrows them to the new item's description.
                Me.txtDescripcion.Text = .txtDescripcion.Text
            End If

            .Dispose()

        End With

    End Sub

    Private Sub txtCodigo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.SoloLetrasNumerosSignosPuntuacion)
    End Sub

    Private Sub txtCodigo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCodigo.TextChanged
        Filtro()
    End Sub

    Private Sub txtCodigo_barras_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigo_barras.KeyDown


        Select Case e.KeyCode
            Case Keys.Right

                e.Handled = True
                ' Unlike the other boxes, Right arrow here goes straight to the description box
                ' instead of sending Tab.
                Me.txtDescripcion.Focus()
            Case Keys.Down, Keys.Enter

                e.Handled = True
                dg.Focus()


        End Select

    End Sub

    Private Sub txtCodigo_barras_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo_barras.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.SoloLetrasNumerosSignosPuntuacion)
    End Sub

    Private Sub txtCodigo_barras_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCodigo_barras.TextChanged
        Filtro()
    End Sub
End Class
