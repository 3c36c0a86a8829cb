''' <summary>The vouchers associated with the electronic invoices being sent (ENVIANDO_FE_COMPROBANTES_ASOCIADOS): its name and the columns that migrations name.</summary>
Public Class oENVIANDO_FE_COMPROBANTES_ASOCIADOS

    Public Const TABLE_NAME As String = "ENVIANDO_FE_COMPROBANTES_ASOCIADOS"

    Public Enum Campos
        CUIT
        FECHA
    End Enum

End Class
