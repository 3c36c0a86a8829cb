' Upgrades the database to version 1455 in a single transaction begun on the caller's connection.
' Each private step reads the version recorded for one table and applies its schema change only
' when that version is below 1455. It then records 1455 for that table, so a rerun after a partial
' upgrade repeats no finished step. One step adds a flag column to the item families table, and
' the others widen DESCRIPCION columns to 30 characters on the tax tables. The global version and
' a history row are written last, then the transaction is committed.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT

Public Class oVERSION1455

    ''' <summary>
    ''' Shared field that holds the transaction begun in ACTUALIZAR; the steps receive it as a
    ''' parameter that shadows this field.
    ''' </summary>
    Private Shared trs As SqlTransaction
    ''' <summary>
    ''' Serves both as the global version written at the end and as the per-table marker that each
    ''' step compares against and stores.
    ''' </summary>
    Private Shared numero_version As Int32 = 1455
    Private Shared fecha_version As Date = #3/28/2023#
    Private Shared comentarios As String = ""


    Public Shared Sub ACTUALIZAR(ByVal cnn As SqlConnection)
        ' Every command below is bound to this transaction, as SqlClient requires for commands on
        ' a connection with a pending local transaction; nothing becomes permanent until the
        ' Commit.
        trs = cnn.BeginTransaction

        TABLA_FAMILIAS_ITEMS(trs)


        BORRADOR_VENTAS_FACTURAS_IMPUESTOS(trs)

        COLA_VENTAS_FACTURAS_IMPUESTOS(trs)
        VENTAS_FACTURAS_IMPUESTOS(trs)
        VENTAS_PEDIDOS_IMPUESTOS(trs)
        VENTAS_PRESUPUESTOS_IMPUESTOS(trs)

        TABLA_IMPUESTOS_VENTAS(trs)

        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

        trs.Commit()

    End Sub


    Private Shared Sub BORRADOR_VENTAS_FACTURAS_IMPUESTOS(ByVal trs As SqlClient.SqlTransaction)
        ' Example: a recorded version of 1454 passes the check and the column is altered, while a
        ' recorded 1455 or higher skips the step.
        If oGT_TABLAS.SELECT_VERSION(trs, "BORRADOR_VENTAS_FACTURAS_IMPUESTOS") < numero_version Then


            ' ALTER COLUMN to NVARCHAR(30) raises an error if any stored DESCRIPCION is longer
            ' than 30 characters, which stops ACTUALIZAR before the Commit.
            Using oCMD As New SqlCommand("ALTER TABLE BORRADOR_VENTAS_FACTURAS_IMPUESTOS ALTER COLUMN DESCRIPCION NVARCHAR(30)", trs.Connection, trs)
                oCMD.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "BORRADOR_VENTAS_FACTURAS_IMPUESTOS", numero_version, fecha_version)
        End If
    End Sub

    Private Shared Sub COLA_VENTAS_FACTURAS_IMPUESTOS(ByVal trs As SqlClient.SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "COLA_VENTAS_FACTURAS_IMPUESTOS") < numero_version Then


            Using oCMD As New SqlCommand("ALTER TABLE COLA_VENTAS_FACTURAS_IMPUESTOS ALTER COLUMN DESCRIPCION NVARCHAR(30)", trs.Connection, trs)
                oCMD.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "COLA_VENTAS_FACTURAS_IMPUESTOS", numero_version, fecha_version)
        End If
    End Sub

    Private Shared Sub VENTAS_FACTURAS_IMPUESTOS(ByVal trs As SqlClient.SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "VENTAS_FACTURAS_IMPUESTOS") < numero_version Then


            Using oCMD As New SqlCommand("ALTER TABLE VENTAS_FACTURAS_IMPUESTOS ALTER COLUMN DESCRIPCION NVARCHAR(30)", trs.Connection, trs)
                oCMD.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "VENTAS_FACTURAS_IMPUESTOS", numero_version, fecha_version)
        End If
    End Sub

    Private Shared Sub VENTAS_PEDIDOS_IMPUESTOS(ByVal trs As SqlClient.SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "VENTAS_PEDIDOS_IMPUESTOS") < numero_version Then


            Using oCMD As New SqlCommand("ALTER TABLE VENTAS_PEDIDOS_IMPUESTOS ALTER COLUMN DESCRIPCION NVARCHAR(30)", trs.Connection, trs)
                oCMD.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "VENTAS_PEDIDOS_IMPUESTOS", numero_version, fecha_version)
        End If
    End Sub

    Private Shared Sub VENTAS_PRESUPUESTOS_IMPUESTOS(ByVal trs As SqlClient.SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "VENTAS_PRESUPUESTOS_IMPUESTOS") < numero_version Then


            Using oCMD As New SqlCommand("ALTER TABLE VENTAS_PRESUPUESTOS_IMPUESTOS ALTER COLUMN DESCRIPCION NVARCHAR(30)", trs.Connection, trs)
                oCMD.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "VENTAS_PRESUPUESTOS_IMPUESTOS", numero_version, fecha_version)
        End If
    End Sub


    Private Shared Sub TABLA_FAMILIAS_ITEMS(ByVal trs As SqlClient.SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "TABLA_FAMILIAS_ITEMS") < numero_version Then


            ' The new column holds NULL for every existing row until the UPDATE below runs.
            Using oCMD As New SqlCommand("ALTER TABLE TABLA_FAMILIAS_ITEMS ADD PERCEPCION_5329 BIT", trs.Connection, trs)
                oCMD.ExecuteNonQuery()
            End Using

            ' Issued as a separate command after the ALTER, so the column already exists when this
            ' statement is compiled.
            Using oCMD As New SqlCommand("UPDATE TABLA_FAMILIAS_ITEMS SET PERCEPCION_5329 = 0", trs.Connection, trs)
                oCMD.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "TABLA_FAMILIAS_ITEMS", numero_version, fecha_version)
        End If
    End Sub


    Private Shared Sub TABLA_IMPUESTOS_VENTAS(ByVal trs As SqlClient.SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "TABLA_IMPUESTOS_VENTAS") < numero_version Then


            Using oCMD As New SqlCommand("ALTER TABLE TABLA_IMPUESTOS_VENTAS ALTER COLUMN DESCRIPCION NVARCHAR(30)", trs.Connection, trs)
                oCMD.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "TABLA_IMPUESTOS_VENTAS", numero_version, fecha_version)
        End If
    End Sub


End Class
