' Removes the Misiones tax tables from the database as upgrade step 1124. ACTUALIZAR1124 calls one
' private sub per table in a fixed order, then records the version using the module-level number,
' date and comment fields. All but one sub drop their table only while GT_TABLAS still lists it,
' then delete that row, so the catalogue and the schema stay in step. No sub catches exceptions,
' so a failed drop stops the sequence before the version is recorded.
Imports Fenix_Datos_GT

''' <summary>
''' Upgrade step to version 1124. It removes the Misiones tables. Each removal is guarded by the
''' table's row in GT_TABLAS rather than by a version number.
''' </summary>
Public Module VERSION1124

    ''' <summary>
    ''' These module-level fields feed both the version update and the history row. Nothing in this
    ''' module changes them.
    ''' </summary>
    Private numero_version As Integer = 1124
    Private fecha_version As Date = #12/20/2019#
    ''' <summary>
    ''' Passed unchanged as the history description for step 1124.
    ''' </summary>
    Private comentarios As String = ""

    ''' <summary>
    ''' Every step here is a no-op when GT_TABLAS no longer lists its table, so a repeated run only
    ''' records the version again.
    ''' </summary>
    Public Sub ACTUALIZAR1124(ByVal trs As SqlClient.SqlTransaction)

        ' Keep the order as listed. SQL Server will not drop a table that a foreign key still
        ' references, so any referencing table must be dropped before the table it points to.
        BORRADOR_VENTAS_FACTURAS_IMPUESTOS_IIBB_MISIONES(trs)
        VENTAS_FACTURAS_IMPUESTOS_IIBB_MISIONES(trs)
        TIPOS_MOTIVO_IIBB_MISIONES(trs)
        TABLA_PUNTOS_VENTA_PERCEPCIONES_MISIONES(trs)
        TABLA_PERCEPCIONES_MISIONES_REGIMENES(trs)
        TABLA_PERCEPCIONES_MISIONES(trs)
        TABLA_MEDIOS_PAGO_RETENCION_IIBB_MISIONES(trs)
        TABLA_IMPUESTOS_VENTAS_IIBB_MISIONES(trs)
        TABLA_ALICUOTAS_IIBB_MISIONES_EXENCIONES(trs)
        TABLA_ALICUOTAS_IIBB_MISIONES_ACTUAL(trs)
        TABLA_ALICUOTAS_IIBB_MISIONES(trs)
        ENVIANDO_FE_IMPUESTOS_IMPUESTOS_IIBB_MISIONES(trs)
        ' Last table step. An exception in any earlier step means this line is never reached.
        ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB_MISIONES(trs)

        ' ------------------------------------------------------
        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        ' Runs only after every drop above has returned. Application.ProductVersion records the
        ' running executable's version next to the step number.
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

    End Sub

    Private Sub BORRADOR_VENTAS_FACTURAS_IMPUESTOS_IIBB_MISIONES(ByVal trs As SqlClient.SqlTransaction)

        ' The GT_TABLAS row is checked, not the physical table. If the row exists but the table
        ' does not, DROP TABLE fails and aborts the upgrade.
        If oGT_TABLAS.EXISTE(trs, "BORRADOR_VENTAS_FACTURAS_IMPUESTOS_IIBB_MISIONES") Then

            Using cmd As New SqlClient.SqlCommand("DROP TABLE BORRADOR_VENTAS_FACTURAS_IMPUESTOS_IIBB_MISIONES", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            ' Deleting the row after the drop makes the next run skip this table.
            oGT_TABLAS.DELETE(trs, "BORRADOR_VENTAS_FACTURAS_IMPUESTOS_IIBB_MISIONES")
        End If

    End Sub

    ''' <summary>
    ''' Same guard-drop-delete sequence as the draft table above. The catalogue row goes only after
    ''' DROP TABLE succeeds.
    ''' </summary>
    Private Sub VENTAS_FACTURAS_IMPUESTOS_IIBB_MISIONES(ByVal trs As SqlClient.SqlTransaction)

        If oGT_TABLAS.EXISTE(trs, "VENTAS_FACTURAS_IMPUESTOS_IIBB_MISIONES") Then

            Using cmd As New SqlClient.SqlCommand("DROP TABLE VENTAS_FACTURAS_IMPUESTOS_IIBB_MISIONES", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            oGT_TABLAS.DELETE(trs, "VENTAS_FACTURAS_IMPUESTOS_IIBB_MISIONES")
        End If

    End Sub

    ''' <summary>
    ''' On a second run GT_TABLAS has no row for this table, so the sub does nothing.
    ''' </summary>
    Private Sub TIPOS_MOTIVO_IIBB_MISIONES(ByVal trs As SqlClient.SqlTransaction)

        If oGT_TABLAS.EXISTE(trs, "TIPOS_MOTIVO_IIBB_MISIONES") Then

            Using cmd As New SqlClient.SqlCommand("DROP TABLE TIPOS_MOTIVO_IIBB_MISIONES", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            oGT_TABLAS.DELETE(trs, "TIPOS_MOTIVO_IIBB_MISIONES")
        End If

    End Sub

    Private Sub TABLA_PUNTOS_VENTA_PERCEPCIONES_MISIONES(ByVal trs As SqlClient.SqlTransaction)

        If oGT_TABLAS.EXISTE(trs, "TABLA_PUNTOS_VENTA_PERCEPCIONES_MISIONES") Then

            Using cmd As New SqlClient.SqlCommand("DROP TABLE TABLA_PUNTOS_VENTA_PERCEPCIONES_MISIONES", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            oGT_TABLAS.DELETE(trs, "TABLA_PUNTOS_VENTA_PERCEPCIONES_MISIONES")
        End If

    End Sub

    ''' <summary>
    ''' Called before TABLA_PERCEPCIONES_MISIONES, so the regimes table is always dropped ahead of
    ''' the perceptions table.
    ''' </summary>
    Private Sub TABLA_PERCEPCIONES_MISIONES_REGIMENES(ByVal trs As SqlClient.SqlTransaction)

        If oGT_TABLAS.EXISTE(trs, "TABLA_PERCEPCIONES_MISIONES_REGIMENES") Then

            Using cmd As New SqlClient.SqlCommand("DROP TABLE TABLA_PERCEPCIONES_MISIONES_REGIMENES", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            oGT_TABLAS.DELETE(trs, "TABLA_PERCEPCIONES_MISIONES_REGIMENES")
        End If

    End Sub

    Private Sub TABLA_PERCEPCIONES_MISIONES(ByVal trs As SqlClient.SqlTransaction)

        If oGT_TABLAS.EXISTE(trs, "TABLA_PERCEPCIONES_MISIONES") Then

            Using cmd As New SqlClient.SqlCommand("DROP TABLE TABLA_PERCEPCIONES_MISIONES", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            ' If DROP TABLE throws, this DELETE is skipped and the row stays listed for the next
            ' run.
            oGT_TABLAS.DELETE(trs, "TABLA_PERCEPCIONES_MISIONES")
        End If

    End Sub

    Private Sub TABLA_MEDIOS_PAGO_RETENCION_IIBB_MISIONES(ByVal trs As SqlClient.SqlTransaction)

        If oGT_TABLAS.EXISTE(trs, "TABLA_MEDIOS_PAGO_RETENCION_IIBB_MISIONES") Then

            Using cmd As New SqlClient.SqlCommand("DROP TABLE TABLA_MEDIOS_PAGO_RETENCION_IIBB_MISIONES", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            oGT_TABLAS.DELETE(trs, "TABLA_MEDIOS_PAGO_RETENCION_IIBB_MISIONES")
        End If

    End Sub

    ''' <summary>
    ''' The table's rows are gone for good once the caller commits the transaction.
    ''' </summary>
    Private Sub TABLA_IMPUESTOS_VENTAS_IIBB_MISIONES(ByVal trs As SqlClient.SqlTransaction)

        If oGT_TABLAS.EXISTE(trs, "TABLA_IMPUESTOS_VENTAS_IIBB_MISIONES") Then

            Using cmd As New SqlClient.SqlCommand("DROP TABLE TABLA_IMPUESTOS_VENTAS_IIBB_MISIONES", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            oGT_TABLAS.DELETE(trs, "TABLA_IMPUESTOS_VENTAS_IIBB_MISIONES")
        End If

    End Sub

    ''' <summary>
    ''' The exemptions table and the current-rate table are both dropped before
    ''' TABLA_ALICUOTAS_IIBB_MISIONES itself.
    ''' </summary>
    Private Sub TABLA_ALICUOTAS_IIBB_MISIONES_EXENCIONES(ByVal trs As SqlClient.SqlTransaction)

        If oGT_TABLAS.EXISTE(trs, "TABLA_ALICUOTAS_IIBB_MISIONES_EXENCIONES") Then

            Using cmd As New SqlClient.SqlCommand("DROP TABLE TABLA_ALICUOTAS_IIBB_MISIONES_EXENCIONES", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            oGT_TABLAS.DELETE(trs, "TABLA_ALICUOTAS_IIBB_MISIONES_EXENCIONES")
        End If

    End Sub

    Private Sub TABLA_ALICUOTAS_IIBB_MISIONES_ACTUAL(ByVal trs As SqlClient.SqlTransaction)

        If oGT_TABLAS.EXISTE(trs, "TABLA_ALICUOTAS_IIBB_MISIONES_ACTUAL") Then

            Using cmd As New SqlClient.SqlCommand("DROP TABLE TABLA_ALICUOTAS_IIBB_MISIONES_ACTUAL", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            oGT_TABLAS.DELETE(trs, "TABLA_ALICUOTAS_IIBB_MISIONES_ACTUAL")
        End If

    End Sub

    ''' <summary>
    ''' The base rate table is the last of the three rate tables to go.
    ''' </summary>
    Private Sub TABLA_ALICUOTAS_IIBB_MISIONES(ByVal trs As SqlClient.SqlTransaction)

        If oGT_TABLAS.EXISTE(trs, "TABLA_ALICUOTAS_IIBB_MISIONES") Then

            Using cmd As New SqlClient.SqlCommand("DROP TABLE TABLA_ALICUOTAS_IIBB_MISIONES", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            oGT_TABLAS.DELETE(trs, "TABLA_ALICUOTAS_IIBB_MISIONES")
        End If

    End Sub

    Private Sub ENVIANDO_FE_IMPUESTOS_IMPUESTOS_IIBB_MISIONES(ByVal trs As SqlClient.SqlTransaction)

        ' Unlike the other steps, this one checks the physical table and the GT_TABLAS row
        ' separately. Either one can be missing without stopping the upgrade.
        If oSQLServerManagement.EXISTE_TABLA(trs, "ENVIANDO_FE_IMPUESTOS_IMPUESTOS_IIBB_MISIONES") Then
            Using cmd As New SqlClient.SqlCommand("DROP TABLE ENVIANDO_FE_IMPUESTOS_IMPUESTOS_IIBB_MISIONES", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
        End If
        ' The row is removed even when the table was already gone.
        If oGT_TABLAS.EXISTE(trs, "ENVIANDO_FE_IMPUESTOS_IMPUESTOS_IIBB_MISIONES") Then
            oGT_TABLAS.DELETE(trs, "ENVIANDO_FE_IMPUESTOS_IMPUESTOS_IIBB_MISIONES")
        End If

    End Sub

    ''' <summary>
    ''' This sub is guarded by the catalogue again. Unlike the FE table above, this table must
    ''' physically exist whenever GT_TABLAS lists it, or the upgrade aborts.
    ''' </summary>
    Private Sub ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB_MISIONES(ByVal trs As SqlClient.SqlTransaction)

        If oGT_TABLAS.EXISTE(trs, "ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB_MISIONES") Then

            Using cmd As New SqlClient.SqlCommand("DROP TABLE ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB_MISIONES", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            oGT_TABLAS.DELETE(trs, "ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB_MISIONES")
        End If

    End Sub


End Module
