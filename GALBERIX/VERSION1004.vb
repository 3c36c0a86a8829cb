' Upgrades the database to version 1004. It creates VALES_COMPRA, registers it in oGT_TABLAS with
' the source-code version constants, creates the tesorería link table and adds a security module
' entry with all five flags True. None of these steps checks for existing objects, whereas
' ActualizaVersionBase1008 creates and registers VALES_COMPRA only when OBJECT_ID reports it
' missing.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Module VERSION1004
    Public Sub ActualizaVersionBase1004(ByVal trs As SqlClient.SqlTransaction)
        'Actualiza la versión
        Dim nVersion As Integer = 1004
        Dim dVersion As Date = #4/9/2018#
        Dim bVersion_Modelado_Diferente As String = "Nuevo módulo de emisión de Vales de créidito."

        '//////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
        oVALES_COMPRA.CREATE(trs)
        oGT_TABLAS.INSERT(trs, "VALES_COMPRA", oVERSION.CONST_VERSION_NUMERO_CODIGO_FUENTE, oVERSION.CONST_VERSION_FECHA_CODIGO_FUENTE)
        oASIENTOS_TESORERIA_VALES_COMPRA.CREATE(trs)
        oSEGURIDAD_MODULOS.INSERT(trs, "GESTION", "MOVIMIENTOS", "VALES DE COMPRA", True, True, True, True, True)
        '//////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////

        'Actualiza la versión
        oVERSION.UPDATE_VERSION(trs, nVersion, dVersion)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, nVersion, Application.ProductVersion, dVersion, bVersion_Modelado_Diferente)

    End Sub
End Module
