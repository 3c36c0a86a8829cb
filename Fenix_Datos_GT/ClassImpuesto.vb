''' <summary>
''' Holds the identity of one impuesto (code, description, type, IIBB jurisdiction type, municipal
''' jurisdiction, regime code), plus optional manually entered values and two flags. Every numeric
''' value uses its type's MinValue to mean "not set". The manual fields start at that value, and the
''' base Overridable functions return it. A derived class that computes PORCIVA, BASE, ALIC, IMPORTE
''' or INCLUIR overrides them, and callers compare against MinValue to tell a real value from an
''' absent one.
''' </summary>
Public Class ClassImpuesto
    ''' <summary>
    ''' The fields are Public and the properties below read and write these same fields, so a change
    ''' made through either route is seen by the other.
    ''' </summary>
    Public _codigo As Short
    Public _descripcion As String
    Public _tipo_impuesto As TiposImpuestosENUM
    Public _tipo_jurisdiccion_iibb As Short
    Public _jurisdiccion_municipal As String
    Public _codigo_regimen As String

    ''' <summary>
    ''' A manual entry counts as given only when it differs from its type's MinValue, since a caller
    ''' testing for MinValue treats that value as absent.
    ''' </summary>
    Public _porciva_manual As Single = Single.MinValue
    Public _base_manual As Decimal = Decimal.MinValue
    Public _alic_manual As Single = Single.MinValue
    Public _importe_manual As Decimal = Decimal.MinValue
    Public _incluir_manual As Int16 = Int16.MinValue

    Public _inclusion_estatica As Boolean = False
    Public _excluir_calculo As Boolean = False

    ''' <summary>
    ''' Only the six identity fields are set here; the manual values keep their MinValue markers and
    ''' both flags stay False until assigned.
    ''' </summary>
    Sub New(ByVal codigo As Short, ByVal descripcion As String, ByVal tipo_impuesto As TiposImpuestosENUM, ByVal tipo_jurisdiccion_iibb As Short, ByVal jurisdiccion_municipal As String, ByVal codigo_regimen As String)
        _codigo = codigo
        _descripcion = descripcion
        _tipo_impuesto = tipo_impuesto
        _tipo_jurisdiccion_iibb = tipo_jurisdiccion_iibb
        _jurisdiccion_municipal = jurisdiccion_municipal
        _codigo_regimen = codigo_regimen
    End Sub

    Property codigo() As Short
        Get
            Return _codigo
        End Get
        Set(ByVal value As Short)
            _codigo = value
        End Set
    End Property

    Property descripcion() As String
        Get
            Return _descripcion
        End Get
        Set(ByVal value As String)
            _descripcion = value
        End Set
    End Property

    Property tipo_impuesto() As TiposImpuestosENUM
        Get
            Return _tipo_impuesto
        End Get
        Set(ByVal value As TiposImpuestosENUM)
            _tipo_impuesto = value
        End Set
    End Property

    Property tipo_jurisdiccion_iibb() As Short
        Get
            Return _tipo_jurisdiccion_iibb
        End Get
        Set(ByVal value As Short)
            _tipo_jurisdiccion_iibb = value
        End Set
    End Property

    Property jurisdiccion_municipal() As String
        Get
            Return _jurisdiccion_municipal
        End Get
        Set(ByVal value As String)
            _jurisdiccion_municipal = value
        End Set
    End Property

    Property codigo_regimen() As String
        Get
            Return _codigo_regimen
        End Get
        Set(ByVal value As String)
            _codigo_regimen = value
        End Set
    End Property

    Public Overridable Function PORCIVA() As Single
        Return Single.MinValue
    End Function

    Public Overridable Function BASE() As Decimal
        BASE = Decimal.MinValue
    End Function

    Public Overridable Function ALIC() As Single
        ALIC = Single.MinValue
    End Function

    Public Overridable Function IMPORTE() As Decimal
        IMPORTE = Decimal.MinValue
    End Function

    Public Overridable Function INCLUIR() As Int16
        INCLUIR = Int16.MinValue
    End Function

    ''' <summary>
    ''' In this class Clone yields Nothing, so a caller working through the base type must handle
    ''' Nothing unless a derived type overrides it.
    ''' </summary>
    Public Overridable Function Clone() As ClassImpuesto
        Clone = Nothing
    End Function
End Class
