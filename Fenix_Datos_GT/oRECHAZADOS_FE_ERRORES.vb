''' <summary>The errors of electronic invoices the tax authority rejected (RECHAZADOS_FE_ERRORES): its name and the columns that migrations name.</summary>
Public Class oRECHAZADOS_FE_ERRORES

    Public Const TABLE_NAME As String = "RECHAZADOS_FE_ERRORES"

    Public Enum Campos
        DESCRIPCION
    End Enum

End Class
