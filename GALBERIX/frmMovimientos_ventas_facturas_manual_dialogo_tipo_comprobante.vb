' Shows a dialog that asks the user to choose receipt type A, B or C. Each button writes the
' result into public fields and hides the form. Because the form is hidden rather than closed, the
' caller can read CANCELADO and PARAMETRO_TIPO_COMPROBANTE afterwards.
Option Explicit On
Option Infer Off
Imports System.Data.SqlClient
Imports System.Math
Public Class frmMovimientos_ventas_facturas_manual_dialogo_tipo_comprobante
    ''' <summary>
    ''' This flag stays True unless one of the three type buttons is clicked.
    ''' </summary>
    Public CANCELADO As Boolean = True
    Public PARAMETRO_TIPO_COMPROBANTE As String = ""


    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        ' Setting the flag again clears a False left over from an earlier choice when the same
        ' form is shown more than once.
        CANCELADO = True
        Hide()
    End Sub

    Private Sub TipoAToolStripButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TipoAToolStripButton1.Click
        PARAMETRO_TIPO_COMPROBANTE = "COMPROBANTE_A"
        CANCELADO = False
        Hide()
    End Sub

    Private Sub TipoBToolStripButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TipoBToolStripButton1.Click
        PARAMETRO_TIPO_COMPROBANTE = "COMPROBANTE_B"
        CANCELADO = False
        Hide()
    End Sub

    Private Sub TipoCToolStripButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TipoCToolStripButton1.Click
        PARAMETRO_TIPO_COMPROBANTE = "COMPROBANTE_C"
        CANCELADO = False
        Hide()
    End Sub

End Class
