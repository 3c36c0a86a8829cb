' Search dialog that collects filters for cost-concept entries and turns them into a SQL condition
' for the caller. The constructor fills the movement-type list from the database and adds a blank
' row. Accept validates the date and number fields, rebuilds SQL_WHERE, clears CANCELADO and hides
' the form. Cancel sets CANCELADO and hides it. The caller reads both fields once the form is
' hidden. Provider lookup, from the button or F3, fills the provider number and name boxes.
Imports Fenix_Datos_GT

Public Class frmBuscar_asientos_costos_conceptos

    ''' <summary>
    ''' Starts True, so a dialog dismissed without Accept reads as cancelled. Callers should check
    ''' it before using SQL_WHERE.
    ''' </summary>
    Public CANCELADO As Boolean = True
    ''' <summary>
    ''' Holds the condition without the WHERE keyword. Every Accept rebuilds it.
    ''' </summary>
    Public SQL_WHERE As String = ""

    Public Sub New()

        ' Llamada requerida por el Diseñador.
        InitializeComponent()

        Using DA As New System.Data.SqlClient.SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_MOVIMIENTO_ASIENTOS_COSTOS_CONCEPTOS", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim DT As New DataTable()
            DA.Fill(DT)
            ' The added row has DBNull in TIPO and DESCRIPCION and stands for "any type". Nulls
            ' sort first in an ascending DataView sort, so index 0 selects this blank row.
            DT.Rows.Add(DT.NewRow())
            Dim BS As New BindingSource()
            BS.DataSource = DT
            BS.Sort = "TIPO"
            txtTipo_movimiento.DataSource = BS
            txtTipo_movimiento.ValueMember = "TIPO"
            txtTipo_movimiento.DisplayMember = "DESCRIPCION"
            txtTipo_movimiento.SelectedIndex = 0
        End Using

    End Sub

    Private Sub cmdAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click

        Dim UnaFecha As DateTime
        ' "  /  /" is the text of an empty date mask, so an empty box is skipped. The parsed value
        ' is discarded; this step only rejects bad input before the clause is built.
        If txtFecha_desde.Text <> "  /  /" Then
            If Not DateTime.TryParse(txtFecha_desde.Text, UnaFecha) Then
                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtFecha_desde.Focus()
                Exit Sub
            End If
        End If
        If txtFecha_hasta.Text <> "  /  /" Then
            If Not DateTime.TryParse(txtFecha_hasta.Text, UnaFecha) Then
                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtFecha_hasta.Focus()
                Exit Sub
            End If
        End If

        ' unInteger is used only to test that each number field parses.
        Dim unInteger As Integer
        If txtNumero1_comprobante.Text <> "" Then
            If Not Integer.TryParse(txtNumero1_comprobante.Text, unInteger) Then
                MessageBox.Show("Número de punto de venta incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNumero1_comprobante.Focus()
                Exit Sub
            End If
        End If
        If txtNumero2_comprobante.Text <> "" Then
            If Not Integer.TryParse(txtNumero2_comprobante.Text, unInteger) Then
                MessageBox.Show("Número de orden de pago incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNumero2_comprobante.Focus()
                Exit Sub
            End If
        End If

        ' Cleared first so that pressing Accept again does not append to the previous clause.
        SQL_WHERE = ""

        ' Dates are written as yyyyMMdd literals, which do not depend on the machine's date
        ' format.
        If IsDate(txtFecha_desde.Text) Then SQL_WHERE &= " AND ASIENTOS_COSTOS_CONCEPTOS.FECHA >= '" & Date.Parse(txtFecha_desde.Text).ToString("yyyyMMdd") & "'"
        If IsDate(txtFecha_hasta.Text) Then SQL_WHERE &= " AND ASIENTOS_COSTOS_CONCEPTOS.FECHA <= '" & Date.Parse(txtFecha_hasta.Text).ToString("yyyyMMdd") & "'"
        ' Only a real type adds a condition. The blank row's DBNull value leaves the type
        ' unfiltered.
        If txtTipo_movimiento.SelectedValue IsNot DBNull.Value Then SQL_WHERE &= " AND ASIENTOS_COSTOS_CONCEPTOS.TIPO_MOVIMIENTO = " & txtTipo_movimiento.SelectedValue.ToString()
        ' Quotes are doubled so that a ' typed by the user stays inside the string literal.
        If txtLetra_comprobante.Text <> "" Then SQL_WHERE &= " AND ASIENTOS_COSTOS_CONCEPTOS.LETRA_COMPROBANTE = '" & txtLetra_comprobante.Text.Replace("'", "''") & "'"
        If txtNumero1_comprobante.Text <> "" Then SQL_WHERE &= " AND ASIENTOS_COSTOS_CONCEPTOS.NUMERO1_COMPROBANTE = " & txtNumero1_comprobante.Text
        If txtNumero2_comprobante.Text <> "" Then SQL_WHERE &= " AND ASIENTOS_COSTOS_CONCEPTOS.NUMERO2_COMPROBANTE= " & txtNumero2_comprobante.Text
        ' The % on both sides matches the typed text anywhere in the provider name. The filter
        ' uses the name box, not txtNumero_proveedor.
        If txtNombre_proveedor.Text <> "" Then SQL_WHERE &= " AND ASIENTOS_COSTOS_CONCEPTOS.NOMBRE_PROVEEDOR LIKE '%" & txtNombre_proveedor.Text.Replace("'", "''") & "%'"

        ' Each condition starts with " AND " (5 characters), so Substring(5) removes the first
        ' one. For example, " AND A = 1 AND B = 2" becomes "A = 1 AND B = 2". With no conditions,
        ' CONST_FILTRO_NULO is used instead.
        If SQL_WHERE <> "" Then SQL_WHERE = SQL_WHERE.Substring(5) Else SQL_WHERE = CONST_FILTRO_NULO

        CANCELADO = False
        ' Hide, not Close, keeps the form and its fields available to the caller after ShowDialog
        ' returns.
        Me.Hide()

    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

    Private Sub txtFecha_desde_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_desde.KeyPress
        KeyPressed(e, KeyPressedENUM.Fecha)
    End Sub

    Private Sub txtFecha_hasta_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_hasta.KeyPress
        KeyPressed(e, KeyPressedENUM.Fecha)
    End Sub

    Private Sub txtNombre_proveedor_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtNombre_proveedor.KeyDown
        ' F3 runs the same provider search as the button.
        If e.KeyCode = Keys.F3 Then cmdBuscarProveedor_Click(sender, e)
    End Sub

    Private Sub txtNombre_proveedor_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtNombre_proveedor.KeyPress
        KeyPressed(e, KeyPressedENUM.Letras)
    End Sub

    Private Sub txtTipo_movimiento_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipo_movimiento.KeyPress
        KeyPressed(e, KeyPressedENUM.Números)
    End Sub

    Private Sub txtComprobante_letra_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtLetra_comprobante.KeyPress
        KeyPressed(e, KeyPressedENUM.Letras)
    End Sub

    Private Sub txtComprobante_numero1_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero1_comprobante.KeyPress
        KeyPressed(e, KeyPressedENUM.Fecha)
    End Sub

    Private Sub txtComprobante_numero2_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero2_comprobante.KeyPress
        KeyPressed(e, KeyPressedENUM.Fecha)
    End Sub

    Private Sub frmBuscar_asientos_tesoreria1_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' F12 acts as Accept and goes through the same validation.
        If e.KeyCode = Keys.F12 Then cmdAceptar_Click(sender, e)
    End Sub

    Private Sub cmdBuscarProveedor_Click(sender As System.Object, e As System.EventArgs) Handles cmdBuscarProveedor.Click
        ' A result of 0 is treated as no selection, so both provider boxes keep their current
        ' text.
        Dim NUMERO_PROVEEDOR As Integer = oBuscar_proveedor.Buscar
        If NUMERO_PROVEEDOR <> 0 Then
            txtNumero_proveedor.Text = NUMERO_PROVEEDOR.ToString()
            txtNombre_proveedor.Text = oTABLA_PROVEEDORES.SELECT_NOMBRE(NUMERO_PROVEEDOR)
        End If
    End Sub

    Private Sub txtNumero_proveedor_GotFocus(sender As Object, e As System.EventArgs) Handles txtNumero_proveedor.GotFocus
        txtNumero_proveedor.SelectAll()
    End Sub

    Private Sub txtNumero_proveedor_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtNumero_proveedor.KeyDown
        If e.KeyCode = Keys.F3 Then cmdBuscarProveedor_Click(sender, e)
    End Sub

    Private Sub txtNumero_proveedor_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_proveedor.KeyPress
        KeyPressed(e, KeyPressedENUM.Fecha)
    End Sub

    Private Sub txtNumero_proveedor_LostFocus(sender As Object, e As System.EventArgs) Handles txtNumero_proveedor.LostFocus

        ' The number is trimmed before parsing, so surrounding spaces still resolve to a provider.
        txtNumero_proveedor.Text = txtNumero_proveedor.Text.Trim

        Dim NUMERO_PROVEEDOR As Integer
        ' Empty or non-numeric text leaves the name box unchanged.
        If Integer.TryParse(txtNumero_proveedor.Text, NUMERO_PROVEEDOR) Then
            txtNombre_proveedor.Text = oTABLA_PROVEEDORES.SELECT_NOMBRE(NUMERO_PROVEEDOR)
        End If

    End Sub

End Class
