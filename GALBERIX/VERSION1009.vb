' Upgrade step 1009 retypes FECHA in TABLA_ITEMS_VENTA_PRECIOS to DATETIME, then records version
' 1009 with its date and history text. All of it runs inside the caller's transaction.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Module VERSION1009
    ''' <summary>
    ''' Schema step 1009 changes TABLA_ITEMS_VENTA_PRECIOS.FECHA to DATETIME.
    ''' </summary>
    Public Sub ActualizaVersionBase1009(ByVal trs As SqlClient.SqlTransaction)
        'Actualiza la versión
        Dim nVersion As Integer = 1009
        Dim dVersion As Date = #4/18/2018#
        Dim bVersion_Modelado_Diferente As String = "Nuevo módulo de emisión de Vales de créidito."

        '//////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
        Using cmd As New SqlCommand("ALTER TABLE TABLA_ITEMS_VENTA_PRECIOS ALTER COLUMN FECHA DATETIME", trs.Connection, trs) : cmd.ExecuteNonQuery() : End Using
        '//////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////

        'Actualiza la versión
        oVERSION.UPDATE_VERSION(trs, nVersion, dVersion)
        ' Reached only if SQL Server converted every stored FECHA value. A value that cannot
        ' become DATETIME makes the ALTER throw, so the version is never recorded.
        oVERSION.INSERT_HISTORIAL_VERSION(trs, nVersion, Application.ProductVersion, dVersion, bVersion_Modelado_Diferente)

    End Sub
End Module
