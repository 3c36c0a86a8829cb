' Collects search criteria for sale and raw-material items and turns them into a SQL condition
' over TABLA_ITEMS_VENTA for the code that opened the form. The constructor loads the VAT
' percentage types into a combo, with an extra blank entry that means no VAT filter. The caller
' must set the two PARAMETRO flags before the form loads, because Load copies them into the
' item-type check boxes. Aceptar or F12 validates the input, builds SQL_WHERE and hides the form
' with CANCELADO False. Cancelar only hides it, so SQL_WHERE should be read only when CANCELADO is
' False.
Imports Fenix_Mensajes_Pantalla.oMessageBox
Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Datos_GT.oTABLA_FAMILIAS_ITEMS
Imports System.Data.SqlClient

Public Class frmBuscar_items_venta_sin_precio1

    ''' <summary>
    ''' Starts True, so the result reads as a cancel unless cmdAceptar_Click runs to its end.
    ''' </summary>
    Public CANCELADO As Boolean = True
    ''' <summary>
    ''' Always part of the base clause in cmdAceptar_Click, so it limits what any search can return,
    ''' whatever the check boxes say.
    ''' </summary>
    Public PARAMETRO_ITEMS_VENTA As Boolean = False
    Public PARAMETRO_ITEMS_MATERIA_PRIMA As Boolean = False
    ''' <summary>
    ''' Holds a bare condition with no WHERE keyword, with every column qualified by
    ''' TABLA_ITEMS_VENTA; only cmdAceptar_Click sets it.
    ''' </summary>
    Public SQL_WHERE As String

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()
        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

        Using CON As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            CON.Open()

            Dim SQL As String = "SELECT * FROM TIPOS_PORCENTAJE_IVA"
            Using TABLE As New SqlDataAdapter(SQL, CON)
                Dim DT As New DataTable
                TABLE.Fill(DT)

                'agrego una fila en blanco al final de la tabla
                Dim FILA As DataRow

                ' The new row is DBNull in every column. Sorted by TIPO, ADO.NET places nulls
                ' first, so this row becomes index 0. Selecting index 0 therefore opens on the
                ' blank entry.
                FILA = DT.NewRow
                DT.Rows.Add(FILA)

                Dim BS As New BindingSource

                BS.DataSource = DT
                BS.Sort = "TIPO"

                Me.txtTipo_porcentaje_iva.DisplayMember = "DESCRIPCION"
                Me.txtTipo_porcentaje_iva.ValueMember = "TIPO"
                Me.txtTipo_porcentaje_iva.DataSource = BS
                Me.txtTipo_porcentaje_iva.SelectedIndex = 0
            End Using
        End Using

    End Sub
    Private Sub frmBuscar_items_venta_mp_sin_precio1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Load runs once, so changing the flags after the form has first been shown does not
        ' update these boxes.
        chkItemVenta.Checked = PARAMETRO_ITEMS_VENTA
        chkItemMateriaPrima.Checked = PARAMETRO_ITEMS_MATERIA_PRIMA
    End Sub

    Private Sub frmBuscar_items_venta_inscripto1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F12 Then
            ' F12 runs the same validation and SQL building as the Aceptar button.
            cmdAceptar_Click(sender, e)
        End If
    End Sub

    Private Sub txtCodigo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo.GotFocus
        ' Selecting all on focus lets typing replace the previous search value instead of
        ' appending to it.
        txtCodigo.SelectAll()
    End Sub

    Private Sub txtCodigo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo.KeyPress
        KeyPressed(e, KeyPressedENUM.Solo_numeros)
    End Sub

    Private Sub txtDescripcion_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDescripcion.GotFocus
        txtDescripcion.SelectAll()
    End Sub

    Private Sub txtDescripcion_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDescripcion.KeyPress
        KeyPressed(e, KeyPressedENUM.No_validar_nada)
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        ' Hide rather than Close keeps the instance and its public fields readable by the caller.
        Me.Hide()
    End Sub

    Private Sub cmdAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click

        Dim RESULTADO As Integer

        ' An empty family code means no family filter. A non-empty one must parse as Integer,
        ' because it is later concatenated into the SQL without quotes.
        If txtCodigo_familia.Text <> "" AndAlso Not Integer.TryParse(txtCodigo_familia.Text, RESULTADO) Then
            MessageBox.Show("Código de familia incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtCodigo_familia.Focus()
            Exit Sub
        End If

        ' At least one scale option must be ticked before any SQL is built.
        If chkEnviar_a_balanzas.Checked = False And chkNo_enviar_a_balanzas.Checked = False Then
            MostrarError("Las opciones de enviar y no enviar a balanzas no pueden estar simultánemente desmarcadas.", "BUSCR > ITEMS VENTA", "", Nothing)
            Exit Sub
        End If

        ' Each branch is "column = 1 AND flag = 1", and AND binds tighter than OR, so a false flag
        ' disables its branch. Example: ventas True and materia prima False gives (ITEM_VENTA = 1
        ' AND 1 = 1 OR ITEM_MATERIA_PRIMA = 1 AND 0 = 1), which matches only sale items.
        SQL_WHERE = "(" _
                    & "TABLA_ITEMS_VENTA.ITEM_VENTA = 1 AND " & IIf(PARAMETRO_ITEMS_VENTA, 1, 0).ToString & " = 1" _
                    & " OR " _
                    & "TABLA_ITEMS_VENTA.ITEM_MATERIA_PRIMA = 1 AND " & IIf(PARAMETRO_ITEMS_MATERIA_PRIMA, 1, 0).ToString & " = 1" _
                    & ")"


        ' The codes are tried in order: item code, barcode, purchase code. The first non-empty one
        ' becomes an exact match, and every other criterion on the form is then ignored. Quotes
        ' are doubled so the text stays inside the SQL literal.
        If txtCodigo.Text <> "" Then

            SQL_WHERE = SQL_WHERE & " AND TABLA_ITEMS_VENTA.CODIGO = '" & txtCodigo.Text.Replace("'", "''") & "'"

        ElseIf txtCodigo_barra.Text <> "" Then

            SQL_WHERE = SQL_WHERE & " AND TABLA_ITEMS_VENTA.CODIGO_BARRAS = '" & txtCodigo_barra.Text.Replace("'", "''") & "'"

        ElseIf txtCodigo_compra.Text <> "" Then

            SQL_WHERE = SQL_WHERE & " AND TABLA_ITEMS_VENTA.CODIGO_COMPRA = '" & txtCodigo_compra.Text.Replace("'", "''") & "'"

        Else

            If txtDescripcion.Text <> "" Then

                ' Spaces become wildcards, so "pan blanco" gives LIKE '%pan%blanco%', which
                ' matches both words in that order with anything between them.
                SQL_WHERE = SQL_WHERE & " AND TABLA_ITEMS_VENTA.DESCRIPCION LIKE '%" & txtDescripcion.Text.Replace("'", "''").Replace(" ", "%") & "%'"

            End If

            If txtCodigo_familia.Text <> "" Then

                ' The text already passed the Integer.TryParse check at the top of this method.
                SQL_WHERE = SQL_WHERE & " AND TABLA_ITEMS_VENTA.CODIGO_FAMILIA = " & txtCodigo_familia.Text

            End If

            ' The blank entry from the constructor has DBNull as its TIPO, so choosing it skips
            ' this filter.
            If txtTipo_porcentaje_iva.SelectedValue IsNot DBNull.Value Then

                SQL_WHERE = SQL_WHERE & " AND TABLA_ITEMS_VENTA.TIPO_PORCENTAJE_IVA = " & txtTipo_porcentaje_iva.SelectedValue.ToString

            End If

            'condicion para item venta y/o materia prima
            If chkItemVenta.Checked = False Or chkItemMateriaPrima.Checked = False Then

                ' Same flag pattern, narrowing the base clause further. With both boxes ticked
                ' nothing is added.
                SQL_WHERE = SQL_WHERE & " AND (" _
                            & "TABLA_ITEMS_VENTA.ITEM_VENTA = 1 AND " & If(chkItemVenta.Checked, 1, 0).ToString & " = 1" _
                            & " OR " _
                            & "TABLA_ITEMS_VENTA.ITEM_MATERIA_PRIMA = 1 AND " & IIf(chkItemMateriaPrima.Checked, 1, 0).ToString _
                            & " = 1" _
                            & ")"

            End If

            'condicion para enviar a balanzas 
            If chkEnviar_a_balanzas.Checked = False Or chkNo_enviar_a_balanzas.Checked = False Then

                ' Both boxes cleared was rejected above, so this runs only when exactly one is
                ' ticked, keeping ACTUALIZA_BALANZAS = 1 or = 0.
                SQL_WHERE = SQL_WHERE & " AND (" _
                            & "TABLA_ITEMS_VENTA.ACTUALIZA_BALANZAS = 1 AND " & If(chkEnviar_a_balanzas.Checked, 1, 0).ToString & " = 1" _
                            & " OR " _
                            & "TABLA_ITEMS_VENTA.ACTUALIZA_BALANZAS = 0 AND " & IIf(chkNo_enviar_a_balanzas.Checked, 1, 0).ToString & " = 1" _
                            & ")"

            End If


            'condicion para activo e inactivo 
            If chkActivos.Checked = False Or chkInactivos.Checked = False Then

                ' With only chkActivos ticked this reduces to ACTIVO = 1. With both ticked the
                ' clause is left out, so active and inactive items both match.
                SQL_WHERE = SQL_WHERE & " AND (" _
                            & "TABLA_ITEMS_VENTA.ACTIVO = 1 AND 1 = " & IIf(chkActivos.Checked, 1, 0).ToString _
                            & " OR " _
                            & "TABLA_ITEMS_VENTA.ACTIVO = 0 AND 1 = " & IIf(chkInactivos.Checked, 1, 0).ToString _
                            & ")"

            End If

            'condicion para enviar a balanzas 
            If chkEnviar_a_balanzas.Checked = False Or chkNo_enviar_a_balanzas.Checked = False Then

                SQL_WHERE = SQL_WHERE & " AND (" _
                            & "TABLA_ITEMS_VENTA.ACTUALIZA_BALANZAS = 1 AND 1 = " & IIf(chkEnviar_a_balanzas.Checked, 1, 0).ToString _
                            & " OR " _
                            & "TABLA_ITEMS_VENTA.ACTUALIZA_BALANZAS = 0 AND 1 = " & IIf(chkNo_enviar_a_balanzas.Checked, 1, 0).ToString _
                            & ")"

            End If


        End If

        ' CANCELADO turns False only after SQL_WHERE is complete; validation failures exit earlier
        ' and leave it unchanged.
        CANCELADO = False
        Me.Hide()

    End Sub

    Private Sub frmBuscar_items_venta_inscripto1_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Shown fires on first display, putting the cursor in the item code box.
        txtCodigo.Focus()
    End Sub

    Private Sub txtTipo_porcentaje_iva_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipo_porcentaje_iva.KeyPress
        KeyPressed(e, KeyPressedENUM.No_validar_nada)
    End Sub

    Private Sub cmdBuscarFamilia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBuscarFamilia.Click
        ' A result of 0 is treated as no choice and leaves both family boxes unchanged.
        Dim CODIGO As Integer = oBuscar_familia_items.Buscar()
        If CODIGO <> 0 Then
            txtCodigo_familia.Text = CODIGO.ToString
            ' The description is shown for reference only; just txtCodigo_familia feeds SQL_WHERE.
            txtDescripcion_familia.Text = SELECT_DESCRIPCION(CODIGO)
        End If
    End Sub

    Private Sub txtCodigo_familia_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCodigo_familia.GotFocus
        txtCodigo_familia.SelectAll()
    End Sub

    Private Sub txtCodigo_familia_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigo_familia.KeyDown
        ' F3 in the family code box opens the same family search as the button.
        If e.KeyCode = Keys.F3 Then
            cmdBuscarFamilia_Click(sender, e)
        End If
    End Sub

    Private Sub txtCodigo_familia_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo_familia.KeyPress
        KeyPressed(e, KeyPressedENUM.Solo_numeros)
    End Sub

    Private Sub txtCodigo_compra_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo_compra.KeyPress
        ' Purchase codes use the Alfanumerico mode, while item and family codes are limited to
        ' Solo_numeros.
        KeyPressed(e, KeyPressedENUM.Alfanumerico)
    End Sub

End Class
