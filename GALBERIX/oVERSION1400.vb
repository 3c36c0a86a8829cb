' Upgrades the database schema to version 1400, mainly by giving fourteen tables a BORRADO bit
' column and an F_BORR datetime column, and by creating four of them when they are absent.
' ACTUALIZAR opens one transaction on the connection it is given and keeps it in the shared trs
' field. It hands that transaction to each per-table step in turn, then writes the global version
' and a history row, and commits. Apart from two creation checks that run on every call, each step
' acts only when its table's registry version is below 1400, and then writes a version back. Every
' command is bound to that one transaction, so the whole upgrade commits together.
Imports Fenix_Datos_GT.oVERSION
Imports System.Data.SqlClient

''' <summary>
''' All members are Shared, so the class is used without an instance, and the fields below are read
''' by every step.
''' </summary>
Public Class oVERSION1400
    ''' <summary>
    ''' ACTUALIZAR sets this from cnn.BeginTransaction. The private steps take a parameter with the
    ''' same name, which shadows this field inside them, so they use the value passed in.
    ''' </summary>
    Private Shared trs As SqlTransaction
    ''' <summary>
    ''' Serves both as the gate and as the value recorded. A table registered at 1322 gives 1322
    ''' &lt; 1400, so its step runs and the row becomes 1400. A table already at 1400 fails the test
    ''' and is skipped.
    ''' </summary>
    Shared numero_version As Integer = 1400
    ''' <summary>
    ''' Stored with 1400 in the registry rows written by UPDATE in this class, and in the global
    ''' version and history records.
    ''' </summary>
    Shared fecha_version As Date = New Date(2022, 11, 25)
    Shared comentarios As String = ""

    ''' <summary>
    ''' cnn must already be open, since BeginTransaction on a closed SqlConnection throws before any
    ''' step runs. An exception from any step propagates out of this method.
    ''' </summary>
    Public Shared Sub ACTUALIZAR(ByVal cnn As SqlClient.SqlConnection)
        ' Each step below checks and records its own table version, so tables already at 1400 are
        ' left untouched.
        trs = cnn.BeginTransaction

        ' Each step's own SQL text and registry calls name only its own table. The order of these
        ' calls therefore only decides which table is handled first.
        Call ASIENTOS_STOCK(trs)
        Call ASIENTOS_TESORERIA(trs)

        Call COMPRAS_FACTURAS(trs)
        Call COMPRAS_ORDENES_COMPRA(trs)

        Call ORDENES_PAGO(trs)
        Call ORDENES_PRODUCCION(trs)

        Call PRODUCCION_INFORMES_DESPERDICIOS(trs)
        Call PRODUCCION_INFORMES_PRODUCCION(trs)

        Call PROVISIONES_INTERNAS(trs)
        Call PROVISIONES_RODADOS(trs)

        Call RECIBOS(trs)

        Call VENTAS_PRESUPUESTOS(trs)
        Call VENTAS_REMITOS(trs)

        Call VALES_COMPRA(trs)

        ' The global version is written only after every table step has run, inside the same
        ' transaction.
        UPDATE_VERSION(trs, numero_version, fecha_version)
        ' The history row pairs 1400 with Application.ProductVersion, which is the running
        ' program's version and need not equal the schema number.
        INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)
        ' Reached only when all fourteen steps and both version writes have returned without an
        ' exception.
        trs.Commit()
    End Sub

    ''' <summary>
    ''' Adds the soft-delete columns BORRADO and F_BORR. Existing rows are marked as not deleted,
    ''' and F_BORR stays NULL.
    ''' </summary>
    Private Shared Sub ASIENTOS_TESORERIA(ByVal trs As SqlTransaction)
        ' A table already at 1400 or above skips both the column check and the registry write.
        If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "ASIENTOS_TESORERIA") < numero_version Then
            ' Only BORRADO is checked. If it already exists, F_BORR is not added either, and the
            ' table is still recorded as 1400.
            If Not Fenix_Datos_GT.oSQLServerManagement.COLUMNA_EXISTE(trs, "ASIENTOS_TESORERIA", "BORRADO") Then
                ' No NOT NULL or default is given, so the column is nullable and existing rows
                ' hold NULL until the UPDATE below.
                Using cmd As New SqlCommand("ALTER TABLE ASIENTOS_TESORERIA ADD BORRADO BIT", trs.Connection, trs)
                    cmd.ExecuteNonQuery()
                End Using

                ' F_BORR is also nullable with no default, and nothing in this step fills it.
                Using cmd As New SqlCommand("ALTER TABLE ASIENTOS_TESORERIA ADD F_BORR DATETIME", trs.Connection, trs)
                    cmd.ExecuteNonQuery()
                End Using

                ' This runs as a separate command from the ALTER, because in one batch SQL Server
                ' would reject the reference to the new column. Without it, old rows keep NULL and
                ' would not match a BORRADO = 0 filter.
                Using cmd As New SqlCommand("UPDATE ASIENTOS_TESORERIA SET BORRADO = 0", trs.Connection, trs)
                    cmd.ExecuteNonQuery()
                End Using
            End If
            ' Recorded even when the columns were already present, so the step counts as done
            ' either way.
            Call Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "ASIENTOS_TESORERIA", numero_version, fecha_version)
        End If
    End Sub
    ''' <summary>
    ''' Same soft-delete step as ASIENTOS_TESORERIA.
    ''' </summary>
    Private Shared Sub COMPRAS_FACTURAS(ByVal trs As SqlTransaction)
        ' Two cases for a table registered at 1322. If BORRADO is missing, the step runs two
        ' ALTERs and one UPDATE and then sets the registry row to 1400. If BORRADO is already
        ' present, only the registry write happens.
        If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "COMPRAS_FACTURAS") < numero_version Then
            If Not Fenix_Datos_GT.oSQLServerManagement.COLUMNA_EXISTE(trs, "COMPRAS_FACTURAS", "BORRADO") Then
                Using cmd As New SqlCommand("ALTER TABLE COMPRAS_FACTURAS ADD BORRADO BIT", trs.Connection, trs)
                    cmd.ExecuteNonQuery()
                End Using

                Using cmd As New SqlCommand("ALTER TABLE COMPRAS_FACTURAS ADD F_BORR DATETIME", trs.Connection, trs)
                    cmd.ExecuteNonQuery()
                End Using

                ' Only rows present at this moment are set to 0. Rows inserted later get NULL in
                ' BORRADO unless their insert supplies a value.
                Using cmd As New SqlCommand("UPDATE COMPRAS_FACTURAS SET BORRADO = 0", trs.Connection, trs)
                    cmd.ExecuteNonQuery()
                End Using
            End If
            ' Writes 1400 and fecha_version, whereas the create branches elsewhere in this class
            ' register the source-code constants.
            Call Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "COMPRAS_FACTURAS", numero_version, fecha_version)
        End If
    End Sub
    ''' <summary>
    ''' Same soft-delete step as ASIENTOS_TESORERIA.
    ''' </summary>
    Private Shared Sub ASIENTOS_STOCK(ByVal trs As SqlTransaction)
        ' Called first in ACTUALIZAR, although it is declared third here.
        If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "ASIENTOS_STOCK") < numero_version Then
            If Not Fenix_Datos_GT.oSQLServerManagement.COLUMNA_EXISTE(trs, "ASIENTOS_STOCK", "BORRADO") Then
                Using cmd As New SqlCommand("ALTER TABLE ASIENTOS_STOCK ADD BORRADO BIT", trs.Connection, trs)
                    cmd.ExecuteNonQuery()
                End Using

                Using cmd As New SqlCommand("ALTER TABLE ASIENTOS_STOCK ADD F_BORR DATETIME", trs.Connection, trs)
                    cmd.ExecuteNonQuery()
                End Using

                Using cmd As New SqlCommand("UPDATE ASIENTOS_STOCK SET BORRADO = 0", trs.Connection, trs)
                    cmd.ExecuteNonQuery()
                End Using
            End If

            Call Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "ASIENTOS_STOCK", numero_version, fecha_version)
        End If
    End Sub
    ''' <summary>
    ''' Same soft-delete step as ASIENTOS_TESORERIA.
    ''' </summary>
    Private Shared Sub COMPRAS_ORDENES_COMPRA(ByVal trs As SqlTransaction)
        If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "COMPRAS_ORDENES_COMPRA") < numero_version Then
            If Not Fenix_Datos_GT.oSQLServerManagement.COLUMNA_EXISTE(trs, "COMPRAS_ORDENES_COMPRA", "BORRADO") Then
                Using cmd As New SqlCommand("ALTER TABLE COMPRAS_ORDENES_COMPRA ADD BORRADO BIT", trs.Connection, trs)
                    cmd.ExecuteNonQuery()
                End Using

                Using cmd As New SqlCommand("ALTER TABLE COMPRAS_ORDENES_COMPRA ADD F_BORR DATETIME", trs.Connection, trs)
                    cmd.ExecuteNonQuery()
                End Using

                Using cmd As New SqlCommand("UPDATE COMPRAS_ORDENES_COMPRA SET BORRADO = 0", trs.Connection, trs)
                    cmd.ExecuteNonQuery()
                End Using
            End If

            ' This is written without Call, which makes no difference to the call in Visual Basic.
            Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "COMPRAS_ORDENES_COMPRA", numero_version, fecha_version)
        End If
    End Sub
    ''' <summary>
    ''' Same soft-delete step as ASIENTOS_TESORERIA.
    ''' </summary>
    Private Shared Sub ORDENES_PAGO(ByVal trs As SqlTransaction)
        ' Same three-command change as ASIENTOS_TESORERIA. If any of these commands fails, the
        ' exception leaves through ACTUALIZAR before Commit.
        If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "ORDENES_PAGO") < numero_version Then
            If Not Fenix_Datos_GT.oSQLServerManagement.COLUMNA_EXISTE(trs, "ORDENES_PAGO", "BORRADO") Then
                Using cmd As New SqlCommand("ALTER TABLE ORDENES_PAGO ADD BORRADO BIT", trs.Connection, trs)
                    cmd.ExecuteNonQuery()
                End Using

                Using cmd As New SqlCommand("ALTER TABLE ORDENES_PAGO ADD F_BORR DATETIME", trs.Connection, trs)
                    cmd.ExecuteNonQuery()
                End Using

                Using cmd As New SqlCommand("UPDATE ORDENES_PAGO SET BORRADO = 0", trs.Connection, trs)
                    cmd.ExecuteNonQuery()
                End Using
            End If

            Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "ORDENES_PAGO", numero_version, fecha_version)
        End If
    End Sub
    ''' <summary>
    ''' Creates the table when it is missing instead of altering it. The ALTER branch runs only for
    ''' a table that already exists.
    ''' </summary>
    Private Shared Sub ORDENES_PRODUCCION(ByVal trs As SqlTransaction)
        If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "ORDENES_PRODUCCION") < numero_version Then
            ' Table existence picks the branch. A missing table is created and never altered in
            ' this call, so whether it has BORRADO and F_BORR rests on what
            ' oORDENES_PRODUCCION.CREATE defines.
            If Not Fenix_Datos_GT.oSQLServerManagement.EXISTE_TABLA(trs, "ORDENES_PRODUCCION") Then
                Call Fenix_Datos_GT.oORDENES_PRODUCCION.CREATE(trs)

                ' The registry is checked apart from the table itself. A missing row is inserted
                ' with the source-code version, while an existing row is moved to 1400.
                If Not Fenix_Datos_GT.oGT_TABLAS.EXISTE(trs, "ORDENES_PRODUCCION") Then
                    ' After this insert the row holds the source-code constant. A later run
                    ' compares that number with 1400 at the gate above.
                    Fenix_Datos_GT.oGT_TABLAS.INSERT(trs, "ORDENES_PRODUCCION", Fenix_Datos_GT.oVERSION.CONST_VERSION_NUMERO_CODIGO_FUENTE, Fenix_Datos_GT.oVERSION.CONST_VERSION_FECHA_CODIGO_FUENTE)
                Else
                    ' Covers a registry row that outlived its table. The newly created table gets
                    ' no ALTER on this path.
                    Call Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "ORDENES_PRODUCCION", numero_version, fecha_version)
                End If
            Else

                ' Only BORRADO is checked, as in the other soft-delete steps.
                If Not Fenix_Datos_GT.oSQLServerManagement.COLUMNA_EXISTE(trs, "ORDENES_PRODUCCION", "BORRADO") Then
                    ' Reached only for a table that existed before this call.
                    Using cmd As New SqlCommand("ALTER TABLE ORDENES_PRODUCCION ADD BORRADO BIT", trs.Connection, trs)
                        cmd.ExecuteNonQuery()
                    End Using

                    Using cmd As New SqlCommand("ALTER TABLE ORDENES_PRODUCCION ADD F_BORR DATETIME", trs.Connection, trs)
                        cmd.ExecuteNonQuery()
                    End Using

                    Using cmd As New SqlCommand("UPDATE ORDENES_PRODUCCION SET BORRADO = 0", trs.Connection, trs)
                        cmd.ExecuteNonQuery()
                    End Using
                End If

                ' Recorded whether or not the columns had to be added.
                Call Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "ORDENES_PRODUCCION", numero_version, fecha_version)

            End If
        End If
    End Sub

    ''' <summary>
    ''' Same create-or-alter step as ORDENES_PRODUCCION.
    ''' </summary>
    Private Shared Sub PRODUCCION_INFORMES_DESPERDICIOS(ByVal trs As SqlTransaction)
        If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "PRODUCCION_INFORMES_DESPERDICIOS") < numero_version Then
            ' Table existence picks the branch, as in ORDENES_PRODUCCION, and the registry check
            ' below is made apart from it.
            If Not Fenix_Datos_GT.oSQLServerManagement.EXISTE_TABLA(trs, "PRODUCCION_INFORMES_DESPERDICIOS") Then
                Call Fenix_Datos_GT.oPRODUCCION_INFORMES_DESPERDICIOS.CREATE(trs)

                ' A table that is missing while its registry row is present takes the UPDATE path
                ' to 1400 instead of INSERT.
                If Not Fenix_Datos_GT.oGT_TABLAS.EXISTE(trs, "PRODUCCION_INFORMES_DESPERDICIOS") Then
                    Fenix_Datos_GT.oGT_TABLAS.INSERT(trs, "PRODUCCION_INFORMES_DESPERDICIOS", Fenix_Datos_GT.oVERSION.CONST_VERSION_NUMERO_CODIGO_FUENTE, Fenix_Datos_GT.oVERSION.CONST_VERSION_FECHA_CODIGO_FUENTE)
                Else
                    Call Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "PRODUCCION_INFORMES_DESPERDICIOS", numero_version, fecha_version)
                End If
            Else

                ' Reached only when the table already existed.
                If Not Fenix_Datos_GT.oSQLServerManagement.COLUMNA_EXISTE(trs, "PRODUCCION_INFORMES_DESPERDICIOS", "BORRADO") Then
                    Using cmd As New SqlCommand("ALTER TABLE PRODUCCION_INFORMES_DESPERDICIOS ADD BORRADO BIT", trs.Connection, trs)
                        cmd.ExecuteNonQuery()
                    End Using

                    Using cmd As New SqlCommand("ALTER TABLE PRODUCCION_INFORMES_DESPERDICIOS ADD F_BORR DATETIME", trs.Connection, trs)
                        cmd.ExecuteNonQuery()
                    End Using

                    Using cmd As New SqlCommand("UPDATE PRODUCCION_INFORMES_DESPERDICIOS SET BORRADO = 0", trs.Connection, trs)
                        cmd.ExecuteNonQuery()
                    End Using
                End If

                ' Recorded as 1400 whether or not the columns were added, so this branch does its
                ' work on one run only.
                Call Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "PRODUCCION_INFORMES_DESPERDICIOS", numero_version, fecha_version)

            End If
        End If
    End Sub
    ''' <summary>
    ''' Same soft-delete step as ASIENTOS_TESORERIA.
    ''' </summary>
    Private Shared Sub PRODUCCION_INFORMES_PRODUCCION(ByVal trs As SqlTransaction)
        ' This step has no creation branch. If the table is missing when the gate passes, the
        ' ALTER below throws and the whole upgrade stops before Commit.
        If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "PRODUCCION_INFORMES_PRODUCCION") < numero_version Then
            If Not Fenix_Datos_GT.oSQLServerManagement.COLUMNA_EXISTE(trs, "PRODUCCION_INFORMES_PRODUCCION", "BORRADO") Then
                Using cmd As New SqlCommand("ALTER TABLE PRODUCCION_INFORMES_PRODUCCION ADD BORRADO BIT", trs.Connection, trs)
                    cmd.ExecuteNonQuery()
                End Using

                Using cmd As New SqlCommand("ALTER TABLE PRODUCCION_INFORMES_PRODUCCION ADD F_BORR DATETIME", trs.Connection, trs)
                    cmd.ExecuteNonQuery()
                End Using

                Using cmd As New SqlCommand("UPDATE PRODUCCION_INFORMES_PRODUCCION SET BORRADO = 0", trs.Connection, trs)
                    cmd.ExecuteNonQuery()
                End Using
            End If

            ' Moves the registry to 1400 whether or not the ALTERs ran.
            Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "PRODUCCION_INFORMES_PRODUCCION", numero_version, fecha_version)
        End If
    End Sub
    ''' <summary>
    ''' Runs two checks in order, existence and then version. Call the source-code constant C. A
    ''' missing table is created and registered at C. If C is 1400 or more, the gate then fails and
    ''' nothing else happens. If C is below 1400, the columns are added unless CREATE already made
    ''' BORRADO, and the row becomes 1400.
    ''' </summary>
    Private Shared Sub PROVISIONES_INTERNAS(ByVal trs As SqlTransaction)
        ' This runs before and outside the version gate, on every call. A missing table is created
        ' and registered with the source-code version.
        If Not Fenix_Datos_GT.oSQLServerManagement.EXISTE_TABLA(trs, "PROVISIONES_INTERNAS") Then
            Call Fenix_Datos_GT.oPROVISIONES_INTERNAS.CREATE(trs)
            ' Uses INSERT because this step expects no registry row for a table it has just
            ' created. Creation and registration commit or fail together with the rest of the
            ' transaction.
            Call Fenix_Datos_GT.oGT_TABLAS.INSERT(trs, "PROVISIONES_INTERNAS", Fenix_Datos_GT.oVERSION.CONST_VERSION_NUMERO_CODIGO_FUENTE, Fenix_Datos_GT.oVERSION.CONST_VERSION_FECHA_CODIGO_FUENTE)
        End If

        ' After a creation above, this reads the source-code version just inserted. The columns
        ' are then added here only if that constant is below 1400.
        If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "PROVISIONES_INTERNAS") < numero_version Then
            ' The BORRADO test guards both ALTERs, so a freshly created table that already has
            ' BORRADO is only re-registered.
            If Not Fenix_Datos_GT.oSQLServerManagement.COLUMNA_EXISTE(trs, "PROVISIONES_INTERNAS", "BORRADO") Then
                Using cmd As New SqlCommand("ALTER TABLE PROVISIONES_INTERNAS ADD BORRADO BIT", trs.Connection, trs)
                    cmd.ExecuteNonQuery()
                End Using

                Using cmd As New SqlCommand("ALTER TABLE PROVISIONES_INTERNAS ADD F_BORR DATETIME", trs.Connection, trs)
                    cmd.ExecuteNonQuery()
                End Using

                Using cmd As New SqlCommand("UPDATE PROVISIONES_INTERNAS SET BORRADO = 0", trs.Connection, trs)
                    cmd.ExecuteNonQuery()
                End Using
            End If

            ' When this branch runs, it overwrites any source-code version inserted above with
            ' 1400.
            Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "PROVISIONES_INTERNAS", numero_version, fecha_version)
        End If
    End Sub

    ''' <summary>
    ''' Same create-then-alter order as PROVISIONES_INTERNAS, with the creation check also outside
    ''' the version gate.
    ''' </summary>
    Private Shared Sub PROVISIONES_RODADOS(ByVal trs As SqlTransaction)
        ' A table that already exists is never inserted into the registry here. Its gate below
        ' depends on a row written earlier.
        If Not Fenix_Datos_GT.oSQLServerManagement.EXISTE_TABLA(trs, "PROVISIONES_RODADOS") Then
            Call Fenix_Datos_GT.oPROVISIONES_RODADOS.CREATE(trs)
            Call Fenix_Datos_GT.oGT_TABLAS.INSERT(trs, "PROVISIONES_RODADOS", Fenix_Datos_GT.oVERSION.CONST_VERSION_NUMERO_CODIGO_FUENTE, Fenix_Datos_GT.oVERSION.CONST_VERSION_FECHA_CODIGO_FUENTE)
        End If

        ' Reads the version registered just above when the table was created on this run.
        If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "PROVISIONES_RODADOS") < numero_version Then
            ' Reached only when the registry version is under 1400, whether that row is old or was
            ' inserted just above.
            If Not Fenix_Datos_GT.oSQLServerManagement.COLUMNA_EXISTE(trs, "PROVISIONES_RODADOS", "BORRADO") Then
                Using cmd As New SqlCommand("ALTER TABLE PROVISIONES_RODADOS ADD BORRADO BIT", trs.Connection, trs)
                    cmd.ExecuteNonQuery()
                End Using

                Using cmd As New SqlCommand("ALTER TABLE PROVISIONES_RODADOS ADD F_BORR DATETIME", trs.Connection, trs)
                    cmd.ExecuteNonQuery()
                End Using

                Using cmd As New SqlCommand("UPDATE PROVISIONES_RODADOS SET BORRADO = 0", trs.Connection, trs)
                    cmd.ExecuteNonQuery()
                End Using
            End If

            ' Written after the column work, so a failure in an ALTER leaves no 1400 record for
            ' this table.
            Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "PROVISIONES_RODADOS", numero_version, fecha_version)
        End If
    End Sub
    ''' <summary>
    ''' Same soft-delete step as ASIENTOS_TESORERIA.
    ''' </summary>
    Private Shared Sub RECIBOS(ByVal trs As SqlTransaction)
        ' A registry version below 1400 is the only condition for this step, and the column test
        ' below decides whether any ALTER runs.
        If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "RECIBOS") < numero_version Then
            If Not Fenix_Datos_GT.oSQLServerManagement.COLUMNA_EXISTE(trs, "RECIBOS", "BORRADO") Then
                Using cmd As New SqlCommand("ALTER TABLE RECIBOS ADD BORRADO BIT", trs.Connection, trs)
                    cmd.ExecuteNonQuery()
                End Using

                Using cmd As New SqlCommand("ALTER TABLE RECIBOS ADD F_BORR DATETIME", trs.Connection, trs)
                    cmd.ExecuteNonQuery()
                End Using

                ' Sets every row present at this point to 0. The ALTERs above ran as separate
                ' commands, so BORRADO is already known to SQL Server here.
                Using cmd As New SqlCommand("UPDATE RECIBOS SET BORRADO = 0", trs.Connection, trs)
                    cmd.ExecuteNonQuery()
                End Using
            End If

            Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "RECIBOS", numero_version, fecha_version)
        End If
    End Sub
    ''' <summary>
    ''' Same soft-delete step as ASIENTOS_TESORERIA.
    ''' </summary>
    Private Shared Sub VENTAS_PRESUPUESTOS(ByVal trs As SqlTransaction)
        ' Same gate and column test as the other soft-delete steps. A table at 1400 or above is
        ' left unchanged.
        If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "VENTAS_PRESUPUESTOS") < numero_version Then
            If Not Fenix_Datos_GT.oSQLServerManagement.COLUMNA_EXISTE(trs, "VENTAS_PRESUPUESTOS", "BORRADO") Then
                Using cmd As New SqlCommand("ALTER TABLE VENTAS_PRESUPUESTOS ADD BORRADO BIT", trs.Connection, trs)
                    cmd.ExecuteNonQuery()
                End Using

                Using cmd As New SqlCommand("ALTER TABLE VENTAS_PRESUPUESTOS ADD F_BORR DATETIME", trs.Connection, trs)
                    cmd.ExecuteNonQuery()
                End Using

                Using cmd As New SqlCommand("UPDATE VENTAS_PRESUPUESTOS SET BORRADO = 0", trs.Connection, trs)
                    cmd.ExecuteNonQuery()
                End Using
            End If

            ' Records 1400 even when BORRADO was already there, so later runs skip the table.
            Call Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "VENTAS_PRESUPUESTOS", numero_version, fecha_version)
        End If
    End Sub
    ''' <summary>
    ''' Same soft-delete step as ASIENTOS_TESORERIA.
    ''' </summary>
    Private Shared Sub VENTAS_REMITOS(ByVal trs As SqlTransaction)
        ' Same pattern again. The check on BORRADO alone decides whether both columns are added.
        If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "VENTAS_REMITOS") < numero_version Then
            If Not Fenix_Datos_GT.oSQLServerManagement.COLUMNA_EXISTE(trs, "VENTAS_REMITOS", "BORRADO") Then
                Using cmd As New SqlCommand("ALTER TABLE VENTAS_REMITOS ADD BORRADO BIT", trs.Connection, trs)
                    cmd.ExecuteNonQuery()
                End Using

                Using cmd As New SqlCommand("ALTER TABLE VENTAS_REMITOS ADD F_BORR DATETIME", trs.Connection, trs)
                    cmd.ExecuteNonQuery()
                End Using

                Using cmd As New SqlCommand("UPDATE VENTAS_REMITOS SET BORRADO = 0", trs.Connection, trs)
                    cmd.ExecuteNonQuery()
                End Using
            End If

            ' Registry write in the same transaction, so it is kept only if ACTUALIZAR reaches
            ' Commit.
            Call Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "VENTAS_REMITOS", numero_version, fecha_version)
        End If
    End Sub
    ''' <summary>
    ''' Same soft-delete step as ASIENTOS_TESORERIA.
    ''' </summary>
    Private Shared Sub VALES_COMPRA(ByVal trs As SqlTransaction)
        ' This is the last step called by ACTUALIZAR. When it returns, the global version and
        ' history are written.
        If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "VALES_COMPRA") < numero_version Then
            If Not Fenix_Datos_GT.oSQLServerManagement.COLUMNA_EXISTE(trs, "VALES_COMPRA", "BORRADO") Then
                Using cmd As New SqlCommand("ALTER TABLE VALES_COMPRA ADD BORRADO BIT", trs.Connection, trs)
                    cmd.ExecuteNonQuery()
                End Using

                Using cmd As New SqlCommand("ALTER TABLE VALES_COMPRA ADD F_BORR DATETIME", trs.Connection, trs)
                    cmd.ExecuteNonQuery()
                End Using

                Using cmd As New SqlCommand("UPDATE VALES_COMPRA SET BORRADO = 0", trs.Connection, trs)
                    cmd.ExecuteNonQuery()
                End Using
            End If

            ' This is the final table-level registry write before ACTUALIZAR records the global
            ' version 1400.
            Call Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "VALES_COMPRA", numero_version, fecha_version)
        End If
    End Sub
End Class
