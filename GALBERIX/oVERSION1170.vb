' Upgrades the database to version 1170 in one transaction through five ordered table steps, then
' writes the global version and history and commits. Two steps create a table when it is missing
' and register it with INSERT. The other three act when the table's stored version is below 1170
' and restamp it with UPDATE. Several steps stamp with oVERSION.CONST_VERSION_NUMERO_CODIGO_FUENTE
' and its date instead of numero_version, so that constant is the value the next below-1170 check
' reads.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Public Class oVERSION1170
    Private Shared trs As SqlTransaction
    Const numero_version = 1170
    Const fecha_version = #10/1/2020#
    Const comentarios = ""

    Public Shared Sub ACTUALIZAR(ByVal cnn As SqlConnection)

        trs = cnn.BeginTransaction()

        'CONTROL DE VERSIONES POR TABLAS

        GT_DATAGRIDVIEWS(trs)
        ' The steps share one transaction in this order. An exception in any of them propagates
        ' before the version records and the commit are reached.
        TIPOS_MEDIO_PAGO(trs)
        ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA(trs)
        ASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSS(trs)
        ENVIANDO_ASIENTOS_TESORERIA_CHEQUES_TERCEROS(trs)


        'hasta acá

        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)

        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

        trs.Commit()

    End Sub
    Private Shared Sub GT_DATAGRIDVIEWS(ByVal trs As SqlTransaction)
        ' Creation is keyed on existence, so an existing GT_DATAGRIDVIEWS table is left as is and
        ' no registry row is added.
        If Not oGT_TABLAS.EXISTE(trs, "GT_DATAGRIDVIEWS") Then
            oGT_DATAGRIDVIEWS.CREATE(trs)
            ' INSERT is used here, whereas the version-checked steps use UPDATE on a table that is
            ' already registered.
            oGT_TABLAS.INSERT(trs, "GT_DATAGRIDVIEWS", oVERSION.CONST_VERSION_NUMERO_CODIGO_FUENTE, oVERSION.CONST_VERSION_FECHA_CODIGO_FUENTE)
        End If
    End Sub
    Private Shared Sub TIPOS_MEDIO_PAGO(ByVal trs As SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "TIPOS_MEDIO_PAGO") < numero_version Then
            ' Runs the table's own initialization routine; the table is then stamped with 1170.
            oTIPOS_MEDIO_PAGO.INICIALIZA(trs)
            oGT_TABLAS.UPDATE(trs, "TIPOS_MEDIO_PAGO", numero_version, fecha_version)
        End If
    End Sub
    Private Shared Sub ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA(ByVal trs As SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA") < numero_version Then
            ' All five columns are added first, each as a separate command, so they exist before
            ' any UPDATE below refers to them.
            Using cmd As New SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA ADD PORCENTAJE_RETENIDO_21 MONEY", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA ADD PORCENTAJE_RETENIDO_105 MONEY", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA ADD PORCENTAJE_RETENIDO_27 MONEY", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA ADD PORCENTAJE_RETENIDO_05 MONEY", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA ADD PORCENTAJE_RETENIDO_025 MONEY", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            ' Existing rows start with NULL in the new columns, so each column is set to 0.
            Using cmd As New SqlCommand("UPDATE ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA SET PORCENTAJE_RETENIDO_21 = 0", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlCommand("UPDATE ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA SET PORCENTAJE_RETENIDO_105 = 0", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlCommand("UPDATE ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA SET PORCENTAJE_RETENIDO_27 = 0", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlCommand("UPDATE ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA SET PORCENTAJE_RETENIDO_05 = 0", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlCommand("UPDATE ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA SET PORCENTAJE_RETENIDO_025 = 0", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            ' Stamps the table with the source-code version constant, not 1170.
            oGT_TABLAS.UPDATE(trs, "ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA", oVERSION.CONST_VERSION_NUMERO_CODIGO_FUENTE, oVERSION.CONST_VERSION_FECHA_CODIGO_FUENTE)
        End If
    End Sub
    Private Shared Sub ASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSS(ByVal trs As SqlTransaction)
        ' Follows the same create-if-missing pattern as GT_DATAGRIDVIEWS, using that table's own
        ' CREATE.
        If Not oGT_TABLAS.EXISTE(trs, "ASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSS") Then
            oASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSS.CREATE(trs)
            oGT_TABLAS.INSERT(trs, "ASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSS", oVERSION.CONST_VERSION_NUMERO_CODIGO_FUENTE, oVERSION.CONST_VERSION_FECHA_CODIGO_FUENTE)
        End If
    End Sub
    Private Shared Sub ENVIANDO_ASIENTOS_TESORERIA_CHEQUES_TERCEROS(ByVal trs As SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "ENVIANDO_ASIENTOS_TESORERIA_CHEQUES_TERCEROS") < numero_version Then
            ' No backfill follows, so existing rows keep NULL in NOMBRE.
            Using cmd As New SqlCommand("ALTER TABLE ENVIANDO_ASIENTOS_TESORERIA_CHEQUES_TERCEROS ADD NOMBRE NVARCHAR(50)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            oGT_TABLAS.UPDATE(trs, "ENVIANDO_ASIENTOS_TESORERIA_CHEQUES_TERCEROS", oVERSION.CONST_VERSION_NUMERO_CODIGO_FUENTE, oVERSION.CONST_VERSION_FECHA_CODIGO_FUENTE)
        End If
    End Sub
End Class
