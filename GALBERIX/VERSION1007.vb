' Upgrade step 1007 adds an IMAGE column named LOGOTIPO to TABLA_CUITS and registers a permission
' module, then records version 1007 and its history row. Everything runs on the caller's
' transaction. The ALTER is not guarded, so a second run throws on the existing column.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Module VERSION1007
    ''' <summary>
    ''' Schema step 1007 adds a logo column to TABLA_CUITS and the permission module for generating
    ''' a contravale.
    ''' </summary>
    Public Sub ActualizaVersionBase1007(ByVal trs As SqlClient.SqlTransaction)
        'Actualiza la versión
        Dim nVersion As Integer = 1007
        Dim dVersion As Date = #4/16/2018#
        ' The same history text is used by steps 1004 through 1014.
        Dim bVersion_Modelado_Diferente As String = "Nuevo módulo de emisión de Vales de créidito."

        '//////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
        Using cmd As New SqlCommand("ALTER TABLE TABLA_CUITS ADD LOGOTIPO IMAGE", trs.Connection, trs) : cmd.ExecuteNonQuery() : End Using
        ' The five True flags are passed to INSERT as given. Their meaning is defined by
        ' oSEGURIDAD_MODULOS.
        oSEGURIDAD_MODULOS.INSERT(trs, "GESTION", "MOVIMIENTOS", "GENERAR CONTRAVALE", True, True, True, True, True)

        '//////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////

        'Actualiza la versión
        oVERSION.UPDATE_VERSION(trs, nVersion, dVersion)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, nVersion, Application.ProductVersion, dVersion, bVersion_Modelado_Diferente)

    End Sub
End Module
