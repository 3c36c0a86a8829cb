' A dialog for editing one field of an invoice header print layout: its title, formula, length,
' alignment and X/Y position. Accept checks each input in order and stops at the first failure,
' showing a message and focusing that control. The formula is checked last, by compiling it
' through the shared compiler object. Both Accept and Cancel hide the form rather than close it,
' so the control values and the cancelado flag can still be read afterwards.
Option Explicit On
Option Strict On

Imports Fenix_Datos_GT.mTiposGeneral

Public Class frmArchivos_formato_factura_formula_encabezado
    ''' <summary>
    ''' Starts as True, and only a fully validated Accept clears it.
    ''' </summary>
    Public cancelado As Boolean = True
    Public indice As Integer

    Private Sub txtAlin_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtAlin.KeyPress
        KeyPressed(e, KeyPressedENUM.NADA)
    End Sub

    Private Sub txtFormato_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFormato.KeyPress
        KeyPressed(e, KeyPressedENUM.NADA)
    End Sub

    Private Sub txtFormula_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFormula.KeyPress
        KeyPressed(e, KeyPressedENUM.NADA)
    End Sub

    Private Sub txtTitulo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtTitulo.KeyPress
        KeyPressed(e, KeyPressedENUM.NADA)
    End Sub

    ''' <summary>
    ''' Selecting all on focus lets typed digits replace the old length instead of being appended to
    ''' it.
    ''' </summary>
    Private Sub txtLongitud_GotFocus(sender As Object, e As EventArgs) Handles txtLongitud.GotFocus
        txtLongitud.SelectAll()
    End Sub

    ''' <summary>
    ''' The length and position boxes use the NUMERO mode of KeyPressed, while the text boxes use
    ''' NADA.
    ''' </summary>
    Private Sub txtLongitud_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtLongitud.KeyPress
        KeyPressed(e, KeyPressedENUM.NUMERO)
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click

        ' The checks run from cheapest to costliest, so the formula is only compiled once every
        ' other field has passed.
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

        ' An index below 1 rejects both "no selection" (-1) and the first list entry (0), so the
        ' first entry never counts as a chosen alignment.
        If txtAlin.SelectedIndex < 1 Then
            MessageBox.Show("Seleccione el tipo de alineado.", "ATENCINO", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtAlin.Focus()
            Exit Sub
        End If

        ' uX and uY are parsed only to validate the input. For example, "12.5" passes under a
        ' culture whose decimal separator is a dot, while an empty box fails.
        Dim uX As Single
        If Not Single.TryParse(txtPosicion_X.Text, uX) Then
            MessageBox.Show("La posición X no es válida.", "ATENCINO", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtPosicion_X.Focus()
            Exit Sub
        End If

        Dim uY As Single
        If Not Single.TryParse(txtPosicion_Y.Text, uY) Then
            MessageBox.Show("La posición Y no es válida.", "ATENCINO", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtPosicion_Y.Focus()
            Exit Sub
        End If

        ' The error text is read from sbErroresCompilacion after ValidarFormula has already called
        ' TerminaCompilador.
        If Not ValidarFormula() Then
            MessageBox.Show(oCompilaCodigoImpresionComprobante.sbErroresCompilacion.ToString, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFormula.Focus()
            Exit Sub

        End If

        cancelado = False
        ' Hide keeps this instance alive, so the field values entered here stay available.
        Me.Hide()
    End Sub

    Private Sub cmdValida_formula_Click(sender As Object, e As EventArgs) Handles cmdValida_formula.Click
        If ValidarFormula() Then
            MessageBox.Show("La fómula está correcta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show(oCompilaCodigoImpresionComprobante.sbErroresCompilacion.ToString, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    ''' <summary>
    ''' The calls must run in order: start the compiler, wrap the formula text in a generated class
    ''' named "CAMPO", compile it, then end the compiler. The function returns the compile result.
    ''' </summary>
    Private Function ValidarFormula() As Boolean
        oCompilaCodigoImpresionComprobante.IniciaCompilador()
        oCompilaCodigoImpresionComprobante.GenerarCodigoDinamicoClaseCampo("CAMPO", txtFormula.Text)
        ValidarFormula = oCompilaCodigoImpresionComprobante.CompilarCodigoDinamico()
        oCompilaCodigoImpresionComprobante.TerminaCompilador()
    End Function

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        cancelado = True
        Me.Hide()
    End Sub

    Private Sub txtPosicion_X_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPosicion_X.KeyPress
        KeyPressed(e, KeyPressedENUM.NUMERO)
    End Sub

    Private Sub txtPosicion_Y_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPosicion_Y.KeyPress
        KeyPressed(e, KeyPressedENUM.NUMERO)
    End Sub

    Private Sub cmdFunciones_Click(sender As Object, e As EventArgs) Handles cmdFunciones.Click
        ' The picker's module parameter must be set before ShowDialog. The chosen function
        ' replaces the whole formula, but only if a non-empty one was returned.
        With frmBuscarFuncion
            .parametro_modulo = CONST_FUNCIONES_IMPRESION_FACTURA_CABECERA
            .ShowDialog()

            If .funcion <> "" Then
                Me.txtFormula.Text = .funcion
            End If

            .Dispose()
        End With
    End Sub

    Private Sub chkImprimir_titulo_campo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles chkImprimir_titulo_campo.KeyPress
        KeyPressed(e, KeyPressedENUM.NADA)
    End Sub
End Class
