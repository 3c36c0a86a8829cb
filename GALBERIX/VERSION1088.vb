' Upgrades the database to version 1088 inside the caller's transaction. It reinitializes two
' lookup tables, creates the payment-method table for VAT retention and extends the VAT retention
' entries. Each block is gated by the version stored for its table and then records numero_version
' for that table. The global version and history row are written only after every block has run.
Imports Fenix_Datos_GT

Module VERSION1088
  Public Sub ActualizaVersionBase1088(trs As SqlClient.SqlTransaction)
    Dim numero_version As Integer = 1088
    Dim fecha_version As DateTime = #2/19/2019#
    Dim comentarios As String = "Nueva tabla de alícuotas para cálculo de percepcones y retenciones de IIBB Misiones."

    'Los cambios a la base de datos
    If oGT_TABLAS.SELECT_VERSION(trs, "TIPOS_MEDIOS_PAGO") < numero_version Then
      oTIPOS_MEDIO_PAGO.INICIALIZA(trs)
      oGT_TABLAS.UPDATE(trs, "TIPOS_MEDIOS_PAGO", numero_version, fecha_version)
    End If

    If oGT_TABLAS.SELECT_VERSION(trs, "TIPOS_REGIMEN_FACTURACION") < numero_version Then
      oTIPOS_REGIMEN_FACTURACION.INICIALIZA(trs)
      oGT_TABLAS.UPDATE(trs, "TIPOS_REGIMEN_FACTURACION", numero_version, fecha_version)
    End If

    ' The stamp here is an INSERT instead of an UPDATE because the table is new and has no
    ' registry entry yet.
    If oGT_TABLAS.SELECT_VERSION(trs, "TABLA_MEDIOS_PAGO_RETENCION_IVA") < numero_version Then
      oTABLA_MEDIOS_PAGO_RETENCION_IVA.CREATE(trs)
      oGT_TABLAS.INSERT(trs, "TABLA_MEDIOS_PAGO_RETENCION_IVA", numero_version, fecha_version)
    End If

    If oGT_TABLAS.SELECT_VERSION(trs, "ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA") < numero_version Then
      ' Each ALTER ADD runs as its own command before the UPDATE that fills it, so existing rows
      ' get 'RET FAC M RG1575' and 0 instead of NULL.
      Using cm As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA ADD DESCRIPCION_REGIMEN NVARCHAR(50)", trs.Connection, trs)
        cm.ExecuteScalar()
      End Using

      Using cm As New SqlClient.SqlCommand("UPDATE ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA SET DESCRIPCION_REGIMEN = 'RET FAC M RG1575'", trs.Connection, trs)
        cm.ExecuteScalar()
      End Using

      ' Every existing certificate number is set to 1 before the column's type is changed to INT
      ' further below.
      Using cm As New SqlClient.SqlCommand("UPDATE ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA SET NUMERO_CERTIFICADO = 1", trs.Connection, trs)
        cm.ExecuteScalar()
      End Using

      Using cm As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA ADD IMPORTE_NETO MONEY", trs.Connection, trs)
        cm.ExecuteScalar()
      End Using

      Using cm As New SqlClient.SqlCommand("UPDATE ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA SET IMPORTE_NETO = 0", trs.Connection, trs)
        cm.ExecuteScalar()
      End Using

      ' The type change runs last, after every value in the column has already been set to 1.
      Using cm As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA ALTER COLUMN NUMERO_CERTIFICADO INT", trs.Connection, trs)
        cm.ExecuteScalar()
      End Using

      oGT_TABLAS.UPDATE(trs, "ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA", numero_version, fecha_version)
    End If


    'Una vez realizado todos los cambios a la base de datos tengo que asignar el número de versión
    oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
    oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)
  End Sub
End Module
