' A dialog for defining a total-formula field on an invoice print format: title, title placement,
' formula, length, alignment and X/Y position. Accept checks each input in turn, then compiles the
' formula through the shared oCompilaCodigoImpresionComprobante object. Only when everything
' passes does it clear cancelado and hide the form. Hiding instead of closing keeps the form and
' its controls alive after the dialog ends.
Imports Fenix_Datos_GT.mTiposGeneral

Public Class frmArchivos_formato_factura_formula_total

    ''' <summary>
    ''' Starts as True, so any way of leaving the dialog other than a successful Accept reads as
    ''' cancelled.
    ''' </summary>
    Public cancelado As Boolean = True
    Public indice As Integer

    Private Sub txtAlin_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtAlin.KeyPress
        KeyPressed(e, KeyPressedENUM.MAYUSCULA)
    End Sub

    ''' <summary>
    ''' Selecting all on focus makes typing replace the old value instead of appending to it.
    ''' </summary>
    Private Sub txtFormato_GotFocus(sender As Object, e As EventArgs) Handles txtFormato.GotFocus
        Me.txtFormato.SelectAll()
    End Sub

    Private Sub txtFormato_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFormato.KeyPress
        KeyPressed(e, KeyPressedENUM.MAYUSCULA)
    End Sub

    Private Sub txtFormula_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFormula.KeyPress
        KeyPressed(e, KeyPressedENUM.MAYUSCULA)
    End Sub

    Private Sub txtTitulo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtTitulo.KeyPress
        KeyPressed(e, KeyPressedENUM.MAYUSCULA)
    End Sub

    Private Sub txtLongitud_GotFocus(sender As Object, e As EventArgs) Handles txtLongitud.GotFocus
        Me.txtLongitud.SelectAll()
    End Sub


    Private Sub txtLongitud_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtLongitud.KeyPress
        KeyPressed(e, KeyPressedENUM.NUMERO)
    End Sub

    ''' <summary>
    ''' Checks run in a fixed order. The first failure shows its message, focuses the offending
    ''' control and exits, so later checks are skipped.
    ''' </summary>
    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click

        If Trim(Me.txtTitulo.Text) = "" Then
            MessageBox.Show("Falta el título del campo.", "ATENCINO", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.txtTitulo.Focus()
            Exit Sub
        End If

        ' Index 0 is rejected as well as -1 (nothing selected), so a real choice must be at index
        ' 1 or above.
        If Me.txtLugar_titulo.SelectedIndex < 1 Then
            MessageBox.Show("Seleccione el lugar del título.", "ATENCINO", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.txtLugar_titulo.Focus()
            Exit Sub
        End If

        If Trim(Me.txtFormula.Text) = "" Then
            MessageBox.Show("Falta la fórmula.", "ATENCINO", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.txtFormula.Focus()
            Exit Sub
        End If

        If Not IsNumeric(Me.txtLongitud.Text) Then
            MessageBox.Show("Longitud incorrecta.", "ATENCINO", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.txtLongitud.Focus()
            Exit Sub
        End If

        ' Only a completely empty box is rejected here. Text of spaces passes.
        If Me.txtAlin.Text = "" Then
            MessageBox.Show("Seleccione el tipo de alineado.", "ATENCINO", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.txtAlin.Focus()
            Exit Sub
        End If

        Dim iPosicion_X As Single
        ' The parsed X and Y values are only used to validate the text and are not stored by this
        ' method.
        If Not Single.TryParse(Me.txtPosicion_X.Text, iPosicion_X) Then
            MessageBox.Show("La posición X no es válida.", "ATENCINO", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.txtPosicion_X.Focus()
            Exit Sub
        End If

        Dim iPosicion_Y As Single
        If Not Single.TryParse(Me.txtPosicion_Y.Text, iPosicion_Y) Then
            MessageBox.Show("La posición Y no es válida.", "ATENCINO", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.txtPosicion_Y.Focus()
            Exit Sub
        End If

        ' Compilation runs last. The message text is whatever ValidarFormula left in
        ' sbErroresCompilacion.
        If Not Me.ValidarFormula Then
            MessageBox.Show(oCompilaCodigoImpresionComprobante.sbErroresCompilacion.ToString, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.txtFormula.Focus()
            Exit Sub
        End If

        ' Cleared before hiding, so the flag already reads False once the form is gone.
        Me.cancelado = False
        Me.Hide()

    End Sub

    Private Sub cmdValida_formula_Click(sender As Object, e As EventArgs) Handles cmdValida_formula.Click

        If Me.ValidarFormula() Then
            MessageBox.Show("La fómula está correcta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        MessageBox.Show(oCompilaCodigoImpresionComprobante.sbErroresCompilacion.ToString, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)

    End Sub

    ''' <summary>
    ''' Starts the compiler, wraps the formula text in generated code named "CAMPO", compiles it and
    ''' keeps the compile result before shutting the compiler down. Callers read
    ''' sbErroresCompilacion after this returns, so the errors must survive TerminaCompilador.
    ''' </summary>
    Private Function ValidarFormula() As Boolean

        oCompilaCodigoImpresionComprobante.IniciaCompilador()
        oCompilaCodigoImpresionComprobante.GenerarCodigoDinamicoClaseCampo("CAMPO", Me.txtFormula.Text)
        ValidarFormula = oCompilaCodigoImpresionComprobante.CompilarCodigoDinamico
        oCompilaCodigoImpresionComprobante.TerminaCompilador()

    End Function

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        Me.cancelado = True
        Me.Hide()
    End Sub


    Private Sub txtPosicion_X_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPosicion_X.KeyPress
        KeyPressed(e, KeyPressedENUM.NUMERO)
    End Sub

    Private Sub txtPosicion_Y_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPosicion_Y.KeyPress
        KeyPressed(e, KeyPressedENUM.NUMERO)
    End Sub

    ''' <summary>
    ''' Opens the function picker filtered by the invoice-totals constant. A chosen function
    ''' replaces the whole formula text rather than being inserted. An empty choice leaves the
    ''' formula as it was.
    ''' </summary>
    Private Sub cmdFunciones_Click(sender As Object, e As EventArgs) Handles cmdFunciones.Click
        With frmBuscarFuncion
            .parametro_modulo = CONST_FUNCIONES_IMPRESION_FACTURA_TOTALES
            .ShowDialog()
            If .funcion <> "" Then
                Me.txtFormula.Text = .funcion
            End If
            .Dispose()
        End With
    End Sub
End Class
