' Creates VENTAS_CANCELADAS when its version stamp is below 1045, then records 1045 globally with
' a history entry.
Imports Fenix_Datos_GT

Module VERSION1045

    Public Sub ActualizaVersionBase1045(trs As SqlClient.SqlTransaction)

        Dim numero_version As Integer = 1045
        Dim fecha_version As Date = #7/22/2018#
        Dim comentarios As String = "Nueva tabla VENTAS_CANCELADAS."

        '--------------------------------   
        ' VENTAS_CANCELADAS
        '--------------------------------
        If oGT_TABLAS.SELECT_VERSION(trs, "VENTAS_CANCELADAS") < numero_version Then
            oVENTAS_CANCELADAS.CREATE(trs)
            ' The table is registered with oVERSION.CONST_VERSION_NUMERO_CODIGO_FUENTE as its
            ' version instead of numero_version, so later per-table checks compare against that
            ' value.
            oGT_TABLAS.INSERT(trs, "VENTAS_CANCELADAS", oVERSION.CONST_VERSION_NUMERO_CODIGO_FUENTE, fecha_version)
        End If

        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

    End Sub

End Module
