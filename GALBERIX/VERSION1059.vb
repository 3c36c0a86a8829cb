' Adds a TIPO_INTERNO column to COMPRAS_FACTURAS set to 1 on all existing rows, runs the
' initializer for TIPOS_CONTROL_ENTREGA_FACTURA_COMPRA, and stamps 1059 globally. Each table is
' gated by its own stamp, so one step can run while the other is skipped.
Imports Fenix_Datos_GT

Module VERSION1059

    Public Sub ActualizaVersionBase1059(trs As SqlClient.SqlTransaction)

        Dim numero_version As Integer = 1059
        Dim fecha_version As Date = #8/13/2018#
        Dim comentarios As String = ""

        '--------------------------------   
        ' COMPRAS_FACTURAS  
        '--------------------------------
        If oGT_TABLAS.SELECT_VERSION(trs, "COMPRAS_FACTURAS") < numero_version Then
            Using oCmd As New SqlClient.SqlCommand("ALTER TABLE COMPRAS_FACTURAS ADD TIPO_INTERNO TINYINT", trs.Connection, trs)
                oCmd.ExecuteNonQuery()
            End Using
            ' CByte(1) is concatenated as text, so the command reads UPDATE COMPRAS_FACTURAS SET
            ' TIPO_INTERNO = 1. It runs after the ALTER so that the column exists.
            Using oCmd As New SqlClient.SqlCommand("UPDATE COMPRAS_FACTURAS SET TIPO_INTERNO = " & CByte(1), trs.Connection, trs)
                oCmd.ExecuteNonQuery()
            End Using
            oGT_TABLAS.UPDATE(trs, "COMPRAS_FACTURAS", numero_version, fecha_version)
        End If

        '--------------------------------   
        ' TIPOS_CONTROL_ENTREGA_FACTURA_COMPRA  
        '--------------------------------
        If oGT_TABLAS.SELECT_VERSION(trs, "TIPOS_CONTROL_ENTREGA_FACTURA_COMPRA") < numero_version Then
            ' The table is stamped only if INICIALIZA returns without throwing.
            oTIPOS_CONTROL_ENTREGA_FACTURA_COMPRA.INICIALIZA(trs)
            oGT_TABLAS.UPDATE(trs, "TIPOS_CONTROL_ENTREGA_FACTURA_COMPRA", numero_version, fecha_version)
        End If

        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

    End Sub

End Module
