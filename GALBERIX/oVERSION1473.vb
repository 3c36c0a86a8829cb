' Upgrade step 1473 runs inside one transaction on the passed open connection. It calls
' oTABLA_ITEMS_VENTA_PRECIOS_ESCALAS.CREATE when that table's reported version is below 1473, then
' records 1473 and commits.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT

Public Class oVERSION1473

    Private Shared trs As SqlTransaction
    Private Shared numero_version As Integer = 1473
    Private Shared fecha_version As New Date(2025, 2, 10)
    Private Shared comentarios As String = ""

    Public Shared Sub ACTUALIZAR(ByVal cnn As SqlConnection)

        trs = cnn.BeginTransaction

        TABLA_ITEMS_VENTA_PRECIOS_ESCALAS(trs)

        'ACTUALIZAR GT_VERSION
        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, System.Windows.Forms.Application.ProductVersion, fecha_version, comentarios)

        trs.Commit()

    End Sub

    Private Shared Sub TABLA_ITEMS_VENTA_PRECIOS_ESCALAS(ByVal trs As SqlTransaction)

        If oGT_TABLAS.SELECT_VERSION(trs, "TABLA_ITEMS_VENTA_PRECIOS_ESCALAS") < numero_version Then

            ' CREATE receives trs, so work it issues through that transaction commits together
            ' with the version records.
            oTABLA_ITEMS_VENTA_PRECIOS_ESCALAS.CREATE(trs)

            oGT_TABLAS.UPDATE(trs, "TABLA_ITEMS_VENTA_PRECIOS_ESCALAS", numero_version, fecha_version)

        End If

    End Sub

End Class
