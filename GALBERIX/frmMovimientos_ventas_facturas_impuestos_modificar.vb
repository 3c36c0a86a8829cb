' A dialog for entering one tax line of a sales invoice: tax type, provincial jurisdiction,
' municipal jurisdiction, description, base, rate and amount. The constructor fills the two combo
' boxes from TIPOS_IMPUESTO and TIPOS_PROVINCIA and sets the numeric fields to zero. When the base
' or rate field loses focus, it is reformatted and the amount is recomputed as base × rate / 100.
' F12 runs that recalculation and then accepts. Both buttons only hide the form, so the caller
' reads CANCELADO and the controls afterwards.
Imports Fenix_Mensajes_Pantalla
Imports Fenix_Datos_GT
Imports System.Data.SqlClient
Imports Fenix_Datos_GT.mTiposGeneral
Public Class frmMovimientos_ventas_facturas_impuestos_modificar
    ''' <summary>
    ''' Starts True and is set False only at the end of cmdAceptar_Click. Any other way of leaving
    ''' the form therefore reports a cancellation.
    ''' </summary>
    Public CANCELADO As Boolean = True

    Public Sub New()

        ' Esta llamada es exigida por el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

        Using _adapter As New SqlDataAdapter("SELECT TIPO, LTRIM(STR(TIPO)) + ' - ' + DESCRIPCION AS DESCRIPCION FROM TIPOS_IMPUESTO", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            ' The displayed text joins the numeric code and the description, such as "5 - "
            ' followed by the description. TIPO stays the value that is returned.
            Dim _datatable As New DataTable
            _adapter.Fill(_datatable)
            Dim _bs As New BindingSource
            _bs.DataSource = _datatable
            _bs.Sort = "TIPO"
            txtTipo_impuesto.DataSource = _bs
            txtTipo_impuesto.DisplayMember = "DESCRIPCION"
            txtTipo_impuesto.ValueMember = "TIPO"
            ' With no type selected, SelectedValue is Nothing, which cmdAceptar_Click rejects
            ' until the user picks one.
            txtTipo_impuesto.SelectedIndex = -1
        End Using
        Using _adapter As New SqlDataAdapter("SELECT * FROM TIPOS_PROVINCIA", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim _dt As New DataTable
            _adapter.Fill(_dt)
            ' Adds one empty row after the loaded provinces. This gives the list a blank choice,
            ' and that row sits last because this list is not sorted.
            _dt.Rows.Add(_dt.NewRow)

            txtCodigo_jurisdiccion_iibb.ValueMember = "CODIGO"
            txtCodigo_jurisdiccion_iibb.DisplayMember = "NOMBRE"
            Dim _bs As New BindingSource
            _bs.DataSource = _dt
            txtCodigo_jurisdiccion_iibb.DataSource = _bs
            txtCodigo_jurisdiccion_iibb.SelectedIndex = -1

        End Using

        ' The pattern's trailing "0.00" forces the digits, so zero shows as "0.00" rather than an
        ' empty string.
        txtAlicuota.Text = Format(0, "###,###,##0.00")
        txtBase_imponible.Text = Format(0, "###,###,##0.00")
        txtImporte.Text = Format(0, "###,###,##0.00")

    End Sub


    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

    ''' <summary>
    ''' The order of checks is: parse base, rate and amount; require a tax type; confirm a zero
    ''' amount, base or rate; require a description. Each failure focuses the offending field and
    ''' leaves CANCELADO True. Thousands separators inserted by Format still parse, because the
    ''' default number styles allow them.
    ''' </summary>
    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click

        Dim _Base_imponible, _texto_importe As Decimal
        If Decimal.TryParse(txtBase_imponible.Text, _Base_imponible) = False Then
            MessageBox.Show("Base imponible inválida.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtBase_imponible.Focus()
            Exit Sub
        End If
        ' The rate is parsed as Single here only for the zero check. The LostFocus handlers parse
        ' it as Decimal for the arithmetic.
        Dim _texto_alicuota As Single
        If Single.TryParse(txtAlicuota.Text, _texto_alicuota) = False Then
            MessageBox.Show("Alícuota inválida.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtAlicuota.Focus()
            Exit Sub
        End If
        If Decimal.TryParse(txtImporte.Text, _texto_importe) = False Then
            MessageBox.Show("Importe inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtImporte.Focus()
            Exit Sub
        End If
        If txtTipo_impuesto.SelectedValue Is Nothing Then
            oMessageBox.MostrarError("Falta el tipo de tributo.", "MOVIMIENTOS > VENTAS > FACTURACION > Impuestos", "", Nothing)
            txtTipo_impuesto.Focus()
            Exit Sub
        End If

        If _texto_importe = 0 Then
            If oMessageBox.MostrarPregunta("El importe es cero.", "MOVIMIENTOS > VENTAS > FACTURACION > IMPUESTOS > Editar", MessageBoxDefaultButton.Button2, MessageBoxIcon.Question) = DialogResult.No Then
                txtImporte.Focus()
                Exit Sub
            End If
        End If
        If _Base_imponible = 0 Then
            ' Button2 is "No" in a YesNo box, so pressing Enter returns to the base field instead
            ' of accepting a zero base.
            If MessageBox.Show("La base es cero." & vbCrLf & "Ignorar y continuar?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.No Then
                txtBase_imponible.Focus()
                Exit Sub
            End If
        End If
        If _texto_alicuota = 0 Then
            If MessageBox.Show("La alícuota es cero." & vbCrLf & "Ignorar y continuar?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.No Then
                txtAlicuota.Focus()
                Exit Sub
            End If
        End If
        If txtDescripcion.Text = "" Then
            oMessageBox.MostrarError("Falta la descripción.", "MOVIMIENTOS > VENTAS > FACTURACION > Impuestos", "", Nothing)
            txtDescripcion.Focus()
            Exit Sub
        End If
        ' Reached only when every check passed or every zero warning was answered Yes.
        CANCELADO = False
        Me.Hide()
    End Sub

    Private Sub txtAlicuota_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtAlicuota.KeyPress
        KeyPressed(e, KeyPressedENUM.POSITIVO_DECIMALES_2)
    End Sub

    Private Sub txtBase_imponible_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtBase_imponible.KeyPress
        KeyPressed(e, KeyPressedENUM.POSITIVO_DECIMALES_2)
    End Sub


    Private Sub txtImporte_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtImporte.KeyPress
        KeyPressed(e, KeyPressedENUM.POSITIVO_DECIMALES_2)
    End Sub
    Private Sub frmMovimientos_ventas_facturas_dialogo_impuestos_editar_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Accepting by key does not move focus, so LostFocus would not fire. The handlers are
        ' called directly so the amount is current before validation.
        If e.KeyCode = Keys.F12 Then
            ' Recalculates the amount first when F12 is pressed while still in the base or rate field.
            If txtBase_imponible.Focused Then txtBase_imponible_LostFocus(txtBase_imponible, EventArgs.Empty)
            If txtAlicuota.Focused Then txtAlicuota_LostFocus(txtAlicuota, EventArgs.Empty)
            ' The KeyEventArgs is passed on as plain EventArgs, and cmdAceptar_Click does not use
            ' it.
            Me.cmdAceptar_Click(sender, e)
        End If
    End Sub
    Private Sub txtCodigo_jurisdiccion_iibb_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigo_jurisdiccion_iibb.KeyPress
        KeyPressed(e, KeyPressedENUM.SOLO_NUMEROS_ENTEROS_NO_NEGATIVO)
    End Sub

    Private Sub txtJurisdiccion_municipal_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtJurisdiccion_municipal.KeyPress
        KeyPressed(e, KeyPressedENUM.LETRAS_NO_MAYUSCULAS_Y_NUMEROS)
    End Sub

    Private Sub txtTipo_impuesto_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtTipo_impuesto.KeyPress
        KeyPressed(e, KeyPressedENUM.SOLO_NUMEROS_ENTEROS_NO_NEGATIVO)
    End Sub
    Private Sub txtDescripcion_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtDescripcion.KeyPress
        KeyPressed(e, KeyPressedENUM.LETRAS_NO_MAYUSCULAS_Y_NUMEROS)

    End Sub

    ''' <summary>
    ''' Example: base "1000" and rate "21.00" give 1000 × 21 / 100 = 210, shown as "210.00". The
    ''' base is shown with grouping, such as "1,000.00" in cultures that use commas. If the base
    ''' does not parse, nothing changes. If only the rate fails to parse, the base is reformatted
    ''' and the amount is left as it was.
    ''' </summary>
    Private Sub txtBase_imponible_LostFocus(sender As Object, e As EventArgs) Handles txtBase_imponible.LostFocus
        Dim _base_imponible As Decimal
        If Decimal.TryParse(txtBase_imponible.Text, _base_imponible) Then
            txtBase_imponible.Text = Format(_base_imponible, "###,###,##0.00")
            Dim _alicuota As Decimal
            If Decimal.TryParse(txtAlicuota.Text, _alicuota) Then
                txtImporte.Text = Format(_base_imponible * _alicuota / 100, "###,###,##0.00")
            End If
        End If
    End Sub

    ''' <summary>
    ''' This mirrors the base handler. For example, rate "10.5" with base "200" becomes "10.50" and
    ''' gives an amount of "21.00". Any amount typed by hand is overwritten here.
    ''' </summary>
    Private Sub txtAlicuota_LostFocus(sender As Object, e As EventArgs) Handles txtAlicuota.LostFocus
        Dim _alicuota As Decimal
        If Decimal.TryParse(txtAlicuota.Text, _alicuota) Then
            txtAlicuota.Text = Format(_alicuota, "###,###,##0.00")
            Dim _base_imponible As Decimal
            If Decimal.TryParse(txtBase_imponible.Text, _base_imponible) Then
                txtImporte.Text = Format(_base_imponible * _alicuota / 100, "###,###,##0.00")
            End If
        End If
    End Sub

    ''' <summary>
    ''' The amount is only reformatted, never recomputed. A typed amount can therefore differ from
    ''' base × rate / 100 until the base or rate loses focus again.
    ''' </summary>
    Private Sub txtImporte_LostFocus(sender As Object, e As EventArgs) Handles txtImporte.LostFocus
        Dim _importe As Decimal
        If Decimal.TryParse(txtImporte.Text, _importe) Then
            txtImporte.Text = Format(_importe, "###,###,##0.00")
        End If
    End Sub
End Class
