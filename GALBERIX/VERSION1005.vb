' Upgrades the database to version 1005 by running oTIPOS_MEDIO_PAGO.INICIALIZA on the caller's
' transaction and then writing the version and history row through oVERSION.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Module VERSION1005
    Public Sub ActualizaVersionBase1005(ByVal trs As SqlClient.SqlTransaction)
        'Actualiza la versión
        Dim nVersion As Integer = 1005
        Dim dVersion As Date = #4/9/2018#
        ' This is the same description that versions 1004 through 1014 write into their history
        ' rows.
        Dim bVersion_Modelado_Diferente As String = "Nuevo módulo de emisión de Vales de créidito."

        '//////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
        oTIPOS_MEDIO_PAGO.INICIALIZA(trs)
        '//////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////

        'Actualiza la versión
        oVERSION.UPDATE_VERSION(trs, nVersion, dVersion)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, nVersion, Application.ProductVersion, dVersion, bVersion_Modelado_Diferente)

    End Sub
End Module
