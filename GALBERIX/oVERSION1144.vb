' Upgrades the database to version 1144 by running oTIPOS_IMPUESTO.INICIALIZA for TIPOS_IMPUESTO
' within one transaction, then recording the version through oVERSION and committing.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Public Class oVERSION1144

   Private Shared trs As SqlTransaction
   Private Shared numero_version As Integer = 1144
   Private Shared fecha_version As Date = #8/25/2020#
   Private Shared comentarios As String = ""

   Public Shared Sub ACTUALIZAR(ByVal cnn As SqlConnection)
      trs = cnn.BeginTransaction()

      TIPOS_IMPUESTO(trs)

      oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
      oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)
      trs.Commit()
   End Sub

   Private Shared Sub TIPOS_IMPUESTO(ByVal trs As SqlTransaction)
      ' Skipped when oGT_TABLAS reports TIPOS_IMPUESTO at 1144 or later; otherwise the table is
      ' marked 1144 afterwards.
      If oGT_TABLAS.SELECT_VERSION(trs, "TIPOS_IMPUESTO") < numero_version Then
         oTIPOS_IMPUESTO.INICIALIZA(trs)
         oGT_TABLAS.UPDATE(trs, "TIPOS_IMPUESTO", numero_version, fecha_version)
      End If
   End Sub

End Class
