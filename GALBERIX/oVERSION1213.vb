' Applies database version 1213 in one transaction on the given connection: the bank table is
' reinitialized only when its recorded table version is below 1213, then the database version and
' a history entry are written before committing.
Imports Fenix_Datos_GT

Public Class oVERSION1213

    Private Shared trs As SqlClient.SqlTransaction
    Private Shared numero_version As Integer = 1213
    Private Shared fecha_version As Date = #12/1/2021#
    Private Shared comentarios As String = ""

    Public Shared Sub ACTUALIZAR(cnn As SqlClient.SqlConnection)

        trs = cnn.BeginTransaction()

        TABLA_BANCOS(trs)

        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

        trs.Commit()

    End Sub
    Private Shared Sub TABLA_BANCOS(trs As SqlClient.SqlTransaction)

        ' This is skipped when TABLA_BANCOS is already at 1213.
        If oGT_TABLAS.SELECT_VERSION(trs, "TABLA_BANCOS") < numero_version Then
            ' The bank list ships with the data layer (oTABLA_BANCOS.BANCOS).
            oTABLA_BANCOS.INICIALIZA(trs)
            ' Recording 1213 for the bank table after INICIALIZA makes later runs skip it.
            oGT_TABLAS.UPDATE(trs, "TABLA_BANCOS", numero_version, fecha_version)
        End If

    End Sub
End Class
