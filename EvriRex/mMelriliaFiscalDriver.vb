''' <summary>
''' Holds shared numeric constants: a sequence range from 32 to 127, a separator of 28, and command
''' codes for subtotal, closing and cancelling documents.
''' </summary>
Module mMelriliaFiscalDriver

    Public Const CONST_SECUENCIA_DESDE = 32
    Public Const CONST_SECUENCIA_HASTA = 127
    Public Const CONST_SEPARADOR = 28

    Public Const CONST_HASAR_SUBTOTAL = 67
    Public Const CONST_HASAR_CLOSE_NO_FISCAL = 74
    Public Const CONST_HASAR_CLOSE_FISCAL = 69

    Public Const CONST_HASAR_CANCEL_DOCUMENTO = &H98 ' 152 'Anulacion de documento fiscal

End Module
