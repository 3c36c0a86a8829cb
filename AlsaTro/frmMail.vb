''' <summary>
''' Redacción de un e-mail: destinatarios, copia, asunto, texto y archivos adjuntos. oMail.Show lo
''' abre con los valores del llamador y, si no se cancela, los devuelve como quedaron.
''' </summary>
Public Class frmMail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Inputs set by the caller before the form is shown. On Enviar, cmdEnviar writes back only
    ''' PARAMETRO_ADJUNTOS. The edited To, CC, subject and body texts stay in the text boxes.
    ''' </summary>
    Public PARAMETRO_MAIL_TO As String = ""
    Public PARAMETRO_MAIL_CC As String = ""
    Public PARAMETRO_SUBJECT As String = ""
    Public PARAMETRO_BODY As String = ""
    ''' <summary>
    ''' Starts as an empty array. frmMail_Load also accepts Nothing here and then shows no
    ''' attachments.
    ''' </summary>
    Public PARAMETRO_ADJUNTOS As String() = New String() {}
    ''' <summary>
    ''' Created on the first click of cmdAgregarAdjunto unless the caller assigns one. The same
    ''' dialog object is reused on later clicks.
    ''' </summary>
    Public DialogoAbrirArchivos As OpenFileDialog
    ''' <summary>Queda en True salvo que se pulse Enviar con un destinatario.</summary>
    Public CANCELADO As Boolean = True

    Friend WithEvents txtMail_to As New TextBox
    Friend WithEvents txtMail_CC As New TextBox
    Friend WithEvents txtSubject As New TextBox
    Friend WithEvents txtBody As New TextBox
    Friend WithEvents lstAdjuntos As New ListBox
    Friend WithEvents cmdAgregarAdjunto As New Button
    Friend WithEvents cmdQuitarAdjunto As New Button
    Friend WithEvents cmdEnviar As New Button
    Friend WithEvents cmdCancelar As New Button

    Public Sub New()
        Text = "Enviar e-mail"
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        MaximizeBox = False
        MinimizeBox = False
        ClientSize = New Size(560, 470)

        AgregarEtiqueta("Para:", 12)
        AgregarEtiqueta("CC:", 42)
        AgregarEtiqueta("Asunto:", 72)
        AgregarEtiqueta("Adjuntos:", 340)

        txtMail_to.SetBounds(90, 10, 455, 22)
        txtMail_CC.SetBounds(90, 40, 455, 22)
        txtSubject.SetBounds(90, 70, 455, 22)
        txtBody.Multiline = True
        txtBody.ScrollBars = ScrollBars.Vertical
        txtBody.AcceptsReturn = True
        txtBody.SetBounds(12, 100, 533, 230)
        lstAdjuntos.SetBounds(90, 338, 355, 80)
        cmdAgregarAdjunto.Text = "Agregar..."
        cmdAgregarAdjunto.SetBounds(455, 338, 90, 25)
        cmdQuitarAdjunto.Text = "Quitar"
        cmdQuitarAdjunto.SetBounds(455, 368, 90, 25)
        cmdEnviar.Text = "Enviar"
        cmdEnviar.SetBounds(360, 432, 90, 28)
        cmdCancelar.Text = "Cancelar"
        cmdCancelar.SetBounds(455, 432, 90, 28)

        Controls.AddRange(New Control() {txtMail_to, txtMail_CC, txtSubject, txtBody, lstAdjuntos, cmdAgregarAdjunto, cmdQuitarAdjunto, cmdEnviar, cmdCancelar})
        ' Enter runs cmdEnviar and Escape runs cmdCancelar. Because txtBody has AcceptsReturn set,
        ' Enter inside the body inserts a new line instead.
        AcceptButton = cmdEnviar
        CancelButton = cmdCancelar
    End Sub

    Private Sub AgregarEtiqueta(texto As String, y As Integer)
        Dim l As New Label
        l.Text = texto
        l.AutoSize = True
        l.Location = New Point(12, y + 2)
        Controls.Add(l)
    End Sub

    ''' <summary>
    ''' Copies the PARAMETRO fields into the controls when the form loads. Enviar and Cancelar only
    ''' hide the form, so showing the same instance again does not reload them.
    ''' </summary>
    Private Sub frmMail_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtMail_to.Text = PARAMETRO_MAIL_TO
        txtMail_CC.Text = PARAMETRO_MAIL_CC
        txtSubject.Text = PARAMETRO_SUBJECT
        txtBody.Text = PARAMETRO_BODY
        lstAdjuntos.Items.Clear()
        If PARAMETRO_ADJUNTOS IsNot Nothing Then
            For Each archivo As String In PARAMETRO_ADJUNTOS
                lstAdjuntos.Items.Add(archivo)
            Next
        End If
    End Sub

    Private Sub cmdAgregarAdjunto_Click(sender As Object, e As EventArgs) Handles cmdAgregarAdjunto.Click
        If DialogoAbrirArchivos Is Nothing Then DialogoAbrirArchivos = New OpenFileDialog
        DialogoAbrirArchivos.Multiselect = True
        If DialogoAbrirArchivos.ShowDialog(Me) = DialogResult.OK Then
            For Each archivo As String In DialogoAbrirArchivos.FileNames
                ' Contains compares the path strings exactly. A file picked twice is added once,
                ' but a path that differs only in letter case is added again.
                If Not lstAdjuntos.Items.Contains(archivo) Then lstAdjuntos.Items.Add(archivo)
            Next
        End If
    End Sub

    Private Sub cmdQuitarAdjunto_Click(sender As Object, e As EventArgs) Handles cmdQuitarAdjunto.Click
        ' SelectedIndex is -1 when nothing is selected, so the click does nothing then.
        If lstAdjuntos.SelectedIndex >= 0 Then
            lstAdjuntos.Items.RemoveAt(lstAdjuntos.SelectedIndex)
        End If
    End Sub

    Private Sub cmdEnviar_Click(sender As Object, e As EventArgs) Handles cmdEnviar.Click
        ' A To field holding only spaces counts as empty. The form then stays open and CANCELADO
        ' keeps its previous value.
        If txtMail_to.Text.Trim = "" Then
            MessageBox.Show("Indique al menos un destinatario.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtMail_to.Focus()
            Exit Sub
        End If
        Dim adjuntos As New List(Of String)
        For Each archivo As Object In lstAdjuntos.Items
            adjuntos.Add(CStr(archivo))
        Next
        ' Rebuilt in display order. An empty list gives an empty array, not Nothing.
        PARAMETRO_ADJUNTOS = adjuntos.ToArray()
        CANCELADO = False
        ' Hide keeps the instance alive, so the caller can still read CANCELADO and
        ' PARAMETRO_ADJUNTOS afterwards.
        Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        ' Reset to True so that a use after an earlier Enviar still reports cancellation. Escape
        ' reaches this same handler through CancelButton.
        CANCELADO = True
        Hide()
    End Sub
End Class
