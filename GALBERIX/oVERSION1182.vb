' Upgrades the database to version 1182 in one transaction: ENVIANDO_FE gets an integer
' REGISTRO_PRESUPUESTO column, then the global version and history row are written and the
' transaction commits.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.oVERSION

Public Class oVERSION1182

   Private Shared trs As SqlClient.SqlTransaction

   Private Shared numero_version As Integer = 1182
   Private Shared fecha_version As Date = #3/24/2021#
   Private Shared comentarios As String = ""

   Public Shared Sub ACTUALIZAR(cnn As SqlClient.SqlConnection)
      trs = cnn.BeginTransaction

      ENVIANDO_FE(trs)

      UPDATE_VERSION(trs, numero_version, fecha_version)
      INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)
      trs.Commit()
   End Sub

   Private Shared Sub ENVIANDO_FE(trs As SqlClient.SqlTransaction)
      ' The column is added only while this table's recorded version is below 1182, and that
      ' version is then raised, so a second run skips the ALTER.
      If oGT_TABLAS.SELECT_VERSION(trs, "ENVIANDO_FE") < numero_version Then
         Using cmm As New SqlClient.SqlCommand("ALTER TABLE ENVIANDO_FE ADD REGISTRO_PRESUPUESTO INT", trs.Connection, trs)
            cmm.ExecuteNonQuery()
         End Using
         oGT_TABLAS.UPDATE(trs, "ENVIANDO_FE", numero_version, fecha_version)
      End If
   End Sub

End Class
