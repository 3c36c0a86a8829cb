' Creates the two delivery tables, DM_REPARTOS and DM_REPARTOS_PEDIDOS, and registers each in the
' table-version registry, then stamps version 1278 in the same transaction. Each step checks both
' the registry version and whether the table physically exists, so a table already present is left
' untouched.
Imports System.Data.SqlClient

Public Class oVERSION1278
    Private Shared trs As SqlClient.SqlTransaction

    Private Shared numero_version As Integer = 1278
    Private Shared fecha_version As DateTime = #10/11/2022#

    Private Shared comentarios As String = ""

    Public Shared Sub ACTUALIZAR(ByVal cnn As SqlConnection)
        trs = cnn.BeginTransaction
        Call DM_REPARTOS(trs)
        Call DM_REPARTOS_PEDIDOS(trs)
        Call Fenix_Datos_GT.oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        Call Fenix_Datos_GT.oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, System.Windows.Forms.Application.ProductVersion, fecha_version, comentarios)
        trs.Commit()
    End Sub

    Private Shared Sub DM_REPARTOS(ByVal trs As SqlTransaction)
        If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "DM_REPARTOS") < numero_version Then
            ' The table is created and registered only when it is physically absent. If it exists
            ' but its registry version is below 1278, nothing happens here. The registry row takes
            ' the source-code version constants, not 1278.
            If Not Fenix_Datos_GT.oSQLServerManagement.EXISTE_TABLA(trs, "DM_REPARTOS") Then
                Call Fenix_Datos_GT.oDM_REPARTOS.CREATE(trs)
                Call Fenix_Datos_GT.oGT_TABLAS.INSERT(trs, "DM_REPARTOS", Fenix_Datos_GT.oVERSION.CONST_VERSION_NUMERO_CODIGO_FUENTE, Fenix_Datos_GT.oVERSION.CONST_VERSION_FECHA_CODIGO_FUENTE)
            End If
        End If
    End Sub

    Private Shared Sub DM_REPARTOS_PEDIDOS(ByVal trs As SqlTransaction)
        If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "DM_REPARTOS_PEDIDOS") < numero_version Then
            ' Same two-level guard as DM_REPARTOS, applied to the delivery-orders table.
            If Not Fenix_Datos_GT.oSQLServerManagement.EXISTE_TABLA(trs, "DM_REPARTOS_PEDIDOS") Then
                Call Fenix_Datos_GT.oDM_REPARTOS_PEDIDOS.CREATE(trs)
                Call Fenix_Datos_GT.oGT_TABLAS.INSERT(trs, "DM_REPARTOS_PEDIDOS", Fenix_Datos_GT.oVERSION.CONST_VERSION_NUMERO_CODIGO_FUENTE, Fenix_Datos_GT.oVERSION.CONST_VERSION_FECHA_CODIGO_FUENTE)
            End If
        End If
    End Sub
End Class
