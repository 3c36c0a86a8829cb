''' <summary>
''' Wait window while the central server is queried.
''' Shown modeless by its callers (Show, Refresh) while the work runs, then disposed.
''' </summary>
Public Class frmEsperaConsultaServidorCentral
End Class
