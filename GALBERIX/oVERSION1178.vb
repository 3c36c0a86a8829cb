' Upgrades the database to version 1178 in one transaction by changing
' TABLA_CUITS.FECHA_INICIO_ACTIVIDAD and ASIENTOS_TESORERIA.FECHA to DATETIME, then writing the
' version and history rows and committing. Neither column change is gated by a per-table version
' check.
Imports Fenix_Datos_GT
Imports System.Data.SqlClient

Public Class oVERSION1178
   Private Shared trs As SqlTransaction

   Private Const numero_version As Integer = 1178
   Private Const fecha_version As Date = #1/12/2021#

   Private Const comentarios As String = ""

   Public Shared Sub ACTUALIZAR(ByVal cnn As SqlConnection)
      trs = cnn.BeginTransaction()

      TABLA_CUITS(trs)

      ASIENTOS_TESORERIA(trs)

      oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
      oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)
      ' Commit is reached only after both ALTERs and both version writes succeed; an exception in
      ' any of them skips it, so this method commits nothing.
      trs.Commit()
   End Sub

   Private Shared Sub TABLA_CUITS(ByVal trs As SqlTransaction)
      Using cmd As New SqlCommand("ALTER TABLE TABLA_CUITS ALTER COLUMN FECHA_INICIO_ACTIVIDAD DATETIME", trs.Connection, trs)
         cmd.ExecuteNonQuery()
      End Using
   End Sub

   Private Shared Sub ASIENTOS_TESORERIA(ByVal trs As SqlTransaction)
      Using cmd As New SqlCommand("ALTER TABLE ASIENTOS_TESORERIA ALTER COLUMN FECHA DATETIME", trs.Connection, trs)
         cmd.ExecuteNonQuery()
      End Using
   End Sub
End Class
