' Dialog that edits the FE_MAIL SMTP fields of oTABLA_CUITS for the current REGISTRO_CUIT: host,
' port, SSL flag, sender address, credentials, and the default subject and body. Load fills the
' controls with one SELECT per field. cmdAceptar_Click validates the port, then writes each field
' with its own UPDATE and sets CANCELADO to False before hiding.
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmArchivos_parametros_servidorSMTP

    ' Stays True unless the values are saved.
    Public CANCELADO As Boolean = True

    Private Sub frmArchivos_parametros_servidorSMTP_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtSmtp_host.Text = oTABLA_CUITS.SELECT_FE_MAIL_SMTP_HOST(mDB.REGISTRO_CUIT)
        txtSmtp_port.Text = oTABLA_CUITS.SELECT_FE_MAIL_SMTP_PORT(mDB.REGISTRO_CUIT).ToString
        chkSmtp_enable_ssl.Checked = oTABLA_CUITS.SELECT_FE_MAIL_SMTP_ENABLE_SSL(mDB.REGISTRO_CUIT)
        txtSmtp_mail.Text = oTABLA_CUITS.SELECT_FE_MAIL_SMTP_MAIL(mDB.REGISTRO_CUIT)
        txtSmtp_username.Text = oTABLA_CUITS.SELECT_FE_MAIL_SMTP_USERNAME(mDB.REGISTRO_CUIT)
        txtSmtp_password.Text = oTABLA_CUITS.SELECT_FE_MAIL_SMTP_PASSWORD(mDB.REGISTRO_CUIT)
        txtSmtp_mensaje_subject.Text = oTABLA_CUITS.SELECT_FE_MAIL_SMTP_MENSAJE_SUBJECT(mDB.REGISTRO_CUIT)
        txtSmtp_mensaje_body.Text = oTABLA_CUITS.SELECT_FE_MAIL_SMTP_MENSAJE_BODY(mDB.REGISTRO_CUIT)
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        Dim v_fe_mail_smtp_port As Short
        ' The port is parsed as a Short, range -32768 to 32767, so "587" passes, while "50000" or
        ' an empty box stops the save before any field is written.
        If Not Short.TryParse(txtSmtp_port.Text, v_fe_mail_smtp_port) Then
            oMessageBox.MostrarError("Valor incorrecto: Puerto", "ARCHIVOS > PARAMETROS > SERVIDOR SMTP > Grabar", "", Nothing)
            txtSmtp_port.Focus()
            Exit Sub
        End If
        ' Every text field, including the password and the body, is trimmed of leading and
        ' trailing white space before saving. The eight updates run one after another outside any
        ' Try.
        oTABLA_CUITS.UPDATE_FE_MAIL_SMTP_HOST(mDB.REGISTRO_CUIT, txtSmtp_host.Text.Trim)
        oTABLA_CUITS.UPDATE_FE_MAIL_SMTP_PORT(mDB.REGISTRO_CUIT, v_fe_mail_smtp_port)
        oTABLA_CUITS.UPDATE_FE_MAIL_SMTP_ENABLE_SSL(mDB.REGISTRO_CUIT, chkSmtp_enable_ssl.Checked)
        oTABLA_CUITS.UPDATE_FE_MAIL_SMTP_MAIL(mDB.REGISTRO_CUIT, txtSmtp_mail.Text.Trim)
        oTABLA_CUITS.UPDATE_FE_MAIL_SMTP_USERNAME(mDB.REGISTRO_CUIT, txtSmtp_username.Text.Trim)
        oTABLA_CUITS.UPDATE_FE_MAIL_SMTP_PASSWORD(mDB.REGISTRO_CUIT, txtSmtp_password.Text.Trim)
        oTABLA_CUITS.UPDATE_FE_MAIL_SMTP_MENSAJE_SUBJECT(mDB.REGISTRO_CUIT, txtSmtp_mensaje_subject.Text.Trim)
        oTABLA_CUITS.UPDATE_FE_MAIL_SMTP_MENSAJE_BODY(mDB.REGISTRO_CUIT, txtSmtp_mensaje_body.Text.Trim)
        MessageBox.Show("Los datos han sido grabados.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        CANCELADO = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

End Class
