''' <summary>
''' Base of the plain typed tables of the sales DataSets (DataSetVENTAS_FACTURAS and the like): the
''' table is built with its columns, makes rows of its row class, is indexed and enumerated as
''' typed rows.
''' </summary>
Public Class TablaVentasTipada(Of TRow As DataRow)
    Inherits DataTable
    Implements IEnumerable(Of TRow)

    ''' <summary>columnas: name, type, name, type ...</summary>
    Protected Sub New(ByVal nombre As String, ByVal ParamArray columnas() As Object)
        MyBase.New(nombre)
        For i As Integer = 0 To columnas.Length - 1 Step 2
            Columns.Add(CStr(columnas(i)), CType(columnas(i + 1), Type))
        Next
    End Sub

    Default Public ReadOnly Property Item(ByVal index As Integer) As TRow
        Get
            Return DirectCast(Rows(index), TRow)
        End Get
    End Property

    Public ReadOnly Property Count As Integer
        Get
            Return Rows.Count
        End Get
    End Property

    Protected Overrides Function GetRowType() As Type
        Return GetType(TRow)
    End Function

    Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
        Return DirectCast(Activator.CreateInstance(GetType(TRow), Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic, Nothing, New Object() {builder}, Nothing), DataRow)
    End Function

    Protected Overrides Function CreateInstance() As DataTable
        Return DirectCast(Activator.CreateInstance(Me.GetType), DataTable)
    End Function

    Public Function GetEnumerator() As IEnumerator(Of TRow) Implements IEnumerable(Of TRow).GetEnumerator
        Return Rows.Cast(Of TRow).GetEnumerator
    End Function

    Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
        Return Rows.GetEnumerator
    End Function
End Class
