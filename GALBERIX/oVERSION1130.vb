' Applies database upgrade 1130 inside the caller's SQL transaction. It adds two columns to the
' CUIT table and then records version 1130 and a history entry. ACTUALIZAR runs TABLA_CUITS before
' writing the global version. Every step passes the same trs, so a failure lets the caller undo
' the columns and the version rows together.
Imports Fenix_Datos_GT

Public Class oVERSION1130

    Private Shared numero_version As Integer = 1130
    Private Shared fecha_version As Date = #3/13/2020#
    Private Shared comentarios As String = ""

    Public Shared Sub ACTUALIZAR(ByVal trs As SqlClient.SqlTransaction)

        TABLA_CUITS(trs)

        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)

        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

    End Sub

    ''' <summary>
    ''' Adds NUMERO_CBU (22 characters) and ALIAS_CBU. Column names come from the Campos enum, so
    ''' renaming a member changes the DDL sent here.
    ''' </summary>
    Private Shared Sub TABLA_CUITS(ByVal trs As SqlClient.SqlTransaction)

        ' Once this table records 1130 or later, both ALTERs are skipped, so a rerun does not try
        ' to add columns that already exist.
        If oGT_TABLAS.SELECT_VERSION(trs, oTABLA_CUITS.TABLE_NAME) < numero_version Then

            Using COMANDO_MODIFICAR As New SqlClient.SqlCommand("ALTER TABLE " & oTABLA_CUITS.TABLE_NAME & " ADD " & oTABLA_CUITS.Campos.NUMERO_CBU.ToString & " NVARCHAR(22)", trs.Connection, trs)
                COMANDO_MODIFICAR.ExecuteNonQuery()
            End Using

            Using COMANDO_MODIFICAR As New SqlClient.SqlCommand("ALTER TABLE " & oTABLA_CUITS.TABLE_NAME & " ADD " & oTABLA_CUITS.Campos.ALIAS_CBU.ToString & " NVARCHAR(255)", trs.Connection, trs)
                COMANDO_MODIFICAR.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, oTABLA_CUITS.TABLE_NAME, numero_version, fecha_version)

        End If

    End Sub

End Class
