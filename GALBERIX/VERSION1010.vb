' Upgrades the database to version 1010 by calling CREATE on oTIQUES_BASCULA_INTERNOS and
' oTABLA_LISTAS_PRECIOS_CONSUMIDOR_FINAL within the caller's transaction, then recording the
' version. ActualizaVersionBase1011 inserts rows through the same
' oTABLA_LISTAS_PRECIOS_CONSUMIDOR_FINAL object.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Module VERSION1010
    Public Sub ActualizaVersionBase1010(ByVal trs As SqlClient.SqlTransaction)
        'Actualiza la versión
        Dim nVersion As Integer = 1010
        Dim dVersion As Date = #4/18/2018#
        Dim bVersion_Modelado_Diferente As String = "Nuevo módulo de emisión de Vales de créidito."

        '//////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
        oTIQUES_BASCULA_INTERNOS.CREATE(trs)
        oTABLA_LISTAS_PRECIOS_CONSUMIDOR_FINAL.CREATE(trs)
        '//////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////

        'Actualiza la versión
        oVERSION.UPDATE_VERSION(trs, nVersion, dVersion)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, nVersion, Application.ProductVersion, dVersion, bVersion_Modelado_Diferente)

    End Sub
End Module
