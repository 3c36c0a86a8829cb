' Applies version 1095 in the caller's transaction: it creates the TICKET_PERSONA_A5 table, adds a
' URL column to TIPOS_WEBSERVICE, then records the database version and history. Each table step
' reads that table's stored version and is skipped if the table is already at 1095 or higher.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT


Module VERSION1095

    Dim numero_version As Integer = 1095
    Dim fecha_version As Date = #4/12/2019#
    Dim comentarios As String = ""

    Public Sub ACTUALIZAR1095(ByVal trs As SqlTransaction)

        'creamos la nueva TABLAS
        TICKET_PERSONA_A5(trs)

        'modificamos la tabla TIPOS_WEBSERVICE
        TIPOS_WEBSERVICE(trs)

        '*) actualizamos la version de la base
        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)
    End Sub

    Private Sub TICKET_PERSONA_A5(ByVal trs As SqlTransaction)
        If Not oGT_TABLAS.SELECT_VERSION(trs, "TICKET_PERSONA_A5") >= numero_version Then
            oTICKET_PERSONA_A5.CREATE(trs)
            ' Because the table has just been created, its version marker is inserted rather than
            ' updated as in the other steps.
            oGT_TABLAS.INSERT(trs, "TICKET_PERSONA_A5", numero_version, fecha_version)
        End If
    End Sub

    Private Sub TIPOS_WEBSERVICE(ByVal trs As SqlTransaction)
        If Not oGT_TABLAS.SELECT_VERSION(trs, "TIPOS_WEBSERVICE") >= numero_version Then

            Using oCmd As New SqlCommand("ALTER TABLE TIPOS_WEBSERVICE ADD URLWSPADRONA5 NVARCHAR(255)", trs.Connection, trs)
                oCmd.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "TIPOS_WEBSERVICE", numero_version, fecha_version)
        End If
    End Sub

End Module
