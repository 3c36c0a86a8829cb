' Dialog that asks for a cost centre code and reports the outcome through CANCELADO, hiding rather
' than closing so the form and its fields stay available to whoever showed it. The description box
' follows the code through the search button and the code box's LostFocus, both looking it up in
' oTABLA_CENTROS_COSTO. Aceptar accepts only a code that exists and is imputable, Ignorar accepts
' with an empty code, and Cancelar or Escape leave CANCELADO True.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM
Imports Fenix_Mensajes_Pantalla.oMessageBox

Public Class frmMovimientos_remitos_destino_grabar

    ''' <summary>
    ''' Starts True, and only Aceptar and Ignorar set it to False, each just before hiding.
    ''' </summary>
    Public CANCELADO As Boolean = True

    Private Sub frmMovimientos_gastos_destino_grabar_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.cmdCancelar_Click(sender, e)
        End If
    End Sub

    Private Sub cmdBuscar_codigo_concepto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdBuscar_centro_costos.Click
        Dim iCodigo As String = oBuscar_centro_costo.Buscar()
        ' An empty search result clears the description but keeps any code already typed.
        If iCodigo = "" Then
            txtDescripcion_centro_costos.Text = ""
            Exit Sub
        End If
        txtCodigo_centro_costos.Text = iCodigo
        txtDescripcion_centro_costos.Text = oTABLA_CENTROS_COSTO.SELECT_DESCRIPCION(oTABLA_CENTROS_COSTO.SELECT_REGISTRO(iCodigo))
        ' Tabbing off the code box fires its LostFocus, which trims the code and looks up the
        ' description again.
        txtCodigo_centro_costos.Focus()
        SendKeys.Send("{TAB}")
    End Sub


    Private Sub cmdCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

    Private Sub cmdAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        ' Existence is checked first, so the imputable check only looks up a code that exists; on
        ' either failure focus returns to the code box and the dialog stays open.
        If Not oTABLA_CENTROS_COSTO.EXISTE(txtCodigo_centro_costos.Text) = True Then
            MostrarError("Código de centro de costo inexistente.", "MOVIMIENTOS > ASIENTOS DE COSTOS > DESTINOS > Aceptar", "", Nothing)
            txtCodigo_centro_costos.Focus()
            Exit Sub
        End If
        If Not oTABLA_CENTROS_COSTO.SELECT_IMPUTABLE(oTABLA_CENTROS_COSTO.SELECT_REGISTRO(txtCodigo_centro_costos.Text)) = True Then
            MostrarError("Código de centro de costo no imputable.", "MOVIMIENTOS > ASIENTOS DE COSTOS > DESTINOS > Aceptar", "", Nothing)
            txtCodigo_centro_costos.Focus()
            Exit Sub
        End If
        CANCELADO = False
        Me.Hide()
    End Sub

    Private Sub txtCodigo_centro_costos_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCodigo_centro_costos.GotFocus
        txtCodigo_centro_costos.SelectAll()
    End Sub

    Private Sub txtCodigo_centro_costos_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo_centro_costos.KeyPress
        Call KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.[INTEGER])
    End Sub

    Private Sub txtCodigo_centro_costos_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCodigo_centro_costos.LostFocus
        ' Trimming first means " 12 " and "12" look up the same record.
        txtCodigo_centro_costos.Text = txtCodigo_centro_costos.Text.Trim()
        txtDescripcion_centro_costos.Text = oTABLA_CENTROS_COSTO.SELECT_DESCRIPCION(oTABLA_CENTROS_COSTO.SELECT_REGISTRO(txtCodigo_centro_costos.Text))
    End Sub

    Private Sub cmdIgnorar_Click(sender As Object, e As EventArgs) Handles cmdIgnorar.Click
        ' Returns as not cancelled with an empty code, skipping both checks that Aceptar applies.
        txtCodigo_centro_costos.Text = ""
        CANCELADO = False
        Me.Hide()
    End Sub
End Class
