' Brings the database schema and data up to version 1089, mainly by moving the sales-tax formula
' columns into new tables, linking each tax to the points of sale, and adding regime, reason and
' jurisdiction fields to several tax tables. ActualizaVersionBase1089 runs the private steps in a
' fixed order, all inside one transaction supplied by the caller, and then stamps the global
' version and writes the history row. Every step first reads the version stored for its own table.
' It applies its ALTER and UPDATE commands only when that version is below numero_version, and
' then records numero_version for that table, so steps that were already applied are skipped.
Imports Fenix_Datos_GT

Module VERSION0152
  ''' <summary>
  ''' These are module-level rather than local, so every private step compares against, and stamps,
  ''' the same version number and date.
  ''' </summary>
  Dim numero_version As Integer = 1089
  Dim fecha_version As DateTime = #3/10/2019#
  Dim comentarios As String = "Nueva tabla de alícuotas para cálculo de percepcones y retenciones de IIBB Misiones."

  ''' <summary>
  ''' Every step receives the same transaction, so nothing is committed here and the caller decides
  ''' whether the whole upgrade commits or rolls back. Any exception in a step skips the version
  ''' stamp below.
  ''' </summary>
  Public Sub ActualizaVersionBase1089(trs As SqlClient.SqlTransaction)
    'Tabla de alícuotas de IIBB Misiones
    TABLA_IMPUESTOS_VENTAS(trs)
    TABLA_PUNTOS_VENTA(trs)
    TABLA_PUNTOS_VENTA_IMPUESTOS(trs)
    VENTAS_FACTURAS_IMPUESTOS(trs)
    BORRADOR_VENTAS_FACTURAS_IMPUESTOS(trs)
    ENVIANDO_FE_IMPUESTOS(trs)
    ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB(trs)
    VENTAS_REMITOS(trs)
    SEGURIDAD_MODULOS(trs)

    'Una vez realizado todos los cambios a la base de datos tengo que asignar el número de versión
    oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
    ' Records the application build that applied the upgrade, together with the version number,
    ' date and comment.
    oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)
  End Sub

  Private Sub TABLA_PUNTOS_VENTA(trs As SqlClient.SqlTransaction)
    If oGT_TABLAS.SELECT_VERSION(trs, "TABLA_PUNTOS_VENTA") < numero_version Then

      ' The column is added in its own command before the UPDATE. SQL Server compiles a batch as a
      ' whole, so a batch cannot refer to a column that an earlier statement in the same batch
      ' adds.
      Using cm As New SqlClient.SqlCommand("ALTER TABLE TABLA_PUNTOS_VENTA ADD NUMERO_RETENCION_AFIP INT", trs.Connection, trs)
        cm.ExecuteNonQuery()
      End Using

      ' Seeds each point of sale with the highest certificate number among Ganancias retentions of
      ' the same CUIT whose treasury entry has COMPROBANTE_NUMERO1 equal to the point's NUMERO.
      ' Example: certificates 10 and 12 for point 3 give 12. A point with no matching retention
      ' gets NULL from MAX, which ISNULL turns into 0.
      Using cm As New SqlClient.SqlCommand("UPDATE 
            TABLA_PUNTOS_VENTA 
            SET NUMERO_RETENCION_AFIP = 
            ISNULL((SELECT MAX(NUMERO_CERTIFICADO) 
            FROM ASIENTOS_TESORERIA_RETENCION_PRACTICADA_GANANCIAS 
            INNER JOIN ASIENTOS_TESORERIA ON 
            ASIENTOS_TESORERIA.REGISTRO_CUIT = ASIENTOS_TESORERIA_RETENCION_PRACTICADA_GANANCIAS.REGISTRO_CUIT AND 
            ASIENTOS_TESORERIA.NUMERO_LOCAL = ASIENTOS_TESORERIA_RETENCION_PRACTICADA_GANANCIAS.NUMERO_LOCAL AND 
            ASIENTOS_TESORERIA.REGISTRO = ASIENTOS_TESORERIA_RETENCION_PRACTICADA_GANANCIAS.REGISTRO 
            WHERE 
            ASIENTOS_TESORERIA_RETENCION_PRACTICADA_GANANCIAS.REGISTRO_CUIT = TABLA_PUNTOS_VENTA.REGISTRO_CUIT AND 
            ASIENTOS_TESORERIA.COMPROBANTE_NUMERO1 = TABLA_PUNTOS_VENTA.NUMERO), 0)", trs.Connection, trs)
        cm.ExecuteNonQuery()
      End Using

      ' Stamps the table only after both commands succeeded, so a failure above never marks the
      ' step as done.
      oGT_TABLAS.UPDATE(trs, "TABLA_PUNTOS_VENTA", numero_version, fecha_version)
    End If
  End Sub

  Private Sub VENTAS_REMITOS(trs As SqlClient.SqlTransaction)
    ' The gate uses the VENTAS_REMITOS registry entry, although the new columns go into
    ' VENTAS_REMITOS_ITEMS.
    If oGT_TABLAS.SELECT_VERSION(trs, "VENTAS_REMITOS") < numero_version Then

      Using cm As New SqlClient.SqlCommand("ALTER TABLE VENTAS_REMITOS_ITEMS ADD PRECIO_NETO_COMPRA MONEY", trs.Connection, trs)
        cm.ExecuteNonQuery()
      End Using

      Using cm As New SqlClient.SqlCommand("ALTER TABLE VENTAS_REMITOS_ITEMS ADD FECHA_PRECIO_COMPRA DATETIME", trs.Connection, trs)
        cm.ExecuteNonQuery()
      End Using

      ' Back-fills each delivery-note item with a unit cost taken from the most recent purchase
      ' invoice item with the same CUIT and code, dated on or before the note's date. Rows with
      ' COEFICIENTE_UNIDAD_MEDIDA = 0 are excluded, so the division cannot fail. For example, a
      ' price of 120 with coefficient 12 gives 10. An item with no qualifying purchase keeps NULL.
      Using cm As New SqlClient.SqlCommand("UPDATE 
             VRI 
             SET PRECIO_NETO_COMPRA = 
             (
               SELECT TOP 1 PRECIO / COEFICIENTE_UNIDAD_MEDIDA
               FROM COMPRAS_FACTURAS_ITEMS
               INNER JOIN 
               COMPRAS_FACTURAS ON COMPRAS_FACTURAS.REGISTRO_CUIT = COMPRAS_FACTURAS_ITEMS.REGISTRO_CUIT AND 
               COMPRAS_FACTURAS.REGISTRO = COMPRAS_FACTURAS_ITEMS.REGISTRO
               WHERE 
               COMPRAS_FACTURAS_ITEMS.REGISTRO_CUIT = VRI.REGISTRO_CUIT AND 
               COMPRAS_FACTURAS_ITEMS.CODIGO = VRI.CODIGO AND
               COMPRAS_FACTURAS.FECHA <= VR.FECHA AND
               COEFICIENTE_UNIDAD_MEDIDA <> 0
               ORDER BY COMPRAS_FACTURAS.FECHA DESC
             )
            FROM VENTAS_REMITOS_ITEMS VRI
            INNER JOIN 
            VENTAS_REMITOS VR ON 
            VR.REGISTRO_CUIT = VRI.REGISTRO_CUIT AND 
            VR.NUMERO_LOCAL = VRI.NUMERO_LOCAL AND 
            VR.REGISTRO = VRI.REGISTRO", trs.Connection, trs)
        cm.ExecuteNonQuery()
      End Using

      ' Uses the same filter and ordering as the price update, so it takes the date of the most
      ' recent qualifying purchase. An item with no match keeps NULL.
      Using cm As New SqlClient.SqlCommand("UPDATE 
             VRI 
             SET FECHA_PRECIO_COMPRA = 
             (
               SELECT TOP 1 COMPRAS_FACTURAS.FECHA 
               FROM COMPRAS_FACTURAS_ITEMS
               INNER JOIN 
               COMPRAS_FACTURAS ON COMPRAS_FACTURAS.REGISTRO_CUIT = COMPRAS_FACTURAS_ITEMS.REGISTRO_CUIT AND 
               COMPRAS_FACTURAS.REGISTRO = COMPRAS_FACTURAS_ITEMS.REGISTRO
               WHERE 
               COMPRAS_FACTURAS_ITEMS.REGISTRO_CUIT = VRI.REGISTRO_CUIT AND 
               COMPRAS_FACTURAS_ITEMS.CODIGO = VRI.CODIGO AND
               COMPRAS_FACTURAS.FECHA <= VR.FECHA AND 
               COEFICIENTE_UNIDAD_MEDIDA <> 0
               ORDER BY COMPRAS_FACTURAS.FECHA DESC
             )
            FROM VENTAS_REMITOS_ITEMS VRI
            INNER JOIN 
            VENTAS_REMITOS VR ON 
            VR.REGISTRO_CUIT = VRI.REGISTRO_CUIT AND 
            VR.NUMERO_LOCAL = VRI.NUMERO_LOCAL AND 
            VR.REGISTRO = VRI.REGISTRO", trs.Connection, trs)
        cm.ExecuteNonQuery()
      End Using

      oGT_TABLAS.UPDATE(trs, "VENTAS_REMITOS", numero_version, fecha_version)
    End If
  End Sub

  Private Sub TABLA_IMPUESTOS_VENTAS(trs As SqlClient.SqlTransaction)
    If oGT_TABLAS.SELECT_VERSION(trs, "TABLA_IMPUESTOS_VENTAS") < numero_version Then
      ' The three new tables are created first because the INSERT ... SELECT steps below copy data
      ' into them before the old columns and tables are dropped.
      oTABLA_IMPUESTOS_VENTAS_OTROS.CREATE(trs)
      oTABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IVA.CREATE(trs)
      oTABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IIBB.CREATE(trs)

      Using cm As New SqlClient.SqlCommand("INSERT 
                                      INTO TABLA_IMPUESTOS_VENTAS_OTROS 
                                      (REGISTRO_CUIT, CODIGO, FORMULA_PORCIVA, FORMULA_BASE, FORMULA_ALICUOTA, FORMULA_IMPORTE, FORMULA_INCLUIR)
                                      SELECT REGISTRO_CUIT, CODIGO, FORMULA_PORCIVA, FORMULA_BASE, FORMULA_ALICUOTA, FORMULA_IMPORTE, FORMULA_INCLUIR 
                                      FROM TABLA_IMPUESTOS_VENTAS", trs.Connection, trs)
        cm.ExecuteNonQuery()
      End Using

      ' SELECT * relies on the old condition table having exactly REGISTRO_CUIT, CODIGO and
      ' TIPO_CONDICION_IVA, in that order. The IIBB copy below has the same requirement.
      Using cm As New SqlClient.SqlCommand("INSERT 
                                      INTO TABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IVA 
                                      (REGISTRO_CUIT, CODIGO, TIPO_CONDICION_IVA)
                                      SELECT * FROM TABLA_IMPUESTOS_VENTAS_CONDICION_IVA", trs.Connection, trs)
        cm.ExecuteNonQuery()
      End Using

      Using cm As New SqlClient.SqlCommand("INSERT 
                                      INTO TABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IIBB 
                                      (REGISTRO_CUIT, CODIGO, TIPO_CONDICION_IIBB)
                                      SELECT * FROM TABLA_IMPUESTOS_VENTAS_CONDICION_IIBB", trs.Connection, trs)
        cm.ExecuteNonQuery()

      End Using

      ' The formula columns are dropped only after their values were copied into
      ' TABLA_IMPUESTOS_VENTAS_OTROS. Running the drops first would lose those values.
      Using cm As New SqlClient.SqlCommand("ALTER TABLE TABLA_IMPUESTOS_VENTAS DROP COLUMN FORMULA_PORCIVA", trs.Connection, trs)
        cm.ExecuteNonQuery()
      End Using

      Using cm As New SqlClient.SqlCommand("ALTER TABLE TABLA_IMPUESTOS_VENTAS DROP COLUMN FORMULA_BASE", trs.Connection, trs)
        cm.ExecuteNonQuery()
      End Using

      Using cm As New SqlClient.SqlCommand("ALTER TABLE TABLA_IMPUESTOS_VENTAS DROP COLUMN FORMULA_ALICUOTA", trs.Connection, trs)
        cm.ExecuteNonQuery()
      End Using

      Using cm As New SqlClient.SqlCommand("ALTER TABLE TABLA_IMPUESTOS_VENTAS DROP COLUMN FORMULA_IMPORTE", trs.Connection, trs)
        cm.ExecuteNonQuery()
      End Using

      Using cm As New SqlClient.SqlCommand("ALTER TABLE TABLA_IMPUESTOS_VENTAS DROP COLUMN FORMULA_INCLUIR", trs.Connection, trs)
        cm.ExecuteNonQuery()
      End Using

      ' The old condition tables are dropped only after their rows were copied into the matching
      ' _OTROS tables.
      Using cm As New SqlClient.SqlCommand("DROP TABLE TABLA_IMPUESTOS_VENTAS_CONDICION_IVA", trs.Connection, trs)
        cm.ExecuteNonQuery()
      End Using

      Using cm As New SqlClient.SqlCommand("DROP TABLE TABLA_IMPUESTOS_VENTAS_CONDICION_IIBB", trs.Connection, trs)
        cm.ExecuteNonQuery()
      End Using

      ' TIPO is added with no default, so existing rows hold NULL in it.
      Using cm As New SqlClient.SqlCommand("ALTER TABLE TABLA_IMPUESTOS_VENTAS ADD TIPO TINYINT", trs.Connection, trs)
        cm.ExecuteScalar()
      End Using

      oGT_TABLAS.UPDATE(trs, "TABLA_IMPUESTOS_VENTAS", numero_version, fecha_version)
      ' The new tables get an INSERT in the version registry because they have no entry yet, while
      ' the existing table gets an UPDATE.
      oGT_TABLAS.INSERT(trs, "TABLA_IMPUESTOS_VENTAS_OTROS", numero_version, fecha_version)
      oGT_TABLAS.INSERT(trs, "TABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IVA", numero_version, fecha_version)
      oGT_TABLAS.INSERT(trs, "TABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IIBB", numero_version, fecha_version)
      oGT_TABLAS.UPDATE(trs, "TABLA_IMPUESTOS_VENTAS", numero_version, fecha_version)
    End If
  End Sub

  Private Sub TABLA_PUNTOS_VENTA_IMPUESTOS(trs As SqlClient.SqlTransaction)
    If oGT_TABLAS.SELECT_VERSION(trs, "TABLA_PUNTOS_VENTA_IMPUESTOS") < numero_version Then
      oTABLA_PUNTOS_VENTA_IMPUESTOS.CREATE(trs)
      ' Builds one link row for each pair of tax code and point of sale that share a CUIT.
      ' Example: two tax rows and three points of sale for the same CUIT give six inserts.
      Using da As New SqlClient.SqlDataAdapter("SELECT * FROM TABLA_IMPUESTOS_VENTAS", trs.Connection)
        ' A command on a connection with an open local transaction must carry that transaction, or
        ' ADO.NET throws. This is why each adapter's SelectCommand gets trs assigned.
        da.SelectCommand.Transaction = trs
        Dim dt As New DataTable
        da.Fill(dt)
        For Each dr As DataRow In dt.Rows
          ' mDB.REGISTRO_CUIT is shared state. It is overwritten for each tax row and still holds
          ' the last row's CUIT after the loop. CInt ensures that only a number is concatenated
          ' into the query below.
          mDB.REGISTRO_CUIT = CInt(dr("REGISTRO_CUIT"))
          Using da1 As New SqlClient.SqlDataAdapter("SELECT * FROM TABLA_PUNTOS_VENTA WHERE REGISTRO_CUIT = " & CStr(mDB.REGISTRO_CUIT), trs.Connection)
            da1.SelectCommand.Transaction = trs
            Dim dt1 As New DataTable
            da1.Fill(dt1)
            For Each dr1 As DataRow In dt1.Rows
              ' Every link is inserted with the same fixed strings "00/0000" and "99/9999" as its
              ' bounds.
              oTABLA_PUNTOS_VENTA_IMPUESTOS.INSERT(trs,
                                                   CInt(dr1("NUMERO")),
                                                   CShort(dr("CODIGO")),
                                                   "00/0000",
                                                   "99/9999")
            Next
          End Using
        Next
      End Using
      ' Uses INSERT rather than UPDATE because the table was just created and has no registry
      ' entry yet.
      oGT_TABLAS.INSERT(trs, "TABLA_PUNTOS_VENTA_IMPUESTOS", numero_version, fecha_version)
    End If
  End Sub

  Private Sub VENTAS_FACTURAS_IMPUESTOS(trs As SqlClient.SqlTransaction)
    If oGT_TABLAS.SELECT_VERSION(trs, "VENTAS_FACTURAS_IMPUESTOS") < numero_version Then
      ' Adds the regime and reason columns and then fills existing rows with '' and 0, so rows
      ' written before this version hold non-null values. Each ALTER and its UPDATE are separate
      ' commands so that the UPDATE can refer to the new column.
      ' BORRADOR_VENTAS_FACTURAS_IMPUESTOS and ENVIANDO_FE_IMPUESTOS get the identical change
      ' below.
      Using cm As New SqlClient.SqlCommand("ALTER TABLE VENTAS_FACTURAS_IMPUESTOS ADD CODIGO_REGIMEN NVARCHAR(10)", trs.Connection, trs)
        cm.ExecuteScalar()
      End Using

      Using cm As New SqlClient.SqlCommand("UPDATE VENTAS_FACTURAS_IMPUESTOS SET CODIGO_REGIMEN = ''", trs.Connection, trs)
        cm.ExecuteScalar()
      End Using

      Using cm As New SqlClient.SqlCommand("ALTER TABLE VENTAS_FACTURAS_IMPUESTOS ADD CODIGO_MOTIVO SMALLINT", trs.Connection, trs)
        cm.ExecuteScalar()
      End Using

      Using cm As New SqlClient.SqlCommand("UPDATE VENTAS_FACTURAS_IMPUESTOS SET CODIGO_MOTIVO = 0", trs.Connection, trs)
        cm.ExecuteScalar()
      End Using
      oGT_TABLAS.UPDATE(trs, "VENTAS_FACTURAS_IMPUESTOS", numero_version, fecha_version)
    End If
  End Sub

  Private Sub BORRADOR_VENTAS_FACTURAS_IMPUESTOS(trs As SqlClient.SqlTransaction)
    If oGT_TABLAS.SELECT_VERSION(trs, "BORRADOR_VENTAS_FACTURAS_IMPUESTOS") < numero_version Then
      Using cm As New SqlClient.SqlCommand("ALTER TABLE BORRADOR_VENTAS_FACTURAS_IMPUESTOS ADD CODIGO_REGIMEN NVARCHAR(10)", trs.Connection, trs)
        cm.ExecuteScalar()
      End Using

      Using cm As New SqlClient.SqlCommand("UPDATE BORRADOR_VENTAS_FACTURAS_IMPUESTOS SET CODIGO_REGIMEN = ''", trs.Connection, trs)
        cm.ExecuteScalar()
      End Using

      Using cm As New SqlClient.SqlCommand("ALTER TABLE BORRADOR_VENTAS_FACTURAS_IMPUESTOS ADD CODIGO_MOTIVO SMALLINT", trs.Connection, trs)
        cm.ExecuteScalar()
      End Using

      Using cm As New SqlClient.SqlCommand("UPDATE BORRADOR_VENTAS_FACTURAS_IMPUESTOS SET CODIGO_MOTIVO = 0", trs.Connection, trs)
        cm.ExecuteScalar()
      End Using
      oGT_TABLAS.UPDATE(trs, "BORRADOR_VENTAS_FACTURAS_IMPUESTOS", numero_version, fecha_version)
    End If
  End Sub

  Private Sub RECHAZADO_FE(trs As SqlClient.SqlTransaction)
    If oGT_TABLAS.SELECT_VERSION(trs, "RECHAZADOS_FE") < numero_version Then
      Using cm As New SqlClient.SqlCommand("ALTER TABLE RECHAZADOS_FE ADD NUMERO_LOCAL_FACTURA TINYINT", trs.Connection, trs)
        cm.ExecuteNonQuery()
      End Using

    End If
    oGT_TABLAS.UPDATE(trs, "RECHAZADOS_FE", numero_version, fecha_version)
  End Sub

  Private Sub ENVIANDO_FE_IMPUESTOS(trs As SqlClient.SqlTransaction)
    If oGT_TABLAS.SELECT_VERSION(trs, "ENVIANDO_FE_IMPUESTOS") < numero_version Then
      Using cm As New SqlClient.SqlCommand("ALTER TABLE ENVIANDO_FE_IMPUESTOS ADD CODIGO_REGIMEN NVARCHAR(10)", trs.Connection, trs)
        cm.ExecuteScalar()
      End Using

      Using cm As New SqlClient.SqlCommand("UPDATE ENVIANDO_FE_IMPUESTOS SET CODIGO_REGIMEN = ''", trs.Connection, trs)
        cm.ExecuteScalar()
      End Using

      Using cm As New SqlClient.SqlCommand("ALTER TABLE ENVIANDO_FE_IMPUESTOS ADD CODIGO_MOTIVO SMALLINT", trs.Connection, trs)
        cm.ExecuteScalar()
      End Using

      Using cm As New SqlClient.SqlCommand("UPDATE ENVIANDO_FE_IMPUESTOS SET CODIGO_MOTIVO = 0", trs.Connection, trs)
        cm.ExecuteScalar()
      End Using
      oGT_TABLAS.UPDATE(trs, "ENVIANDO_FE_IMPUESTOS", numero_version, fecha_version)
    End If
  End Sub

  Private Sub ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB(trs As SqlClient.SqlTransaction)
    If oGT_TABLAS.SELECT_VERSION(trs, "ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB") < numero_version Then

      Using cm As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB ADD CODIGO_JURISDICCION SMALLINT", trs.Connection, trs)
        cm.ExecuteScalar()
      End Using

      ' Every retention row that already exists is assigned jurisdiction code 914.
      Using cm As New SqlClient.SqlCommand("UPDATE ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB SET CODIGO_JURISDICCION = 914", trs.Connection, trs)
        cm.ExecuteScalar()
      End Using

      Using cm As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB ADD CODIGO_REGIMEN NVARCHAR(10)", trs.Connection, trs)
        cm.ExecuteScalar()
      End Using

      ' Existing rows get '' for the regime and 0 for the reason, the same values used for the
      ' sales-tax tables.
      Using cm As New SqlClient.SqlCommand("UPDATE ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB SET CODIGO_REGIMEN = ''", trs.Connection, trs)
        cm.ExecuteScalar()
      End Using

      Using cm As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB ADD CODIGO_MOTIVO SMALLINT", trs.Connection, trs)
        cm.ExecuteScalar()
      End Using

      Using cm As New SqlClient.SqlCommand("UPDATE ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB SET CODIGO_MOTIVO = 0", trs.Connection, trs)
        cm.ExecuteScalar()
      End Using

      oGT_TABLAS.UPDATE(trs, "ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB", numero_version, fecha_version)
    End If
  End Sub

  Private Sub SEGURIDAD_MODULOS(trs As SqlClient.SqlTransaction)
    If oGT_TABLAS.SELECT_VERSION(trs, "SEGURIDAD_MODULOS") < numero_version Then
      ' Registers two entries under GESTION and LISTADOS, for the delivery-note listing at
      ' purchase values and for the Misiones IIBB agents statement, both with the same flag
      ' values.
      oSEGURIDAD_MODULOS.INSERT(trs, "GESTION", "LISTADOS", "LISTADO DE REMITOS INTERNOS POR ITEMS A VALORES DE COMPRA", True, False, False, False, True)
      oSEGURIDAD_MODULOS.INSERT(trs, "GESTION", "LISTADOS", "DDJJ - AGENTES INGRESOS BRUTOS MISIONES", True, False, False, False, True)
      oGT_TABLAS.UPDATE(trs, "SEGURIDAD_MODULOS", numero_version, fecha_version)
    End If
  End Sub
End Module
