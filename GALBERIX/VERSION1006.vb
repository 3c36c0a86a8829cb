' Upgrades the database to version 1006 by adding ticket-register columns to TABLA_PUNTOS_VENTA
' and PUNTOS_VENTAS_CIERRES_Z. It then reads NUMERO_LOCAL from GT_META_DATOS into the shared
' mDB.P_NUMERO_LOCAL before writing the version. The four TABLA_PUNTOS_VENTA columns have no
' guard, so any failure propagates. The two PUNTOS_VENTAS_CIERRES_Z columns each sit in their own
' Try, so one that already exists does not stop the other.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Module VERSION1006
    Public Sub ActualizaVersionBase1006(ByVal trs As SqlClient.SqlTransaction)
        'Actualiza la versión
        Dim nVersion As Integer = 1006
        Dim dVersion As Date = #4/9/2018#
        Dim bVersion_Modelado_Diferente As String = "Nuevo módulo de emisión de Vales de créidito."

        '//////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
        Using cmd As New SqlCommand("ALTER TABLE TABLA_PUNTOS_VENTA ADD ANTERIOR_REGISTRO_ULTIMO_TIQUE_CF INT", trs.Connection, trs) : cmd.ExecuteNonQuery() : End Using
        Using cmd As New SqlCommand("ALTER TABLE TABLA_PUNTOS_VENTA ADD REGISTRO_ULTIMO_TIQUE_CF INT", trs.Connection, trs) : cmd.ExecuteNonQuery() : End Using
        Using cmd As New SqlCommand("ALTER TABLE TABLA_PUNTOS_VENTA ADD ANTERIOR_REGISTRO_ULTIMO_TIQUE_1001 INT", trs.Connection, trs) : cmd.ExecuteNonQuery() : End Using
        Using cmd As New SqlCommand("ALTER TABLE TABLA_PUNTOS_VENTA ADD REGISTRO_ULTIMO_TIQUE_1001 INT", trs.Connection, trs) : cmd.ExecuteNonQuery() : End Using
        Try
            Using cmd As New SqlCommand("ALTER TABLE PUNTOS_VENTAS_CIERRES_Z ADD ANTERIOR_REGISTRO_ULTIMO_TIQUE_CF INT", trs.Connection, trs) : cmd.ExecuteNonQuery() : End Using
        Catch ex As Exception

        End Try
        Try
            Using cmd As New SqlCommand("ALTER TABLE PUNTOS_VENTAS_CIERRES_Z ADD REGISTRO_ULTIMO_TIQUE_CF INT", trs.Connection, trs) : cmd.ExecuteNonQuery() : End Using
        Catch ex As Exception

        End Try
        ' ExecuteScalar returns the first column of the first row. With no rows it returns
        ' Nothing, and CByte turns that into 0. A NULL value makes CByte throw, and a value above
        ' 255 overflows.
        Using cmd As New SqlCommand("SELECT NUMERO_LOCAL FROM GT_META_DATOS", trs.Connection, trs) : mDB.P_NUMERO_LOCAL = CByte(cmd.ExecuteScalar()) : End Using

        '//////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////

        'Actualiza la versión
        oVERSION.UPDATE_VERSION(trs, nVersion, dVersion)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, nVersion, Application.ProductVersion, dVersion, bVersion_Modelado_Diferente)

    End Sub
End Module
