' Adds an OTROS TRIBUTOS purchase accounting imputation type, gives every CUIT in TABLA_CUITS an
' imputation row for it, and adds CODIGO_IMPUTACION_VENTAS to TABLA_ACTIVIDADES, then records
' database version 1071. The type is inserted before the per-CUIT rows that carry its enum value.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT

Module VERSION1071

    Public Sub ActualizaVersionBase1071(ByVal trs As SqlTransaction)

        Dim Version As Integer = 1071
        Dim FechaVersion As Date = #10/24/2018#
        Dim Descripcion As String = ""

        If oGT_TABLAS.SELECT_VERSION(trs, "TIPOS_IMPUTACION_CONTABLE_COMPRAS") < Version Then
            oTIPOS_IMPUTACION_CONTABLE_COMPRAS.INSERT(trs, mTiposGeneral.TiposImputacionContableComprasENUM.OtrosTributos, "OTROS TRIBUTOS", "Imputa otros tributos")
            oGT_TABLAS.UPDATE(trs, "TIPOS_IMPUTACION_CONTABLE_COMPRAS", Version, FechaVersion)
        End If

        If oGT_TABLAS.SELECT_VERSION(trs, "TABLA_IMPUTACIONES_CONTABLES_COMPRAS") < Version Then
            Using Adapter As New SqlDataAdapter("SELECT REGISTRO FROM TABLA_CUITS", trs.Connection)

                ' SqlClient rejects a command on a connection with an open transaction unless the
                ' command is enlisted in it, so the adapter's SELECT is given trs before Fill.
                Adapter.SelectCommand.Transaction = trs
                Dim Tabla As New DataTable
                Adapter.Fill(Tabla)

                For Each Fila As DataRow In Tabla.Rows
                    ' INSERT takes no CUIT argument; the shared mDB.REGISTRO_CUIT is set to each
                    ' row's REGISTRO first, and after the loop it keeps the last one. With no
                    ' CUITs nothing is inserted, but the table is still stamped.
                    mDB.REGISTRO_CUIT = Fila("REGISTRO")
                    oTABLA_IMPUTACIONES_CONTABLES_COMPRAS.INSERT(trs, mTiposGeneral.TiposImputacionContableComprasENUM.OtrosTributos, Nothing)
                Next
            End Using

            oGT_TABLAS.UPDATE(trs, "TABLA_IMPUTACIONES_CONTABLES_COMPRAS", Version, FechaVersion)
        End If

        If oGT_TABLAS.SELECT_VERSION(trs, "TABLA_ACTIVIDADES") < Version Then
            Using Command As New SqlCommand("ALTER TABLE TABLA_ACTIVIDADES ADD CODIGO_IMPUTACION_VENTAS NVARCHAR(14)", trs.Connection, trs)
                Command.ExecuteNonQuery()
            End Using

            ' Existing activities get an empty string instead of NULL in the new column.
            Using Command As New SqlCommand("UPDATE TABLA_ACTIVIDADES SET CODIGO_IMPUTACION_VENTAS = ''", trs.Connection, trs)
                Command.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "TABLA_ACTIVIDADES", Version, FechaVersion)
        End If

        'siempre al final
        oVERSION.UPDATE_VERSION(trs, Version, FechaVersion)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, Version, Application.ProductVersion, FechaVersion, Descripcion)

    End Sub

End Module
