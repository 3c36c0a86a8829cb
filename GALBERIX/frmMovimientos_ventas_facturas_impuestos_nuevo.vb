' Collects one tax line for a sales document: a tax code checked against the sales tax table, a
' taxable base, a rate and an amount. Leaving the code box fills the description from the table,
' and leaving the base or rate box recomputes the amount as base times rate over 100. Accept runs
' the checks in order, stops at the first failure, and clears cancelado only when every check
' passes. Both buttons hide the form rather than close it, so its flag and text boxes stay
' readable after it is dismissed.
Option Explicit On

Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmMovimientos_ventas_facturas_impuestos_nuevo

  ''' <summary>
  ''' Starts True, and only the fully validated Accept path sets it False.
  ''' </summary>
  Public cancelado As Boolean = True


  Public Sub New()

    ' This call is required by the Windows Form Designer.
    InitializeComponent()

    ' Add any initialization after the InitializeComponent() call.
    txtAlicuota.Text = Format(0, "###,###,##0.00")
    txtBase_imponible.Text = Format(0, "###,###,##0.00")
    txtImporte.Text = Format(0, "###,###,##0.00")

  End Sub

  Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
    cancelado = True
    Me.Hide()
  End Sub

  Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click

    Dim importe As Decimal
    Dim base As Decimal
    Dim alicuota As Single
    Dim codigo As Int16

    ' codigo
    If Not Int16.TryParse(txtCodigo.Text, codigo) Then
      oMessageBox.MostrarError("Código inválido.", "Nuevo impuesto en comprobante de venta.", "", Nothing)
      txtCodigo.Focus()
      Exit Sub
    End If

    ' verifico que exista en tabla de impuesots
    If Not oTABLA_IMPUESTOS_VENTAS.EXISTE(codigo) Then
      oMessageBox.MostrarError("Código inexistente.", "Nuevo impuesto en comprobante de venta.", "", Nothing)
      txtCodigo.Focus()
      Exit Sub
    End If

    ' BASE IMPONIBLE

    If Not Decimal.TryParse(txtBase_imponible.Text, base) Then
      MessageBox.Show("Base imponible inválida.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
      txtBase_imponible.Focus()
      Exit Sub
    End If

    'ALICUOTA
    If Not Single.TryParse(txtAlicuota.Text, alicuota) Then
      MessageBox.Show("Alícuota inválida.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
      txtAlicuota.Focus()
      Exit Sub
    End If

    ' IMPORTE
    If Not Decimal.TryParse(txtImporte.Text, importe) Then
      MessageBox.Show("Importe inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
      Me.txtImporte.Focus()
      Exit Sub
    End If

    ' A zero amount is always rejected. A zero base or a zero rate only asks for confirmation, and
    ' Button2 makes No the default answer.
    If importe = 0 Then
      MessageBox.Show("El importe es cero." & vbNewLine, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
      Me.txtImporte.Focus()
      Exit Sub
    End If

    If base = 0 Then
      If MessageBox.Show("La base es cero." & vbNewLine & "Ignorar y continuar?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
        Me.txtBase_imponible.Focus()
        Exit Sub
      End If
    End If

    If alicuota = 0 Then
      If MessageBox.Show("La alícuota es cero." & vbNewLine & "Ignorar y continuar?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
        Me.txtAlicuota.Focus()
        Exit Sub
      End If
    End If

    ' Reached only after all parsing and zero checks have passed.
    cancelado = False
    Me.Hide()

  End Sub

  Private Sub txtAlicuota_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAlicuota.KeyPress
    KeyPressed(e, mTiposGeneral.KeyPressedENUM.cb_no)
  End Sub

  Private Sub txtBase_imponible_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBase_imponible.KeyPress
    KeyPressed(e, mTiposGeneral.KeyPressedENUM.cb_no)
  End Sub

  Private Sub txtImporte_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtImporte.KeyPress
    KeyPressed(e, mTiposGeneral.KeyPressedENUM.cb_no)
  End Sub

  Private Sub txtCodigo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo.GotFocus
    txtCodigo.SelectAll()
  End Sub

  Private Sub txtCodigo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo.KeyPress
    KeyPressed(e, mTiposGeneral.KeyPressedENUM.cb_si)
  End Sub

  ''' <summary>
  ''' The description is cleared first, so an unparsable or unknown code leaves it blank.
  ''' </summary>
  Private Sub txtCodigo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo.LostFocus
    Dim codigo As Int16
    txtDescripcion.Text = ""
    If Int16.TryParse(txtCodigo.Text, codigo) Then
      If oTABLA_IMPUESTOS_VENTAS.EXISTE(codigo) Then
        txtDescripcion.Text = oTABLA_IMPUESTOS_VENTAS.SELECT_DESCRIPCION(codigo)
      End If
    End If
  End Sub

  Private Sub cmdBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBuscar.Click
    Dim val As Int16

    val = oBuscar_tabla_impuestos_ventas.Buscar()
    ' The Int16 result is used as a Boolean, so any nonzero code counts as a hit and 0 leaves the
    ' fields untouched. The Tab sent after focusing the code box moves focus onward, which also
    ' fires the code box's LostFocus handler.
    If val Then
      txtCodigo.Text = val.ToString
      txtDescripcion.Text = oTABLA_IMPUESTOS_VENTAS.SELECT_DESCRIPCION(val)
      txtCodigo.Focus()
      SendKeys.Send("{TAB}")
    End If

  End Sub

  ''' <summary>
  ''' F12 runs the same validation as the Accept button.
  ''' </summary>
  Private Sub frmMovimientos_ventas_facturas_dialogo_impuestos_editar_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown


    Select Case e.KeyCode

      Case Keys.F12
        cmdAceptar_Click(sender, e)

    End Select

  End Sub

  Private Sub frmMovimientos_ventas_facturas_dialogo_impuestos_editar_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

  End Sub

  ''' <summary>
  ''' Reformats the base and recomputes the amount from it and the current rate. For example, a base
  ''' of 1000 and a rate of 21 gives 1000 * 21 / 100 = 210.00. A hand-typed amount is overwritten.
  ''' </summary>
  Private Sub txtBase_imponible_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBase_imponible.LostFocus
    Dim base As Decimal
    Dim importe As Decimal
    Dim alicuota As Decimal

    If Decimal.TryParse(txtBase_imponible.Text, base) Then
      txtBase_imponible.Text = Format(base, "###,###,##0.00")
      If Decimal.TryParse(txtAlicuota.Text, alicuota) Then
        importe = base * alicuota / 100
        txtImporte.Text = Format(importe, "###,###,##0.00")
      End If
    End If
  End Sub

  ''' <summary>
  ''' Mirrors the base handler with the roles swapped, so editing either value keeps the amount in
  ''' step.
  ''' </summary>
  Private Sub txtAlicuota_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAlicuota.LostFocus
    Dim base As Decimal
    Dim importe As Decimal
    Dim alicuota As Decimal

    If Decimal.TryParse(txtAlicuota.Text, alicuota) Then
      txtAlicuota.Text = Format(alicuota, "###,###,##0.00")
      If Decimal.TryParse(txtBase_imponible.Text, base) Then
        importe = base * alicuota / 100
        txtImporte.Text = Format(importe, "###,###,##0.00")
      End If
    End If
  End Sub

  ''' <summary>
  ''' Only reformats the amount. It is never compared with base times rate, so a hand-edited amount
  ''' stands until the base or rate box loses focus again.
  ''' </summary>
  Private Sub txtImporte_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtImporte.LostFocus
    Dim importe As Decimal
    If Decimal.TryParse(txtImporte.Text, importe) Then
      txtImporte.Text = Format(importe, "###,###,##0.00")
    End If
  End Sub

End Class
