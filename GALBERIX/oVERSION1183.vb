' Upgrades the database to version 1183 in one transaction kept in the shared trs field.
' ACTUALIZAR runs four steps, and each one is skipped once its table's version from
' oGT_TABLAS.SELECT_VERSION reaches 1183. It then writes the global version and history row and
' commits. The steps set up payment-method types, create
' ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS, number third-party cheques per CUIT and move their
' negative movements into that table, and give each own-cheque payment method an "EN CARTERA"
' twin. Order matters: the cheque step inserts into the table created by the step before it.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.oTABLA_CAJAS_MEDIOS_PAGO
Imports Fenix_Datos_GT.oTABLA_MEDIOS_PAGO
Imports Fenix_Datos_GT.oVERSION
Imports Fenix_Mensajes_Pantalla

Public Class oVERSION1183

   Private Shared trs As SqlClient.SqlTransaction

   Private Shared numero_version As Integer = 1183
   Private Shared fecha_version As Date = #4/4/2021#
   Private Shared comentarios As String = ""

   Public Shared Sub ACTUALIZAR(cnn As SqlClient.SqlConnection)
      trs = cnn.BeginTransaction

      TIPOS_MEDIO_PAGO(trs)
      ' Must run before the next call, which inserts rows into the table this call creates.
      ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS(trs)
      ASIENTOS_TESORERIA_CHEQUES_TERCEROS(trs)
      ASIENTOS_TESORERIA_IMPUTACIONES(trs)

      UPDATE_VERSION(trs, numero_version, fecha_version)
      INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)
      trs.Commit()
   End Sub

   Private Shared Sub TIPOS_MEDIO_PAGO(trs As SqlClient.SqlTransaction)
      If oGT_TABLAS.SELECT_VERSION(trs, "TIPOS_MEDIO_PAGO") < numero_version Then
         oTIPOS_MEDIO_PAGO.INICIALIZA(trs)
         oGT_TABLAS.UPDATE(trs, "TIPOS_MEDIO_PAGO", numero_version, fecha_version)
      End If
   End Sub

   Private Shared Sub ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS(trs As SqlClient.SqlTransaction)
      If oGT_TABLAS.SELECT_VERSION(trs, "ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS") < numero_version Then
         oASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS.CREATE(trs)
         ' Unlike the other steps, this one adds the table's version row with oGT_TABLAS.INSERT
         ' and stamps it with oVERSION.CONST_VERSION_NUMERO_CODIGO_FUENTE instead of
         ' numero_version.
         oGT_TABLAS.INSERT(trs, "ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS", oVERSION.CONST_VERSION_NUMERO_CODIGO_FUENTE, fecha_version)
      End If
   End Sub

   ''' <summary>
   ''' Adds REGISTRO_INTERNO and gives each positive cheque row of a CUIT a running number. The
   ''' number is copied to the negative rows for the same cheque. Those negative rows are then
   ''' copied, with their sign flipped, into the PASADOS table and deleted here. Leftover unnumbered
   ''' rows are reported, and a lookup index is added.
   ''' </summary>
   Private Shared Sub ASIENTOS_TESORERIA_CHEQUES_TERCEROS(trs As SqlClient.SqlTransaction)
      If oGT_TABLAS.SELECT_VERSION(trs, "ASIENTOS_TESORERIA_CHEQUES_TERCEROS") < numero_version Then
         Using cmm As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_CHEQUES_TERCEROS ADD REGISTRO_INTERNO INT", trs.Connection, trs)
            cmm.ExecuteNonQuery()
         End Using
         ' TABLA_CUITS is read in full. Its REGISTRO column is the value matched against
         ' REGISTRO_CUIT in the cheque table.
         Using da_CUITS As New SqlClient.SqlDataAdapter("SELECT * FROM TABLA_CUITS", trs.Connection)
            da_CUITS.SelectCommand.Transaction = trs
            Dim dt_CUITS As New DataTable
            da_CUITS.Fill(dt_CUITS)
            For i As Integer = 0 To dt_CUITS.Rows.Count - 1
               ' The counter restarts for each CUIT, so REGISTRO_INTERNO is unique only within one
               ' CUIT. For example, a CUIT with three positive rows gets 1, 2 and 3.
               Dim REGISTRO_INTERNO As Integer = 0
               Using da_CHEQUES As New SqlClient.SqlDataAdapter("
               SELECT * 
               FROM ASIENTOS_TESORERIA_CHEQUES_TERCEROS 
               WHERE 
               REGISTRO_CUIT = @REGISTRO_CUIT AND
               IMPORTE > 0 
               ORDER BY REGISTRO, 
               RENGLON_IMPUTACION", trs.Connection)
                  ' Only rows with IMPORTE > 0 are numbered. The ORDER BY REGISTRO,
                  ' RENGLON_IMPUTACION fixes which row gets which number.
                  da_CHEQUES.SelectCommand.Transaction = trs
                  da_CHEQUES.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", dt_CUITS.Rows(i)("REGISTRO"))
                  Dim dt_CHEQUES As New DataTable
                  da_CHEQUES.Fill(dt_CHEQUES)
                  For j As Integer = 0 To dt_CHEQUES.Rows.Count - 1
                     REGISTRO_INTERNO = REGISTRO_INTERNO + 1
                     'NUMERO_LOCAL TIENE UN NUMBER
                     Dim sSQL As String
                     sSQL = "
                     UPDATE ASIENTOS_TESORERIA_CHEQUES_TERCEROS 
                     SET REGISTRO_INTERNO = @REGISTRO_INTERNO 
                     WHERE 
                     REGISTRO_CUIT = @REGISTRO_CUIT AND 
                     NUMERO_LOCAL = @NUMERO_LOCAL AND 
                     REGISTRO = @REGISTRO AND 
                     RENGLON_IMPUTACION = @RENGLON_IMPUTACION"
                     ' Tags the current positive row itself, identified by CUIT, NUMERO_LOCAL,
                     ' REGISTRO and RENGLON_IMPUTACION.
                     Using cmm As New SqlClient.SqlCommand(sSQL, trs.Connection, trs)
                        cmm.Parameters.AddWithValue("@REGISTRO_CUIT", dt_CHEQUES.Rows(j)("REGISTRO_CUIT"))
                        cmm.Parameters.AddWithValue("@NUMERO_LOCAL", dt_CHEQUES.Rows(j)("NUMERO_LOCAL"))
                        cmm.Parameters.AddWithValue("@REGISTRO", dt_CHEQUES.Rows(j)("REGISTRO"))
                        cmm.Parameters.AddWithValue("@RENGLON_IMPUTACION", dt_CHEQUES.Rows(j)("RENGLON_IMPUTACION"))
                        cmm.Parameters.AddWithValue("@REGISTRO_INTERNO", REGISTRO_INTERNO)
                        cmm.ExecuteNonQuery()
                     End Using
                     'PUEDE HABER DE MAS DE UNA IMPUTACION CON EL MISMO CH
                     sSQL = "
                     UPDATE ASIENTOS_TESORERIA_CHEQUES_TERCEROS
                     SET REGISTRO_INTERNO = @REGISTRO_INTERNO 
                     WHERE 
                     REGISTRO_CUIT = @REGISTRO_CUIT AND 
                     NOMBRE = @NOMBRE AND 
                     BANCO = @BANCO AND 
                     NUMERO_CHEQUE = @NUMERO_CHEQUE AND 
                     IMPORTE = @IMPORTE 
                     "
                     ' Tags the negative counterparts: rows of the same CUIT with the same NOMBRE,
                     ' BANCO and NUMERO_CHEQUE whose IMPORTE is the negated amount. For example, a
                     ' 500 cheque numbered 3 gives 3 to every matching -500 row.
                     Using cmm As New SqlClient.SqlCommand(sSQL, trs.Connection, trs)
                        cmm.Parameters.AddWithValue("@REGISTRO_CUIT", dt_CHEQUES.Rows(j)("REGISTRO_CUIT"))
                        cmm.Parameters.AddWithValue("@NOMBRE", dt_CHEQUES.Rows(j)("NOMBRE"))
                        cmm.Parameters.AddWithValue("@BANCO", dt_CHEQUES.Rows(j)("BANCO"))
                        cmm.Parameters.AddWithValue("@NUMERO_CHEQUE", dt_CHEQUES.Rows(j)("NUMERO_CHEQUE"))
                        cmm.Parameters.AddWithValue("@IMPORTE", -CDec(dt_CHEQUES.Rows(j)("IMPORTE")))
                        cmm.Parameters.AddWithValue("@REGISTRO_INTERNO", REGISTRO_INTERNO)
                        cmm.ExecuteNonQuery()
                     End Using
                  Next
               End Using
            Next
            'LOS NEGATIVOS SON MOVIMIENTOS QUE SE CANCELAN CONTRA CTA TESORERIA
            'SE DESHACEN
            Using cmm As New SqlClient.SqlCommand("
                  INSERT INTO ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS 
                  (
                  REGISTRO_CUIT, 
                  NUMERO_LOCAL, 
                  REGISTRO, 
                  NOMBRE, 
                  BANCO, 
                  NUMERO_CHEQUE, 
                  FECHA_EMISION, 
                  FECHA_COBRO, 
                  IMPORTE, 
                  RENGLON_IMPUTACION, 
                  HABILITADO_PARA_PAGO,
                  NUMERO_LOCAL_CHEQUE,
                  REGISTRO_INTERNO_CHEQUE
                  )
                  SELECT 
                  REGISTRO_CUIT, 
                  NUMERO_LOCAL, 
                  REGISTRO, 
                  NOMBRE, 
                  BANCO, 
                  NUMERO_CHEQUE, 
                  FECHA_EMISION, 
                  FECHA_COBRO, 
                  -IMPORTE, 
                  RENGLON_IMPUTACION, 
                  HABILITADO_PARA_PAGO,
                  (SELECT TOP 1 NUMERO_LOCAL FROM ASIENTOS_TESORERIA_CHEQUES_TERCEROS AS CH_INGRESADOS WHERE CH_INGRESADOS.REGISTRO_CUIT = ASIENTOS_TESORERIA_CHEQUES_TERCEROS.REGISTRO_CUIT AND CH_INGRESADOS.NOMBRE = ASIENTOS_TESORERIA_CHEQUES_TERCEROS.NOMBRE AND CH_INGRESADOS.BANCO = ASIENTOS_TESORERIA_CHEQUES_TERCEROS.BANCO AND CH_INGRESADOS.NUMERO_CHEQUE = ASIENTOS_TESORERIA_CHEQUES_TERCEROS.NUMERO_CHEQUE AND CH_INGRESADOS.IMPORTE = -ASIENTOS_TESORERIA_CHEQUES_TERCEROS.IMPORTE) AS NUMERO_LOCAL_CHEQUE,
                  (SELECT TOP 1 REGISTRO_INTERNO FROM ASIENTOS_TESORERIA_CHEQUES_TERCEROS AS CH_INGRESADOS WHERE CH_INGRESADOS.REGISTRO_CUIT = ASIENTOS_TESORERIA_CHEQUES_TERCEROS.REGISTRO_CUIT AND CH_INGRESADOS.NOMBRE = ASIENTOS_TESORERIA_CHEQUES_TERCEROS.NOMBRE AND CH_INGRESADOS.BANCO = ASIENTOS_TESORERIA_CHEQUES_TERCEROS.BANCO AND CH_INGRESADOS.NUMERO_CHEQUE = ASIENTOS_TESORERIA_CHEQUES_TERCEROS.NUMERO_CHEQUE AND CH_INGRESADOS.IMPORTE = -ASIENTOS_TESORERIA_CHEQUES_TERCEROS.IMPORTE) AS REGISTRO_INTERNO_CHEQUE
                  FROM ASIENTOS_TESORERIA_CHEQUES_TERCEROS
                  WHERE 
                  IMPORTE < 0 AND NOT REGISTRO_INTERNO IS NULL", trs.Connection, trs)
               ' Runs only after every CUIT has been numbered, because it selects negative rows by
               ' a non-null REGISTRO_INTERNO. Each copied row stores a positive IMPORTE.
               ' NUMERO_LOCAL_CHEQUE and REGISTRO_INTERNO_CHEQUE come from the first matching
               ' positive row found by the TOP 1 subqueries.
               cmm.ExecuteNonQuery()
            End Using
            Using cmm As New SqlClient.SqlCommand("
                  DELETE FROM ASIENTOS_TESORERIA_CHEQUES_TERCEROS
                  WHERE 
                  IMPORTE < 0 AND NOT REGISTRO_INTERNO IS NULL", trs.Connection, trs)
               ' Uses the same WHERE as the insert above, so it removes exactly the rows just
               ' copied. It must run after the insert.
               cmm.ExecuteNonQuery()
            End Using
            Using cmm As New SqlClient.SqlCommand("
                  SELECT COUNT(*) FROM ASIENTOS_TESORERIA_CHEQUES_TERCEROS
                  WHERE 
                  REGISTRO_INTERNO IS NULL", trs.Connection, trs)
               ' Zero-amount rows, and negative rows with no positive counterpart, are never
               ' numbered. Those are the rows this count finds.
               Dim fila_NULL As Integer = CInt(cmm.ExecuteScalar)
               If fila_NULL > 0 Then
                  oMessageBox.MostrarError("Hay cheques de terceros con REGISTRO_INTERNO IS NULL (TRUE)", "ACTUALIZACION", "", Nothing)
               End If
            End Using
            ' The index is created only when the existence check returns Nothing, so it is never
            ' created twice.
            If oSQLServerManagement.OBJECT_ID(trs, "IX_ASIENTOS_TESORERIA_CHEQUES_TERCEROS") Is Nothing Then
               Using cmm As New SqlClient.SqlCommand("CREATE NONCLUSTERED INDEX IX_ASIENTOS_TESORERIA_CHEQUES_TERCEROS ON ASIENTOS_TESORERIA_CHEQUES_TERCEROS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO_INTERNO)", trs.Connection, trs)
                  cmm.ExecuteNonQuery()
               End Using
            End If
         End Using
         oGT_TABLAS.UPDATE(trs, "ASIENTOS_TESORERIA_CHEQUES_TERCEROS", numero_version, fecha_version)
      End If
   End Sub

   Private Shared Sub ASIENTOS_TESORERIA_IMPUTACIONES(trs As SqlClient.SqlTransaction)
      If oGT_TABLAS.SELECT_VERSION(trs, "ASIENTOS_TESORERIA_IMPUTACIONES") < numero_version Then

         ' Makes room for the longer descriptions built below, which append " EN CARTERA" to an
         ' existing description.
         Using cmm As New SqlClient.SqlCommand("ALTER TABLE TABLA_MEDIOS_PAGO ALTER COLUMN DESCRIPCION NVARCHAR(80)", trs.Connection, trs)
            cmm.ExecuteNonQuery()
         End Using
         Dim dt_CUITS As New DataTable
         ' GROUP BY yields one row per distinct CUIT that has payment methods.
         Using da As New SqlClient.SqlDataAdapter("SELECT REGISTRO_CUIT FROM TABLA_MEDIOS_PAGO GROUP BY REGISTRO_CUIT", trs.Connection)
            da.SelectCommand.Transaction = trs
            da.Fill(dt_CUITS)
         End Using
         For i As Integer = 0 To dt_CUITS.Rows.Count - 1
            Dim drCuit As DataRow = dt_CUITS.Rows(i)
            REGISTRO_CUIT = CInt(dt_CUITS.Rows(i)("REGISTRO_CUIT"))
            Dim CODIGO_TIPO_MEDIO_PAGO_INGRESO_CHEQUE As Short
            Dim DESCRIPCION_IMPUTACION_INGRESO_CHEQUE As String
            Dim CODIGO_CUENTA_TESORERIA As Short
            ' Selects only this CUIT's own-cheque payment methods, ordered by CODIGO. Each one
            ' produces its own "EN CARTERA" method in the loop body.
            Using cmm As New SqlClient.SqlCommand("SELECT CODIGO, DESCRIPCION, CODIGO_CUENTA_TESORERIA FROM TABLA_MEDIOS_PAGO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND TIPO_MEDIO_PAGO = " & TiposMedioPagoENUM.CHEQUES_PROPIOS & " ORDER BY CODIGO", trs.Connection, trs)
               cmm.Parameters.AddWithValue("@REGISTRO_CUIT", drCuit("REGISTRO_CUIT"))
               Dim dr As SqlClient.SqlDataReader = cmm.ExecuteReader
               While dr.Read
                  CODIGO_TIPO_MEDIO_PAGO_INGRESO_CHEQUE = CShort(dr("CODIGO"))
                  DESCRIPCION_IMPUTACION_INGRESO_CHEQUE = dr("DESCRIPCION").ToString
                  CODIGO_CUENTA_TESORERIA = CShort(dr("CODIGO_CUENTA_TESORERIA"))
                  ' The search for a free code starts just above the original. For example, from
                  ' code 5 with 6 and 7 taken, the loop stops at 8.
                  Dim CODIGO_TIPO_MEDIO_PAGO_EGRESO_CHEQUE As Short = CShort(CODIGO_TIPO_MEDIO_PAGO_INGRESO_CHEQUE + 1)
                  Do
                     ' A code counts as free when no TABLA_MEDIOS_PAGO row of this CUIT uses it.
                     Using cmmind As New SqlClient.SqlCommand("SELECT COUNT(*) FROM TABLA_MEDIOS_PAGO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", trs.Connection, trs)
                        cmmind.Parameters.AddWithValue("@REGISTRO_CUIT", drCuit("REGISTRO_CUIT"))
                        cmmind.Parameters.AddWithValue("@CODIGO", CODIGO_TIPO_MEDIO_PAGO_EGRESO_CHEQUE)
                        If CInt(cmmind.ExecuteScalar) = 0 Then
                           'HAY RAZON SOCIAL QUE CODIGO ES +1 OTRAS NO
                           Exit Do
                        End If
                     End Using
                     CODIGO_TIPO_MEDIO_PAGO_EGRESO_CHEQUE = CShort(CODIGO_TIPO_MEDIO_PAGO_EGRESO_CHEQUE + 1)
                  Loop
                  'INSERTO ANTES DE CAMBIAR EL TIPO (29) EN CARTERA DE ASIENTOS_TESORERIA_IMPUTACIONES
                  oTABLA_MEDIOS_PAGO.INSERT(trs, CODIGO_TIPO_MEDIO_PAGO_EGRESO_CHEQUE, DESCRIPCION_IMPUTACION_INGRESO_CHEQUE & " EN CARTERA", TiposMedioPagoENUM.CHEQUES_PROPIOS_EN_CARTERA, False, True, CODIGO_CUENTA_TESORERIA, TiposMonedaENUM.PESOS, "", True)
                  ' Only credit-side imputations (IMPORTE_HABER > 0) of this CUIT are moved from
                  ' the original cheque code to the new code with type 29. Debit-side rows keep
                  ' the original code. This runs after the new method is inserted, as the existing
                  ' comment requires.
                  Using cmmUPDATE As New SqlClient.SqlCommand("UPDATE ASIENTOS_TESORERIA_IMPUTACIONES SET CODIGO_MEDIO_PAGO = @CODIGO_MEDIO_PAGO_EGRESO_CHEQUE, TIPO_MEDIO_PAGO = 29 WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO_MEDIO_PAGO = @CODIGO_MEDIO_PAGO_INGRESO_CHEQUE AND IMPORTE_HABER > 0", trs.Connection, trs)
                     cmmUPDATE.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                     cmmUPDATE.Parameters.AddWithValue("@CODIGO_MEDIO_PAGO_INGRESO_CHEQUE", CODIGO_TIPO_MEDIO_PAGO_INGRESO_CHEQUE)
                     cmmUPDATE.Parameters.AddWithValue("@CODIGO_MEDIO_PAGO_EGRESO_CHEQUE", CODIGO_TIPO_MEDIO_PAGO_EGRESO_CHEQUE)
                     cmmUPDATE.ExecuteNonQuery()
                  End Using
                  ' The rows read here are TABLA_CAJAS cash boxes of the CUIT. Each box's NUMERO
                  ' is linked to the new payment method.
                  Using da_MEDIOS_PAGO As New SqlClient.SqlDataAdapter("SELECT * FROM TABLA_CAJAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT", trs.Connection)
                     da_MEDIOS_PAGO.SelectCommand.Transaction = trs
                     da_MEDIOS_PAGO.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                     Dim dt_MEDIOS_PAGO As New DataTable
                     da_MEDIOS_PAGO.Fill(dt_MEDIOS_PAGO)
                     For k As Integer = 0 To dt_MEDIOS_PAGO.Rows.Count - 1
                        Dim dr_1_TARJETAS_MEDIO_PAGO As DataRow = dt_MEDIOS_PAGO.Rows(k)
                        oTABLA_CAJAS_MEDIOS_PAGO.INSERT(trs, CShort(dr_1_TARJETAS_MEDIO_PAGO("NUMERO")), CODIGO_TIPO_MEDIO_PAGO_EGRESO_CHEQUE)
                     Next
                  End Using
               End While
               dr.Close()
            End Using
         Next
         ' Runs after all CUITs and resets PAGOS on every own-cheque method. The new "EN CARTERA"
         ' methods have a different type and are not touched.
         Using cmmMP_PAGOS As New SqlClient.SqlCommand("UPDATE TABLA_MEDIOS_PAGO SET PAGOS = 0 WHERE TIPO_MEDIO_PAGO = " & TiposMedioPagoENUM.CHEQUES_PROPIOS, trs.Connection, trs)
            cmmMP_PAGOS.ExecuteNonQuery()
         End Using
         ' The table version is raised only after every CUIT has been processed, so this
         ' conversion is not repeated on a later run.
         oGT_TABLAS.UPDATE(trs, "ASIENTOS_TESORERIA_IMPUTACIONES", numero_version, fecha_version)
      End If
   End Sub


End Class
