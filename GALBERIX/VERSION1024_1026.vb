' Upgrade routines for database versions 1024 to 1026, one module each. Every routine runs on a
' transaction supplied by the caller and never commits it. Each applies its changes, then records
' the number and date with oVERSION.UPDATE_VERSION and a history row with
' INSERT_HISTORIAL_VERSION, so the stamp and the changes stand or fall together. No step checks
' whether it already ran.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT

Module VERSION1026

    Public Sub ActualizaVersionBase1026(ByVal trs As SqlTransaction)

        Dim numero_version As Integer
        Dim fecha_version As Date
        Dim comentarios As String

        numero_version = 1026
        fecha_version = #5/18/2018#
        comentarios = "Nuevo campo para el tipo de comprobante en asientos de tesorería."

        ' The column is added as nullable, so existing rows start as NULL. The backfill below
        ' relies on that NULL to tell pending rows apart. A second run fails here because the
        ' column already exists.
        Using cmd = New SqlCommand("ALTER TABLE ASIENTOS_TESORERIA ADD TIPO_COMPROBANTE SMALLINT", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        ' The fixed codes 5 and 6 are written before the general lookup so that it cannot replace
        ' them.
        Using cmd = New SqlCommand("UPDATE ASIENTOS_TESORERIA SET TIPO_COMPROBANTE = 5 WHERE COMPROBANTE_TIPO = 'FA A' AND TIPO_MOVIMIENTO = 1", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        Using cmd = New SqlCommand("UPDATE ASIENTOS_TESORERIA SET TIPO_COMPROBANTE = 6 WHERE COMPROBANTE_TIPO = 'FA B' AND TIPO_MOVIMIENTO = 1", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        ' Only rows still NULL are filled, using one TIPOS_COMPROBANTE row whose short description
        ' equals COMPROBANTE_TIPO. If no row matches, the value stays NULL.
        Using cmd = New SqlCommand("UPDATE ASIENTOS_TESORERIA SET TIPO_COMPROBANTE = (SELECT TOP 1 TIPO FROM TIPOS_COMPROBANTE WHERE DESCRIPCION_CORTA = ASIENTOS_TESORERIA.COMPROBANTE_TIPO) WHERE TIPO_MOVIMIENTO = 1 AND TIPO_COMPROBANTE IS NULL", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        ' Movement 6 rows take the ticket type of the PUNTOS_VENTAS_TIQUES row with the same CUIT,
        ' local and register. With no match the result is NULL, and SQL Server rejects the
        ' statement if more than one row matches.
        Using cmd = New SqlCommand("UPDATE ASIENTOS_TESORERIA SET TIPO_COMPROBANTE = (SELECT TIPO_TIQUE FROM PUNTOS_VENTAS_TIQUES WHERE REGISTRO_CUIT = ASIENTOS_TESORERIA.REGISTRO_CUIT AND NUMERO_LOCAL = ASIENTOS_TESORERIA.NUMERO_LOCAL AND REGISTRO = ASIENTOS_TESORERIA.REGISTRO_MOVIMIENTO) WHERE TIPO_MOVIMIENTO = 6", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        ' Depends on the previous statement, which must have run first to set the type 2 this
        ' filter reads.
        Using cmd = New SqlCommand("UPDATE ASIENTOS_TESORERIA SET COMPROBANTE_TIPO = 'REMITO' WHERE TIPO_COMPROBANTE = 2 AND TIPO_MOVIMIENTO = 6", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        oGT_TABLAS.UPDATE(trs, "ASIENTOS_TESORERIA", numero_version, fecha_version)

        oTIPOS_PROCEDENCIA_TIQUES_BASCULA.INICIALIZA(trs)
        oTIPOS_MOVIMIENTO_STOCK.INICIALIZA(trs)

        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

    End Sub

End Module

Module VERSION1025

    Public Sub ActualizaVersionBase1025(ByVal trs As SqlTransaction)

        Dim numero_version As Integer
        Dim fecha_version As Date
        Dim comentarios As String

        numero_version = 1025
        fecha_version = #5/11/2018#
        comentarios = "Nuevo campo de precio en tabla de items (precio automático)."

        ' Copies every row of TIQUES_BASCULA_BRUTO with no filter. PESO_ENTRADA becomes PESO,
        ' FECHA_ENTRADA becomes FECHA_INICIAL, and TIPO_TIQUE_FINAL is 1 on each row.
        Dim sql As String = "INSERT INTO TIQUES_BASCULA_INICIAL (REGISTRO_CUIT, REGISTRO, FECHA, NUMERO_BASCULA, CODIGO_MATERIA_PRIMA, PESO, FECHA_INICIAL, CONDUCTOR, DOMINIO, DOMINIO_ACOPLADO, OBSERVACIONES, TIPO_TIQUE_FINAL, ANULADO, F_ALTA, F_MODI, USUARIO) SELECT REGISTRO_CUIT, REGISTRO, FECHA, NUMERO_BASCULA, CODIGO_MATERIA_PRIMA, PESO_ENTRADA, FECHA_ENTRADA, CONDUCTOR, DOMINIO, DOMINIO_ACOPLADO, OBSERVACIONES, 1, ANULADO, F_ALTA, F_MODI, USUARIO FROM TIQUES_BASCULA_BRUTO"

        Using cmd = New SqlCommand(sql, trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

    End Sub

End Module

Module VERSION1024

    Public Sub ActualizaVersionBase1024(ByVal trs As SqlTransaction)

        Dim numero_version As Integer
        Dim fecha_version As Date
        Dim comentarios As String

        numero_version = 1024
        fecha_version = #5/11/2018#
        comentarios = "Nuevo campo de precio en tabla de items (precio automático)."

        oTIPOS_TIQUE_BASCULA_FINAL.CREATE(trs)

        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

    End Sub

End Module
