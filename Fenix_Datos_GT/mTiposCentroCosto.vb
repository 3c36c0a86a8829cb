''' <summary>
''' The cost-centre kinds under the name that VERSION1066 qualifies them by. A class, not a module,
''' so that its enum does not stand beside mTiposGeneral.TiposCentroCostoENUM in unqualified use;
''' the values are those of mTiposGeneral.TiposCentroCostoENUM.
''' </summary>
Public NotInheritable Class mTiposCentroCosto

    Private Sub New()
    End Sub

    Public Enum TiposCentroCostoENUM
        NINGUNO = mTiposGeneral.TiposCentroCostoENUM.NINGUNO
        Parcial = mTiposGeneral.TiposCentroCostoENUM.Parcial
    End Enum

End Class
