' Upgrades VENTAS_FACTURAS to version 1033 by adding TIPO_INTERNO and marking every existing
' invoice as TIPOS_TIPO_COMPROBANTE_INTERNO.FISCAL, then records the version.
Imports Fenix_Datos_GT

Module VERSION1033
    Public Sub ActualizaVersionBase1033(ByVal trs As SqlClient.SqlTransaction)
        Dim VERSION As Integer = 1033
        Dim FECHA_VERSION As DateTime = #6/23/2018#
        Dim DESCRIPCION__VERSION As String = ""

        If oGT_TABLAS.SELECT_VERSION(trs, "VENTAS_FACTURAS") < VERSION Then
            'Agregado
            Using command As New SqlClient.SqlCommand("ALTER TABLE VENTAS_FACTURAS ADD TIPO_INTERNO TINYINT", trs.Connection, trs)
                command.ExecuteNonQuery()
            End Using
            ' The constant is concatenated into the SQL text, so it must render as a numeric
            ' literal that fits TINYINT (0 to 255). With no WHERE clause, every row gets that
            ' value.
            Using command As New SqlClient.SqlCommand("UPDATE VENTAS_FACTURAS SET TIPO_INTERNO = " & TIPOS_TIPO_COMPROBANTE_INTERNO.FISCAL, trs.Connection, trs)
                command.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "VENTAS_FACTURAS", VERSION, FECHA_VERSION)
        End If

        oVERSION.UPDATE_VERSION(trs, VERSION, FECHA_VERSION)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, VERSION, Application.ProductVersion, FECHA_VERSION, DESCRIPCION__VERSION)
    End Sub

End Module
