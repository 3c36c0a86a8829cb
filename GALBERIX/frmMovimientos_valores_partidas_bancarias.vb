Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

''' <summary>
''' Modal entry of a bank entry (transfer, deposit, debit): treasury account, detail and amount, for the treasury movements
''' (receipts, payments, transactions). It only hides itself, so the caller reads CANCELADO and
''' the fields afterwards.
''' </summary>
Public Class frmMovimientos_valores_partidas_bancarias

    ''' <summary>
    ''' Starts True, so closing the window or pressing ESC counts as a cancel; only cmdAceptar_Click
    ''' with every check passed sets it False.
    ''' </summary>
    Public CANCELADO As Boolean = True

    Public Sub New()

        Me.InitializeComponent()
        Using DAcuentas As New SqlClient.SqlDataAdapter("SELECT TABLA_CUENTAS_TESORERIA.CODIGO, " & _
                                  "LTRIM(STR(TABLA_CUENTAS_TESORERIA.CODIGO)) + ' - ' + TABLA_CUENTAS_TESORERIA.DESCRIPCION AS DESCRIPCION " & _
                                        "FROM TABLA_CUENTAS_TESORERIA " & _
                                        "WHERE TABLA_CUENTAS_TESORERIA.REGISTRO_CUIT = @REGISTRO_CUIT " & _
                                        "ORDER BY TABLA_CUENTAS_TESORERIA.CODIGO", mDB.CADENA_CONEXION_SQLSERVER)
            DAcuentas.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            Dim DTcuentas As New DataTable
            DAcuentas.Fill(DTcuentas)
            txtCodigo_cuenta.DataSource = DTcuentas
            txtCodigo_cuenta.DisplayMember = "DESCRIPCION"
            txtCodigo_cuenta.ValueMember = "CODIGO"
            ' A single treasury account is selected automatically; with several the caller's
            ' SelectedValue, or the user, picks one.
            If DTcuentas.Rows.Count = 1 Then
                txtCodigo_cuenta.SelectedIndex = 0
            Else
                txtCodigo_cuenta.SelectedIndex = -1
            End If
        End Using

    End Sub

    Private Sub cmdAceptar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdAceptar.Click

        If txtCodigo_cuenta.SelectedValue Is Nothing Then
            oMessageBox.MostrarError("Seleccione la cuenta de tesorería.", "MOVIMIENTOS > TESORERIA > " & txtTitulo.Text)
            txtCodigo_cuenta.Focus()
            Exit Sub
        End If

        txtDetalle.Text = txtDetalle.Text.Trim
        If txtDetalle.Text = "" Then
            oMessageBox.MostrarError("Ingrese el detalle.", "MOVIMIENTOS > TESORERIA > " & txtTitulo.Text)
            txtDetalle.Focus()
            Exit Sub
        End If

        Dim importe As Decimal
        If Not Decimal.TryParse(txtImporte.Text, importe) OrElse importe <= 0 Then
            oMessageBox.MostrarError("Importe incorrecto.", "MOVIMIENTOS > TESORERIA > " & txtTitulo.Text)
            txtImporte.Focus()
            Exit Sub
        End If
        txtImporte.Text = Format(importe, "###,###,##0.00")

        CANCELADO = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

    Private Sub frmMovimientos_valores_partidas_bancarias_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            cmdCancelar_Click(sender, e)
        End If
    End Sub

    Private Sub txtImporte_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtImporte.KeyDown
        If e.KeyCode = Keys.Enter Then cmdAceptar_Click(sender, e)
    End Sub

    Private Sub txtImporte_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtImporte.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Importe)
    End Sub

    Private Sub txtImporte_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtImporte.GotFocus
        txtImporte.SelectAll()
    End Sub
End Class
