''' <summary>The table of electronic invoices being sent to the tax authority (ENVIANDO_FE): its name and the columns that migrations name.</summary>
Public Class oENVIANDO_FE

    Public Const TABLE_NAME As String = "ENVIANDO_FE"

    Public Enum Campos
        NUMERO_CBU
    End Enum

End Class
