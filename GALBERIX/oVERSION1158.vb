' Upgrades the database to version 1158 by creating COMPRAS_FACTURAS_IMPUESTOS and seeding it from
' COMPRAS_FACTURAS within one transaction, then recording the version and committing.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Public Class oVERSION1158

   Private Shared trs As SqlTransaction
   Private Shared numero_version As Integer = 1158
   Private Shared fecha_version As Date = #9/4/2020#
   Private Shared comentarios As String = ""

   Public Shared Sub ACTUALIZAR(ByVal cnn As SqlConnection)
      trs = cnn.BeginTransaction()

      COMPRAS_FACTURAS_IMPUESTOS(trs)

      oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
      oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)
      trs.Commit()
   End Sub

   Private Shared Sub COMPRAS_FACTURAS_IMPUESTOS(ByVal trs As SqlTransaction)

      If oGT_TABLAS.SELECT_VERSION(trs, "COMPRAS_FACTURAS_IMPUESTOS") < numero_version Then
         ' The table must exist before the INSERT below, so creation comes first inside the same
         ' version check.
         oCOMPRAS_FACTURAS_IMPUESTOS.CREATE(trs)

         'Leyendo las percepciones IIBB actuales las insertamos en las nuevas tablas en el rubro 2 - Impuestos

         Using cmd As New SqlCommand("
         INSERT INTO COMPRAS_FACTURAS_IMPUESTOS 
         (
         REGISTRO_CUIT,
         REGISTRO,
         RENGLON,
         TIPO_IMPUESTO,
         DESCRIPCION,
         TIPO_JURISDICCION_IIBB,
         JURISDICCION_MUNICIPAL,
         IMPORTE
         )
         SELECT 
         REGISTRO_CUIT,
         REGISTRO,
         1,
         2,
         'PERCEPCION IIBB',
         CODIGO_JURISDICCION,
         '',
         IMPORTE_PERCEPCION_IIBB
         FROM COMPRAS_FACTURAS
         WHERE IMPORTE_PERCEPCION_IIBB <> 0
         ", trs.Connection, trs)
            ' Copies one row per invoice with a nonzero IMPORTE_PERCEPCION_IIBB, always as RENGLON
            ' 1. For example, an invoice with 120 becomes TIPO_IMPUESTO 2, IMPORTE 120, with its
            ' CODIGO_JURISDICCION. Invoices with 0 or NULL add nothing.
            cmd.ExecuteNonQuery()
         End Using

         oGT_TABLAS.UPDATE(trs, "COMPRAS_FACTURAS_IMPUESTOS", numero_version, fecha_version)
      End If
   End Sub

End Class
