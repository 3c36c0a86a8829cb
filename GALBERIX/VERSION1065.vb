' Backfills IMPORTE_CONTADO on fully paid sales invoices once, then records database version 1065.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT

Module VERSION1065

    Public Sub ActualizaVersionBase1065(ByVal trs As SqlTransaction)

        Dim Version As Integer = 1065
        Dim FechaVersion As Date = #9/18/2018#
        Dim Descripcion As String = ""

        If oGT_TABLAS.SELECT_VERSION(trs, "VENTAS_FACTURAS") < Version Then
            ' Touches only rows with CONDICION_VENTA 1 that are fully paid and still have
            ' IMPORTE_CONTADO at 0; for example, total 500, paid 500 and contado 0 becomes contado
            ' 500, while a row with 300 paid of 500 stays at 0.
            Using Command As New SqlCommand("UPDATE VENTAS_FACTURAS SET IMPORTE_CONTADO = IMPORTE_TOTAL WHERE CONDICION_VENTA = 1 AND IMPORTE_PAGADO = IMPORTE_TOTAL AND IMPORTE_CONTADO = 0", trs.Connection, trs)
                Command.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "VENTAS_FACTURAS", Version, FechaVersion)
        End If


        'siempre al final
        oVERSION.UPDATE_VERSION(trs, Version, FechaVersion)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, Version, Application.ProductVersion, FechaVersion, Descripcion)

    End Sub

End Module
