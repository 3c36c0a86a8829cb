''' <summary>Typed DataSet of a receipt being written: the invoices it pays, the advances it applies, other concepts and the purchase vouchers it pays.</summary>
Public Class DataSetVENTAS_RECIBOS
    Inherits DataSet

    ''' <summary>
    ''' The four tables are created with the set and held ReadOnly, so each property always returns
    ''' the instance the constructor placed in Tables.
    ''' </summary>
    Private ReadOnly _RECIBOS_FACTURAS As New RECIBOS_FACTURASDataTable
    Private ReadOnly _RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA As New RECIBOS_IMPUTACIONES_PAGOS_A_CUENTADataTable
    Private ReadOnly _RECIBOS_OTROS_CONCEPTOS As New RECIBOS_OTROS_CONCEPTOSDataTable
    Private ReadOnly _RECIBOS_VALES_COMPRA As New RECIBOS_VALES_COMPRADataTable

    Public Sub New()
        ' This name becomes the DataSetName, which is also the root element name in XML that
        ' DataSet writes.
        MyBase.New("DataSetVENTAS_RECIBOS")
        ' The Add order fixes the indexes: invoices are 0, advance applications 1, other concepts
        ' 2 and purchase vouchers 3.
        Tables.Add(_RECIBOS_FACTURAS)
        Tables.Add(_RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA)
        Tables.Add(_RECIBOS_OTROS_CONCEPTOS)
        Tables.Add(_RECIBOS_VALES_COMPRA)
    End Sub

    ''' <summary>A new, empty set: its typed tables are the ones its properties return (DataSet.Clone would replace them), so Copy keeps the rows where the properties read them.</summary>
    Public Overrides Function Clone() As DataSet
        ' The new instance gets the four typed tables from the constructor and nothing added to
        ' the original afterwards.
        Return New DataSetVENTAS_RECIBOS()
    End Function

    ''' <summary>
    ''' Returns the same table object held in Tables, so rows added through either route are seen by
    ''' both.
    ''' </summary>
    Public ReadOnly Property RECIBOS_FACTURAS As RECIBOS_FACTURASDataTable
        Get
            Return _RECIBOS_FACTURAS
        End Get
    End Property

    Public ReadOnly Property RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA As RECIBOS_IMPUTACIONES_PAGOS_A_CUENTADataTable
        Get
            Return _RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA
        End Get
    End Property

    Public ReadOnly Property RECIBOS_OTROS_CONCEPTOS As RECIBOS_OTROS_CONCEPTOSDataTable
        Get
            Return _RECIBOS_OTROS_CONCEPTOS
        End Get
    End Property

    Public ReadOnly Property RECIBOS_VALES_COMPRA As RECIBOS_VALES_COMPRADataTable
        Get
            Return _RECIBOS_VALES_COMPRA
        End Get
    End Property

    ''' <summary>
    ''' Holds the invoices a receipt pays. A row is found by NUMERO_LOCAL_FACTURA together with
    ''' REGISTRO_FACTURA, through a scan rather than a DataTable primary key.
    ''' </summary>
    Public Class RECIBOS_FACTURASDataTable
        Inherits TablaVentasTipada(Of RECIBOS_FACTURASRow)

        Public Sub New()
            ' Passes eight name and type pairs, each matched by a property in RECIBOS_FACTURASRow.
            MyBase.New("RECIBOS_FACTURAS",
                       "RENGLON", GetType(Short), "NUMERO_LOCAL_FACTURA", GetType(Byte), "REGISTRO_FACTURA", GetType(Integer), "DESCRIPCION", GetType(String),
                       "IMPORTE", GetType(Decimal), "TIPO_MONEDA", GetType(Integer), "COTIZACION_MONEDA_FACTURA", GetType(Decimal), "COTIZACION_MONEDA_RECIBO", GetType(Decimal))
        End Sub

        Public Function NewRECIBOS_FACTURASRow() As RECIBOS_FACTURASRow
            ' The cast throws InvalidCastException if NewRow yields another row type; the row
            ' stays detached until it is added.
            Return DirectCast(NewRow(), RECIBOS_FACTURASRow)
        End Function

        Public Sub AddRECIBOS_FACTURASRow(ByVal row As RECIBOS_FACTURASRow)
            ' Nothing in this class rejects a second row for the same invoice. If one is added,
            ' the FindBy method returns whichever of the two comes first.
            Rows.Add(row)
        End Sub

        ''' <summary>The live row with these key values, or Nothing.</summary>
        Public Function FindByNUMERO_LOCAL_FACTURAREGISTRO_FACTURA(ByVal numero_local_factura As Byte, ByVal registro_factura As Integer) As RECIBOS_FACTURASRow
            ' Performs a linear scan, so the cost grows with the row count, and the first match in
            ' enumeration order is returned.
            For Each r As RECIBOS_FACTURASRow In Me
                ' AndAlso short-circuits after the RowState tests, which matters because reading a
                ' column of a Deleted row throws DeletedRowInaccessibleException. Object.Equals
                ' compares boxed values, so a DBNull cell never matches. Searching for (2, 1500)
                ' returns the first live row holding Byte 2 and Integer 1500. The CType calls
                ' convert each argument to its own type and change nothing.
                If r.RowState <> DataRowState.Deleted AndAlso r.RowState <> DataRowState.Detached AndAlso Object.Equals(r("NUMERO_LOCAL_FACTURA"), CObj(CType(numero_local_factura, Byte))) AndAlso Object.Equals(r("REGISTRO_FACTURA"), CObj(CType(registro_factura, Integer))) Then Return r
            Next
            ' Returns Nothing when no live row matches, including on an empty table, so callers
            ' must test the result.
            Return Nothing
        End Function
    End Class

    ''' <summary>
    ''' Represents one paid invoice, with its columns read and written by name through Valor and
    ''' Asigna.
    ''' </summary>
    Public Class RECIBOS_FACTURASRow
        Inherits FilaVentasTipada

        Friend Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        Public Property RENGLON As Short
            Get
                Return Valor(Of Short)("RENGLON")
            End Get
            Set(value As Short)
                Asigna("RENGLON", value)
            End Set
        End Property

        ''' <summary>
        ''' NUMERO_LOCAL_FACTURA is a Byte, so it ranges from 0 to 255. VB's checked conversion from
        ''' a wider number throws OverflowException outside that range.
        ''' </summary>
        Public Property NUMERO_LOCAL_FACTURA As Byte
            Get
                Return Valor(Of Byte)("NUMERO_LOCAL_FACTURA")
            End Get
            Set(value As Byte)
                Asigna("NUMERO_LOCAL_FACTURA", value)
            End Set
        End Property

        Public Property REGISTRO_FACTURA As Integer
            Get
                Return Valor(Of Integer)("REGISTRO_FACTURA")
            End Get
            Set(value As Integer)
                Asigna("REGISTRO_FACTURA", value)
            End Set
        End Property

        Public Property DESCRIPCION As String
            Get
                Return Valor(Of String)("DESCRIPCION")
            End Get
            Set(value As String)
                Asigna("DESCRIPCION", value)
            End Set
        End Property

        Public Property IMPORTE As Decimal
            Get
                Return Valor(Of Decimal)("IMPORTE")
            End Get
            Set(value As Decimal)
                Asigna("IMPORTE", value)
            End Set
        End Property

        ''' <summary>
        ''' The row stores TIPO_MONEDA and both exchange rates as given. It converts nothing, so
        ''' IMPORTE stays exactly as it was assigned.
        ''' </summary>
        Public Property TIPO_MONEDA As Integer
            Get
                Return Valor(Of Integer)("TIPO_MONEDA")
            End Get
            Set(value As Integer)
                Asigna("TIPO_MONEDA", value)
            End Set
        End Property

        Public Property COTIZACION_MONEDA_FACTURA As Decimal
            Get
                Return Valor(Of Decimal)("COTIZACION_MONEDA_FACTURA")
            End Get
            Set(value As Decimal)
                Asigna("COTIZACION_MONEDA_FACTURA", value)
            End Set
        End Property

        Public Property COTIZACION_MONEDA_RECIBO As Decimal
            Get
                Return Valor(Of Decimal)("COTIZACION_MONEDA_RECIBO")
            End Get
            Set(value As Decimal)
                Asigna("COTIZACION_MONEDA_RECIBO", value)
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Holds applications of advance payments. Each row names a receipt register and an invoice by
    ''' NUMERO_LOCAL_FACTURA and REGISTRO_FACTURA.
    ''' </summary>
    Public Class RECIBOS_IMPUTACIONES_PAGOS_A_CUENTADataTable
        Inherits TablaVentasTipada(Of RECIBOS_IMPUTACIONES_PAGOS_A_CUENTARow)

        Public Sub New()
            ' Passes five name and type pairs, each matched by a property in
            ' RECIBOS_IMPUTACIONES_PAGOS_A_CUENTARow.
            MyBase.New("RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA",
                       "RENGLON", GetType(Short), "REGISTRO_RECIBO", GetType(Integer), "NUMERO_LOCAL_FACTURA", GetType(Byte), "REGISTRO_FACTURA", GetType(Integer),
                       "IMPORTE", GetType(Decimal))
        End Sub

        Public Function NewRECIBOS_IMPUTACIONES_PAGOS_A_CUENTARow() As RECIBOS_IMPUTACIONES_PAGOS_A_CUENTARow
            Return DirectCast(NewRow(), RECIBOS_IMPUTACIONES_PAGOS_A_CUENTARow)
        End Function

        Public Sub AddRECIBOS_IMPUTACIONES_PAGOS_A_CUENTARow(ByVal row As RECIBOS_IMPUTACIONES_PAGOS_A_CUENTARow)
            Rows.Add(row)
        End Sub

        ''' <summary>The live row with these key values, or Nothing.</summary>
        Public Function FindByREGISTRO_RECIBO(ByVal registro_recibo As Integer) As RECIBOS_IMPUTACIONES_PAGOS_A_CUENTARow
            ' Matches on REGISTRO_RECIBO alone. When one receipt has several rows, for several
            ' invoices, only the first live one is returned, so code needing all of them must scan
            ' Rows itself.
            For Each r As RECIBOS_IMPUTACIONES_PAGOS_A_CUENTARow In Me
                ' Skips Deleted and Detached rows before reading the column, for the same reason
                ' as in the invoice lookup. A DBNull REGISTRO_RECIBO never matches.
                If r.RowState <> DataRowState.Deleted AndAlso r.RowState <> DataRowState.Detached AndAlso Object.Equals(r("REGISTRO_RECIBO"), CObj(CType(registro_recibo, Integer))) Then Return r
            Next
            ' Returns Nothing when no live row carries this REGISTRO_RECIBO.
            Return Nothing
        End Function
    End Class

    Public Class RECIBOS_IMPUTACIONES_PAGOS_A_CUENTARow
        Inherits FilaVentasTipada

        Friend Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        Public Property RENGLON As Short
            Get
                Return Valor(Of Short)("RENGLON")
            End Get
            Set(value As Short)
                Asigna("RENGLON", value)
            End Set
        End Property

        Public Property REGISTRO_RECIBO As Integer
            Get
                Return Valor(Of Integer)("REGISTRO_RECIBO")
            End Get
            Set(value As Integer)
                Asigna("REGISTRO_RECIBO", value)
            End Set
        End Property

        Public Property NUMERO_LOCAL_FACTURA As Byte
            Get
                Return Valor(Of Byte)("NUMERO_LOCAL_FACTURA")
            End Get
            Set(value As Byte)
                Asigna("NUMERO_LOCAL_FACTURA", value)
            End Set
        End Property

        Public Property REGISTRO_FACTURA As Integer
            Get
                Return Valor(Of Integer)("REGISTRO_FACTURA")
            End Get
            Set(value As Integer)
                Asigna("REGISTRO_FACTURA", value)
            End Set
        End Property

        Public Property IMPORTE As Decimal
            Get
                Return Valor(Of Decimal)("IMPORTE")
            End Get
            Set(value As Decimal)
                Asigna("IMPORTE", value)
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Holds free-text charges on a receipt, each made up of a line number, a detail and an amount.
    ''' </summary>
    Public Class RECIBOS_OTROS_CONCEPTOSDataTable
        Inherits TablaVentasTipada(Of RECIBOS_OTROS_CONCEPTOSRow)

        Public Sub New()
            MyBase.New("RECIBOS_OTROS_CONCEPTOS",
                       "RENGLON", GetType(Short), "DETALLE", GetType(String), "IMPORTE", GetType(Decimal))
        End Sub

        Public Function NewRECIBOS_OTROS_CONCEPTOSRow() As RECIBOS_OTROS_CONCEPTOSRow
            Return DirectCast(NewRow(), RECIBOS_OTROS_CONCEPTOSRow)
        End Function

        Public Sub AddRECIBOS_OTROS_CONCEPTOSRow(ByVal row As RECIBOS_OTROS_CONCEPTOSRow)
            Rows.Add(row)
        End Sub

        ''' <summary>The live row with these key values, or Nothing.</summary>
        Public Function FindByRENGLON(ByVal renglon As Short) As RECIBOS_OTROS_CONCEPTOSRow
            ' Matches on RENGLON only, so lines need distinct RENGLON values for this lookup to
            ' return the intended one. With duplicates, the first live row wins.
            For Each r As RECIBOS_OTROS_CONCEPTOSRow In Me
                If r.RowState <> DataRowState.Deleted AndAlso r.RowState <> DataRowState.Detached AndAlso Object.Equals(r("RENGLON"), CObj(CType(renglon, Short))) Then Return r
            Next
            ' Returns Nothing when no live row has this RENGLON.
            Return Nothing
        End Function
    End Class

    Public Class RECIBOS_OTROS_CONCEPTOSRow
        Inherits FilaVentasTipada

        Friend Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        Public Property RENGLON As Short
            Get
                Return Valor(Of Short)("RENGLON")
            End Get
            Set(value As Short)
                Asigna("RENGLON", value)
            End Set
        End Property

        Public Property DETALLE As String
            Get
                Return Valor(Of String)("DETALLE")
            End Get
            Set(value As String)
                Asigna("DETALLE", value)
            End Set
        End Property

        Public Property IMPORTE As Decimal
            Get
                Return Valor(Of Decimal)("IMPORTE")
            End Get
            Set(value As Decimal)
                Asigna("IMPORTE", value)
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Holds the purchase vouchers a receipt pays. This table declares no FindBy method, so a
    ''' voucher is located by scanning for REGISTRO_VALES_COMPRA.
    ''' </summary>
    Public Class RECIBOS_VALES_COMPRADataTable
        Inherits TablaVentasTipada(Of RECIBOS_VALES_COMPRARow)

        Public Sub New()
            MyBase.New("RECIBOS_VALES_COMPRA",
                       "RENGLON", GetType(Short), "REGISTRO_VALES_COMPRA", GetType(Integer), "IMPORTE", GetType(Decimal))
        End Sub

        Public Function NewRECIBOS_VALES_COMPRARow() As RECIBOS_VALES_COMPRARow
            ' The cast throws InvalidCastException if NewRow yields another row type; the row
            ' stays detached until it is added.
            Return DirectCast(NewRow(), RECIBOS_VALES_COMPRARow)
        End Function

        Public Sub AddRECIBOS_VALES_COMPRARow(ByVal row As RECIBOS_VALES_COMPRARow)
            Rows.Add(row)
        End Sub
    End Class

    ''' <summary>
    ''' Represents one paid voucher, with its columns read and written by name through Valor and
    ''' Asigna.
    ''' </summary>
    Public Class RECIBOS_VALES_COMPRARow
        Inherits FilaVentasTipada

        Friend Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        Public Property RENGLON As Short
            Get
                Return Valor(Of Short)("RENGLON")
            End Get
            Set(value As Short)
                Asigna("RENGLON", value)
            End Set
        End Property

        Public Property REGISTRO_VALES_COMPRA As Integer
            Get
                Return Valor(Of Integer)("REGISTRO_VALES_COMPRA")
            End Get
            Set(value As Integer)
                Asigna("REGISTRO_VALES_COMPRA", value)
            End Set
        End Property

        Public Property IMPORTE As Decimal
            Get
                Return Valor(Of Decimal)("IMPORTE")
            End Get
            Set(value As Decimal)
                Asigna("IMPORTE", value)
            End Set
        End Property
    End Class
End Class
