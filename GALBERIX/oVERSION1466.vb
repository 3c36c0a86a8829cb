' Applies schema update 1466 in one transaction, running five table steps in a fixed order before
' stamping the global version and history and committing. Each step runs only when its table's
' recorded version is below 1466 and then stamps that table, so a rerun skips finished steps. The
' steps create TABLA_OPERADORES_PRODUCTOR, add operator-number columns to TABLA_CUADRILLEROS and
' TIQUES_BASCULA, register a security module for the new table and initialize TIPOS_OPERADOR_INYM.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT

Public Class oVERSION1466
    Private Shared trs As SqlTransaction
    Private Shared numero_version As Integer = 1466
    Private Shared fecha_version As Date = #9/5/2024#
    Private Shared comentarios As String = ""

    Public Shared Sub ACTUALIZAR(ByVal cnn As SqlConnection)
        trs = cnn.BeginTransaction

        TABLA_OPERADORES_PRODUCTOR(trs)
        TABLA_CUADRILLEROS(trs)
        SEGURIDAD_MODULOS(trs)
        TIQUES_BASCULA(trs)
        TIPOS_OPERADOR_INYM(trs)

        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

        trs.Commit()

    End Sub

    Private Shared Sub TABLA_OPERADORES_PRODUCTOR(ByVal trs As SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "TABLA_OPERADORES_PRODUCTOR") < numero_version Then
            oTABLA_OPERADORES_PRODUCTOR.CREATE(trs)
            ' Uses INSERT, unlike the other steps' UPDATE, to add the version row for the table
            ' just created.
            oGT_TABLAS.INSERT(trs, "TABLA_OPERADORES_PRODUCTOR", numero_version, fecha_version)
        End If
    End Sub
    Private Shared Sub TABLA_CUADRILLEROS(ByVal trs As SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "TABLA_CUADRILLEROS") < numero_version Then

            Using cmd As New SqlCommand("ALTER TABLE TABLA_CUADRILLEROS ADD NUMERO_OPERADOR NVARCHAR(10)", trs.Connection, trs)
                ' ExecuteScalar only runs the ALTER here, and its return value is ignored.
                cmd.ExecuteScalar()
            End Using
            oGT_TABLAS.UPDATE(trs, "TABLA_CUADRILLEROS", numero_version, fecha_version)
        End If
    End Sub
    Private Shared Sub SEGURIDAD_MODULOS(ByVal trs As SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "SEGURIDAD_MODULOS") < numero_version Then
            ' Registers the module under GESTION and ARCHIVOS with four True flags and a final
            ' False, whose meaning is set by oSEGURIDAD_MODULOS.INSERT.
            oSEGURIDAD_MODULOS.INSERT(trs, "GESTION", "ARCHIVOS", "OPERADORES PRODUCTOR", True, True, True, True, False)
            oGT_TABLAS.UPDATE(trs, "SEGURIDAD_MODULOS", numero_version, fecha_version)
        End If
    End Sub
    Private Shared Sub TIQUES_BASCULA(ByVal trs As SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "TIQUES_BASCULA") < numero_version Then
            Using cmd As New SqlCommand("ALTER TABLE TIQUES_BASCULA ADD NUMERO_OPERADOR_PRODUCTOR INT", trs.Connection, trs)
                cmd.ExecuteScalar()
            End Using
            oGT_TABLAS.UPDATE(trs, "TIQUES_BASCULA", numero_version, fecha_version)
        End If
    End Sub
    Private Shared Sub TIPOS_OPERADOR_INYM(ByVal trs As SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "TIPOS_OPERADOR_INYM") < numero_version Then
            oTIPOS_OPERADOR_INYM.INICIALIZA(trs)
            oGT_TABLAS.UPDATE(trs, "TIPOS_OPERADOR_INYM", numero_version, fecha_version)
        End If
    End Sub
End Class
