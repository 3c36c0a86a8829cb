' Upgrades the database to version 1180 in one transaction by replacing document types 97 and 98
' in TIPOS_COMPROBANTE, then writing the version and history rows and committing. The replacement
' runs only while oGT_TABLAS reports TIPOS_COMPROBANTE below 1180, and ends by marking that table
' at 1180.
Imports Fenix_Datos_GT
Imports System.Data.SqlClient

Public Class oVERSION1180
   Private Shared trs As SqlTransaction

   Private Const numero_version As Integer = 1180
   Private Const fecha_version As Date = #2/3/2021#

   Private Const comentarios As String = ""

   ''' <summary>
   ''' Only TIPOS_COMPROBANTE is called as a step before the version rows are written.
   ''' </summary>
   Public Shared Sub ACTUALIZAR(ByVal cnn As SqlConnection)
      trs = cnn.BeginTransaction()

      TIPOS_COMPROBANTE(trs)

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

         oGT_TABLAS.UPDATE(trs, "SEGURIDAD_MODULOS", numero_version, fecha_version)
      End If
   End Sub

   Private Shared Sub TIPOS_COMPROBANTE(ByVal trs As SqlTransaction)
      If oGT_TABLAS.SELECT_VERSION(trs, "TIPOS_COMPROBANTE") < numero_version Then
         ' Both codes are deleted before the inserts, so any existing rows for 97 and 98 are
         ' replaced instead of colliding with the new definitions.
         oTIPOS_COMPROBANTE.DELETE(trs, CShort(97))
         oTIPOS_COMPROBANTE.DELETE(trs, CShort(98))

         ' Codes 97 and 98 differ only in description, in the short code (LG versus CEG) and in
         ' 331 versus 332; every other argument is identical.
         oTIPOS_COMPROBANTE.INSERT(trs, CShort(97),
                                   "LIQUIDACION SECUNDARIA DE GRANOS",
                                   True,
                                   False,
                                   False,
                                   False,
                                   "FA",
                                   "",
                                   "LG",
                                   True,
                                   CShort(1),
                                   CShort(331),
                                   False,
                                   False,
                                   False,
                                   False,
                                   False)

         oTIPOS_COMPROBANTE.INSERT(trs, CShort(98),
                                   "CERTIFICACION ELECTRONICA (GRANOS)",
                                   True,
                                   False,
                                   False,
                                   False,
                                   "FA",
                                   "",
                                   "CEG",
                                   True,
                                   CShort(1),
                                   CShort(332),
                                   False,
                                   False,
                                   False,
                                   False,
                                   False)

         ' The version mark is written last, so if either insert throws, the table stays unmarked
         ' and the transaction is not committed.
         oGT_TABLAS.UPDATE(trs, "TIPOS_COMPROBANTE", numero_version, fecha_version)
      End If

   End Sub
End Class
