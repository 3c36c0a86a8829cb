Imports Fenix_Datos_GT

''' <summary>
''' Upgrade step 1424 adds the OBSERVACIONES column to TABLA_CLIENTES.
''' </summary>
Public Class oVERSION1424
    Private Shared trs As SqlClient.SqlTransaction

    REM 2025/12 - Agrego el campo Observaciones a la tabla de Clientes
    Private Shared numero_version As Integer = 1424
    Private Shared fecha_version As Date = #12/21/2022#
    'ESTE SCRIPT CORRESPONDE A "Release_178_TMK_Campo_Observaciones_en_Clientes_30_11_2025.sql"

    Private Shared comentarios As String = ""

    ''' <summary>
    ''' ACTUALIZAR CONTIENE LAS SENTENCIAS SQL NECESARIAS
    ''' PARA LEVANTAR UNA VERSION FUNCIONAL DEL SISTEMA
    ''' </summary>
    ''' <param name="cnn"></param>
    ''' <remarks></remarks>
    Public Shared Sub ACTUALIZAR(ByVal cnn As SqlClient.SqlConnection)
        trs = cnn.BeginTransaction

        TABLA_CLIENTES(trs)

        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)
        trs.Commit()
    End Sub


    Private Shared Sub TABLA_CLIENTES(ByVal trs As SqlClient.SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "TABLA_CLIENTES") < numero_version Then
            ' The version guard is the only protection here, because SQL Server rejects adding a
            ' column name twice. Existing rows get NULL, since the column is nullable and has no
            ' default.
            Using cmmd As New SqlClient.SqlCommand("ALTER TABLE TABLA_CLIENTES ADD OBSERVACIONES NVARCHAR(MAX)", trs.Connection, trs)
                cmmd.ExecuteScalar()
            End Using

            ' This is an UPDATE, not an INSERT, because TABLA_CLIENTES is already registered.
            ' Storing 1424 makes a rerun skip the ALTER.
            oGT_TABLAS.UPDATE(trs, "TABLA_CLIENTES", numero_version, fecha_version)
        End If
    End Sub

End Class
