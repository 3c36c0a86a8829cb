' Stamps TIPOS_COMPROBANTE at 1047 without any schema change, then adds a TINYINT NUMERO_LOCAL
' column to TABLA_CAJAS filled from GT_META_DATOS. Finally it records 1047 globally with a history
' entry.
Imports Fenix_Datos_GT

Module VERSION1047

    Public Sub ActualizaVersionBase1047(trs As SqlClient.SqlTransaction)

        Dim numero_version As Integer = 1047
        Dim fecha_version As Date = #7/25/2018#
        Dim comentarios As String = "Nueva tabla VENTAS_CANCELADAS."

        '--------------------------------   
        ' TIPOS_COMPROBANTE  
        '--------------------------------
        If oGT_TABLAS.SELECT_VERSION(trs, "TIPOS_COMPROBANTE") < numero_version Then
            ' Only the version stamp moves; the table itself is not altered here.
            oGT_TABLAS.UPDATE(trs, "TIPOS_COMPROBANTE", numero_version, fecha_version)
        End If

        '--------------------------------   
        ' TABLA_CAJAS.NUMERO_LOCAL  
        '--------------------------------
        If oGT_TABLAS.SELECT_VERSION(trs, "TABLA_CAJAS") < numero_version Then
            Using oCmd As New SqlClient.SqlCommand("ALTER TABLE TABLA_CAJAS ADD NUMERO_LOCAL TINYINT", trs.Connection, trs)
                oCmd.ExecuteNonQuery()
            End Using
            ' The scalar subquery must return at most one row. With several rows in GT_META_DATOS
            ' the UPDATE fails, and with none every row gets NULL.
            Using oCmd As New SqlClient.SqlCommand("UPDATE TABLA_CAJAS SET NUMERO_LOCAL = (SELECT NUMERO_LOCAL FROM GT_META_DATOS)", trs.Connection, trs)
                oCmd.ExecuteNonQuery()
            End Using
            oGT_TABLAS.UPDATE(trs, "TABLA_CAJAS", numero_version, fecha_version)
        End If

        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

    End Sub

End Module
