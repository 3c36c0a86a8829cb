' Applies database step 1102 within the supplied transaction: it adds two columns to
' VENTAS_PRESUPUESTOS_IMPUESTOS, then records the database version and a history row. The column
' work runs only while that table's stored version is below 1102. The table's version marker is
' updated last, so the table counts as upgraded only after both columns exist.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT


Module VERSION01102

    Private numero_version As Integer = 1102
    Private fecha_version As Date = #7/10/2019#
    Private comentarios As String = "Nueva tabla de motivos para la percepción RG 44/2018."

    Public Sub ACTUALIZAR1102(ByVal trs As SqlTransaction)

        '*) Se modifica la tabla VENTAS_PRESUPUESTOS_IMPUESTOS
        VENTAS_PRESUPUESTOS_IMPUESTOS(trs)

        '*) actualizamos la version de la base
        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)
    End Sub

    Private Sub VENTAS_PRESUPUESTOS_IMPUESTOS(ByVal trs As SqlTransaction)
        If Not oGT_TABLAS.SELECT_VERSION(trs, "VENTAS_PRESUPUESTOS_IMPUESTOS") >= numero_version Then

            'Se agrega el campo TIPO_DETERMINACION
            Using oCmd As New SqlCommand("ALTER TABLE VENTAS_PRESUPUESTOS_IMPUESTOS ADD TIPO_DETERMINACION TINYINT", trs.Connection, trs)
                oCmd.ExecuteNonQuery()
            End Using

            ' Existing rows get 0 so TIPO_DETERMINACION is not left null; the
            ' CODIGO_PERCEPCION_IIBB_MISIONES column added next gets no starting value and stays
            ' null.
            Using oCmd As New SqlCommand("UPDATE VENTAS_PRESUPUESTOS_IMPUESTOS SET TIPO_DETERMINACION = 0", trs.Connection, trs)
                oCmd.ExecuteNonQuery()
            End Using

            'Se agrega el campo CODIGO_PERCEPCION_IIBB_MISIONES
            Using oCmd As New SqlCommand("ALTER TABLE VENTAS_PRESUPUESTOS_IMPUESTOS ADD CODIGO_PERCEPCION_IIBB_MISIONES SMALLINT", trs.Connection, trs)
                oCmd.ExecuteScalar()
            End Using

            oGT_TABLAS.UPDATE(trs, "VENTAS_PRESUPUESTOS_IMPUESTOS", numero_version, fecha_version)
        End If
    End Sub

End Module
