''' <summary>
''' Typed DataSet DataSetORDENES_PAGO: what a payment order pays (invoices, other concepts, advances it
''' applies, crews' weighbridge tickets), with the members the program's callers use, in
''' plain form (DataSet / DataTable / DataRow with typed properties).
''' </summary>
Public Class DataSetORDENES_PAGO
    Inherits DataSet

    ''' <summary>
    ''' These four tables are built once with the set and never replaced, being ReadOnly; the
    ''' constructor adds these same objects to Tables, so a row added through a property below is
    ''' the row the set itself holds.
    ''' </summary>
    Private ReadOnly _ORDENES_PAGO_FACTURAS As New ORDENES_PAGO_FACTURASDataTable
    Private ReadOnly _ORDENES_PAGO_OTROS_CONCEPTOS As New ORDENES_PAGO_OTROS_CONCEPTOSDataTable
    Private ReadOnly _ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA As New ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTADataTable
    Private ReadOnly _ORDENES_PAGO_TIQUES_BASCULA_CUADRILLEROS As New ORDENES_PAGO_TIQUES_BASCULA_CUADRILLEROSDataTable

    ''' <summary>
    ''' VB runs the field initializers above right after MyBase.New, so the tables exist before the
    ''' Tables.Add calls; a DataTable can belong to only one DataSet, and Tables.Add throws if a
    ''' table already sits in another set or two tables share a name.
    ''' </summary>
    Public Sub New()
        MyBase.New("DataSetORDENES_PAGO")
        ' The order of these calls fixes each table's index in Tables, from 0 for
        ' ORDENES_PAGO_FACTURAS to 3 for the weighbridge tickets, which matters to any code that
        ' reads Tables by position.
        Tables.Add(_ORDENES_PAGO_FACTURAS)
        Tables.Add(_ORDENES_PAGO_OTROS_CONCEPTOS)
        Tables.Add(_ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA)
        Tables.Add(_ORDENES_PAGO_TIQUES_BASCULA_CUADRILLEROS)
    End Sub

    ''' <summary>A new, empty set: its typed tables are the ones its properties return (DataSet.Clone would replace them), so Copy keeps the rows where the properties read them.</summary>
    Public Overrides Function Clone() As DataSet
        Return New DataSetORDENES_PAGO()
    End Function

    ''' <summary>
    ''' Hands back the very object registered in Tables, not a copy, so rows added, changed or
    ''' removed through it are changes to this set.
    ''' </summary>
    Public ReadOnly Property ORDENES_PAGO_FACTURAS As ORDENES_PAGO_FACTURASDataTable
        Get
            Return _ORDENES_PAGO_FACTURAS
        End Get
    End Property

    Public ReadOnly Property ORDENES_PAGO_OTROS_CONCEPTOS As ORDENES_PAGO_OTROS_CONCEPTOSDataTable
        Get
            Return _ORDENES_PAGO_OTROS_CONCEPTOS
        End Get
    End Property

    Public ReadOnly Property ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA As ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTADataTable
        Get
            Return _ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA
        End Get
    End Property

    Public ReadOnly Property ORDENES_PAGO_TIQUES_BASCULA_CUADRILLEROS As ORDENES_PAGO_TIQUES_BASCULA_CUADRILLEROSDataTable
        Get
            Return _ORDENES_PAGO_TIQUES_BASCULA_CUADRILLEROS
        End Get
    End Property

    Public Class ORDENES_PAGO_FACTURASDataTable
        Inherits DataSetASIENTOS_TESORERIA.TablaTipada(Of ORDENES_PAGO_FACTURASRow)

        Public Sub New()
            ' Names and types come as two parallel arrays matched by position, so REGISTRO_FACTURA
            ' is Integer, DESCRIPCION String and IMPORTE Decimal; unlike the other-concepts and
            ' advance-application tables, no key column list is passed here and the table offers
            ' no Find method.
            MyBase.New("ORDENES_PAGO_FACTURAS", {"REGISTRO_FACTURA", "DESCRIPCION", "IMPORTE"}, {GetType(Integer), GetType(String), GetType(Decimal)})
        End Sub

        ''' <summary>
        ''' Columns looks a column up by name and returns Nothing rather than throwing when none
        ''' matches, so renaming a column in the constructor without changing these getters leaves
        ''' them returning Nothing.
        ''' </summary>
        Public ReadOnly Property REGISTRO_FACTURAColumn As DataColumn
            Get
                Return Columns("REGISTRO_FACTURA")
            End Get
        End Property

        Public ReadOnly Property DESCRIPCIONColumn As DataColumn
            Get
                Return Columns("DESCRIPCION")
            End Get
        End Property

        Public ReadOnly Property IMPORTEColumn As DataColumn
            Get
                Return Columns("IMPORTE")
            End Get
        End Property

        Public Function NewORDENES_PAGO_FACTURASRow() As ORDENES_PAGO_FACTURASRow
            ' NewRow gives a detached row with this table's columns; it counts as part of the
            ' table only after AddORDENES_PAGO_FACTURASRow, and the cast holds only because the
            ' table builds its rows as ORDENES_PAGO_FACTURASRow.
            Return CType(NewRow(), ORDENES_PAGO_FACTURASRow)
        End Function

        Public Sub AddORDENES_PAGO_FACTURASRow(ByVal row As ORDENES_PAGO_FACTURASRow)
            ' Rows.Add throws if the row already belongs to a table and checks the row against the
            ' table's constraints before accepting it.
            Rows.Add(row)
        End Sub

        Public Sub RemoveORDENES_PAGO_FACTURASRow(ByVal row As ORDENES_PAGO_FACTURASRow)
            ' Rows.Remove drops the row and accepts that change at once, so no Deleted row is left
            ' behind for a later save to act on.
            Rows.Remove(row)
        End Sub

    End Class

    ''' <summary>
    ''' The Protected Friend constructor means rows are made by the table's NewRow through a
    ''' DataRowBuilder, not by callers outside the assembly.
    ''' </summary>
    Public Class ORDENES_PAGO_FACTURASRow
        Inherits DataSetASIENTOS_TESORERIA.FilaTipada

        Protected Friend Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        Public Property REGISTRO_FACTURA As Integer
            Get
                Return Valor(Of Integer)("REGISTRO_FACTURA")
            End Get
            Set(value As Integer)
                ' The setter writes through the DataRow indexer, so the value is stored in the
                ' column's Integer type and the edit moves an Unchanged row to Modified like any
                ' other change.
                Me("REGISTRO_FACTURA") = value
            End Set
        End Property
        Public Property DESCRIPCION As String
            Get
                Return Valor(Of String)("DESCRIPCION")
            End Get
            Set(value As String)
                Me("DESCRIPCION") = value
            End Set
        End Property
        Public Property IMPORTE As Decimal
            Get
                Return Valor(Of Decimal)("IMPORTE")
            End Get
            Set(value As Decimal)
                Me("IMPORTE") = value
            End Set
        End Property
        ''' <summary>
        ''' True when IMPORTE holds DBNull, letting a caller tell a missing amount apart before
        ''' reading the IMPORTE property.
        ''' </summary>
        Public Function IsIMPORTENull() As Boolean
            Return IsNull("IMPORTE")
        End Function
    End Class

    Public Class ORDENES_PAGO_OTROS_CONCEPTOSDataTable
        Inherits DataSetASIENTOS_TESORERIA.TablaTipada(Of ORDENES_PAGO_OTROS_CONCEPTOSRow)

        Public Sub New()
            ' The extra array names RENGLON, the column FindByRENGLON searches; Rows.Find works
            ' only on a table with a primary key and otherwise throws MissingPrimaryKeyException,
            ' so this list and that method must change together.
            MyBase.New("ORDENES_PAGO_OTROS_CONCEPTOS", {"RENGLON", "DETALLE", "IMPORTE"}, {GetType(Short), GetType(String), GetType(Decimal)}, {"RENGLON"})
        End Sub

        Public ReadOnly Property RENGLONColumn As DataColumn
            Get
                Return Columns("RENGLON")
            End Get
        End Property

        Public ReadOnly Property DETALLEColumn As DataColumn
            Get
                Return Columns("DETALLE")
            End Get
        End Property

        Public ReadOnly Property IMPORTEColumn As DataColumn
            Get
                Return Columns("IMPORTE")
            End Get
        End Property

        Public Function NewORDENES_PAGO_OTROS_CONCEPTOSRow() As ORDENES_PAGO_OTROS_CONCEPTOSRow
            Return CType(NewRow(), ORDENES_PAGO_OTROS_CONCEPTOSRow)
        End Function

        Public Sub AddORDENES_PAGO_OTROS_CONCEPTOSRow(ByVal row As ORDENES_PAGO_OTROS_CONCEPTOSRow)
            ' If RENGLON is the table's key, adding a second row with a RENGLON already present
            ' throws ConstraintException rather than replacing the first.
            Rows.Add(row)
        End Sub

        Public Sub RemoveORDENES_PAGO_OTROS_CONCEPTOSRow(ByVal row As ORDENES_PAGO_OTROS_CONCEPTOSRow)
            Rows.Remove(row)
        End Sub

        Public Function FindByRENGLON(ByVal renglon As Short) As ORDENES_PAGO_OTROS_CONCEPTOSRow
            ' Find compares the boxed Short with the key values and returns Nothing when no row
            ' matches, and CType passes Nothing through; for example FindByRENGLON(2) yields the
            ' row whose RENGLON is 2, or Nothing if there is none.
            Return CType(Rows.Find(New Object() {renglon}), ORDENES_PAGO_OTROS_CONCEPTOSRow)
        End Function

    End Class

    Public Class ORDENES_PAGO_OTROS_CONCEPTOSRow
        Inherits DataSetASIENTOS_TESORERIA.FilaTipada

        Protected Friend Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        ''' <summary>
        ''' RENGLON is a Short, so only -32768 to 32767 fit; a larger Integer in a caller fails with
        ''' an overflow when converted, before the setter runs.
        ''' </summary>
        Public Property RENGLON As Short
            Get
                Return Valor(Of Short)("RENGLON")
            End Get
            Set(value As Short)
                Me("RENGLON") = value
            End Set
        End Property
        Public Property DETALLE As String
            Get
                Return Valor(Of String)("DETALLE")
            End Get
            Set(value As String)
                Me("DETALLE") = value
            End Set
        End Property
        Public Property IMPORTE As Decimal
            Get
                Return Valor(Of Decimal)("IMPORTE")
            End Get
            Set(value As Decimal)
                Me("IMPORTE") = value
            End Set
        End Property
        Public Function IsIMPORTENull() As Boolean
            Return IsNull("IMPORTE")
        End Function
    End Class

    Public Class ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTADataTable
        Inherits DataSetASIENTOS_TESORERIA.TablaTipada(Of ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTARow)

        Public Sub New()
            ' Five columns in matching order, REGISTRO_ORDEN_PAGO, NUMERO1 and NUMERO2 as Integer,
            ' DESCRIPCION as String and IMPORTE as Decimal, with REGISTRO_ORDEN_PAGO in the key
            ' list that FindByREGISTRO_ORDEN_PAGO depends on.
            MyBase.New("ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA", {"REGISTRO_ORDEN_PAGO", "NUMERO1", "NUMERO2", "DESCRIPCION", "IMPORTE"}, {GetType(Integer), GetType(Integer), GetType(Integer), GetType(String), GetType(Decimal)}, {"REGISTRO_ORDEN_PAGO"})
        End Sub

        Public ReadOnly Property REGISTRO_ORDEN_PAGOColumn As DataColumn
            Get
                Return Columns("REGISTRO_ORDEN_PAGO")
            End Get
        End Property

        Public ReadOnly Property NUMERO1Column As DataColumn
            Get
                Return Columns("NUMERO1")
            End Get
        End Property

        Public ReadOnly Property NUMERO2Column As DataColumn
            Get
                Return Columns("NUMERO2")
            End Get
        End Property

        Public ReadOnly Property DESCRIPCIONColumn As DataColumn
            Get
                Return Columns("DESCRIPCION")
            End Get
        End Property

        Public ReadOnly Property IMPORTEColumn As DataColumn
            Get
                Return Columns("IMPORTE")
            End Get
        End Property

        Public Function NewORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTARow() As ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTARow
            Return CType(NewRow(), ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTARow)
        End Function

        Public Sub AddORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTARow(ByVal row As ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTARow)
            Rows.Add(row)
        End Sub

        Public Sub RemoveORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTARow(ByVal row As ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTARow)
            ' Removing an applied advance here takes it out of the set entirely, the same as in
            ' the other tables, leaving no deleted row to track.
            Rows.Remove(row)
        End Sub

        Public Function FindByREGISTRO_ORDEN_PAGO(ByVal registro_orden_pago As Integer) As ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTARow
            ' Returns Nothing when no row carries that REGISTRO_ORDEN_PAGO, so callers must test
            ' the result before using it; FindByREGISTRO_ORDEN_PAGO(10) finds only the row whose
            ' REGISTRO_ORDEN_PAGO equals 10.
            Return CType(Rows.Find(New Object() {registro_orden_pago}), ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTARow)
        End Function

    End Class

    Public Class ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTARow
        Inherits DataSetASIENTOS_TESORERIA.FilaTipada

        Protected Friend Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        Public Property REGISTRO_ORDEN_PAGO As Integer
            Get
                Return Valor(Of Integer)("REGISTRO_ORDEN_PAGO")
            End Get
            Set(value As Integer)
                ' Changing REGISTRO_ORDEN_PAGO on a row already in the table changes the value
                ' Find will match it by.
                Me("REGISTRO_ORDEN_PAGO") = value
            End Set
        End Property
        Public Property NUMERO1 As Integer
            Get
                Return Valor(Of Integer)("NUMERO1")
            End Get
            Set(value As Integer)
                Me("NUMERO1") = value
            End Set
        End Property
        Public Property NUMERO2 As Integer
            Get
                Return Valor(Of Integer)("NUMERO2")
            End Get
            Set(value As Integer)
                Me("NUMERO2") = value
            End Set
        End Property
        Public Property DESCRIPCION As String
            Get
                Return Valor(Of String)("DESCRIPCION")
            End Get
            Set(value As String)
                Me("DESCRIPCION") = value
            End Set
        End Property
        Public Property IMPORTE As Decimal
            Get
                Return Valor(Of Decimal)("IMPORTE")
            End Get
            Set(value As Decimal)
                Me("IMPORTE") = value
            End Set
        End Property
        ''' <summary>
        ''' Same DBNull check as on the other tables' IMPORTE, here for the amount applied from the
        ''' advance.
        ''' </summary>
        Public Function IsIMPORTENull() As Boolean
            Return IsNull("IMPORTE")
        End Function
    End Class

    Public Class ORDENES_PAGO_TIQUES_BASCULA_CUADRILLEROSDataTable
        Inherits DataSetASIENTOS_TESORERIA.TablaTipada(Of ORDENES_PAGO_TIQUES_BASCULA_CUADRILLEROSRow)

        Public Sub New()
            ' Only two columns, REGISTRO_TIQUE_BASCULA as Integer and IMPORTE as Decimal; like the
            ' invoices table it passes no key list and has no Find method, so a ticket row is
            ' reached by walking Rows.
            MyBase.New("ORDENES_PAGO_TIQUES_BASCULA_CUADRILLEROS", {"REGISTRO_TIQUE_BASCULA", "IMPORTE"}, {GetType(Integer), GetType(Decimal)})
        End Sub

        Public ReadOnly Property REGISTRO_TIQUE_BASCULAColumn As DataColumn
            Get
                Return Columns("REGISTRO_TIQUE_BASCULA")
            End Get
        End Property

        Public ReadOnly Property IMPORTEColumn As DataColumn
            Get
                Return Columns("IMPORTE")
            End Get
        End Property

        Public Function NewORDENES_PAGO_TIQUES_BASCULA_CUADRILLEROSRow() As ORDENES_PAGO_TIQUES_BASCULA_CUADRILLEROSRow
            Return CType(NewRow(), ORDENES_PAGO_TIQUES_BASCULA_CUADRILLEROSRow)
        End Function

        Public Sub AddORDENES_PAGO_TIQUES_BASCULA_CUADRILLEROSRow(ByVal row As ORDENES_PAGO_TIQUES_BASCULA_CUADRILLEROSRow)
            Rows.Add(row)
        End Sub

        Public Sub RemoveORDENES_PAGO_TIQUES_BASCULA_CUADRILLEROSRow(ByVal row As ORDENES_PAGO_TIQUES_BASCULA_CUADRILLEROSRow)
            ' Remove works on the row object itself, so the caller needs the row in hand, for
            ' instance from a loop over Rows, since this table has no lookup by ticket.
            Rows.Remove(row)
        End Sub

    End Class

    Public Class ORDENES_PAGO_TIQUES_BASCULA_CUADRILLEROSRow
        Inherits DataSetASIENTOS_TESORERIA.FilaTipada

        Protected Friend Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        Public Property REGISTRO_TIQUE_BASCULA As Integer
            Get
                Return Valor(Of Integer)("REGISTRO_TIQUE_BASCULA")
            End Get
            Set(value As Integer)
                Me("REGISTRO_TIQUE_BASCULA") = value
            End Set
        End Property
        Public Property IMPORTE As Decimal
            Get
                Return Valor(Of Decimal)("IMPORTE")
            End Get
            Set(value As Decimal)
                ' Writing IMPORTE through the indexer stores the Decimal as given, with no
                ' rounding done in this class.
                Me("IMPORTE") = value
            End Set
        End Property
        ''' <summary>
        ''' True when the ticket's amount holds DBNull.
        ''' </summary>
        Public Function IsIMPORTENull() As Boolean
            Return IsNull("IMPORTE")
        End Function
    End Class

End Class
