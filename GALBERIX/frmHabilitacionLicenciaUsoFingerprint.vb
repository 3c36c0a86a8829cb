' Shows a license-extension prompt and reports through cancelado whether the license was enabled.
' Success can only come from the remote-enabling dialog. Every exit hides the form instead of
' closing it, so the caller can still read cancelado.
Imports ZenlaNix
Imports Fenix_Datos_GT

Public Class frmHabilitacionLicenciaUsoFingerprint
    ''' <summary>
    ''' Only a successful remote enable sets this to False, so any other exit leaves it True.
    ''' </summary>
    Public cancelado As Boolean = True
    Dim NUMERO_LLAVE As String
    Dim FECHA_VENCIDA As Date

    Private Sub FrmHabilitacionLicenciaUso_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        'Busca numero de llave
        NUMERO_LLAVE = oConfiguracionLocal.NUMERO_ABONADO

        FECHA_VENCIDA = oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE

        ' Comparing a Date with Nothing tests for the default Date value, so an unset expiry shows
        ' the generic title.
        If FECHA_VENCIDA <> Nothing Then
            txtTitulo.Text = "La licencia de uso ha vencido el " & Format(FECHA_VENCIDA, "dd/MM/yyyy")
        Else
            txtTitulo.Text = "Extender licencia de Uso"
        End If

    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        cancelado = True
        Me.Hide()
    End Sub

    Private Sub cmdRemoto_Click(sender As Object, e As EventArgs) Handles cmdRemoto.Click

        Dim oform As frmHabilitacionLicenciausoRemotaFingerprint
        oform = My.Forms.frmHabilitacionLicenciausoRemotaFingerprint
        oform.ShowDialog()

        ' The child's result is copied before Dispose so it isn't read from a disposed form.
        Dim bCancelo As Boolean
        If oform.cancelado Then
            bCancelo = True
        Else
            bCancelo = False
        End If
        oform.Dispose()

        If Not bCancelo Then
            cancelado = False
            Me.Hide()
        End If

    End Sub

End Class
