' Loads the table of invoice emission forms for version 1217. The table step runs before the
' global version and history are written, and everything commits together in the transaction
' ACTUALIZAR opens.
Imports Fenix_Datos_GT

Public Class oVERSION1217
    ' ************************************************************
    ' Tabla de Formas de Emisión de Facturas de Venta
    ' ************************************************************

    Private Shared trs As SqlClient.SqlTransaction
    Private Shared numero_version As Integer = 1217
    Private Shared fecha_version As Date = #12/23/2021#
    Private Shared comentarios As String = ""

    Public Shared Sub ACTUALIZAR(cnn As SqlClient.SqlConnection)

        trs = cnn.BeginTransaction()

        TIPOS_FORMA_EMISION_FACTURAS(trs)

        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

        trs.Commit()

    End Sub

    Private Shared Sub TIPOS_FORMA_EMISION_FACTURAS(trs As SqlClient.SqlTransaction)

        ' INICIALIZA runs only while the table's stamp is below 1217. A database already at 1217
        ' or above keeps its contents.
        If oGT_TABLAS.SELECT_VERSION(trs, "TIPOS_FORMA_EMISION_FACTURAS") < numero_version Then

            oTIPOS_FORMA_EMISION_FACTURAS.INICIALIZA(trs)
            oGT_TABLAS.UPDATE(trs, "TIPOS_FORMA_EMISION_FACTURAS", numero_version, fecha_version)
        End If

    End Sub

End Class
