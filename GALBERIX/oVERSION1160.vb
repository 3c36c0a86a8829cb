' Upgrades the database to version 1160 by adding one permission entry to SEGURIDAD_MODULOS, then
' writes the database version and a history row in the same transaction opened on the given
' connection.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Public Class oVERSION1160

   Private Shared trs As SqlTransaction
   Private Shared numero_version As Integer = 1160
   Private Shared fecha_version As Date = #9/5/2020#
   Private Shared comentarios As String = ""

   Public Shared Sub ACTUALIZAR(ByVal cnn As SqlConnection)
      trs = cnn.BeginTransaction()

      SEGURIDAD_MODULOS(trs)

      ' These run after the module step, so the database is marked 1160 only if that step
      ' succeeded, and Commit comes after both.
      oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
      oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)
      trs.Commit()
   End Sub

   Private Shared Sub SEGURIDAD_MODULOS(ByVal trs As SqlTransaction)
      If oGT_TABLAS.SELECT_VERSION(trs, "SEGURIDAD_MODULOS") < numero_version Then
         ' Adds the currency quotation module permission once. The SEGURIDAD_MODULOS version check
         ' keeps a rerun from inserting it again.
         oSEGURIDAD_MODULOS.INSERT(trs, "GESTION", "ARCHIVOS", "COTIZACION DE MONEDAS",
                                    True, True, True, False, False)

         oGT_TABLAS.UPDATE(trs, "SEGURIDAD_MODULOS", numero_version, fecha_version)
      End If
   End Sub

End Class
