''' <summary>
''' Base of the typed rows of the sales DataSets: reads a column as its type (a NULL column reads as
''' the type's empty value) and writes it.
''' </summary>
Public Class FilaVentasTipada
    Inherits DataRow

    Protected Friend Sub New(ByVal builder As DataRowBuilder)
        MyBase.New(builder)
    End Sub

    Protected Function Valor(Of T)(ByVal columna As String) As T
        Dim v As Object = Me(columna)
        If v Is Nothing OrElse IsDBNull(v) Then
            If GetType(T) Is GetType(String) Then Return CType(CObj(""), T)
            Return Nothing
        End If
        Return CType(v, T)
    End Function

    Protected Sub Asigna(ByVal columna As String, ByVal valor As Object)
        Me(columna) = If(valor, DBNull.Value)
    End Sub
End Class
