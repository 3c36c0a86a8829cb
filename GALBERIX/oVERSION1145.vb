' Upgrades the database to version 1145 in one transaction. Four tables gain an
' IMPORTE_OTROS_TRIBUTOS money column, and ASIENTOS_STOCK has FECHA changed to DATETIME. Each step
' checks its own table's version in oGT_TABLAS, so a table already at 1145 is skipped while the
' others still run. Each step marks its table once done, and ACTUALIZAR then records the version
' and commits.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Public Class oVERSION1145

   Private Shared trs As SqlTransaction
   Private Shared numero_version As Integer = 1145
   Private Shared fecha_version As Date = #8/26/2020#
   Private Shared comentarios As String = ""

   Public Shared Sub ACTUALIZAR(ByVal cnn As SqlConnection)
      trs = cnn.BeginTransaction()

      ' Each step touches a different table and reads no other, so their relative order has no
      ' effect.
      VENTAS_FACTURAS(trs)
      BORRADOR_VENTAS_FACTURAS(trs)
      ENVIANDO_FE(trs)
      RECHAZADOS_FE(trs)
      ASIENTOS_STOCK(trs)

      oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
      oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)
      trs.Commit()
   End Sub

   Private Shared Sub VENTAS_FACTURAS(ByVal trs As SqlTransaction)
      'VENTAS_FACTURAS
      If oGT_TABLAS.SELECT_VERSION(trs, "VENTAS_FACTURAS") < numero_version Then
         ' The column is added as nullable, so existing rows hold NULL until the UPDATE below. It
         ' runs as its own command so the column exists when that UPDATE is compiled.
         Using cmd As New SqlCommand("ALTER TABLE VENTAS_FACTURAS ADD IMPORTE_OTROS_TRIBUTOS MONEY", trs.Connection, trs)
            cmd.ExecuteNonQuery()
         End Using

         ' Sets every existing invoice to 0, leaving no NULL in the new column.
         Using cmd As New SqlCommand("UPDATE VENTAS_FACTURAS SET IMPORTE_OTROS_TRIBUTOS = 0", trs.Connection, trs)
            cmd.ExecuteNonQuery()
         End Using

         oGT_TABLAS.UPDATE(trs, "VENTAS_FACTURAS", numero_version, fecha_version)
      End If
   End Sub

   Private Shared Sub BORRADOR_VENTAS_FACTURAS(ByVal trs As SqlTransaction)
      'BORRADOR_VENTAS_FACTURAS
      If oGT_TABLAS.SELECT_VERSION(trs, "BORRADOR_VENTAS_FACTURAS") < numero_version Then
         ' Same add-then-zero sequence as VENTAS_FACTURAS, applied to the draft table.
         Using cmd As New SqlCommand("ALTER TABLE BORRADOR_VENTAS_FACTURAS ADD IMPORTE_OTROS_TRIBUTOS MONEY", trs.Connection, trs)
            cmd.ExecuteNonQuery()
         End Using

         Using cmd As New SqlCommand("UPDATE BORRADOR_VENTAS_FACTURAS SET IMPORTE_OTROS_TRIBUTOS = 0", trs.Connection, trs)
            cmd.ExecuteNonQuery()
         End Using

         oGT_TABLAS.UPDATE(trs, "BORRADOR_VENTAS_FACTURAS", numero_version, fecha_version)
      End If
   End Sub

   Private Shared Sub ENVIANDO_FE(ByVal trs As SqlTransaction)
      'ENVIANDO_FE
      If oGT_TABLAS.SELECT_VERSION(trs, "ENVIANDO_FE") < numero_version Then
         ' Same add-then-zero sequence, applied to ENVIANDO_FE.
         Using cmd As New SqlCommand("ALTER TABLE ENVIANDO_FE ADD IMPORTE_OTROS_TRIBUTOS MONEY", trs.Connection, trs)
            cmd.ExecuteNonQuery()
         End Using

         Using cmd As New SqlCommand("UPDATE ENVIANDO_FE SET IMPORTE_OTROS_TRIBUTOS = 0", trs.Connection, trs)
            cmd.ExecuteNonQuery()
         End Using

         oGT_TABLAS.UPDATE(trs, "ENVIANDO_FE", numero_version, fecha_version)
      End If
   End Sub

   Private Shared Sub RECHAZADOS_FE(ByVal trs As SqlTransaction)
      'RECHAZADOS_FE
      If oGT_TABLAS.SELECT_VERSION(trs, "RECHAZADOS_FE") < numero_version Then
         ' Same add-then-zero sequence, applied to RECHAZADOS_FE.
         Using cmd As New SqlCommand("ALTER TABLE RECHAZADOS_FE ADD IMPORTE_OTROS_TRIBUTOS MONEY", trs.Connection, trs)
            cmd.ExecuteNonQuery()
         End Using

         Using cmd As New SqlCommand("UPDATE RECHAZADOS_FE SET IMPORTE_OTROS_TRIBUTOS = 0", trs.Connection, trs)
            cmd.ExecuteNonQuery()
         End Using

         oGT_TABLAS.UPDATE(trs, "RECHAZADOS_FE", numero_version, fecha_version)
      End If
   End Sub

   Private Shared Sub ASIENTOS_STOCK(ByVal trs As SqlTransaction)
      'ASIENTOS_STOCK
      If oGT_TABLAS.SELECT_VERSION(trs, "ASIENTOS_STOCK") < numero_version Then

         ' SQL Server converts the stored FECHA values to DATETIME in place. A value that cannot
         ' convert raises an error, and the transaction is not committed.
         Using cmd As New SqlCommand("ALTER TABLE ASIENTOS_STOCK ALTER COLUMN FECHA DATETIME", trs.Connection, trs)
            cmd.ExecuteNonQuery()
         End Using

         oGT_TABLAS.UPDATE(trs, "ASIENTOS_STOCK", numero_version, fecha_version)
      End If
   End Sub

End Class
