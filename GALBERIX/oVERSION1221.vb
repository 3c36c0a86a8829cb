' Adds a voucher type to the billing lists for electronic vouchers for version 1221. ACTUALIZAR
' opens a transaction, runs the gated column step, stamps the global version and history, and
' commits.
Imports Fenix_Datos_GT

Public Class oVERSION1221
    ' ************************************************************
    ' Listas de facturación para comprobantes electrónicos
    ' ************************************************************

    Private Shared trs As SqlClient.SqlTransaction
    Private Shared numero_version As Integer = 1221
    Private Shared fecha_version As Date = #1/28/2022#
    Private Shared comentarios As String = ""

    Public Shared Sub ACTUALIZAR(cnn As SqlClient.SqlConnection)

        trs = cnn.BeginTransaction()

        TABLA_LISTAS_FACTURACION_COMPROBANTES(trs)

        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

        trs.Commit()

    End Sub

    Private Shared Sub TABLA_LISTAS_FACTURACION_COMPROBANTES(trs As SqlClient.SqlTransaction)

        ' Runs only while the table stamp is below 1221, which keeps the ADD from failing on a
        ' repeat call.
        If oGT_TABLAS.SELECT_VERSION(trs, "TABLA_LISTAS_FACTURACION_COMPROBANTES") < numero_version Then
            Using cmd = New SqlClient.SqlCommand("ALTER TABLE TABLA_LISTAS_FACTURACION_COMPROBANTES ADD TIPO_COMPROBANTE SMALLINT", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            ' VB's & turns 1 into the text "1", so the command is literally "SET TIPO_COMPROBANTE
            ' = 1". It applies to every existing row, and rows inserted later stay NULL unless
            ' their insert sets them.
            Using cmd = New SqlClient.SqlCommand("UPDATE TABLA_LISTAS_FACTURACION_COMPROBANTES SET TIPO_COMPROBANTE = " & 1, trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            oGT_TABLAS.UPDATE(trs, "TABLA_LISTAS_FACTURACION_COMPROBANTES", numero_version, fecha_version)
        End If

    End Sub


End Class
