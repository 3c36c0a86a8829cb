''' <summary>
''' Wait window while a document goes to the fiscal printer; callers write the current step in txtComentarios.
''' Shown modeless by its callers (Show, Refresh) while the work runs, then disposed.
''' </summary>
Public Class frmVentanaImprimiendoIF
End Class
