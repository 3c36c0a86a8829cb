' Collects the filters for printing product labels: family, department, gondola, item code range,
' date range and barcode type. The constructor fills the barcode type list from
' TIPOS_CODIGO_BARRA, the lookup buttons fill code fields from search dialogs, and the KeyPress
' handlers limit what can be typed. Accept checks the family and gondola codes and then hides the
' form with CANCELADO False, while Cancel hides it with CANCELADO True. The result is left in
' CANCELADO and in the controls once the form is hidden.
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Mensajes_Pantalla.oMessageBox

Imports System.Drawing.Printing
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports Fenix_Datos_GT
Imports System.Data.SqlClient


Public Class frmListados_archivos_items_venta_etiquetas_producto1

    ''' <summary>
    ''' Starts True, and only an Accept that passes validation sets it False.
    ''' </summary>
    Public CANCELADO As Boolean = True

    Public Sub New()

        Me.InitializeComponent()
        ' The adapter opens and closes its own connection during Fill, and Using disposes it at
        ' the end of the block.
        Using adp As New SqlDataAdapter("SELECT * FROM TIPOS_CODIGO_BARRA ORDER BY TIPO", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim dt As New DataTable
            Dim bs As New BindingSource

            adp.Fill(dt)
            ' Adds a row with every column null, so the list also offers an empty choice.
            dt.Rows.Add(dt.NewRow)
            bs.DataSource = dt
            bs.Sort = "TIPO"

            Me.txtTipo_codigo_barra.DisplayMember = "DESCRIPCION"
            Me.txtTipo_codigo_barra.ValueMember = "TIPO"
            Me.txtTipo_codigo_barra.DataSource = bs
            ' The list is bound on the line above, which must come first because SelectedValue can
            ' only match a TIPO that is already in the bound list.
            Me.txtTipo_codigo_barra.SelectedValue = TiposCodigoBarraENUM.CODE_39

        End Using

        ' This runs after the SelectedValue assignment, so the row selected in the end is the
        ' first one in TIPO order.
        Me.txtTipo_codigo_barra.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Every text field selects its whole content on focus, so typing replaces the old value.
    ''' </summary>
    Private Sub txtCodigo_desde_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo_desde.GotFocus
        Me.txtCodigo_desde.SelectAll()
    End Sub

    Private Sub txtCodigo_familia_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo_familia.GotFocus
        Me.txtCodigo_familia.SelectAll()
    End Sub

    Private Sub txtCodigo_hasta_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo_hasta.GotFocus
        Me.txtCodigo_hasta.SelectAll()
    End Sub

    Private Sub txtFecha_desde_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFecha_desde.GotFocus
        Me.txtFecha_desde.SelectAll()
    End Sub

    Private Sub txtFecha_hasta_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFecha_hasta.GotFocus
        Me.txtFecha_hasta.SelectAll()
    End Sub

    ''' <summary>
    ''' The code range fields use the NUMERIC filter, while the family, department, gondola and date
    ''' fields use INTEGER.
    ''' </summary>
    Private Sub txtCodigo_desde_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo_desde.KeyPress
        KeyPressed(e, KeyPressedENUM.NUMERIC)
    End Sub

    Private Sub txtCodigo_hasta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo_hasta.KeyPress
        KeyPressed(e, KeyPressedENUM.NUMERIC)
    End Sub

    Private Sub txtCodigo_familia_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo_familia.KeyPress
        KeyPressed(e, KeyPressedENUM.INTEGER)
    End Sub

    Private Sub txtCodigo_lista_precios_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        KeyPressed(e, KeyPressedENUM.INTEGER)
    End Sub

    Private Sub txtFecha_desde_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_desde.KeyPress
        KeyPressed(e, KeyPressedENUM.INTEGER)
    End Sub

    Private Sub txtFecha_hasta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_hasta.KeyPress
        KeyPressed(e, KeyPressedENUM.INTEGER)
    End Sub

    Private Sub dtpDesde_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpDesde.CloseUp

        ' The From date always starts at 00:00 and the To date ends at 23:59, so the range covers
        ' whole days. The text comes from the picker rather than the keyboard, so the KeyPress
        ' filter never sees it. Position 11 is just past "dd/MM/yyyy " (10 characters plus a
        ' space), which puts the caret at the start of the time.
        Me.txtFecha_desde.Text = Format(Me.dtpDesde.Value, "dd/MM/yyyy 00:00")
        Me.txtFecha_desde.Focus()
        Me.txtFecha_desde.SelectionStart = 11

    End Sub

    Private Sub dtpHasta_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpHasta.CloseUp

        Me.txtFecha_hasta.Text = Format(Me.dtpHasta.Value, "dd/MM/yyyy 23:59")
        Me.txtFecha_hasta.Focus()
        Me.txtFecha_hasta.SelectionStart = 11

    End Sub

    ''' <summary>
    ''' Only family and gondola are checked, and an empty field passes. On failure the form stays
    ''' open and CANCELADO is left unchanged.
    ''' </summary>
    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click

        Dim DUMMY_int As Integer
        Dim DUMMY_sht As Short

        If Me.txtCodigo_familia.Text <> "" Then
            If Integer.TryParse(Me.txtCodigo_familia.Text, DUMMY_int) = False Then
                MostrarError("Código de familia inválido.", "LISTADOS > ETIQUETAS DE PRODUCTOS", "", Nothing)
                Me.txtCodigo_familia.Focus()
                Exit Sub
            End If
        End If

        If Me.txtCodigo_gondola.Text <> "" Then
            ' The gondola code must fit a Short, so "40000" is rejected because it is over 32767.
            If Short.TryParse(Me.txtCodigo_gondola.Text, DUMMY_sht) = False Then
                MostrarError("Código de góndona inválido.", "Imprimir desde Listado de Items de venta.", "", Nothing)
                Me.txtCodigo_gondola.Focus()
                Exit Sub
            End If
        End If

        CANCELADO = False
        ' Hide rather than Close keeps the form and its control values available after it
        ' disappears.
        Me.Hide()

    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

    Private Sub txtCodigo_gondola_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo_gondola.GotFocus
        Me.txtCodigo_gondola.SelectAll()
    End Sub

    Private Sub txtCodigo_gondola_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo_gondola.KeyPress
        KeyPressed(e, KeyPressedENUM.INTEGER)
    End Sub

    Private Sub cmdBuscar_codigo_familia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBuscar_codigo_familia.Click

        Dim wCodigo_familia As Integer

        ' Buscar returns an Integer, so comparing it with Nothing means comparing with 0, and a
        ' code of 0 counts as no selection.
        wCodigo_familia = oBuscar_familia_items.Buscar

        If wCodigo_familia <> Nothing Then

            Me.txtCodigo_familia.Text = wCodigo_familia.ToString
            Me.txtDescripcion_familia.Text = oTABLA_FAMILIAS_ITEMS.SELECT_DESCRIPCION(wCodigo_familia)
            Me.txtCodigo_familia.Focus()
            ' Moving focus with TAB leaves the family field the same way a typed entry would.
            SendKeys.Send("{TAB}")

        End If

    End Sub

    Private Sub cmdBuscar_codigo_desde_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBuscar_codigo_desde.Click

        Dim wCodigo As String 'cambio a String 20080131

        ' The return value is only checked for being non-empty. The code written to the field is
        ' read from the CODIGO property.
        wCodigo = oBuscar_items_venta_sin_precio.Facil(True, False, True, True, True, False, True, True, True, Nothing)

        If wCodigo <> "" Then

            Me.txtCodigo_desde.Text = oBuscar_items_venta_sin_precio.CODIGO

        End If

    End Sub

    Private Sub cmdBuscar_codigo_hasta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBuscar_codigo_hasta.Click

        Dim wCodigo As String 'cambio a String 20080131

        wCodigo = oBuscar_items_venta_sin_precio.Facil(True, False, True, True, True, False, True, True, True, Nothing)

        If wCodigo <> "" Then

            Me.txtCodigo_hasta.Text = oBuscar_items_venta_sin_precio.CODIGO

        End If

    End Sub

    Private Sub cmdBuscarDepartamento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBuscarDepartamento.Click

        Dim wCodigo_departamento As Short

        wCodigo_departamento = oBuscar_tabla_departamentos.Buscar

        ' The description is cleared before the check, so a cancelled search leaves the old code
        ' with an empty description.
        Me.txtDescripcion_departamento.Text = ""


        ' Comparing a Short with Nothing means comparing with 0.
        If wCodigo_departamento <> Nothing Then

            Me.txtCodigo_departamento.Text = wCodigo_departamento.ToString
            Me.txtDescripcion_departamento.Text = oTABLA_DEPARTAMENTOS_ITEMS.SELECT_DESCRIPCION(wCodigo_departamento)
            Me.txtCodigo_departamento.Focus()
            SendKeys.Send("{TAB}")

        End If

    End Sub

    Private Sub txtCodigo_departamento_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo_departamento.GotFocus
        Me.txtCodigo_departamento.SelectAll()
    End Sub

    Private Sub txtCodigo_departamento_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo_departamento.KeyPress
        KeyPressed(e, KeyPressedENUM.INTEGER)
    End Sub

    ''' <summary>
    ''' The barcode type box takes the ALFANUMERIC filter instead of the numeric ones used for the
    ''' text fields.
    ''' </summary>
    Private Sub txtTipo_codigo_barra_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipo_codigo_barra.KeyPress
        KeyPressed(e, KeyPressedENUM.ALFANUMERIC)
    End Sub

End Class
