' Upgrades the database to version 1181 in one transaction that commits only after all four steps
' and the version writes succeed. It creates TIPOS_CUENTA_TESORERIA when absent, adds TIPO to
' TABLA_CUENTAS_TESORERIA and backfills it from the TABLA_MEDIOS_PAGO types that reference each
' account, adds ORDENES_PAGO.CODIGO_REGIMEN_RETENCION_GANANCIAS filled from linked treasury
' entries, and adds IMPORTE_NO_IMPONIBLE computed on the retention rows. Each step is gated per
' table through oGT_TABLAS and marks its table afterwards, so a rerun skips tables already
' handled.
Imports Fenix_Datos_GT
Imports System.Data.SqlClient

Public Class oVERSION1181
   ''' <summary>
   ''' Holds the transaction opened by ACTUALIZAR; the step methods take a parameter of the same
   ''' name, which hides this field inside them.
   ''' </summary>
   Private Shared trs As SqlTransaction

   Private Const numero_version As Integer = 1181
   Private Const fecha_version As Date = #8/3/2021#

   Private Const comentarios As String = ""

   Public Shared Sub ACTUALIZAR(ByVal cnn As SqlConnection)
      trs = cnn.BeginTransaction()

      TIPOS_CUENTA_TESORERIA(trs)

      TABLA_CUENTAS_TESORERIA(trs)

      ORDENES_PAGO(trs)

      ASIENTOS_TESORERIA_RETENCION_PRACTICADA_GANANCIAS(trs)

      oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
      oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)
      ' An exception in any step skips Commit, so none of the four steps or the version rows are
      ' committed by this method.
      trs.Commit()
   End Sub

   Private Shared Sub TIPOS_CUENTA_TESORERIA(ByVal trs As SqlTransaction)
      ' Only a version of exactly 0 triggers creation, and the table is then registered with
      ' oGT_TABLAS.INSERT rather than UPDATE; any other value skips the step.
      If oGT_TABLAS.SELECT_VERSION(trs, "TIPOS_CUENTA_TESORERIA") = 0 Then
         oTIPOS_CUENTA_TESORERIA.CREATE(trs)

         oGT_TABLAS.INSERT(trs, "TIPOS_CUENTA_TESORERIA", numero_version, fecha_version)
      End If
   End Sub

   Private Shared Sub TABLA_CUENTAS_TESORERIA(ByVal trs As SqlTransaction)
      ' Runs only while the recorded version for TABLA_CUENTAS_TESORERIA is below 1181; the mark
      ' at the end stops a rerun from adding TIPO twice.
      If oGT_TABLAS.SELECT_VERSION(trs, "TABLA_CUENTAS_TESORERIA") < numero_version Then
         ' The ALTER and each UPDATE are separate commands, so the new TIPO column already exists
         ' when every UPDATE is compiled.
         Using cmd As New SqlCommand("ALTER TABLE TABLA_CUENTAS_TESORERIA ADD TIPO TINYINT", trs.Connection, trs)
            cmd.ExecuteNonQuery()
         End Using

         ' Every account first gets TIPO 1, so an account that no payment method listed below
         ' references keeps 1 instead of NULL.
         Using cmd As New SqlCommand("UPDATE TABLA_CUENTAS_TESORERIA SET TIPO = " & CByte(1), trs.Connection, trs)
            cmd.ExecuteNonQuery()
         End Using

         ' Each following UPDATE sets TIPO on accounts referenced by a TABLA_MEDIOS_PAGO row with
         ' the same REGISTRO_CUIT and CODIGO_CUENTA_TESORERIA and one given TIPO_MEDIO_PAGO. The
         ' CByte values are concatenated into the SQL as literal digits, so CByte(3) becomes the
         ' text 3. This one maps payment type 5 to TIPO 3.
         Using cmd As New SqlCommand("
         UPDATE TABLA_CUENTAS_TESORERIA 
         SET TIPO = " & CByte(3) & "
         WHERE 
         EXISTS (
            SELECT * 
            FROM TABLA_MEDIOS_PAGO
            WHERE 
            TABLA_MEDIOS_PAGO.REGISTRO_CUIT = TABLA_CUENTAS_TESORERIA.REGISTRO_CUIT AND
            TABLA_MEDIOS_PAGO.CODIGO_CUENTA_TESORERIA = TABLA_CUENTAS_TESORERIA.CODIGO AND
            TABLA_MEDIOS_PAGO.TIPO_MEDIO_PAGO = " & CByte(5) & "
         )
         ", trs.Connection, trs)
            cmd.ExecuteNonQuery()
         End Using

         ' Payment types 4 and 29 both map to TIPO 2 through two separate statements.
         Using cmd As New SqlCommand("
         UPDATE TABLA_CUENTAS_TESORERIA 
         SET TIPO = " & CByte(2) & "
         WHERE 
         EXISTS (
            SELECT * 
            FROM TABLA_MEDIOS_PAGO
            WHERE 
            TABLA_MEDIOS_PAGO.REGISTRO_CUIT = TABLA_CUENTAS_TESORERIA.REGISTRO_CUIT AND
            TABLA_MEDIOS_PAGO.CODIGO_CUENTA_TESORERIA = TABLA_CUENTAS_TESORERIA.CODIGO AND
            TABLA_MEDIOS_PAGO.TIPO_MEDIO_PAGO = " & CByte(4) & "
         )
         ", trs.Connection, trs)
            cmd.ExecuteNonQuery()
         End Using

         Using cmd As New SqlCommand("
         UPDATE TABLA_CUENTAS_TESORERIA 
         SET TIPO = " & CByte(2) & "
         WHERE 
         EXISTS (
            SELECT * 
            FROM TABLA_MEDIOS_PAGO
            WHERE 
            TABLA_MEDIOS_PAGO.REGISTRO_CUIT = TABLA_CUENTAS_TESORERIA.REGISTRO_CUIT AND
            TABLA_MEDIOS_PAGO.CODIGO_CUENTA_TESORERIA = TABLA_CUENTAS_TESORERIA.CODIGO AND
            TABLA_MEDIOS_PAGO.TIPO_MEDIO_PAGO = " & CByte(29) & "
         )
         ", trs.Connection, trs)
            cmd.ExecuteNonQuery()
         End Using

         ' Payment type 6 maps to TIPO 4, and type 0 maps to 4 again in the last statement.
         Using cmd As New SqlCommand("
         UPDATE TABLA_CUENTAS_TESORERIA 
         SET TIPO = " & CByte(4) & "
         WHERE 
         EXISTS (
            SELECT * 
            FROM TABLA_MEDIOS_PAGO
            WHERE 
            TABLA_MEDIOS_PAGO.REGISTRO_CUIT = TABLA_CUENTAS_TESORERIA.REGISTRO_CUIT AND
            TABLA_MEDIOS_PAGO.CODIGO_CUENTA_TESORERIA = TABLA_CUENTAS_TESORERIA.CODIGO AND
            TABLA_MEDIOS_PAGO.TIPO_MEDIO_PAGO = " & CByte(6) & "
         )
         ", trs.Connection, trs)
            cmd.ExecuteNonQuery()
         End Using

         ' Payment types 22, 21, 20, 23 and 24 each map to TIPO 5 through nearly identical
         ' statements.
         Using cmd As New SqlCommand("
         UPDATE TABLA_CUENTAS_TESORERIA 
         SET TIPO = " & CByte(5) & "
         WHERE 
         EXISTS (
            SELECT * 
            FROM TABLA_MEDIOS_PAGO
            WHERE 
            TABLA_MEDIOS_PAGO.REGISTRO_CUIT = TABLA_CUENTAS_TESORERIA.REGISTRO_CUIT AND
            TABLA_MEDIOS_PAGO.CODIGO_CUENTA_TESORERIA = TABLA_CUENTAS_TESORERIA.CODIGO AND
            TABLA_MEDIOS_PAGO.TIPO_MEDIO_PAGO = " & CByte(22) & "
         )
         ", trs.Connection, trs)
            cmd.ExecuteNonQuery()
         End Using

         Using cmd As New SqlCommand("
         UPDATE TABLA_CUENTAS_TESORERIA 
         SET TIPO = " & CByte(5) & "
         WHERE 
         EXISTS (
            SELECT * 
            FROM TABLA_MEDIOS_PAGO
            WHERE 
            TABLA_MEDIOS_PAGO.REGISTRO_CUIT = TABLA_CUENTAS_TESORERIA.REGISTRO_CUIT AND
            TABLA_MEDIOS_PAGO.CODIGO_CUENTA_TESORERIA = TABLA_CUENTAS_TESORERIA.CODIGO AND
            TABLA_MEDIOS_PAGO.TIPO_MEDIO_PAGO = " & CByte(21) & "
         )
         ", trs.Connection, trs)
            cmd.ExecuteNonQuery()
         End Using

         Using cmd As New SqlCommand("
         UPDATE TABLA_CUENTAS_TESORERIA 
         SET TIPO = " & CByte(5) & "
         WHERE 
         EXISTS (
            SELECT * 
            FROM TABLA_MEDIOS_PAGO
            WHERE 
            TABLA_MEDIOS_PAGO.REGISTRO_CUIT = TABLA_CUENTAS_TESORERIA.REGISTRO_CUIT AND
            TABLA_MEDIOS_PAGO.CODIGO_CUENTA_TESORERIA = TABLA_CUENTAS_TESORERIA.CODIGO AND
            TABLA_MEDIOS_PAGO.TIPO_MEDIO_PAGO = " & CByte(20) & "
         )
         ", trs.Connection, trs)
            cmd.ExecuteNonQuery()
         End Using

         Using cmd As New SqlCommand("
         UPDATE TABLA_CUENTAS_TESORERIA 
         SET TIPO = " & CByte(5) & "
         WHERE 
         EXISTS (
            SELECT * 
            FROM TABLA_MEDIOS_PAGO
            WHERE 
            TABLA_MEDIOS_PAGO.REGISTRO_CUIT = TABLA_CUENTAS_TESORERIA.REGISTRO_CUIT AND
            TABLA_MEDIOS_PAGO.CODIGO_CUENTA_TESORERIA = TABLA_CUENTAS_TESORERIA.CODIGO AND
            TABLA_MEDIOS_PAGO.TIPO_MEDIO_PAGO = " & CByte(23) & "
         )
         ", trs.Connection, trs)
            cmd.ExecuteNonQuery()
         End Using

         Using cmd As New SqlCommand("
         UPDATE TABLA_CUENTAS_TESORERIA 
         SET TIPO = " & CByte(5) & "
         WHERE 
         EXISTS (
            SELECT * 
            FROM TABLA_MEDIOS_PAGO
            WHERE 
            TABLA_MEDIOS_PAGO.REGISTRO_CUIT = TABLA_CUENTAS_TESORERIA.REGISTRO_CUIT AND
            TABLA_MEDIOS_PAGO.CODIGO_CUENTA_TESORERIA = TABLA_CUENTAS_TESORERIA.CODIGO AND
            TABLA_MEDIOS_PAGO.TIPO_MEDIO_PAGO = " & CByte(24) & "
         )
         ", trs.Connection, trs)
            cmd.ExecuteNonQuery()
         End Using

         ' Payment types 28, 10, 9, 8, 7 and 11 each map to TIPO 6.
         Using cmd As New SqlCommand("
         UPDATE TABLA_CUENTAS_TESORERIA 
         SET TIPO = " & CByte(6) & "
         WHERE 
         EXISTS (
            SELECT * 
            FROM TABLA_MEDIOS_PAGO
            WHERE 
            TABLA_MEDIOS_PAGO.REGISTRO_CUIT = TABLA_CUENTAS_TESORERIA.REGISTRO_CUIT AND
            TABLA_MEDIOS_PAGO.CODIGO_CUENTA_TESORERIA = TABLA_CUENTAS_TESORERIA.CODIGO AND
            TABLA_MEDIOS_PAGO.TIPO_MEDIO_PAGO = " & CByte(28) & "
         )
         ", trs.Connection, trs)
            cmd.ExecuteNonQuery()
         End Using

         Using cmd As New SqlCommand("
         UPDATE TABLA_CUENTAS_TESORERIA 
         SET TIPO = " & CByte(6) & "
         WHERE 
         EXISTS (
            SELECT * 
            FROM TABLA_MEDIOS_PAGO
            WHERE 
            TABLA_MEDIOS_PAGO.REGISTRO_CUIT = TABLA_CUENTAS_TESORERIA.REGISTRO_CUIT AND
            TABLA_MEDIOS_PAGO.CODIGO_CUENTA_TESORERIA = TABLA_CUENTAS_TESORERIA.CODIGO AND
            TABLA_MEDIOS_PAGO.TIPO_MEDIO_PAGO = " & CByte(10) & "
         )
         ", trs.Connection, trs)
            cmd.ExecuteNonQuery()
         End Using

         Using cmd As New SqlCommand("
         UPDATE TABLA_CUENTAS_TESORERIA 
         SET TIPO = " & CByte(6) & "
         WHERE 
         EXISTS (
            SELECT * 
            FROM TABLA_MEDIOS_PAGO
            WHERE 
            TABLA_MEDIOS_PAGO.REGISTRO_CUIT = TABLA_CUENTAS_TESORERIA.REGISTRO_CUIT AND
            TABLA_MEDIOS_PAGO.CODIGO_CUENTA_TESORERIA = TABLA_CUENTAS_TESORERIA.CODIGO AND
            TABLA_MEDIOS_PAGO.TIPO_MEDIO_PAGO = " & CByte(9) & "
         )
         ", trs.Connection, trs)
            cmd.ExecuteNonQuery()
         End Using

         Using cmd As New SqlCommand("
         UPDATE TABLA_CUENTAS_TESORERIA 
         SET TIPO = " & CByte(6) & "
         WHERE 
         EXISTS (
            SELECT * 
            FROM TABLA_MEDIOS_PAGO
            WHERE 
            TABLA_MEDIOS_PAGO.REGISTRO_CUIT = TABLA_CUENTAS_TESORERIA.REGISTRO_CUIT AND
            TABLA_MEDIOS_PAGO.CODIGO_CUENTA_TESORERIA = TABLA_CUENTAS_TESORERIA.CODIGO AND
            TABLA_MEDIOS_PAGO.TIPO_MEDIO_PAGO = " & CByte(8) & "
         )
         ", trs.Connection, trs)
            cmd.ExecuteNonQuery()
         End Using

         Using cmd As New SqlCommand("
         UPDATE TABLA_CUENTAS_TESORERIA 
         SET TIPO = " & CByte(6) & "
         WHERE 
         EXISTS (
            SELECT * 
            FROM TABLA_MEDIOS_PAGO
            WHERE 
            TABLA_MEDIOS_PAGO.REGISTRO_CUIT = TABLA_CUENTAS_TESORERIA.REGISTRO_CUIT AND
            TABLA_MEDIOS_PAGO.CODIGO_CUENTA_TESORERIA = TABLA_CUENTAS_TESORERIA.CODIGO AND
            TABLA_MEDIOS_PAGO.TIPO_MEDIO_PAGO = " & CByte(7) & "
         )
         ", trs.Connection, trs)
            cmd.ExecuteNonQuery()
         End Using

         ' Statements run in order and later ones overwrite earlier ones, so an account referenced
         ' by several payment types ends with the TIPO of the last matching statement: one used by
         ' types 5 and 11 gets 3 and then 6, keeping 6.
         Using cmd As New SqlCommand("
         UPDATE TABLA_CUENTAS_TESORERIA 
         SET TIPO = " & CByte(6) & "
         WHERE 
         EXISTS (
            SELECT * 
            FROM TABLA_MEDIOS_PAGO
            WHERE 
            TABLA_MEDIOS_PAGO.REGISTRO_CUIT = TABLA_CUENTAS_TESORERIA.REGISTRO_CUIT AND
            TABLA_MEDIOS_PAGO.CODIGO_CUENTA_TESORERIA = TABLA_CUENTAS_TESORERIA.CODIGO AND
            TABLA_MEDIOS_PAGO.TIPO_MEDIO_PAGO = " & CByte(11) & "
         )
         ", trs.Connection, trs)
            cmd.ExecuteNonQuery()
         End Using

         ' Runs last, so type 0 wins over every other type on the same account: an account linked
         ' to types 11 and 0 ends with TIPO 4, not 6.
         Using cmd As New SqlCommand("
         UPDATE TABLA_CUENTAS_TESORERIA 
         SET TIPO = " & CByte(4) & "
         WHERE 
         EXISTS (
            SELECT * 
            FROM TABLA_MEDIOS_PAGO
            WHERE 
            TABLA_MEDIOS_PAGO.REGISTRO_CUIT = TABLA_CUENTAS_TESORERIA.REGISTRO_CUIT AND
            TABLA_MEDIOS_PAGO.CODIGO_CUENTA_TESORERIA = TABLA_CUENTAS_TESORERIA.CODIGO AND
            TABLA_MEDIOS_PAGO.TIPO_MEDIO_PAGO = " & CByte(0) & "
         )
         ", trs.Connection, trs)
            cmd.ExecuteNonQuery()
         End Using

         ' The table is marked at 1181 only after every UPDATE has run, inside the same
         ' transaction.
         oGT_TABLAS.UPDATE(trs, "TABLA_CUENTAS_TESORERIA", numero_version, fecha_version)
      End If
   End Sub

   Private Shared Sub ORDENES_PAGO(ByVal trs As SqlTransaction)

      ' Runs only while the recorded version for ORDENES_PAGO is below 1181; the ALTER would
      ' otherwise be repeated on a rerun.
      If oGT_TABLAS.SELECT_VERSION(trs, "ORDENES_PAGO") < numero_version Then
         Using cmd As New SqlCommand("ALTER TABLE ORDENES_PAGO ADD CODIGO_REGIMEN_RETENCION_GANANCIAS INT", trs.Connection, trs)
            cmd.ExecuteNonQuery()
         End Using

         ' Correlated subquery: for each order it reads CODIGO_REGIMEN from the retention row
         ' whose REGISTRO_CUIT, NUMERO_LOCAL and REGISTRO match an ASIENTOS_TESORERIA entry with
         ' the order's REGISTRO_CUIT, NUMERO_LOCAL 0, TIPO_MOVIMIENTO 4 and REGISTRO_MOVIMIENTO
         ' equal to the order's REGISTRO. An order with no such entry gets NULL; if more than one
         ' row matches, SQL Server raises an error, the command throws and the upgrade is not
         ' committed.
         Using cmd As New SqlCommand("UPDATE ORDENES_PAGO SET CODIGO_REGIMEN_RETENCION_GANANCIAS = 
            (
               SELECT 
               CODIGO_REGIMEN 
               FROM ASIENTOS_TESORERIA_RETENCION_PRACTICADA_GANANCIAS
               INNER JOIN ASIENTOS_TESORERIA ON 
               ASIENTOS_TESORERIA.REGISTRO_CUIT = ASIENTOS_TESORERIA_RETENCION_PRACTICADA_GANANCIAS.REGISTRO_CUIT AND
               ASIENTOS_TESORERIA.NUMERO_LOCAL = ASIENTOS_TESORERIA_RETENCION_PRACTICADA_GANANCIAS.NUMERO_LOCAL AND
               ASIENTOS_TESORERIA.REGISTRO = ASIENTOS_TESORERIA_RETENCION_PRACTICADA_GANANCIAS.REGISTRO 
               WHERE 
               ASIENTOS_TESORERIA.REGISTRO_CUIT = ORDENES_PAGO.REGISTRO_CUIT AND
               ASIENTOS_TESORERIA.NUMERO_LOCAL = 0 AND
               ASIENTOS_TESORERIA.TIPO_MOVIMIENTO = " & CByte(4) & " AND
               ASIENTOS_TESORERIA.REGISTRO_MOVIMIENTO = ORDENES_PAGO.REGISTRO
            )", trs.Connection, trs)
            cmd.ExecuteNonQuery()
         End Using

         ' Marked only after the backfill, so a failure in the UPDATE leaves ORDENES_PAGO
         ' unmarked.
         oGT_TABLAS.UPDATE(trs, "ORDENES_PAGO", numero_version, fecha_version)
      End If
   End Sub

   Private Shared Sub ASIENTOS_TESORERIA_RETENCION_PRACTICADA_GANANCIAS(ByVal trs As SqlTransaction)
      ' Runs after ORDENES_PAGO, which only reads CODIGO_REGIMEN from this table, so adding the
      ' new column here does not affect that backfill.
      If oGT_TABLAS.SELECT_VERSION(trs, "ASIENTOS_TESORERIA_RETENCION_PRACTICADA_GANANCIAS") < numero_version Then
         ' MONEY keeps four decimal places, but the backfill below stores whole units because of
         ' the ROUND.
         Using cmd As New SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_RETENCION_PRACTICADA_GANANCIAS ADD IMPORTE_NO_IMPONIBLE MONEY", trs.Connection, trs)
            cmd.ExecuteNonQuery()
         End Using

         ' Division and multiplication bind before the minus, so the value is PAGOS_MES + NETO -
         ' (RETENIDO + RETENCIONES_MES) / PORCENTAJE * 100, rounded to 0 decimals. Example: 5000 +
         ' 10000 - (150 + 50) / 2 * 100 = 15000 - 10000 = 5000. Rows where PORCENTAJE is 0 or NULL
         ' fail the WHERE test, so no division by zero happens and IMPORTE_NO_IMPONIBLE stays NULL
         ' for them.
         Using cmd As New SqlCommand("UPDATE ASIENTOS_TESORERIA_RETENCION_PRACTICADA_GANANCIAS SET IMPORTE_NO_IMPONIBLE = ROUND(IMPORTE_PAGOS_MES + IMPORTE_NETO - (IMPORTE_RETENIDO + IMPORTE_RETENCIONES_MES) / PORCENTAJE * 100, 0) WHERE PORCENTAJE * 100 <> 0", trs.Connection, trs)
            cmd.ExecuteNonQuery()
         End Using

         ' Marked last, inside the same transaction as the column and its backfill.
         oGT_TABLAS.UPDATE(trs, "ASIENTOS_TESORERIA_RETENCION_PRACTICADA_GANANCIAS", numero_version, fecha_version)
      End If
   End Sub

End Class
