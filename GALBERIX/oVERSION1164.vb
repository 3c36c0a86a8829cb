' Upgrades the database to version 1164 in one transaction. It adds HABILITADO_PARA_PAGO to
' ENVIANDO_ASIENTOS_TESORERIA_CHEQUES_TERCEROS and marks existing rows enabled, then records the
' global version and history before committing.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Public Class oVERSION1164
    Private Shared trs As SqlTransaction
    Const numero_version = 1164
    Const fecha_version = #10/1/2020#
    Const comentarios = ""

    Public Shared Sub ACTUALIZAR(ByVal cnn As SqlConnection)

        trs = cnn.BeginTransaction()

        'CONTROL DE VERSIONES POR TABLAS

        ENVIANDO_ASIENTOS_TESORERIA_CHEQUES_TERCEROS(trs)


        'hasta acá

        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

        trs.Commit()

    End Sub


    Private Shared Sub ENVIANDO_ASIENTOS_TESORERIA_CHEQUES_TERCEROS(ByVal trs As SqlTransaction)

        ' This step is gated on the table existing, not on its stored version, and afterwards
        ' stamps the table with 1164.
        If oGT_TABLAS.EXISTE(trs, "ENVIANDO_ASIENTOS_TESORERIA_CHEQUES_TERCEROS") Then
            Using cmd As New SqlCommand("ALTER TABLE ENVIANDO_ASIENTOS_TESORERIA_CHEQUES_TERCEROS ADD HABILITADO_PARA_PAGO BIT", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            ' Sets every existing row to 1, since the added BIT column starts as NULL.
            Using cmd As New SqlCommand("UPDATE ENVIANDO_ASIENTOS_TESORERIA_CHEQUES_TERCEROS SET HABILITADO_PARA_PAGO = 1", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "ENVIANDO_ASIENTOS_TESORERIA_CHEQUES_TERCEROS", numero_version, fecha_version)

        End If

    End Sub

End Class
