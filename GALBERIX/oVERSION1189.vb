''' <summary>
''' Upgrades the database schema to version 1189 inside one transaction that ACTUALIZAR opens and
''' passes to every step. Each step changes its table only when that table's stored version is below
''' numero_version, then records the new version so the step is skipped later. The global version
''' and history row are written last, just before Commit.
''' </summary>
Public Class oVERSION1189

   Shared trs As SqlClient.SqlTransaction
   Shared numero_version As Integer = 1189
   Shared fecha_version As Date = New Date(2021, 6, 25, 0, 0, 0)
   Shared comentarios As String = ""

   Public Shared Sub ACTUALIZAR(ByVal cnn As SqlClient.SqlConnection)
      trs = cnn.BeginTransaction
      TIPOS_MEDIO_PAGO(trs)
      ASIENTOS_TESORERIA_RETENCION_PRACTICADA_OTROS(trs)
      TABLA_CLIENTES(trs)
      oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
      oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)
      trs.Commit()
   End Sub

   Private Shared Sub TIPOS_MEDIO_PAGO(ByVal trs As SqlClient.SqlTransaction)
      ' With a stored version of 1188, 1188 < 1189 and the block runs; once the record reads 1189
      ' the comparison fails and INICIALIZA is not repeated.
      If oGT_TABLAS.SELECT_VERSION(trs, "TIPOS_MEDIO_PAGO") < numero_version Then
         oTIPOS_MEDIO_PAGO.INICIALIZA(trs)
         oGT_TABLAS.UPDATE(trs, "TIPOS_MEDIO_PAGO", numero_version, fecha_version)
      End If
   End Sub
    Private Shared Sub ASIENTOS_TESORERIA_RETENCION_PRACTICADA_OTROS(ByVal trs As SqlClient.SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "ASIENTOS_TESORERIA_RETENCION_PRACTICADA_OTROS") < numero_version Then
            oASIENTOS_TESORERIA_RETENCION_PRACTICADA_OTROS.CREATE(trs)
            ' The newly created table gets its tracking row through INSERT, whereas the altered
            ' tables here go through UPDATE.
            oGT_TABLAS.INSERT(trs, "ASIENTOS_TESORERIA_RETENCION_PRACTICADA_OTROS", numero_version, fecha_version)
        End If
    End Sub
    Private Shared Sub TABLA_CLIENTES(ByVal trs As SqlClient.SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "TABLA_CLIENTES") < numero_version Then
            ' The version check and record use the key TABLA_CLIENTES, and the column is added
            ' to TABLA_CLIENTES. Existing rows get NULL in the new column because nothing
            ' fills it.
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE TABLA_CLIENTES ADD FECHA_MAIL_RESUMEN DATETIME", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            oGT_TABLAS.UPDATE(trs, "TABLA_CLIENTES", numero_version, fecha_version)
        End If
    End Sub

End Class
