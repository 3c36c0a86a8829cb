Imports Fenix_Datos_GT
Imports System.Data.SqlClient

Public Class oVERSION1177
   Private Shared trs As SqlTransaction

   Private Const numero_version As Integer = 1177
   Private Const fecha_version As Date = #1/9/2021#

   Private Const comentarios As String = ""

   Public Shared Sub ACTUALIZAR(ByVal cnn As SqlConnection)
      trs = cnn.BeginTransaction()

      VENTAS_FACTURAS(trs)

      ' The version rows use the same transaction, so they commit only together with the column
      ' change.
      oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
      oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)
      trs.Commit()
   End Sub

   Private Shared Sub VENTAS_FACTURAS(ByVal trs As SqlTransaction)
      Using cmd As New SqlCommand("ALTER TABLE VENTAS_FACTURAS ALTER COLUMN TIPO_MONEDA TINYINT", trs.Connection, trs)
         cmd.ExecuteNonQuery()
      End Using
   End Sub
End Class
