' Upgrades the schema to version 1099. ACTUALIZAR1099 runs a fixed sequence of table steps inside
' the caller's SqlTransaction, then records the version number and a history row. Most steps read
' the table's stored version through oGT_TABLAS and apply their changes only when it is below
' 1099. They then stamp 1099, so a repeat run skips them. GT_TABLA has no such check and reshapes
' the key of GT_TABLAS itself. Every command is bound to trs.Connection and trs, so all changes
' share one transaction.
Imports Fenix_Datos_GT

Module VERSION01099

    ''' <summary>
    ''' Threshold for every guarded step: a table whose version in GT_TABLAS is already 1099 or
    ''' higher is left untouched, and each applied step writes this number back.
    ''' </summary>
    Private numero_version As Integer = 1099
    Private fecha_version As Date = #5/21/2019#
    Private comentarios As String = "Nueva tabla de motivos para la percepción RG 44/2018."

    ''' <summary>
    ''' The steps run in the order listed. Any exception propagates before UPDATE_VERSION, so a
    ''' failed run records no version here; undoing earlier steps is left to whoever owns trs.
    ''' </summary>
    Public Sub ACTUALIZAR1099(ByVal trs As SqlClient.SqlTransaction)

        ' GT_TABLA goes first so GT_TABLAS already has its rebuilt key before any later step reads
        ' or writes a row there.
        GT_TABLA(trs)
        TABLA_CONSTANTES(trs)
        SEGURIDAD_MODULOS(trs)
        TIPOS_MEDIO_PAGO(trs)
        ORDENES_PAGO(trs)
        ASIENTOS_TESORERIA(trs)
        ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB(trs)
        VENTAS_FACTURAS_IMPUESTOS(trs)
        GT_MODULOS_HABILITADOS(trs)

        ' ------------------------------------------------------
        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

    End Sub

    Private Sub TABLA_CONSTANTES(ByVal trs As SqlClient.SqlTransaction)

        If oGT_TABLAS.SELECT_VERSION(trs, "TABLA_CONSTANTES") < numero_version Then
            oTABLA_CONSTANTES.CREATE(trs)
            ' Unlike the other steps, this one calls INSERT rather than UPDATE on GT_TABLAS,
            ' registering the newly created table at version 1099.
            oGT_TABLAS.INSERT(trs, "TABLA_CONSTANTES", numero_version, fecha_version)
        End If

    End Sub

    ''' <summary>
    ''' Changes TABLA to NVARCHAR(128) NOT NULL. SQL Server refuses to alter a column used by a
    ''' primary key, so PK_GT_VERSIONES is dropped first and rebuilt on the same column afterwards.
    ''' A 44-character name such as ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB fits the new width.
    ''' With no version check, all three statements run on every call.
    ''' </summary>
    Private Sub GT_TABLA(ByVal trs As SqlClient.SqlTransaction)

        Using cmd As New SqlClient.SqlCommand("ALTER TABLE GT_TABLAS DROP CONSTRAINT PK_GT_VERSIONES", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlClient.SqlCommand("ALTER TABLE GT_TABLAS ALTER COLUMN TABLA NVARCHAR(128) NOT NULL", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlClient.SqlCommand("ALTER TABLE GT_TABLAS ADD CONSTRAINT PK_GT_VERSIONES PRIMARY KEY CLUSTERED (TABLA) ON [PRIMARY]", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

    End Sub

    Private Sub SEGURIDAD_MODULOS(ByVal trs As SqlClient.SqlTransaction)

        If oGT_TABLAS.SELECT_VERSION(trs, "SEGURIDAD_MODULOS") < numero_version Then
            ' Adds three permission entries, one under ARCHIVOS and two under LISTADOS. The two
            ' listings share one flag pattern that differs from the ARCHIVOS entry; what each flag
            ' means is decided by oSEGURIDAD_MODULOS.INSERT.
            oSEGURIDAD_MODULOS.INSERT(trs, "GESTION", "ARCHIVOS", "PERCEPCIONES MISIONES", True, True, True, True, False)

            oSEGURIDAD_MODULOS.INSERT(trs, "GESTION", "LISTADOS", "PRECIOS POR LISTA DE ITEM", True, False, False, False, True)
            oSEGURIDAD_MODULOS.INSERT(trs, "GESTION", "LISTADOS", "LISTADO DE VALES DE COMPRA", True, False, False, False, True)

            oGT_TABLAS.UPDATE(trs, "SEGURIDAD_MODULOS", numero_version, fecha_version)
        End If

    End Sub

    Private Sub TIPOS_MEDIO_PAGO(ByVal trs As SqlClient.SqlTransaction)

        If oGT_TABLAS.SELECT_VERSION(trs, "TIPOS_MEDIO_PAGO") < numero_version Then
            ' What INICIALIZA writes is defined in oTIPOS_MEDIO_PAGO; this step only gates it on
            ' the version and stamps 1099 afterwards.
            oTIPOS_MEDIO_PAGO.INICIALIZA(trs)
            oGT_TABLAS.UPDATE(trs, "TIPOS_MEDIO_PAGO", numero_version, fecha_version)
        End If

    End Sub

    Private Sub ORDENES_PAGO(ByVal trs As SqlClient.SqlTransaction)

        If oGT_TABLAS.SELECT_VERSION(trs, "ORDENES_PAGO") < numero_version Then

            ' FECHA_ANULADO is nullable with no default, so every existing payment order gets NULL
            ' in it.
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE ORDENES_PAGO ADD FECHA_ANULADO DATETIME", trs.Connection, trs)
                cmd.ExecuteScalar()
            End Using

            oGT_TABLAS.UPDATE(trs, "ORDENES_PAGO", numero_version, fecha_version)
        End If

    End Sub

    Private Sub ASIENTOS_TESORERIA(ByVal trs As SqlClient.SqlTransaction)

        If oGT_TABLAS.SELECT_VERSION(trs, "ASIENTOS_TESORERIA") < numero_version Then

            ' CREATE INDEX fails if an index with the same name exists, so the old one is dropped
            ' first; the existence check lets the step work whether or not it is there.
            If oSQLServerManagement.INDICES_EXISTE(trs, "ASIENTOS_TESORERIA", "IX_ASIENTOS_TESORERIA_NUMERO_LOCAL_MOVIMIENTO_REGISTRO_MOVIMIENTO") Then
                Using cmd As New SqlClient.SqlCommand("DROP INDEX ASIENTOS_TESORERIA.IX_ASIENTOS_TESORERIA_NUMERO_LOCAL_MOVIMIENTO_REGISTRO_MOVIMIENTO ", trs.Connection, trs)
                    cmd.ExecuteNonQuery()
                End Using
            End If

            ' The rebuilt index leads with REGISTRO_CUIT, so it serves lookups on that column
            ' alone or together with NUMERO_LOCAL_MOVIMIENTO and REGISTRO_MOVIMIENTO.
            Using cmd As New SqlClient.SqlCommand("CREATE NONCLUSTERED INDEX IX_ASIENTOS_TESORERIA_NUMERO_LOCAL_MOVIMIENTO_REGISTRO_MOVIMIENTO ON ASIENTOS_TESORERIA (REGISTRO_CUIT, NUMERO_LOCAL_MOVIMIENTO, REGISTRO_MOVIMIENTO) ON [PRIMARY]", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "ASIENTOS_TESORERIA", numero_version, fecha_version)
        End If

    End Sub

    Private Sub ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB(ByVal trs As SqlClient.SqlTransaction)

        If oGT_TABLAS.SELECT_VERSION(trs, "ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB") < numero_version Then

            Using cmd As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB DROP COLUMN CODIGO_MOTIVO", trs.Connection, trs)
                cmd.ExecuteScalar()
            End Using
            ' The column is added by its own command so the UPDATE below is compiled after the
            ' column exists; SQL Server rejects a reference to a column added earlier in the same
            ' batch.
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB ADD RENGLON_IMPUTACION SMALLINT", trs.Connection, trs)
                cmd.ExecuteScalar()
            End Using
            ' This is a correlated subquery on REGISTRO_CUIT, REGISTRO and NUMERO_LOCAL plus the
            ' Misiones withholding payment type. Rows with no matching imputation stay NULL. More
            ' than one matching imputation takes the lowest RENGLON.
            Using cmd As New SqlClient.SqlCommand("UPDATE ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB SET RENGLON_IMPUTACION = (SELECT MIN(RENGLON) FROM ASIENTOS_TESORERIA_IMPUTACIONES WHERE ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT = ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB.REGISTRO_CUIT AND ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO = ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB.REGISTRO AND ASIENTOS_TESORERIA_IMPUTACIONES.NUMERO_LOCAL = ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB.NUMERO_LOCAL AND ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = " & TiposMediosPago.RETENCION_IIBB_MISIONES & ")", trs.Connection, trs)
                ' TiposMediosPago.RETENCION_IIBB_MISIONES is concatenated into the SQL as its
                ' numeric value, so the filter holds a literal rather than a parameter.
                cmd.ExecuteScalar()
            End Using

            oGT_TABLAS.UPDATE(trs, "ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB", numero_version, fecha_version)
        End If

    End Sub

    Private Sub VENTAS_FACTURAS_IMPUESTOS(ByVal trs As SqlClient.SqlTransaction)

        If oGT_TABLAS.SELECT_VERSION(trs, "VENTAS_FACTURAS_IMPUESTOS") < numero_version Then

            ' TIPO_DETERMINACION is added without a default, so the next statement sets it to 0 on
            ' every existing row; rows inserted afterwards get NULL unless the insert supplies a
            ' value.
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE VENTAS_FACTURAS_IMPUESTOS ADD TIPO_DETERMINACION TINYINT", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlClient.SqlCommand("UPDATE VENTAS_FACTURAS_IMPUESTOS SET TIPO_DETERMINACION = 0", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE VENTAS_FACTURAS_IMPUESTOS ADD CODIGO_PERCEPCION_IIBB_MISIONES SMALLINT", trs.Connection, trs)
                cmd.ExecuteScalar()
            End Using

            oGT_TABLAS.UPDATE(trs, "VENTAS_FACTURAS_IMPUESTOS", numero_version, fecha_version)
        End If

    End Sub

    ''' <summary>
    ''' Applies the VENTAS_FACTURAS_IMPUESTOS changes to the draft table under its own version
    ''' entry, with the code column named CODIGO_PERCEPCION_MISIONES.
    ''' </summary>
    Private Sub BORRADOR_VENTAS_FACTURAS_IMPUESTOS(ByVal trs As SqlClient.SqlTransaction)

        If oGT_TABLAS.SELECT_VERSION(trs, "BORRADOR_VENTAS_FACTURAS_IMPUESTOS") < numero_version Then

            Using cmd As New SqlClient.SqlCommand("ALTER TABLE BORRADOR_VENTAS_FACTURAS_IMPUESTOS ADD TIPO_DETERMINACION TINYINT", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlClient.SqlCommand("UPDATE BORRADOR_VENTAS_FACTURAS_IMPUESTOS SET TIPO_DETERMINACION = 0", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE BORRADOR_VENTAS_FACTURAS_IMPUESTOS ADD CODIGO_PERCEPCION_MISIONES SMALLINT", trs.Connection, trs)
                cmd.ExecuteScalar()
            End Using

            oGT_TABLAS.UPDATE(trs, "BORRADOR_VENTAS_FACTURAS_IMPUESTOS", numero_version, fecha_version)
        End If

    End Sub

    Private Sub GT_MODULOS_HABILITADOS(ByVal trs As SqlClient.SqlTransaction)

        If oGT_TABLAS.SELECT_VERSION(trs, "GT_MODULOS_HABILITADOS") < numero_version Then
            ' SP_RENAME takes the column as table.column with object type COLUMN; the renamed
            ' columns keep their data.
            Using cmd As New SqlClient.SqlCommand("EXECUTE SP_RENAME 'GT_MODULOS_HABILITADOS.SUPERMERCADOS', 'TIQUEADORA', 'COLUMN'", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlClient.SqlCommand("EXECUTE SP_RENAME 'GT_MODULOS_HABILITADOS.COSTOS_PRODUCCION', 'COSTOS', 'COLUMN'", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE GT_MODULOS_HABILITADOS DROP COLUMN MI_ESTUDIO_CONTABLE", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE GT_MODULOS_HABILITADOS DROP COLUMN FACTURA_ELECTRONICA", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE GT_MODULOS_HABILITADOS DROP COLUMN IMPRESORA_FISCAL", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE GT_MODULOS_HABILITADOS ADD VENTAS BIT", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            ' VENTAS is added with no default, so existing rows would hold NULL; this sets it to 1
            ' on each of them.
            Using cmd As New SqlClient.SqlCommand("UPDATE GT_MODULOS_HABILITADOS SET VENTAS = 1", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "GT_MODULOS_HABILITADOS", numero_version, fecha_version)
        End If

    End Sub

End Module
