''' <summary>
''' Base de las clases que el programa compila en tiempo de ejecución para cada campo FORMULA de un
''' formato preimpreso (oCompilaCodigoImpresionComprobante): cada una devuelve en VALOR el resultado de
''' su fórmula, escrita con las funciones de campo de Module1.
''' </summary>
Public MustInherit Class ClassFormula
    Public MustOverride Function VALOR() As Object
End Class
