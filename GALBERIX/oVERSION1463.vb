' Applies schema update 1463 in a single transaction: it reshapes the other-retentions table and
' copies existing imputations into it, then records the global version and a history row before
' committing. The table step runs only while that table's recorded version is below 1463, and
' oGT_TABLAS.UPDATE stamps it afterwards, so a rerun skips it.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT

Public Class oVERSION1463
    Private Shared trs As SqlTransaction
    Private Shared numero_version As Integer = 1463
    Private Shared fecha_version As Date = #9/21/2023#
    Private Shared comentarios As String = ""

    Public Shared Sub ACTUALIZAR(ByVal cnn As SqlConnection)
        trs = cnn.BeginTransaction

        ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA(trs)

        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

        ' Nothing is committed unless every earlier step returned without throwing.
        trs.Commit()
    End Sub

    Private Shared Sub ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA(ByVal trs As SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "ASIENTOS_TESORERIA_RETENCION_PRACTICADA_OTROS") < numero_version Then
            ' The primary key is dropped before the column change and the bulk copy, and this
            ' update does not add a key back.
            Using cmd As New SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_RETENCION_PRACTICADA_OTROS DROP CONSTRAINT PK_ASIENTOS_TESORERIA_RETENCION_PRACTICADA_OTROS", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_RETENCION_PRACTICADA_OTROS ALTER COLUMN NUMERO_CERTIFICADO NVARCHAR(12)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            ' Copies every imputation with TIPO_MEDIO_PAGO 24 as a retention row, using
            ' IMPORTE_HABER as the retained amount, '0' as the certificate number and RENGLON as
            ' the imputation line.
            Dim sSQL As String = "
            INSERT INTO 
            ASIENTOS_TESORERIA_RETENCION_PRACTICADA_OTROS 
            (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, TIPO, IMPORTE_RETENIDO, NUMERO_CERTIFICADO, RENGLON_IMPUTACION)
            SELECT 
            REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, TIPO_MEDIO_PAGO, IMPORTE_HABER, '0', RENGLON 
            FROM ASIENTOS_TESORERIA_IMPUTACIONES 
            WHERE TIPO_MEDIO_PAGO = 24
            "
            Using cmd As New SqlCommand(sSQL, trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            oGT_TABLAS.UPDATE(trs, "ASIENTOS_TESORERIA_RETENCION_PRACTICADA_OTROS", numero_version, fecha_version)
        End If
    End Sub
End Class
