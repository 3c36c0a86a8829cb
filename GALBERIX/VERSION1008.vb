' Upgrades the database to version 1008 by swapping VALES_CREDITO for VALES_COMPRA where needed.
' It uses oSQLServerManagement.OBJECT_ID to test for each table, and DBNull.Value is taken to mean
' the table does not exist.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Module VERSION1008
    Public Sub ActualizaVersionBase1008(ByVal trs As SqlClient.SqlTransaction)
        'Actualiza la versión
        Dim nVersion As Integer = 1008
        Dim dVersion As Date = #4/16/2018#
        Dim bVersion_Modelado_Diferente As String = "Nuevo módulo de emisión de Vales de créidito."

        '//////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
        If (oSQLServerManagement.OBJECT_ID(trs, "VALES_CREDITO") IsNot DBNull.Value) Then
            ' The table is dropped before its oGT_TABLAS entry is deleted. Both happen only when
            ' the table exists, so a database without it skips this block.
            Using cmd As New SqlCommand("DROP TABLE VALES_CREDITO", trs.Connection, trs) : cmd.ExecuteNonQuery() : End Using
            oGT_TABLAS.DELETE(trs, "VALES_CREDITO")
        End If
        If (oSQLServerManagement.OBJECT_ID(trs, "VALES_COMPRA") Is DBNull.Value) Then
            ' This is the same create-and-register pair as in ActualizaVersionBase1004, run only
            ' when VALES_COMPRA is missing, so an existing table is left as it is.
            oVALES_COMPRA.CREATE(trs)
            oGT_TABLAS.INSERT(trs, "VALES_COMPRA", oVERSION.CONST_VERSION_NUMERO_CODIGO_FUENTE, oVERSION.CONST_VERSION_FECHA_CODIGO_FUENTE)
        End If

        '//////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////

        'Actualiza la versión
        oVERSION.UPDATE_VERSION(trs, nVersion, dVersion)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, nVersion, Application.ProductVersion, dVersion, bVersion_Modelado_Diferente)

    End Sub
End Module
