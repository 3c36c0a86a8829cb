''' <summary>
''' Values of the company table (TABLA_CUITS) that belong to the program rather than to the data
''' layer. TIPO_BORRADO says what a deletion of the company removes; the 1321 step tags every
''' existing company with CUIT (the whole company).
''' </summary>
Public Class oTABLAS_CUITS

    Public Enum TipoBorrado As Byte
        CUIT = 1
    End Enum

End Class
