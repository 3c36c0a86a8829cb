''' <summary>
''' Class declared with an empty body; it defines no fields, methods or event handlers.
''' </summary>
Public Class frmMenu_Iniciando

End Class
