''' <summary>
''' Wait window while a document is sent by e-mail.
''' Shown modeless by its callers (Show, Refresh) while the work runs, then disposed.
''' </summary>
Public Class frmWaitEnviandoEMail
End Class
