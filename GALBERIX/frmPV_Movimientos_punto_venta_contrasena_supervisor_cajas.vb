' Asks for the cash supervisor password and checks it against the encrypted value stored for the
' current CUIT record. Login opens the form modally and returns True only when Enter was pressed
' with a matching password.
Imports Fenix_Datos_GT
Imports Fenix_Encripta_Lib.Module1
Imports Fenix_Mensajes_Pantalla


Public Class frmPV_Movimientos_punto_venta_contrasena_supervisor_cajas
    ''' <summary>
    ''' Starts as True, so any exit other than a successful Enter counts as cancelled.
    ''' </summary>
    Public CANCELADO As Boolean = True
    Private Sub TextBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles txtContrasena.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' The typed text is DES-encrypted with KeyDES in both key arguments and compared with
            ' the stored encrypted string.
            If EncriptaDES(txtContrasena.Text, KeyDES, KeyDES) = oTABLA_CUITS.SELECT_CONTRASENA_CAJAS(mDB.REGISTRO_CUIT) Then
                CANCELADO = False
                ' Hiding ends ShowDialog but keeps the instance alive, so Login can still read
                ' CANCELADO.
                Me.Hide()
            Else
                oMessageBox.MostrarError("Inválido.", "PUNTO DE VENTAS > Ingreso conraseña supervisor de cajas", "", Nothing)
                Exit Sub
            End If
        ElseIf e.KeyCode = Keys.Escape Then
            CANCELADO = True
            Me.Hide()
        End If
    End Sub

End Class

Public Class oPV_Movimientos_punto_venta_contrasena_supervisor_cajas
    Public Shared Function Login() As Boolean
        With frmPV_Movimientos_punto_venta_contrasena_supervisor_cajas
            .ShowDialog()
            Login = IIf(.CANCELADO = False, True, False)
            ' Disposing the default instance means the next Login gets a fresh form with CANCELADO
            ' back to True.
            .Dispose()
        End With
    End Function
End Class
