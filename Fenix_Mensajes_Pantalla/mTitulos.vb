' The prefix of the program's dialog titles.
Public Module mTitulos

    Public Const TITULO_MENSAJE_SISTEMA As String = "GT - "

End Module
