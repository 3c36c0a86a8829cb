' Adds the FORMATO_NUMERO_LOTE column to TABLA_ITEMS_VENTA once per database, then records version
' 1062 and a history row, all on the caller's transaction.
Imports Fenix_Datos_GT

Imports System.Data.SqlClient

Module VERSION1062

    Public Sub ActualizaVersionBase1062(ByVal trs As SqlTransaction)
        Dim Version As Integer = 1062
        Dim FechaVersion As Date = #8/28/2018#

        Dim Descripcion As String = "Importe de crédito otorgado a un comprobante para cancelacion de factura sin valores o condonación de deuda."

        If oGT_TABLAS.SELECT_VERSION(trs, "TABLA_ITEMS_VENTA") < Version Then
            ' Any exception from the ALTER, such as a column that already exists, is caught and
            ' dropped, so the table version is stamped regardless.
            Try
                Using Command As New SqlCommand("ALTER TABLE TABLA_ITEMS_VENTA ADD FORMATO_NUMERO_LOTE NVARCHAR(12)", trs.Connection, trs)
                    Command.ExecuteNonQuery()
                End Using
            Catch e As Exception

            End Try

            oGT_TABLAS.UPDATE(trs, "TABLA_ITEMS_VENTA", Version, FechaVersion)
        End If


        'siempre al final
        oVERSION.UPDATE_VERSION(trs, Version, FechaVersion)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, Version, Application.ProductVersion, FechaVersion, Descripcion)
    End Sub
End Module
