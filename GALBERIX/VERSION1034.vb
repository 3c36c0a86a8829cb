' Upgrades VENTAS_PRESUPUESTOS and VENTAS_PRESUPUESTOS_ITEMS to version 1034. The first table
' drops IMPORTE_PERCEPCION_IVA_NO_CATEGORIZADO if it exists, and the second gains
' PRECIO_TABLA_ITEMS set to 0. Both blocks wrap their SQL in Try/Catch, so oGT_TABLAS.UPDATE is
' still called when a statement throws.
Imports Fenix_Datos_GT

Module VERSION1034
    Public Sub ActualizaVersionBase1034(ByVal trs As SqlClient.SqlTransaction)
        Dim VERSION As Integer = 1034
        Dim FECHA_VERSION As DateTime = #6/24/2018#
        Dim DESCRIPCION__VERSION As String = ""

        If oGT_TABLAS.SELECT_VERSION(trs, "VENTAS_PRESUPUESTOS") < VERSION Then
            'Agregado
            Try
                ' The DROP runs only when oSQLServerManagement.OBJECT_ID returns something other
                ' than DBNull.Value for that column name. A database that already lacks the column
                ' therefore skips the drop.
                If oSQLServerManagement.OBJECT_ID(trs, "VENTAS_PRESUPUESTOS.IMPORTE_PERCEPCION_IVA_NO_CATEGORIZADO") IsNot DBNull.Value Then
                    Using command As New SqlClient.SqlCommand("ALTER TABLE VENTAS_PRESUPUESTOS DROP COLUMN IMPORTE_PERCEPCION_IVA_NO_CATEGORIZADO", trs.Connection, trs)
                        command.ExecuteNonQuery()
                    End Using
                End If
            Catch ex As Exception
            End Try

            oGT_TABLAS.UPDATE(trs, "VENTAS_PRESUPUESTOS", VERSION, FECHA_VERSION)
        End If


        If oGT_TABLAS.SELECT_VERSION(trs, "VENTAS_PRESUPUESTOS_ITEMS") < VERSION Then
            'Agregado
            Try
                Using command As New SqlClient.SqlCommand("ALTER TABLE VENTAS_PRESUPUESTOS_ITEMS ADD PRECIO_TABLA_ITEMS MONEY", trs.Connection, trs)
                    command.ExecuteNonQuery()
                End Using
                ' If the ADD throws, for example because the column already exists, control jumps
                ' to the Catch and this UPDATE never runs.
                Using command As New SqlClient.SqlCommand("UPDATE VENTAS_PRESUPUESTOS_ITEMS SET PRECIO_TABLA_ITEMS = 0", trs.Connection, trs)
                    command.ExecuteNonQuery()
                End Using
            Catch ex As Exception

            End Try
            oGT_TABLAS.UPDATE(trs, "VENTAS_PRESUPUESTOS_ITEMS", VERSION, FECHA_VERSION)
        End If

        oVERSION.UPDATE_VERSION(trs, VERSION, FECHA_VERSION)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, VERSION, Application.ProductVersion, FECHA_VERSION, DESCRIPCION__VERSION)
    End Sub

End Module
