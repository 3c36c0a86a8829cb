' Upgrades the database to version 1143 by reshaping ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA
' inside one transaction. ACTUALIZAR opens the transaction, runs the table step, records the
' version through oVERSION and commits. The table step runs only when oGT_TABLAS reports a version
' below 1143 for that table, and it marks the table afterwards. If any command throws, Commit is
' never reached.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT

Public Class oVERSION1143

   Private Shared trs As SqlTransaction
   Private Shared numero_version As Integer = 1143
   Private Shared fecha_version As Date = #5/7/2020#
   Private Shared comentarios As String = ""

   Public Shared Sub ACTUALIZAR(ByVal cnn As SqlConnection)
      ' The shared trs field holds the transaction, and each step receives it as a parameter.
      ' Every SqlCommand is bound to it, so all changes commit together.
      trs = cnn.BeginTransaction()

      ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA(trs)

      oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
      oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)
      trs.Commit()
   End Sub

   Private Shared Sub ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA(ByVal trs As SqlTransaction)
      'ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA
      If oGT_TABLAS.SELECT_VERSION(trs, "ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA") < numero_version Then
         Using cmd As New SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA ADD IMPORTE_OPERACION MONEY", trs.Connection, trs)
            cmd.ExecuteNonQuery()
         End Using

         ' Must run after the column is added and before IMPORTE_NETO is zeroed. For example, a
         ' row with IMPORTE_NETO 500 ends with IMPORTE_OPERACION 500 and IMPORTE_NETO 0.
         Using cmd As New SqlCommand("UPDATE ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA SET IMPORTE_OPERACION = IMPORTE_NETO", trs.Connection, trs)
            cmd.ExecuteNonQuery()
         End Using

         Using cmd As New SqlCommand("UPDATE ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA SET IMPORTE_NETO = 0", trs.Connection, trs)
            cmd.ExecuteNonQuery()
         End Using

         Using cmd As New SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA ADD IMPORTE_IVA MONEY", trs.Connection, trs)
            cmd.ExecuteNonQuery()
         End Using

         Using cmd As New SqlCommand("UPDATE ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA SET IMPORTE_IVA = 0", trs.Connection, trs)
            cmd.ExecuteNonQuery()
         End Using

         Using cmd As New SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA ADD RENGLON_IMPUTACION SMALLINT", trs.Connection, trs)
            cmd.ExecuteNonQuery()
         End Using

         ' A correlated subquery matches REGISTRO_CUIT, NUMERO_LOCAL and REGISTRO with
         ' TIPO_MEDIO_PAGO 20. Rows with no match get NULL, and the subquery expects at most one
         ' match per row.
         Using cmd As New SqlCommand("UPDATE ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA SET RENGLON_IMPUTACION = (SELECT RENGLON FROM ASIENTOS_TESORERIA_IMPUTACIONES WHERE REGISTRO_CUIT = ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA.REGISTRO_CUIT AND NUMERO_LOCAL = ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA.NUMERO_LOCAL AND REGISTRO = ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA.REGISTRO AND TIPO_MEDIO_PAGO = 20)", trs.Connection, trs)
            cmd.ExecuteNonQuery()
         End Using

         oGT_TABLAS.UPDATE(trs, "ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA", numero_version, fecha_version)
      End If
   End Sub

End Class
