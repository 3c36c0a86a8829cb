' Brings a database to version 1427 in one transaction. The TABLA_CONSTANTES step reshapes that
' table's columns and then writes new limit values and Misiones IIBB perception values. Then the
' global version and a history row are written and committed. The column changes are guarded by
' existence checks, while the value updates rely only on the table's version guard.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT

Public Class oVERSION1427

    Private Shared trs As SqlTransaction
    Private Shared numero_version As Int32 = 1427
    Private Shared fecha_version As Date = #1/16/2023#
    Private Shared comentarios As String = ""


    Public Shared Sub ACTUALIZAR(ByVal cnn As SqlConnection)
        trs = cnn.BeginTransaction

        TABLA_CONSTANTES(trs)

        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

        trs.Commit()
    End Sub

    Private Shared Sub TABLA_CONSTANTES(ByVal trs As SqlClient.SqlTransaction)
        ' Runs for any table version below 1427. 1461 later overwrites several of these same
        ' values.
        If oGT_TABLAS.SELECT_VERSION(trs, "TABLA_CONSTANTES") < numero_version Then

            ' Existence checks let these schema changes run on databases where the columns were
            ' already added or dropped, without failing.
            If Not oSQLServerManagement.COLUMNA_EXISTE(trs, "TABLA_CONSTANTES", "IMPORTE_MAXIMO_EFECTIVO") Then
                ' Each command gets both trs.Connection and trs. While a local transaction is
                ' pending, SqlClient refuses a command on this connection that lacks it.
                Using oCMD As New SqlCommand("ALTER TABLE TABLA_CONSTANTES ADD IMPORTE_MAXIMO_EFECTIVO MONEY", trs.Connection, trs)
                    oCMD.ExecuteNonQuery()
                End Using
            End If

            If Not oSQLServerManagement.COLUMNA_EXISTE(trs, "TABLA_CONSTANTES", "IMPORTE_MAXIMO_TARJETA") Then
                Using oCMD As New SqlCommand("ALTER TABLE TABLA_CONSTANTES ADD IMPORTE_MAXIMO_TARJETA MONEY", trs.Connection, trs)
                    oCMD.ExecuteNonQuery()
                End Using
            End If

            ' Dropped only if present. A database that never had the column passes straight
            ' through.
            If oSQLServerManagement.COLUMNA_EXISTE(trs, "TABLA_CONSTANTES", "IMPORTE_MAXIMO_PUNTO_VENTA_MINORISTA") Then
                Using oCMD As New SqlCommand("ALTER TABLE TABLA_CONSTANTES DROP COLUMN IMPORTE_MAXIMO_PUNTO_VENTA_MINORISTA", trs.Connection, trs)
                    oCMD.ExecuteNonQuery()
                End Using
            End If

            ' The ADD statements must come first, because these updates write to those columns.
            ' Card limit is twice cash: 30767 × 2 = 61534.
            oTABLA_CONSTANTES.UPDATE_IMPORTE_MAXIMO_EFECTIVO(trs, 30767)
            oTABLA_CONSTANTES.UPDATE_IMPORTE_MAXIMO_TARJETA(trs, 61534)
            ' The plain tique limit gets 100000. The two tique-factura limits and the retail
            ' prohibited amount share 999999.
            oTABLA_CONSTANTES.UPDATE_IMPORTE_MAXIMO_TIQUE(trs, 100000)
            oTABLA_CONSTANTES.UPDATE_IMPORTE_MAXIMO_TIQUE_FACTURA_B(trs, 999999)
            oTABLA_CONSTANTES.UPDATE_IMPORTE_MAXIMO_TIQUE_FACTURA_A(trs, 999999)
            oTABLA_CONSTANTES.UPDATE_IMPORTE_PROHIBIDO_PUNTO_VENTA_MINORISTA(trs, 999999)

            ' Misiones IIBB perception gets a minimum amount of 300 and a non-registered rate of
            ' 5. 1461 later raises the minimum to 1000 and keeps 5.
            oTABLA_CONSTANTES.UPDATE_PERCEPCION_IIBB_MISIONES_IMPORTE_MINIMO(trs, 300)
            oTABLA_CONSTANTES.UPDATE_PERCEPCION_IIBB_MISIONES_PORCENTAJE_NO_INSCRIPTO(trs, 5)

            oGT_TABLAS.UPDATE(trs, "TABLA_CONSTANTES", numero_version, fecha_version)
        End If
    End Sub


End Class
