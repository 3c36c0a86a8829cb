' Upgrades the database to version 1159 in one transaction. It creates TIPOS_INGRESOS_BRUTOS, then
' adds a TIPO_INGRESOS_BRUTOS column to TABLA_CUITS, records the version and commits.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Public Class oVERSION1159

   Private Shared trs As SqlTransaction
   Private Shared numero_version As Integer = 1159
   Private Shared fecha_version As Date = #9/5/2020#
   Private Shared comentarios As String = ""

   Public Shared Sub ACTUALIZAR(ByVal cnn As SqlConnection)
      trs = cnn.BeginTransaction()


      TIPOS_INGRESOS_BRUTOS(trs)
      TABLA_CUITS(trs)

      oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
      oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)
      trs.Commit()
   End Sub

   Private Shared Sub TIPOS_INGRESOS_BRUTOS(ByVal trs As SqlTransaction)
      If oGT_TABLAS.SELECT_VERSION(trs, "TIPOS_INGRESOS_BRUTOS") < numero_version Then

         oTIPOS_INGRESOS_BRUTOS.CREATE(trs)

         ' The newly created table is registered with oGT_TABLAS.INSERT, whereas the existing
         ' TABLA_CUITS is marked with UPDATE.
         oGT_TABLAS.INSERT(trs, "TIPOS_INGRESOS_BRUTOS", numero_version, fecha_version)
      End If
   End Sub

   Private Shared Sub TABLA_CUITS(ByVal trs As SqlTransaction)
      'TABLA_CUITS
      If oGT_TABLAS.SELECT_VERSION(trs, "TABLA_CUITS") < numero_version Then
         ' Added as a separate command so the column exists when the following UPDATE is compiled.
         Using cmd As New SqlCommand("ALTER TABLE TABLA_CUITS ADD TIPO_INGRESOS_BRUTOS SMALLINT", trs.Connection, trs)
            cmd.ExecuteNonQuery()
         End Using

         ' Every existing row gets TIPO_INGRESOS_BRUTOS 1, so none is left NULL after the column
         ' is added.
         Using cmd As New SqlCommand("UPDATE TABLA_CUITS SET TIPO_INGRESOS_BRUTOS = 1", trs.Connection, trs)
            cmd.ExecuteNonQuery()
         End Using

         oGT_TABLAS.UPDATE(trs, "TABLA_CUITS", numero_version, fecha_version)
      End If
   End Sub

End Class
