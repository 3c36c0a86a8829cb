' Moves the database to version 1129 within one caller-owned transaction. It adds columns and
' counters to invoice, customer and sales-point tables, and creates two lookup tables. Every step
' reads its table's entry in the oGT_TABLAS registry and acts only while that entry is below 1129.
' It then writes 1129 there, with UPDATE for existing tables and INSERT for newly created ones.
' ACTUALIZAR runs the steps in a fixed order and stamps the global version and history row last.
Imports Fenix_Datos_GT

Public Class oVERSION1129

    Private Shared numero_version As Integer = 1129
    Private Shared fecha_version As Date = #3/7/2020#
    Private Shared comentarios As String = ""

    ''' <summary>
    ''' The global version is written only after every step returns. A failing step throws before
    ''' UPDATE_VERSION and leaves the whole transaction to the caller.
    ''' </summary>
    Public Shared Sub ACTUALIZAR(ByVal trs As SqlClient.SqlTransaction)

        TIPOS_COMPROBANTE(trs)
        TIPOS_FORMATO_FE(trs)

        TABLA_PUNTOS_VENTA(trs)
        TABLA_CLIENTES(trs)

        TIPOS_WEBSERVICE(trs)
        TIPOS_ESTADO_FACTURA_CREDITO(trs)

        TICKET_FECRED(trs)

        VENTAS_FACTURAS(trs)
        VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS(trs)

        ENVIANDO_FE(trs)
        ENVIANDO_FE_COMPROBANTES_ASOCIADOS(trs)

        BORRADOR_VENTAS_FACTURAS(trs)

        RECHAZADOS_FE_ERRORES(trs)

        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)

        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

    End Sub

    Private Shared Sub TIPOS_WEBSERVICE(ByVal trs As SqlClient.SqlTransaction)

        If oGT_TABLAS.SELECT_VERSION(trs, "TIPOS_WEBSERVICE") < numero_version Then

            ' The column is added before INICIALIZA runs, so the initialiser sees the new column
            ' in the same transaction.
            Using COMANDO_MODIFICAR As New SqlClient.SqlCommand("ALTER TABLE TIPOS_WEBSERVICE ADD URLWSFECRED NVARCHAR(255)", trs.Connection, trs)
                COMANDO_MODIFICAR.ExecuteNonQuery()
            End Using

            oTIPOS_WEBSERVICES.INICIALIZA(trs)

            oGT_TABLAS.UPDATE(trs, "TIPOS_WEBSERVICE", numero_version, fecha_version)

        End If

    End Sub

    Private Shared Sub TIPOS_ESTADO_FACTURA_CREDITO(ByVal trs As SqlClient.SqlTransaction)

        If oGT_TABLAS.SELECT_VERSION(trs, oTIPOS_ESTADO_FACTURA_CREDITO.TABLE_NAME) < numero_version Then

            ' The table is created here, so its registry row does not exist yet and INSERT is used
            ' instead of UPDATE.
            oTIPOS_ESTADO_FACTURA_CREDITO.CREATE(trs)
            oTIPOS_ESTADO_FACTURA_CREDITO.INICIALIZA(trs)

            oGT_TABLAS.INSERT(trs, oTIPOS_ESTADO_FACTURA_CREDITO.TABLE_NAME, numero_version, fecha_version)

        End If

    End Sub

    Private Shared Sub TIPOS_FORMATO_FE(ByVal trs As SqlClient.SqlTransaction)

        ' The registry key is the literal "TIPOS_FORMATO_FE", not a TABLE_NAME constant. The check
        ' and the INSERT below must keep the same text, or the table would be created again on the
        ' next run.
        If oGT_TABLAS.SELECT_VERSION(trs, "TIPOS_FORMATO_FE") < numero_version Then

            oTIPOS_FORMATO_IMPRESION_FE.CREATE(trs)
            oTIPOS_FORMATO_IMPRESION_FE.INICIALIZA(trs)

            oGT_TABLAS.INSERT(trs, "TIPOS_FORMATO_FE", numero_version, fecha_version)

        End If

    End Sub

    Private Shared Sub TIPOS_COMPROBANTE(ByVal trs As SqlClient.SqlTransaction)

        If oGT_TABLAS.SELECT_VERSION(trs, oTIPOS_COMPROBANTE.TABLE_NAME) < numero_version Then

            'TODOS ESTOS CAMPOS QUE HOY TIENEN NVARCHAR(50) COMO TAMAñO ME QUEDAN CHICOS Y HAY QUE AMPLIARLOS.

            Using COMANDO_MODIFICAR As New SqlClient.SqlCommand("ALTER TABLE TIPOS_COMPROBANTE ALTER COLUMN DESCRIPCION NVARCHAR(128)", trs.Connection, trs)
                COMANDO_MODIFICAR.ExecuteNonQuery()
            End Using

            ' Each ALTER is its own command. If a stored value is longer than a new width, SQL
            ' Server rejects the statement and the transaction fails.
            Using COMANDO_MODIFICAR As New SqlClient.SqlCommand("ALTER TABLE TIPOS_COMPROBANTE ALTER COLUMN LEYENDA NVARCHAR(128)", trs.Connection, trs)
                COMANDO_MODIFICAR.ExecuteNonQuery()
            End Using

            Using COMANDO_MODIFICAR As New SqlClient.SqlCommand("ALTER TABLE TIPOS_COMPROBANTE ALTER COLUMN DESCRIPCION_CORTA NVARCHAR(15)", trs.Connection, trs)
                COMANDO_MODIFICAR.ExecuteNonQuery()
            End Using

            ' DISCRIMINA_IVA is added with no default, so existing rows hold NULL until INICIALIZA
            ' writes to the table.
            Using COMANDO_MODIFICAR As New SqlClient.SqlCommand("ALTER TABLE TIPOS_COMPROBANTE ADD DISCRIMINA_IVA BIT", trs.Connection, trs)
                COMANDO_MODIFICAR.ExecuteNonQuery()
            End Using

            oTIPOS_COMPROBANTE.INICIALIZA(trs)

            oGT_TABLAS.UPDATE(trs, oTIPOS_COMPROBANTE.TABLE_NAME, numero_version, fecha_version)

        End If

    End Sub

    Private Shared Sub TABLA_PUNTOS_VENTA(ByVal trs As SqlClient.SqlTransaction)

        If oGT_TABLAS.SELECT_VERSION(trs, oTABLA_PUNTOS_VENTA.TABLE_NAME) < numero_version Then

            'DE UNA PARA TODOS LOS PUNTOS DE VENTA. AGREGAMOS UN CONTADOR POR TIPO DE COMPROBANTE.
            For codigo_tipo As Integer = 108 To 116

                ' Runs for the nine codes 108 to 116 inclusive. For 108 it adds
                ' CONTADOR_FACTURAS_108. The ADD and the UPDATE that zeroes the column must be
                ' separate commands, because SQL Server compiles a batch before it runs it and
                ' would reject a reference to a column that does not exist yet.
                Using COMANDO_MODIFICAR As New SqlClient.SqlCommand("ALTER TABLE TABLA_PUNTOS_VENTA ADD CONTADOR_FACTURAS_" & codigo_tipo.ToString.Trim & " INT", trs.Connection, trs)
                    COMANDO_MODIFICAR.ExecuteNonQuery()
                End Using

                ' A new INT column is NULL on existing rows, so every sales point's counter is set
                ' to 0 explicitly.
                Using COMANDO_MODIFICAR As New SqlClient.SqlCommand("UPDATE TABLA_PUNTOS_VENTA SET CONTADOR_FACTURAS_" & codigo_tipo.ToString.Trim & " = 0", trs.Connection, trs)
                    COMANDO_MODIFICAR.ExecuteNonQuery()
                End Using

            Next

            oGT_TABLAS.UPDATE(trs, oTABLA_PUNTOS_VENTA.TABLE_NAME, numero_version, fecha_version)

        End If

    End Sub

    Private Shared Sub TABLA_CLIENTES(ByVal trs As SqlClient.SqlTransaction)

        If oGT_TABLAS.SELECT_VERSION(trs, oTABLA_CLIENTES.TABLE_NAME) < numero_version Then

            ' The column name comes from the Campos member's ToString. NUMERO_CBU gets the same
            ' NVARCHAR(22) width in all four tables of this file that receive it.
            Using COMANDO_MODIFICAR As New SqlClient.SqlCommand("ALTER TABLE " & oTABLA_CLIENTES.TABLE_NAME & " ADD " & oTABLA_CLIENTES.Campos.NUMERO_CBU.ToString & " NVARCHAR(22)", trs.Connection, trs)
                COMANDO_MODIFICAR.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, oTABLA_CLIENTES.TABLE_NAME, numero_version, fecha_version)

        End If

    End Sub

    Private Shared Sub VENTAS_FACTURAS(ByVal trs As SqlClient.SqlTransaction)

        If oGT_TABLAS.SELECT_VERSION(trs, oVENTAS_FACTURAS.TABLE_NAME) < numero_version Then

            Using COMANDO_MODIFICAR As New SqlClient.SqlCommand("ALTER TABLE " & oVENTAS_FACTURAS.TABLE_NAME & " ADD " & oVENTAS_FACTURAS.Campos.NUMERO_CBU.ToString & " NVARCHAR(22)", trs.Connection, trs)
                COMANDO_MODIFICAR.ExecuteNonQuery()
            End Using

            ' Added with no default, so existing invoices hold NULL until the next statement.
            Using COMANDO_MODIFICAR As New SqlClient.SqlCommand("ALTER TABLE " & oVENTAS_FACTURAS.TABLE_NAME & " ADD " & oVENTAS_FACTURAS.Campos.TIPO_ESTADO_FACTURA_CREDITO.ToString & " TINYINT", trs.Connection, trs)
                COMANDO_MODIFICAR.ExecuteNonQuery()
            End Using

            ' VB's & turns the enum value into its numeric text, so the SQL reads "SET
            ' TIPO_ESTADO_FACTURA_CREDITO = 0" and every existing invoice gets 0. The column name
            ' here is a literal and must match the Campos name used in the ADD above.
            Using COMANDO_MODIFICAR As New SqlClient.SqlCommand("UPDATE " & oVENTAS_FACTURAS.TABLE_NAME & " SET TIPO_ESTADO_FACTURA_CREDITO = " & CType(0, mTiposGeneral.TiposEstadoFacturasCreditoENUM), trs.Connection, trs)
                COMANDO_MODIFICAR.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, oVENTAS_FACTURAS.TABLE_NAME, numero_version, fecha_version)

        End If

    End Sub

    Private Shared Sub ENVIANDO_FE(ByVal trs As SqlClient.SqlTransaction)

        If oGT_TABLAS.SELECT_VERSION(trs, oENVIANDO_FE.TABLE_NAME) < numero_version Then

            ' Same column and width as in VENTAS_FACTURAS; existing rows are left NULL.
            Using COMANDO_MODIFICAR As New SqlClient.SqlCommand("ALTER TABLE " & oENVIANDO_FE.TABLE_NAME & " ADD " & oENVIANDO_FE.Campos.NUMERO_CBU.ToString & " NVARCHAR(22)", trs.Connection, trs)
                COMANDO_MODIFICAR.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, oENVIANDO_FE.TABLE_NAME, numero_version, fecha_version)

        End If

    End Sub

    Private Shared Sub BORRADOR_VENTAS_FACTURAS(ByVal trs As SqlClient.SqlTransaction)

        If oGT_TABLAS.SELECT_VERSION(trs, oBORRADOR_VENTAS_FACTURAS.TABLE_NAME) < numero_version Then

            Using COMANDO_MODIFICAR As New SqlClient.SqlCommand("ALTER TABLE " & oBORRADOR_VENTAS_FACTURAS.TABLE_NAME & " ADD " & oBORRADOR_VENTAS_FACTURAS.Campos.NUMERO_CBU.ToString & " NVARCHAR(22)", trs.Connection, trs)
                COMANDO_MODIFICAR.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, oBORRADOR_VENTAS_FACTURAS.TABLE_NAME, numero_version, fecha_version)

        End If

    End Sub


    Private Shared Sub RECHAZADOS_FE_ERRORES(ByVal trs As SqlClient.SqlTransaction)

        If oGT_TABLAS.SELECT_VERSION(trs, oRECHAZADOS_FE_ERRORES.TABLE_NAME) < numero_version Then

            ' Widening to NVARCHAR(MAX) keeps all stored text, since no existing value can exceed
            ' it.
            Using COMANDO_MODIFICAR As New SqlClient.SqlCommand("ALTER TABLE " & oRECHAZADOS_FE_ERRORES.TABLE_NAME & " ALTER COLUMN " & oRECHAZADOS_FE_ERRORES.Campos.DESCRIPCION.ToString & " NVARCHAR(MAX)", trs.Connection, trs)
                COMANDO_MODIFICAR.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, oRECHAZADOS_FE_ERRORES.TABLE_NAME, numero_version, fecha_version)

        End If

    End Sub

    Private Shared Sub VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS(ByVal trs As SqlClient.SqlTransaction)

        If oGT_TABLAS.SELECT_VERSION(trs, oVENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.TABLE_NAME) < numero_version Then

            ' CUIT and FECHA are added as nullable columns with no backfill.
            ' ENVIANDO_FE_COMPROBANTES_ASOCIADOS below gets the identical pair.
            Using COMANDO_MODIFICAR As New SqlClient.SqlCommand("ALTER TABLE " & oVENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.TABLE_NAME & " ADD " & oVENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.Campos.CUIT.ToString & " NVARCHAR(11)", trs.Connection, trs)
                COMANDO_MODIFICAR.ExecuteNonQuery()
            End Using

            Using COMANDO_MODIFICAR As New SqlClient.SqlCommand("ALTER TABLE " & oVENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.TABLE_NAME & " ADD " & oVENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.Campos.FECHA.ToString & " DATETIME", trs.Connection, trs)
                COMANDO_MODIFICAR.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, oVENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.TABLE_NAME, numero_version, fecha_version)

        End If

    End Sub

    Private Shared Sub ENVIANDO_FE_COMPROBANTES_ASOCIADOS(ByVal trs As SqlClient.SqlTransaction)

        If oGT_TABLAS.SELECT_VERSION(trs, oENVIANDO_FE_COMPROBANTES_ASOCIADOS.TABLE_NAME) < numero_version Then

            Using COMANDO_MODIFICAR As New SqlClient.SqlCommand("ALTER TABLE " & oENVIANDO_FE_COMPROBANTES_ASOCIADOS.TABLE_NAME & " ADD " & oENVIANDO_FE_COMPROBANTES_ASOCIADOS.Campos.CUIT.ToString & " NVARCHAR(11)", trs.Connection, trs)
                COMANDO_MODIFICAR.ExecuteNonQuery()
            End Using

            Using COMANDO_MODIFICAR As New SqlClient.SqlCommand("ALTER TABLE " & oENVIANDO_FE_COMPROBANTES_ASOCIADOS.TABLE_NAME & " ADD " & oENVIANDO_FE_COMPROBANTES_ASOCIADOS.Campos.FECHA.ToString & " DATETIME", trs.Connection, trs)
                COMANDO_MODIFICAR.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, oENVIANDO_FE_COMPROBANTES_ASOCIADOS.TABLE_NAME, numero_version, fecha_version)

        End If

    End Sub

    Private Shared Sub TICKET_FECRED(ByVal trs As SqlClient.SqlTransaction)

        ' Creates the table only when its registry version reads 0. Unlike the other steps, it
        ' writes no registry row afterwards.
        If oGT_TABLAS.SELECT_VERSION(trs, oTICKET_FECRED.TABLE_NAME) = 0 Then
            oTICKET_FECRED.CREATE(trs)
        End If

        'No necesitamos actualizar ninguna versión porque el TICKET_FECRED recién se crea en esta versión.

    End Sub

End Class
