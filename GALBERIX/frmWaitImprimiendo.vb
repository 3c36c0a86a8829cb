''' <summary>
''' Wait window while a document prints.
''' Shown modeless by its callers (Show, Refresh) while the work runs, then disposed.
''' </summary>
Public Class frmWaitImprimiendo
End Class
