' Upgrades the database to version 1092 inside the caller's transaction: one guarded data step
' runs, then the global version and a history row are stamped with this module's number, date and
' empty comment.
Imports Fenix_Datos_GT

Module VERSION1092

    ''' <summary>
    ''' A guarded step runs only while its key's stored version is below this, e.g. a key at 1091
    ''' runs, one at 1092 does not.
    ''' </summary>
    Dim numero_version As Integer = 1092
    Dim fecha_version As Date = #3/28/2019#
    Dim comentarios As String = ""

    Public Sub ActualizaVersionBase1092(ByVal trs As SqlClient.SqlTransaction)

        '------------------------------------------------
        '   VENTAS FACTURA REMITOS
        '------------------------------------------------
        VENTAS_FACTURA_REMITOS(trs)

        '------------------------------------------------
        '   ACTUALIZO LA VERSION
        '------------------------------------------------
        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)

        '------------------------------------------------
        '   DEJO CONSTANCIA EN EL HISTORIAL 
        '------------------------------------------------
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

    End Sub
    Private Sub VENTAS_FACTURA_REMITOS(ByVal trs As SqlClient.SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "VENTAS_FACTURA_REMITOS") < numero_version Then
            ' Only rows whose NUMERO_LOCAL_REMITO is null change, to 0; rows already holding any
            ' value, including 0, are left alone.
            Using cmd As New SqlClient.SqlCommand("UPDATE VENTAS_FACTURAS_REMITOS SET NUMERO_LOCAL_REMITO = 0 WHERE NUMERO_LOCAL_REMITO IS NULL", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            ' Stamping the key only after the UPDATE succeeds keeps a failed run from being
            ' recorded as done.
            oGT_TABLAS.UPDATE(trs, "VENTAS_FACTURA_REMITOS", numero_version, fecha_version)
        End If
    End Sub

    Private Sub TIPOS_MEDIO_PAGO(ByVal trs As SqlClient.SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "TIPOS_MEDIO_PAGO") < numero_version Then

            oTIPOS_MEDIO_PAGO.INICIALIZA(trs)

            oGT_TABLAS.UPDATE(trs, "TIPOS_MEDIO_PAGO", numero_version, fecha_version)
        End If
    End Sub
End Module
