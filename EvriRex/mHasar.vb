''' <summary>
''' Holds shared character constants: a field separator, item and header markers, and print
''' stations. The continuous-form and ticket stations share one value.
''' </summary>
Module mHasar
    Public HASAR_CHAR_FS As Char = Chr(28)

    'Typical characters
    Public HASAR_CHAR_ITEM_REMITO As Char = Chr(130)
    Public HASAR_CHAR_ITEM_RECIBO_X As Char = Chr(151)
    Public HASAR_CHAR_ENCABEZADO_COLA As Char = Chr(93)

    'Stations
    Public HASAR_ESTACION_FORMULARIO_CONTINUO As Char = Chr(84)
    Public HASAR_ESTACION_TICKET As Char = Chr(84)
    Public HASAR_ESTACION_SLIP As Char = Chr(83)

End Module
