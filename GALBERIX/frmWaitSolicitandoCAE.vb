''' <summary>
''' Wait window while the electronic invoice's authorization code (CAE) is requested.
''' Shown modeless by its callers (Show, Refresh) while the work runs, then disposed.
''' </summary>
Public Class frmWaitSolicitandoCAE
End Class
