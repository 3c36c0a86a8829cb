''' <summary>
''' Types of the purchase invoices' lines: TIPO_CONCEPTO of an item line is 1 (a sales item with its
''' code), of an expense line 2 (an expense concept), as the purchase invoice screens save them.
''' </summary>
Public Module mTiposDeFacturas

    Public Enum TipoConceptoENUM As Byte
        ITEM = 1
        CONCEPTO_GASTO = 2
    End Enum

End Module
