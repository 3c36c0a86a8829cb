' Upgrades the database to version 1146 by adding CODIGO_REGIMEN to TABLA_IMPUESTOS_VENTAS inside
' one transaction, then recording the version through oVERSION and committing.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Public Class oVERSION1146

   Private Shared trs As SqlTransaction
   Private Shared numero_version As Integer = 1146
   Private Shared fecha_version As Date = #9/1/2020#
   Private Shared comentarios As String = ""

   Public Shared Sub ACTUALIZAR(ByVal cnn As SqlConnection)
      trs = cnn.BeginTransaction()

      TABLA_IMPUESTOS_VENTAS(trs)

      oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
      oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)
      trs.Commit()
   End Sub

   Private Shared Sub TABLA_IMPUESTOS_VENTAS(ByVal trs As SqlTransaction)
      ' Runs only when oGT_TABLAS reports the table below 1146. The ALTER and the UPDATE are
      ' separate commands so the new column exists before the UPDATE is compiled.
      If oGT_TABLAS.SELECT_VERSION(trs, "TABLA_IMPUESTOS_VENTAS") < numero_version Then
         Using cmd As New SqlCommand("ALTER TABLE TABLA_IMPUESTOS_VENTAS ADD CODIGO_REGIMEN NVARCHAR(10)", trs.Connection, trs)
            cmd.ExecuteNonQuery()
         End Using

         ' Fills existing rows with an empty string so none hold NULL.
         Using cmd As New SqlCommand("UPDATE TABLA_IMPUESTOS_VENTAS SET CODIGO_REGIMEN = ''", trs.Connection, trs)
            cmd.ExecuteNonQuery()
         End Using

         oGT_TABLAS.UPDATE(trs, "TABLA_IMPUESTOS_VENTAS", numero_version, fecha_version)
      End If
   End Sub

End Class
