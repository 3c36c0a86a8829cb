' Changes the NUMERO1/NUMERO2 pair of one VENTAS_PEDIDOS row, chosen by PARAMETRO_NUMERO_LOCAL and
' PARAMETRO_REGISTRO, which must be set before the form is shown. Accept, by button or F12, parses
' both boxes as Integer and counts other rows of the same REGISTRO_CUIT that hold the pair. If any
' do, it asks before continuing, then saves through UPDATE_NUMERO in a committed transaction. Both
' exits hide the form, so CANCELADO can still be read afterwards.
Imports Fenix_Datos_GT

Public Class frmMovimientos_ventas_pedidos_modificar_numero

    Public PARAMETRO_NUMERO_LOCAL As Byte
    Public PARAMETRO_REGISTRO As Integer
    ''' <summary>
    ''' False only after the update commits and True after Cancel; failed checks or a No answer
    ''' leave it unchanged.
    ''' </summary>
    Public CANCELADO As Boolean

    Private Sub frmMovimientos_ventas_pedidos_modificar_numero_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        ' Runs the Accept path; cmdAceptar_Click reads neither argument, so passing KeyEventArgs
        ' changes nothing.
        If e.KeyCode = Keys.F12 Then
            cmdAceptar_Click(sender, e)
        End If

    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click

        Dim num_punto_de_venta As Integer
        Dim num_comprobante As Integer

        ' Fails on empty text, non-digits or values past Integer range such as 3000000000, and
        ' each failure refocuses its box before any database work.
        If Integer.TryParse(txtPunto_de_venta.Text, num_punto_de_venta) = False Then

            MessageBox.Show("Número de punto de venta inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtPunto_de_venta.Focus()

            Exit Sub

        End If

        If Integer.TryParse(txtNumero_comprobante.Text, num_comprobante) = False Then

            MessageBox.Show("Número de comprobante inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero_comprobante.Focus()

            Exit Sub

        End If

        Dim duplicado As Boolean

        Using cnn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)

            cnn.Open()

            ' The NOT clause skips the edited row, so keeping its own number is not flagged. For
            ' example, moving local 1, registro 50 to 2-123 counts 1 only if another row, say
            ' local 2, registro 50, already holds 2-123.
            Using cmd As New SqlClient.SqlCommand("SELECT COUNT(*) FROM VENTAS_PEDIDOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO1 = @NUMERO1 AND NUMERO2 = @NUMERO2 AND NOT (NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO)", cnn)

                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@NUMERO1", num_punto_de_venta)
                cmd.Parameters.AddWithValue("@NUMERO2", num_comprobante)
                cmd.Parameters.AddWithValue("@NUMERO_LOCAL", PARAMETRO_NUMERO_LOCAL)
                cmd.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO)

                Dim test_duplicado As Long = cmd.ExecuteScalar()

                If test_duplicado > 0 Then
                    duplicado = True
                Else
                    duplicado = False
                End If

            End Using

        End Using

        ' A duplicate only warns and Yes falls through to the save; the counting connection is
        ' already closed while the prompt waits.
        If duplicado Then

            If MessageBox.Show("Número de comprobante duplicado." & vbCrLf & vbCrLf & "Continua ?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then

                txtNumero_comprobante.Focus()

                Exit Sub

            End If

        End If

        Using cnn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)

            cnn.Open()

            Dim trs As SqlClient.SqlTransaction = cnn.BeginTransaction

            ' If this throws, Commit is skipped, the connection closes with the work uncommitted,
            ' and neither the message nor Hide is reached.
            Fenix_Datos_GT.oVENTAS_PEDIDOS.UPDATE_NUMERO(trs, PARAMETRO_NUMERO_LOCAL, PARAMETRO_REGISTRO, num_punto_de_venta, num_comprobante)

            trs.Commit()

        End Using

        MessageBox.Show("Registro grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

        CANCELADO = False

        Me.Hide()

    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click

        CANCELADO = True

        Me.Hide()

    End Sub

    Private Sub txtNumero_comprobante_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNumero_comprobante.KeyPress

        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Decimal_positivo)

    End Sub

    Private Sub txtPunto_de_venta_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPunto_de_venta.KeyPress

        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Decimal_positivo)

    End Sub

End Class
