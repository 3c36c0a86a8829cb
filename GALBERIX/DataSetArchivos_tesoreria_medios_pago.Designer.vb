Partial Public Class DataSetArchivos_tesoreria_medios_pago
    Inherits Global.System.Data.DataSet


    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetArchivos_tesoreria_medios_pago"
    End Sub

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetArchivos_tesoreria_medios_pago = CType(MyBase.Clone(), DataSetArchivos_tesoreria_medios_pago)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
    End Sub
End Class
