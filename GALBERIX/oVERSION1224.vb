' Applies version 1224 in one transaction. It adds a column to TABLA_CUITS and creates
' DM_REPARTOS_PEDIDOS, each guarded by that table's stored version, then writes the global version
' and history and commits.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT.oGT_TABLAS
Imports Fenix_Datos_GT.oDM_REPARTOS
Imports Fenix_Datos_GT.oDM_REPARTOS_PEDIDOS
Imports Fenix_Datos_GT.oTIPOS_MEDIO_PAGO
Imports Fenix_Datos_GT.oVERSION

Public Class oVERSION1224
    Private Shared trs As SqlTransaction
    Private Shared numero_version As Integer = 1224
    Private Shared fecha_version As DateTime = #4/26/2022#
    Private Shared comentarios As String = ""

    Public Shared Sub ACTUALIZAR(ByVal cnn As SqlConnection)
        trs = cnn.BeginTransaction()

        TABLA_CUITS(trs)

        DM_REPARTOS_PEDIDOS(trs)

        UPDATE_VERSION(trs, numero_version, fecha_version)
        INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

        trs.Commit()
    End Sub

    Private Shared Sub TABLA_CUITS(ByVal trs As SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "TABLA_CUITS") < numero_version Then
            ' The IMAGE column is added without a default, so existing rows hold NULL; stamping
            ' the table 1224 right after keeps a rerun from repeating the ALTER, which SQL Server
            ' would reject for an existing column name.
            Using cmd As New SqlCommand("ALTER TABLE TABLA_CUITS ADD FIRMA_DIGITAL_ORDENES_PAGO IMAGE", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            UPDATE(trs, "TABLA_CUITS", numero_version, fecha_version)
        End If
    End Sub

    ''' <summary>
    ''' Creates DM_REPARTOS and inserts its version entry of 1224 only when the stored version is
    ''' below 1224; it is public and takes the transaction as a parameter.
    ''' </summary>
    Public Shared Sub DM_REPARTOS(ByVal trs As SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "DM_REPARTOS") < numero_version Then
            Fenix_Datos_GT.oDM_REPARTOS.CREATE(trs)
            INSERT(trs, "DM_REPARTOS", numero_version, fecha_version)
        End If
    End Sub

    Public Shared Sub DM_REPARTOS_PEDIDOS(ByVal trs As SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "DM_REPARTOS_PEDIDOS") < numero_version Then
            Fenix_Datos_GT.oDM_REPARTOS_PEDIDOS.CREATE(trs)
            INSERT(trs, "DM_REPARTOS_PEDIDOS", numero_version, fecha_version)
        End If
    End Sub

End Class
