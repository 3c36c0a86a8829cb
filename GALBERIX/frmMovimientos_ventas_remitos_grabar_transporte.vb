' Dialog that collects the transport data for a sales delivery note: weights, package count,
' driver, truck and trailer plates with their provinces. The constructor fills the three lookup
' combo boxes from the database and leaves each one with no selection. Aceptar checks the fields
' in a fixed order and stops at the first failure. Only a full pass sets CANCELADO to False before
' the form is hidden. Because the form is hidden rather than closed, the instance and its control
' values remain after it disappears, and every new showing resets CANCELADO to True.
Option Explicit On

Imports Fenix_Mensajes_Pantalla.oMessageBox
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mDB

Public Class frmMovimientos_ventas_remitos_grabar_transporte

    ''' <summary>
    ''' InitializeComponent must run first so the combo boxes exist before they are bound. Each
    ''' lookup is filled from its own adapter and disposed by its Using block once the DataTable
    ''' holds the rows.
    ''' </summary>
    Public Sub New()

        InitializeComponent()

        ' Llena: txtTipo_documento
        Using da As New SqlClient.SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_DOCUMENTO ORDER BY TIPO",
                                                 CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim dt As New DataTable
            da.Fill(dt)
            txtTipo_documento_conductor.DataSource = dt
            txtTipo_documento_conductor.ValueMember = "TIPO"
            txtTipo_documento_conductor.DisplayMember = "DESCRIPCION"
            ' Binding selects the first row automatically, so the index is reset to -1 afterwards;
            ' the user must then pick a document type explicitly, and an empty Text fails the
            ' check in cmdAceptar_Click.
            txtTipo_documento_conductor.SelectedIndex = -1
        End Using

        ' Llena: txtProvincia_dominio_camion
        Using da As New SqlClient.SqlDataAdapter("SELECT CODIGO, NOMBRE FROM TIPOS_PROVINCIA ORDER BY NOMBRE",
                                                 CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim dt As New DataTable
            da.Fill(dt)
            Dim bs As New BindingSource
            bs.DataSource = dt
            bs.Sort = "NOMBRE"
            txtProvincia_dominio_camion.DataSource = bs
            txtProvincia_dominio_camion.ValueMember = "CODIGO"
            txtProvincia_dominio_camion.DisplayMember = "NOMBRE"
            ' With SelectedIndex -1, SelectedValue is Nothing, which is what the province checks
            ' in cmdAceptar_Click test for.
            txtProvincia_dominio_camion.SelectedIndex = -1
        End Using

        ' Llena: txtProvincia_dominio_acoplado
        Using da As New SqlClient.SqlDataAdapter("SELECT CODIGO, NOMBRE FROM TIPOS_PROVINCIA ORDER BY NOMBRE",
                                                 CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            ' The trailer combo gets its own DataTable and BindingSource instead of sharing the
            ' truck's; combos bound to the same source share one current position, so choosing a
            ' truck province would also change the trailer province.
            Dim dt As New DataTable
            da.Fill(dt)
            Dim bs As New BindingSource
            bs.DataSource = dt
            bs.Sort = "NOMBRE"
            txtProvincia_dominio_acoplado.DataSource = bs
            txtProvincia_dominio_acoplado.ValueMember = "CODIGO"
            txtProvincia_dominio_acoplado.DisplayMember = "NOMBRE"
            txtProvincia_dominio_acoplado.SelectedIndex = -1
        End Using

    End Sub

    ''' <summary>
    ''' Public result flag: True unless the last showing ended through a fully validated Aceptar.
    ''' </summary>
    Public CANCELADO As Boolean = True

#Region "Keys"

    ''' <summary>
    ''' Handles txtPatente_acoplado despite its name; every free-text field in this region passes
    ''' its key presses to the shared KeyPressed helper with the same blnAceptarTodo mode.
    ''' </summary>
    Private Sub txtDominio_acoplado_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPatente_acoplado.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.blnAceptarTodo)
    End Sub

    Private Sub txtDominio_camion_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPatente_camion.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.blnAceptarTodo)
    End Sub

    Private Sub txtNombre_conductor_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNombre_conductor.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.blnAceptarTodo)
    End Sub

    Private Sub txtNumero_documento_conductor_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNumero_documento_conductor.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.blnAceptarTodo)
    End Sub

    Private Sub txtProvincia_dominio_acoplado_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtProvincia_dominio_acoplado.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.blnAceptarTodo)
    End Sub

    Private Sub txtProvincia_dominio_camion_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtProvincia_dominio_camion.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.blnAceptarTodo)
    End Sub

    Private Sub txtTipo_documento_conductor_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtTipo_documento_conductor.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.blnAceptarTodo)
    End Sub

