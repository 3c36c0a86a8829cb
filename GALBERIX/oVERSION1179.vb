' Upgrades the database to version 1179 in one transaction by inserting a SEGURIDAD_MODULOS row
' for GESTION, ARCHIVOS, ESTABLECER FECHA CONTABLE and adding an NVARCHAR(7) FECHA_CONTABLE column
' to TABLA_CUITS, then recording the version. Each change runs only while
' oGT_TABLAS.SELECT_VERSION reports its table below 1179, and is followed by oGT_TABLAS.UPDATE
' with 1179, so a rerun skips steps already applied.
Imports Fenix_Datos_GT
Imports System.Data.SqlClient

Public Class oVERSION1179
   Private Shared trs As SqlTransaction

   Private Const numero_version As Integer = 1179
   Private Const fecha_version As Date = #2/2/2021#

   Private Const comentarios As String = ""

   Public Shared Sub ACTUALIZAR(ByVal cnn As SqlConnection)
      trs = cnn.BeginTransaction()

      SEGURIDAD_MODULOS(trs)

      TABLA_CUITS(trs)

      oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
      oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)
      trs.Commit()
   End Sub

   Private Shared Sub SEGURIDAD_MODULOS(ByVal trs As SqlTransaction)
      If oGT_TABLAS.SELECT_VERSION(trs, "SEGURIDAD_MODULOS") < numero_version Then
         oSEGURIDAD_MODULOS.INSERT(trs, "GESTION",
                                   "ARCHIVOS",
                                   "ESTABLECER FECHA CONTABLE",
                                   True, False, False, False, False)

         ' Marking the table at 1179 right after the insert keeps a rerun from inserting the same
         ' row again.
         oGT_TABLAS.UPDATE(trs, "SEGURIDAD_MODULOS", numero_version, fecha_version)
      End If
   End Sub

   Private Shared Sub TABLA_CUITS(ByVal trs As SqlTransaction)
      If oGT_TABLAS.SELECT_VERSION(trs, "TABLA_CUITS") < numero_version Then
         Using cmd As New SqlCommand("ALTER TABLE TABLA_CUITS ADD FECHA_CONTABLE NVARCHAR(7)", trs.Connection, trs)
            cmd.ExecuteNonQuery()
         End Using

         oGT_TABLAS.UPDATE(trs, "TABLA_CUITS", numero_version, fecha_version)
      End If
   End Sub
End Class
