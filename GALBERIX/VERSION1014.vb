' Upgrades the database to version 1014 by adding IMPORTE_VALES_COMPRA to RECIBOS, setting it to 0
' on existing rows, and then calling oRECIBOS_VALES_COMPRA.CREATE before writing the version.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Module VERSION1014
    Public Sub ActualizaVersionBase1014(ByVal trs As SqlClient.SqlTransaction)
        'Actualiza la versión
        Dim nVersion As Integer = 1014
        Dim dVersion As Date = #4/24/2018#
        Dim bVersion_Modelado_Diferente As String = "Nuevo módulo de emisión de Vales de créidito."

        '//////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
        Using cmd As New SqlCommand("ALTER TABLE RECIBOS ADD IMPORTE_VALES_COMPRA MONEY", trs.Connection, trs) : cmd.ExecuteNonQuery() : End Using
        ' Set to 0 in a separate command so every existing receipt reads 0 instead of NULL. The
        ' ALTER above has no guard, so an existing column stops the method before this line.
        Using cmd As New SqlCommand("UPDATE RECIBOS SET IMPORTE_VALES_COMPRA = 0", trs.Connection, trs) : cmd.ExecuteNonQuery() : End Using
        oRECIBOS_VALES_COMPRA.CREATE(trs)
        '//////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////

        'Actualiza la versión
        oVERSION.UPDATE_VERSION(trs, nVersion, dVersion)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, nVersion, Application.ProductVersion, dVersion, bVersion_Modelado_Diferente)

    End Sub
End Module
