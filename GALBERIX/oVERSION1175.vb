''' <summary>
''' Moves the database to version 1175 in a transaction it opens on the given connection and commits
''' only after all steps and the version records succeed. GT_META_DATOS gains a password flag when
''' its registry version is below 1175. Three tables are dropped when their registry version is
''' nonzero. The remaining steps change column types with no registry check, so they run on every
''' call.
''' </summary>
Public Class oVERSION1175

    ''' <summary>
    ''' Holds the transaction begun in ACTUALIZAR; each step method receives it as a parameter of
    ''' the same name, which hides this field inside them.
    ''' </summary>
    Private Shared trs As SqlClient.SqlTransaction
    Private Shared numero_version As Integer = 1175
    Private Shared fecha_version As Date = #12/21/2020#
    Private Shared comentarios As String = ""

    Public Shared Sub ACTUALIZAR(ByVal cnn As SqlClient.SqlConnection)

        trs = cnn.BeginTransaction

        ' All steps share the one transaction, so the commit below applies them together or not at
        ' all.
        GT_META_DATOS(trs)
        TABLA_REGIMEN_RETENCION_IVA_COMPRAS(trs)
        COMPRAS_FACTURAS_VENDEDORES(trs)
        TIPOS_REGIMEN_RETENCION_RG442018(trs)
        ASIENTOS_TESORERIA(trs)
        VENTAS_FACTURAS(trs)
        PUNTOS_VENTAS_CIERRES_Z(trs)

        Fenix_Datos_GT.oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        Fenix_Datos_GT.oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

        trs.Commit()

    End Sub

    Private Shared Sub TABLA_REGIMEN_RETENCION_IVA_COMPRAS(trs As SqlClient.SqlTransaction)
        ' Any nonzero registry version triggers the drop, not a comparison with 1175; the table's
        ' registry row is then deleted as well.
        If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "TABLA_REGIMEN_RETENCION_IVA_COMPRAS") <> 0 Then
            Using cmd As New SqlClient.SqlCommand("DROP TABLE TABLA_REGIMEN_RETENCION_IVA_COMPRAS", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Fenix_Datos_GT.oGT_TABLAS.DELETE(trs, "TABLA_REGIMEN_RETENCION_IVA_COMPRAS")
        End If
    End Sub

    Private Shared Sub COMPRAS_FACTURAS_VENDEDORES(trs As SqlClient.SqlTransaction)
        If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "COMPRAS_FACTURAS_VENDEDORES") <> 0 Then
            ' Unlike the previous drop, an error from DROP TABLE is caught and ignored, so the
            ' registry row is deleted even if the table was not dropped.
            Try
                Using cmd As New SqlClient.SqlCommand("DROP TABLE COMPRAS_FACTURAS_VENDEDORES", trs.Connection, trs)
                    cmd.ExecuteNonQuery()
                End Using
            Catch ex As Exception
            End Try
            Fenix_Datos_GT.oGT_TABLAS.DELETE(trs, "COMPRAS_FACTURAS_VENDEDORES")
        End If
    End Sub

    Private Shared Sub TIPOS_REGIMEN_RETENCION_RG442018(trs As SqlClient.SqlTransaction)
        If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "TIPOS_REGIMEN_RETENCION_RG442018") <> 0 Then
            Try
                Using cmd As New SqlClient.SqlCommand("DROP TABLE TIPOS_REGIMEN_RETENCION_RG442018", trs.Connection, trs)
                    cmd.ExecuteNonQuery()
                End Using
            Catch ex As Exception
            End Try
            Fenix_Datos_GT.oGT_TABLAS.DELETE(trs, "TIPOS_REGIMEN_RETENCION_RG442018")
        End If
    End Sub

    Private Shared Sub GT_META_DATOS(trs As SqlClient.SqlTransaction)
        If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "GT_META_DATOS") < numero_version Then
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE GT_META_DATOS ADD SEGURIDAD_PASSWORD_OBLIGATORIO BIT", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            ' Existing rows get 0 rather than NULL in the new flag; the separate command lets the
            ' UPDATE see the column added just before.
            Using cmd As New SqlClient.SqlCommand("UPDATE GT_META_DATOS SET SEGURIDAD_PASSWORD_OBLIGATORIO = 0", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "GT_META_DATOS", numero_version, fecha_version)
        End If
    End Sub

    Private Shared Sub ASIENTOS_TESORERIA(trs As SqlClient.SqlTransaction)
        ' No registry check guards this step or the next two, so these ALTER COLUMN statements run
        ' each time ACTUALIZAR is called.
        Using cmd As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_TESORERIA ALTER COLUMN TIPO_MOVIMIENTO TINYINT", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Private Shared Sub VENTAS_FACTURAS(trs As SqlClient.SqlTransaction)
        ' One statement per date column, since each ALTER COLUMN changes a single column.
        Using cmd As New SqlClient.SqlCommand("ALTER TABLE VENTAS_FACTURAS ALTER COLUMN FECHA_DESDE DATETIME", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlClient.SqlCommand("ALTER TABLE VENTAS_FACTURAS ALTER COLUMN FECHA_HASTA DATETIME", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlClient.SqlCommand("ALTER TABLE VENTAS_FACTURAS ALTER COLUMN FECHA_VENCE DATETIME", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Private Shared Sub PUNTOS_VENTAS_CIERRES_Z(trs As SqlClient.SqlTransaction)
        Using cmd As New SqlClient.SqlCommand("ALTER TABLE PUNTOS_VENTAS_CIERRES_Z ALTER COLUMN TIPO_COMPROBANTE SMALLINT", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

End Class
