' Upgrades the database to version 1460 in one transaction by adding an INT column
' CODIGO_LISTA_PRECIOS to four item tables. Each step runs only when its table's recorded version
' is below 1460 and then records 1460 for that table, so a rerun adds no column twice. The global
' version and a history row are written last, followed by the commit.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT

Public Class oVERSION1460

    Private Shared trs As SqlTransaction
    Private Shared numero_version As Int32 = 1460
    Private Shared fecha_version As Date = #7/27/2023#
    Private Shared comentarios As String = ""


    Public Shared Sub ACTUALIZAR(ByVal cnn As SqlConnection)
        ' The four steps are independent, so their order only decides which table's ALTER runs
        ' first. An error in any of them prevents the Commit.
        trs = cnn.BeginTransaction


        VENTAS_FACTURAS_ITEMS(trs)

        COLA_VENTAS_FACTURAS_ITEMS(trs)

        VENTAS_PEDIDOS_ITEMS(trs)

        VENTAS_PRESUPUESTOS_ITEMS(trs)

        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

        trs.Commit()

    End Sub


    Private Shared Sub VENTAS_FACTURAS_ITEMS(ByVal trs As SqlClient.SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "VENTAS_FACTURAS_ITEMS") < numero_version Then


            ' With no default and no follow-up UPDATE, rows that existed before this step hold
            ' NULL in CODIGO_LISTA_PRECIOS.
            Using oCMD As New SqlCommand("ALTER TABLE VENTAS_FACTURAS_ITEMS ADD CODIGO_LISTA_PRECIOS INT", trs.Connection, trs)
                oCMD.ExecuteNonQuery()
            End Using

            ' Without this marker a second run would try to add the column again, which SQL Server
            ' rejects as a duplicate column name.
            oGT_TABLAS.UPDATE(trs, "VENTAS_FACTURAS_ITEMS", numero_version, fecha_version)
        End If
    End Sub

    Private Shared Sub COLA_VENTAS_FACTURAS_ITEMS(ByVal trs As SqlClient.SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "COLA_VENTAS_FACTURAS_ITEMS") < numero_version Then


            Using oCMD As New SqlCommand("ALTER TABLE COLA_VENTAS_FACTURAS_ITEMS ADD CODIGO_LISTA_PRECIOS INT", trs.Connection, trs)
                oCMD.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "COLA_VENTAS_FACTURAS_ITEMS", numero_version, fecha_version)
        End If
    End Sub

    Private Shared Sub VENTAS_PEDIDOS_ITEMS(ByVal trs As SqlClient.SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "VENTAS_PEDIDOS_ITEMS") < numero_version Then


            Using oCMD As New SqlCommand("ALTER TABLE VENTAS_PEDIDOS_ITEMS ADD CODIGO_LISTA_PRECIOS INT", trs.Connection, trs)
                oCMD.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "VENTAS_PEDIDOS_ITEMS", numero_version, fecha_version)
        End If
    End Sub

    Private Shared Sub VENTAS_PRESUPUESTOS_ITEMS(ByVal trs As SqlClient.SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "VENTAS_PRESUPUESTOS_ITEMS") < numero_version Then


            Using oCMD As New SqlCommand("ALTER TABLE VENTAS_PRESUPUESTOS_ITEMS ADD CODIGO_LISTA_PRECIOS INT", trs.Connection, trs)
                oCMD.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "VENTAS_PRESUPUESTOS_ITEMS", numero_version, fecha_version)
        End If
    End Sub


End Class