#End Region

    ''' <summary>
    ''' Each failed check shows an error, moves focus to the offending control and exits, leaving
    ''' CANCELADO True and the form visible; only the first failing field is reported per click.
    ''' </summary>
    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click

        ' valor is thrown away; the parses only prove the text is numeric in the current culture,
        ' and the text boxes themselves remain the source of the values. An empty box fails, so
        ' "0" must be typed to mean zero.
        Dim valor As Decimal

        If Decimal.TryParse(txtPeso_bruto.Text, valor) = False Then
            MostrarError("Peso bruto inválido.", "MOVIMIENTOS > REMITOS DE VENTA > Grabar", "", Nothing)
            With txtPeso_bruto
                .Focus()
            End With
            Exit Sub
        End If

        If Decimal.TryParse(txtPeso_tara.Text, valor) = False Then
            MostrarError("Peso de tara inválido.", "MOVIMIENTOS > REMITOS DE VENTA > Grabar", "", Nothing)
            With txtPeso_tara
                .Focus()
            End With
            Exit Sub
        End If

        ' Bultos is parsed as Decimal, so a fractional count such as "2,5" passes whenever the
        ' comma is the culture's decimal separator.
        If Decimal.TryParse(txtBultos.Text, valor) = False Then
            MostrarError("Bultos inválido.", "MOVIMIENTOS > REMITOS DE VENTA > Grabar", "", Nothing)
            With txtBultos
                .Focus()
            End With
            Exit Sub
        End If

        ' Only an exactly empty string is rejected; text made only of spaces passes.
        If txtNombre_conductor.Text = "" Then
            MostrarError("Falta el nombre del condictor.", "MOVIMIENOTOS > REMITOS > Grabar", "", Nothing)
            With txtNombre_conductor
                .Focus()
            End With
            Exit Sub
        End If

        If txtNumero_documento_conductor.Text = "" Then
            MostrarError("Falta el número de documento del conductor.", "MOVIMIENOTOS > REMITOS > Grabar", "", Nothing)
            With txtNumero_documento_conductor
                .Focus()
            End With
            Exit Sub
        End If

        ' This check looks at the displayed Text, while the province checks below look at
        ' SelectedValue.
        If txtTipo_documento_conductor.Text = "" Then
            MostrarError("Falta el tipo de documento del conductor.", "MOVIMIENOTOS > REMITOS > Grabar", "", Nothing)
            With txtTipo_documento_conductor
                .Focus()
            End With
            Exit Sub
        End If

        If txtPatente_camion.Text = "" Then
            MostrarError("Falta la patente del camión.", "MOVIMIENOTOS > REMITOS > Grabar", "", Nothing)
            With txtPatente_camion
                .Focus()
            End With
            Exit Sub
        End If

        If txtProvincia_dominio_camion.SelectedValue Is Nothing Then
            MostrarError("Falta la provincia de la patente del camión.", "MOVIMIENOTOS > REMITOS > Grabar", "", Nothing)
            With txtProvincia_dominio_camion
                .Focus()
            End With
            Exit Sub
        End If

        ' The trailer is optional. An empty plate asks for confirmation, and Button2 (No) is the
        ' default, so pressing Enter returns to the plate field. A plate that is filled in makes
        ' its province mandatory, while an empty plate skips the province check entirely.
        If txtPatente_acoplado.Text = "" Then
            If MessageBox.Show("Falta la patente del acoplado." & vbNewLine & vbNewLine &
                               "Ignorar y continuar?",
                               "ATENCION",
                               MessageBoxButtons.YesNo,
                               MessageBoxIcon.Question,
                               MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
                With txtPatente_acoplado
                    .Focus()
                End With
                Exit Sub
            End If
        Else
            If txtProvincia_dominio_acoplado.SelectedValue Is Nothing Then
                MostrarError("Falta la provincia de la patente del acoplado.", "MOVIMIENOTOS > REMITOS > Grabar", "", Nothing)

                With txtProvincia_dominio_acoplado
                    .Focus()
                End With
                Exit Sub
            End If
        End If

        ' Set before Hide so that the flag is already False by the time the form stops being
        ' visible.
        CANCELADO = False

        Me.Hide()

    End Sub

    ''' <summary>
    ''' Explicit cancel; the VisibleChanged reset would give the same value on the next showing
    ''' anyway, but this covers code that reads the flag straight after hiding.
    ''' </summary>
    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Every showing starts as cancelled, so only a new Aceptar turns CANCELADO False.
    ''' </summary>
    Private Sub frmMovimientos_ventas_remitos_grabar_transporte_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Me.Visible Then
            CANCELADO = True
        End If
    End Sub

    ''' <summary>
    ''' Selecting everything on focus makes typing replace the previous number instead of appending
    ''' to it.
    ''' </summary>
    Private Sub txtPeso_bruto_GotFocus(sender As Object, e As EventArgs) Handles txtPeso_bruto.GotFocus
        txtPeso_bruto.SelectAll()
    End Sub

    ''' <summary>
    ''' Numeric fields use the numbers-and-commas mode of KeyPressed; Aceptar still re-parses, since
    ''' pasted or malformed text such as "1,,2" can still arrive.
    ''' </summary>
    Private Sub txtPeso_bruto_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPeso_bruto.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.blnAceptarNumerosYcomas)
    End Sub

    Private Sub txtPeso_de_tara_GotFocus(sender As Object, e As EventArgs) Handles txtPeso_tara.GotFocus
        txtPeso_tara.SelectAll()
    End Sub

    Private Sub txtPeso_de_tara_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPeso_tara.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.blnAceptarNumerosYcomas)
    End Sub

    ''' <summary>
    ''' This field gets the same focus and key handling but is not checked by cmdAceptar_Click, so
    ''' it may be left empty.
    ''' </summary>
    Private Sub txtTipo_producto_inym_GotFocus(sender As Object, e As EventArgs) Handles txtTipo_producto_inym.GotFocus
        txtTipo_producto_inym.SelectAll()
    End Sub

    Private Sub txtTipo_producto_inym_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtTipo_producto_inym.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.blnAceptarTodo)
    End Sub

    Private Sub txtBultos_GotFocus(sender As Object, e As EventArgs) Handles txtBultos.GotFocus
        txtBultos.SelectAll()
    End Sub

    Private Sub txtBultos_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtBultos.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.blnAceptarNumerosYcomas)
    End Sub

End Class
