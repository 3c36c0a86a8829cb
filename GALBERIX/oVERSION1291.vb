' Removes fourteen queue tables from the database as schema step numero_version. ACTUALIZAR opens
' a transaction on the given connection and passes it to one private step per table, in a fixed
' order. It then records the version through oVERSION and commits. Every step except
' COLA_VENTAS_FACTURAS first drops its table when oSQLServerManagement.EXISTE_TABLA reports it,
' and every step then calls oGT_TABLAS.DELETE with the same table name. All commands share one
' transaction, so nothing is committed unless each step and both version calls return without an
' exception.
Imports Fenix_Datos_GT

Public Class oVERSION1291
    ''' <summary>
    ''' Holds the transaction opened by ACTUALIZAR. Each private step takes a parameter with the
    ''' same name, which shadows this field inside that step.
    ''' </summary>
    Private Shared trs As SqlClient.SqlTransaction

    REM 2024/11/11 - Cola Facturas
    Private Shared numero_version As Integer = 1291
    ''' <summary>
    ''' This literal is passed with numero_version to both oVERSION calls, so the stored date is
    ''' this value and not the current date.
    ''' </summary>
    Private Shared fecha_version As Date = #10/20/2022#
    'ESTE SCRIPT CORRESPONDE A "Release_138_Z5_Tablas_Extra_Cola_Facturas_11_11_2024.sql"

    Private Shared comentarios As String = ""

    ''' <summary>
    ''' ACTUALIZAR CONTIENE LAS SENTENCIAS SQL NECESARIAS
    ''' PARA LEVANTAR UNA VERSION FUNCIONAL DEL SISTEMA
    ''' </summary>
    ''' <param name="cnn"></param>
    ''' <remarks></remarks>
    Public Shared Sub ACTUALIZAR(ByVal cnn As SqlClient.SqlConnection)
        ' BeginTransaction needs cnn to be open already. SqlClient rejects commands on a
        ' connection with a pending local transaction unless the command carries that transaction,
        ' so every step below receives trs.
        trs = cnn.BeginTransaction

        ' The sales-queue steps run first, one per table name. They depend on each other only
        ' through the shared trs.
        COLA_VENTAS_FACTURAS(trs)
        COLA_VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS(trs)
        COLA_VENTAS_FACTURAS_ERRORES(trs)
        COLA_VENTAS_FACTURAS_FACTURAS(trs)
        COLA_VENTAS_FACTURAS_IMPUESTOS(trs)
        COLA_VENTAS_FACTURAS_ITEMS(trs)
        COLA_VENTAS_FACTURAS_PEDIDOS(trs)
        COLA_VENTAS_FACTURAS_REMITOS(trs)

        ' The treasury-queue steps follow the same drop-then-DELETE pattern as the sales steps.
        COLA_ASIENTOS_TESORERIA(trs)
        COLA_ASIENTOS_TESORERIA_CHEQUES_TERCEROS(trs)
        COLA_ASIENTOS_TESORERIA_IMPUTACIONES(trs)
        COLA_ASIENTOS_TESORERIA_TARJETAS_DEBITO(trs)
        COLA_ASIENTOS_TESORERIA_TARJETAS_CREDITO(trs)
        COLA_ASIENTOS_TESORERIA_VALES_COMPRA(trs)

        ' Version bookkeeping runs only after all fourteen table steps have returned, and inside
        ' the same transaction. Once committed, the stored version therefore matches the table
        ' changes it describes.
        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        ' Application.ProductVersion is the running executable's product version string. It is
        ' recorded alongside numero_version, fecha_version and comentarios, which is empty.
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)
        ' Commit is the last statement. If any earlier call throws, execution leaves the method
        ' before this line and the work stays uncommitted.
        trs.Commit()
    End Sub


    ''' <summary>
    ''' No existence check or DROP runs here, unlike the other thirteen steps; only the DELETE call
    ''' on the name.
    ''' </summary>
    Private Shared Sub COLA_VENTAS_FACTURAS(ByVal trs As SqlClient.SqlTransaction)
        oGT_TABLAS.DELETE(trs, "COLA_VENTAS_FACTURAS")
    End Sub

    ''' <summary>
    ''' DROP TABLE on a missing table raises a SQL error. The existence check lets this step run
    ''' against a database with or without the table.
    ''' </summary>
    Private Shared Sub COLA_VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS(ByVal trs As SqlClient.SqlTransaction)
        If oSQLServerManagement.EXISTE_TABLA(trs, "COLA_VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS") Then
            ' The command is bound to trs.Connection and trs, so it joins the open transaction.
            ' SQL Server DDL is transactional, so the drop becomes permanent only at Commit.
            Using cmmd As New SqlClient.SqlCommand("DROP TABLE COLA_VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS", trs.Connection, trs)
                cmmd.ExecuteNonQuery()
            End Using
        End If
        ' This runs whether or not the table existed, so the DELETE happens even where the drop
        ' was skipped.
        oGT_TABLAS.DELETE(trs, "COLA_VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS")
    End Sub

    Private Shared Sub COLA_VENTAS_FACTURAS_ERRORES(ByVal trs As SqlClient.SqlTransaction)
        If oSQLServerManagement.EXISTE_TABLA(trs, "COLA_VENTAS_FACTURAS_ERRORES") Then
            ' Using disposes the command right after it runs. The connection and transaction stay
            ' open because ACTUALIZAR owns them.
            Using cmmd As New SqlClient.SqlCommand("DROP TABLE COLA_VENTAS_FACTURAS_ERRORES", trs.Connection, trs)
                cmmd.ExecuteNonQuery()
            End Using
        End If
        oGT_TABLAS.DELETE(trs, "COLA_VENTAS_FACTURAS_ERRORES")
    End Sub

    ''' <summary>
    ''' The table name literal appears three times here: in the check, in the DROP text and in the
    ''' DELETE argument. All three must change together.
    ''' </summary>
    Private Shared Sub COLA_VENTAS_FACTURAS_FACTURAS(ByVal trs As SqlClient.SqlTransaction)
        If oSQLServerManagement.EXISTE_TABLA(trs, "COLA_VENTAS_FACTURAS_FACTURAS") Then
            Using cmmd As New SqlClient.SqlCommand("DROP TABLE COLA_VENTAS_FACTURAS_FACTURAS", trs.Connection, trs)
                cmmd.ExecuteNonQuery()
            End Using
        End If
        oGT_TABLAS.DELETE(trs, "COLA_VENTAS_FACTURAS_FACTURAS")
    End Sub

    Private Shared Sub COLA_VENTAS_FACTURAS_IMPUESTOS(ByVal trs As SqlClient.SqlTransaction)
        If oSQLServerManagement.EXISTE_TABLA(trs, "COLA_VENTAS_FACTURAS_IMPUESTOS") Then
            Using cmmd As New SqlClient.SqlCommand("DROP TABLE COLA_VENTAS_FACTURAS_IMPUESTOS", trs.Connection, trs)
                cmmd.ExecuteNonQuery()
            End Using
        End If
        oGT_TABLAS.DELETE(trs, "COLA_VENTAS_FACTURAS_IMPUESTOS")
    End Sub

    ''' <summary>
    ''' The row count returned by ExecuteNonQuery is ignored; for DROP TABLE it carries nothing
    ''' useful.
    ''' </summary>
    Private Shared Sub COLA_VENTAS_FACTURAS_ITEMS(ByVal trs As SqlClient.SqlTransaction)
        If oSQLServerManagement.EXISTE_TABLA(trs, "COLA_VENTAS_FACTURAS_ITEMS") Then
            Using cmmd As New SqlClient.SqlCommand("DROP TABLE COLA_VENTAS_FACTURAS_ITEMS", trs.Connection, trs)
                cmmd.ExecuteNonQuery()
            End Using
        End If
        oGT_TABLAS.DELETE(trs, "COLA_VENTAS_FACTURAS_ITEMS")
    End Sub

    Private Shared Sub COLA_VENTAS_FACTURAS_PEDIDOS(ByVal trs As SqlClient.SqlTransaction)
        If oSQLServerManagement.EXISTE_TABLA(trs, "COLA_VENTAS_FACTURAS_PEDIDOS") Then
            Using cmmd As New SqlClient.SqlCommand("DROP TABLE COLA_VENTAS_FACTURAS_PEDIDOS", trs.Connection, trs)
                cmmd.ExecuteNonQuery()
            End Using
        End If
        oGT_TABLAS.DELETE(trs, "COLA_VENTAS_FACTURAS_PEDIDOS")
    End Sub

    Private Shared Sub COLA_VENTAS_FACTURAS_REMITOS(ByVal trs As SqlClient.SqlTransaction)
        If oSQLServerManagement.EXISTE_TABLA(trs, "COLA_VENTAS_FACTURAS_REMITOS") Then
            Using cmmd As New SqlClient.SqlCommand("DROP TABLE COLA_VENTAS_FACTURAS_REMITOS", trs.Connection, trs)
                cmmd.ExecuteNonQuery()
            End Using
        End If
        oGT_TABLAS.DELETE(trs, "COLA_VENTAS_FACTURAS_REMITOS")
    End Sub

    ''' <summary>
    ''' SQL Server refuses to drop a table that a foreign key still references. Such a reference
    ''' would make this step throw and leave the transaction uncommitted.
    ''' </summary>
    Private Shared Sub COLA_ASIENTOS_TESORERIA(ByVal trs As SqlClient.SqlTransaction)
        If oSQLServerManagement.EXISTE_TABLA(trs, "COLA_ASIENTOS_TESORERIA") Then
            Using cmmd As New SqlClient.SqlCommand("DROP TABLE COLA_ASIENTOS_TESORERIA", trs.Connection, trs)
                cmmd.ExecuteNonQuery()
            End Using
        End If
        oGT_TABLAS.DELETE(trs, "COLA_ASIENTOS_TESORERIA")
    End Sub

    Private Shared Sub COLA_ASIENTOS_TESORERIA_CHEQUES_TERCEROS(ByVal trs As SqlClient.SqlTransaction)
        If oSQLServerManagement.EXISTE_TABLA(trs, "COLA_ASIENTOS_TESORERIA_CHEQUES_TERCEROS") Then
            Using cmmd As New SqlClient.SqlCommand("DROP TABLE COLA_ASIENTOS_TESORERIA_CHEQUES_TERCEROS", trs.Connection, trs)
                cmmd.ExecuteNonQuery()
            End Using
        End If
        oGT_TABLAS.DELETE(trs, "COLA_ASIENTOS_TESORERIA_CHEQUES_TERCEROS")
    End Sub

    Private Shared Sub COLA_ASIENTOS_TESORERIA_IMPUTACIONES(ByVal trs As SqlClient.SqlTransaction)
        If oSQLServerManagement.EXISTE_TABLA(trs, "COLA_ASIENTOS_TESORERIA_IMPUTACIONES") Then
            Using cmmd As New SqlClient.SqlCommand("DROP TABLE COLA_ASIENTOS_TESORERIA_IMPUTACIONES", trs.Connection, trs)
                cmmd.ExecuteNonQuery()
            End Using
        End If
        oGT_TABLAS.DELETE(trs, "COLA_ASIENTOS_TESORERIA_IMPUTACIONES")
    End Sub

    Private Shared Sub COLA_ASIENTOS_TESORERIA_TARJETAS_DEBITO(ByVal trs As SqlClient.SqlTransaction)
        If oSQLServerManagement.EXISTE_TABLA(trs, "COLA_ASIENTOS_TESORERIA_TARJETAS_DEBITO") Then
            Using cmmd As New SqlClient.SqlCommand("DROP TABLE COLA_ASIENTOS_TESORERIA_TARJETAS_DEBITO", trs.Connection, trs)
                cmmd.ExecuteNonQuery()
            End Using
        End If
        oGT_TABLAS.DELETE(trs, "COLA_ASIENTOS_TESORERIA_TARJETAS_DEBITO")
    End Sub

    Private Shared Sub COLA_ASIENTOS_TESORERIA_TARJETAS_CREDITO(ByVal trs As SqlClient.SqlTransaction)
        If oSQLServerManagement.EXISTE_TABLA(trs, "COLA_ASIENTOS_TESORERIA_TARJETAS_CREDITO") Then
            Using cmmd As New SqlClient.SqlCommand("DROP TABLE COLA_ASIENTOS_TESORERIA_TARJETAS_CREDITO", trs.Connection, trs)
                cmmd.ExecuteNonQuery()
            End Using
        End If
        oGT_TABLAS.DELETE(trs, "COLA_ASIENTOS_TESORERIA_TARJETAS_CREDITO")
    End Sub

    ''' <summary>
    ''' This is the final table step; after it, ACTUALIZAR moves on to version bookkeeping.
    ''' </summary>
    Private Shared Sub COLA_ASIENTOS_TESORERIA_VALES_COMPRA(ByVal trs As SqlClient.SqlTransaction)
        If oSQLServerManagement.EXISTE_TABLA(trs, "COLA_ASIENTOS_TESORERIA_VALES_COMPRA") Then
            Using cmmd As New SqlClient.SqlCommand("DROP TABLE COLA_ASIENTOS_TESORERIA_VALES_COMPRA", trs.Connection, trs)
                cmmd.ExecuteNonQuery()
            End Using
        End If
        ' This DELETE is the last table command before control returns to ACTUALIZAR's version
        ' calls.
        oGT_TABLAS.DELETE(trs, "COLA_ASIENTOS_TESORERIA_VALES_COMPRA")
    End Sub


End Class
