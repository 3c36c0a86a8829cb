''' <summary>
''' The name under which the payment orders call the program's general functions; each one is the
''' one of Module2.
''' </summary>
Public Module modFunciones

    ''' <summary>The amount in words, as Module2.MontoLetras writes it.</summary>
    Public Function MontoLetras(ByVal Importe As Decimal) As String
        Return Module2.MontoLetras(Importe)
    End Function

End Module
