' Upgrades the database to version 1461 in one transaction. When TABLA_CONSTANTES is recorded
' below 1461, it overwrites a set of values through oTABLA_CONSTANTES and records 1461 for the
' table. It then stamps the global version, writes a history row and commits.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT

Public Class oVERSION1461

    Private Shared trs As SqlTransaction
    Private Shared numero_version As Int32 = 1461
    Private Shared fecha_version As Date = #9/14/2023#
    Private Shared comentarios As String = ""


    Public Shared Sub ACTUALIZAR(ByVal cnn As SqlConnection)
        trs = cnn.BeginTransaction

        TABLA_CONSTANTES(trs)

        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

        trs.Commit()
    End Sub

    Private Shared Sub TABLA_CONSTANTES(ByVal trs As SqlClient.SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "TABLA_CONSTANTES") < numero_version Then

            ' Each call writes a fixed literal that replaces whatever value is stored; four of the
            ' limits below receive the same 999999.
            oTABLA_CONSTANTES.UPDATE_IMPORTE_MAXIMO_EFECTIVO(trs, 46360)
            oTABLA_CONSTANTES.UPDATE_IMPORTE_MAXIMO_TARJETA(trs, 92720)
            oTABLA_CONSTANTES.UPDATE_PERCEPCION_IIBB_MISIONES_IMPORTE_MINIMO(trs, 1000)
            oTABLA_CONSTANTES.UPDATE_PERCEPCION_IIBB_MISIONES_PORCENTAJE_NO_INSCRIPTO(trs, 5)
            oTABLA_CONSTANTES.UPDATE_IMPORTE_MAXIMO_TIQUE(trs, 999999)
            oTABLA_CONSTANTES.UPDATE_IMPORTE_MAXIMO_TIQUE_FACTURA_B(trs, 999999)
            oTABLA_CONSTANTES.UPDATE_IMPORTE_MAXIMO_TIQUE_FACTURA_A(trs, 999999)
            oTABLA_CONSTANTES.UPDATE_IMPORTE_PROHIBIDO_PUNTO_VENTA_MINORISTA(trs, 999999)

            ' Marking the table stops a later run from overwriting values changed after this
            ' upgrade.
            oGT_TABLAS.UPDATE(trs, "TABLA_CONSTANTES", numero_version, fecha_version)
        End If
    End Sub

End Class
