' Dialog for editing one field of an invoice print format's detail line: its title, formula,
' length, alignment and X position. Accept runs field checks in order, then compiles the formula
' through the shared oCompilaCodigoImpresionComprobante object. Only then does it clear cancelado
' and hide the form. Because the form is hidden rather than closed, its controls and flag stay
' readable afterwards.
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Facturacion_Electronica
Imports Fenix_Datos_GT.mImpresoraMatricialTexto
Imports Fenix_Datos_GT.mTiposMatricialTexto

Public Class frmArchivos_formato_factura_formula_detalle

    ''' <summary>
    ''' Starts True, so leaving the dialog any way other than a successful Accept counts as
    ''' cancelled.
    ''' </summary>
    Public cancelado As Boolean = True
    Public indice As Integer

    Private Sub txtAlin_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtAlin.KeyPress
        KeyPressed(e, KeyPressedENUM.normal)
    End Sub

    Private Sub txtFormato_GotFocus(sender As Object, e As System.EventArgs) Handles txtFormato.GotFocus
        txtFormato.SelectAll()
    End Sub

    Private Sub txtFormato_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtFormato.KeyPress
        KeyPressed(e, KeyPressedENUM.normal)
    End Sub

    Private Sub txtFormula_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtFormula.KeyPress
        KeyPressed(e, KeyPressedENUM.normal)
    End Sub

    Private Sub txtTitulo_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtTitulo.KeyPress
        KeyPressed(e, KeyPressedENUM.normal)
    End Sub

    Private Sub txtLongitud_GotFocus(sender As Object, e As System.EventArgs) Handles txtLongitud.GotFocus
        txtLongitud.SelectAll()
    End Sub

    ''' <summary>
    ''' Typing is limited to integers, but the text can still be empty, which the IsNumeric check in
    ''' cmdAceptar_Click catches.
    ''' </summary>
    Private Sub txtLongitud_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtLongitud.KeyPress
        KeyPressed(e, KeyPressedENUM.solo_numeros_enteros)
    End Sub

    ''' <summary>
    ''' Checks run in this order, and the first failure shows a message, focuses its control and
    ''' exits. The formula compile runs only after the simple field checks pass.
    ''' </summary>
    Private Sub cmdAceptar_Click(sender As System.Object, e As System.EventArgs) Handles cmdAceptar.Click

        If Trim(txtTitulo.Text) = "" Then
            MessageBox.Show("Falta el título del campo.", "ATENCINO", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtTitulo.Focus()
            Exit Sub
        End If

        If Trim(txtFormula.Text) = "" Then
            MessageBox.Show("Falta la fórmula.", "ATENCINO", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFormula.Focus()
            Exit Sub
        End If

        If Not IsNumeric(txtLongitud.Text) Then
            MessageBox.Show("Longitud incorrecta.", "ATENCINO", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtLongitud.Focus()
            Exit Sub
        End If

        ' Only emptiness is checked here, not which alignment value was entered.
        If txtAlin.Text = "" Then
            MessageBox.Show("Seleccione el tipo de alineado.", "ATENCINO", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtAlin.Focus()
            Exit Sub
        End If

        Dim dPosicionX As Single
        ' Parsed as Single even though typing is limited to integers, so "12" passes and "" fails.
        If Single.TryParse(txtPosicion_X.Text, dPosicionX) = False Then
            MessageBox.Show("La posición X no es válida.", "ATENCINO", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtPosicion_X.Focus()
            Exit Sub
        End If

        If ValidarFormula() = False Then
            ' The error text comes from the compiler's sbErroresCompilacion, which the
            ' ValidarFormula call just above filled.
            MessageBox.Show(oCompilaCodigoImpresionComprobante.sbErroresCompilacion.ToString, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFormula.Focus()
            Exit Sub
        End If

        cancelado = False
        Me.Hide()

    End Sub

    Private Sub cmdValida_formula_Click(sender As System.Object, e As System.EventArgs) Handles cmdValida_formula.Click
        If ValidarFormula() = True Then
            MessageBox.Show("La fómula está correcta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show(oCompilaCodigoImpresionComprobante.sbErroresCompilacion.ToString, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    ''' <summary>
    ''' Wraps the formula text in a generated class named "CAMPO" and compiles it. The compiler is
    ''' started fresh and terminated on each call. Callers read sbErroresCompilacion after
    ''' TerminaCompilador, so the errors are still available after termination.
    ''' </summary>
    Private Function ValidarFormula() As Boolean

        oCompilaCodigoImpresionComprobante.IniciaCompilador()
        oCompilaCodigoImpresionComprobante.GenerarCodigoDinamicoClaseCampo("CAMPO", txtFormula.Text)
        ValidarFormula = oCompilaCodigoImpresionComprobante.CompilarCodigoDinamico
        oCompilaCodigoImpresionComprobante.TerminaCompilador()

    End Function

    Private Sub txtX_GotFocus(sender As Object, e As System.EventArgs) Handles txtPosicion_X.GotFocus
        txtPosicion_X.SelectAll()
    End Sub

    ''' <summary>
    ''' X accepts only integer keystrokes, although cmdAceptar_Click parses it as Single.
    ''' </summary>
    Private Sub txtX_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtPosicion_X.KeyPress
        KeyPressed(e, KeyPressedENUM.solo_numeros_enteros)
    End Sub

    Private Sub cmdCancelar_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancelar.Click
        cancelado = True
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Passes the invoice-detail function constant to the picker. The chosen function replaces the
    ''' whole formula. An empty result leaves the formula unchanged. The picker is disposed after
    ''' use.
    ''' </summary>
    Private Sub cmdFunciones_Click(sender As System.Object, e As System.EventArgs) Handles cmdFunciones.Click
        With frmBuscarFuncion
            .parametro_modulo = CONST_FUNCIONES_IMPRESION_FACTURA_DETALLE
            .ShowDialog()
            If .funcion <> "" Then
                txtFormula.Text = .funcion
            End If
            .Dispose()
        End With
    End Sub

End Class
