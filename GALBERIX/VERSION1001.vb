' Upgrades the database to versions 1001, 1002 and 1003. Each method makes one change on the
' caller's transaction and then records the version and a description through oVERSION. The text
' in bVersion_Modelado_Diferente goes into the history row together with
' Application.ProductVersion. Version 1001 adds a security module entry, 1002 removes a column
' only when it exists, and 1003 inserts a point-of-sale function key.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Module VERSION1001
    Public Sub ActualizaVersionBase1003(ByVal trs As SqlClient.SqlTransaction)
        'Actualiza la versión
        Dim nVersion As Integer = 1003
        Dim dVersion As Date = #4/9/2018#
        ' This description, unlike the empty strings of the 800 series, is written into the
        ' history row by INSERT_HISTORIAL_VERSION below.
        Dim bVersion_Modelado_Diferente As String = "Nueva función de cambio de lista de precio en punto de venta consumidor final."

        '//////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
        oTECLAS_FUNCION_PUNTO_VENTA.INSERT(trs, TeclasFuncionPuntoVentaENUM.LISTA_PRECIOS, "LISTA PRECIOS", 119)
        '//////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////

        'Actualiza la versión
        oVERSION.UPDATE_VERSION(trs, nVersion, dVersion)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, nVersion, Application.ProductVersion, dVersion, bVersion_Modelado_Diferente)

    End Sub
    Public Sub ActualizaVersionBase1002(ByVal trs As SqlClient.SqlTransaction)
        'Actualiza la versión
        Dim nVersion As Integer = 1002
        Dim dVersion As Date = #4/6/2018#
        Dim bVersion_Modelado_Diferente As String = "Nueva opción en Herramientas para Reimputación global de conceptos de gasto."

        '//////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
        If oSQLServerManagement.COLUMNA_EXISTE(trs, "ASIENTOS_STOCK_ITEMS", "TIPO_ITEM") = True Then
            Using cmd As New SqlCommand("ALTER TABLE ASIENTOS_STOCK_ITEMS DROP COLUMN TIPO_ITEM", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
        End If
        '//////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////

        'Actualiza la versión
        oVERSION.UPDATE_VERSION(trs, nVersion, dVersion)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, nVersion, Application.ProductVersion, dVersion, bVersion_Modelado_Diferente)

    End Sub


    ''' <summary>
    ''' Adds one row through oSEGURIDAD_MODULOS.INSERT with only the first of its five Boolean flags
    ''' True, whereas ActualizaVersionBase1004 passes all five as True.
    ''' </summary>
    Public Sub ActualizaVersionBase1001(ByVal trs As SqlClient.SqlTransaction)
        'Actualiza la versión
        Dim nVersion As Integer = 1001
        Dim dVersion As Date = #4/6/2018#
        Dim bVersion_Modelado_Diferente As String = "Nueva opción en Herramientas para Reimputación global de conceptos de gasto."

        '//////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
        oSEGURIDAD_MODULOS.INSERT(trs, "GESTION", "HERRAMIENTAS", "REIMPUTACION GLOBAL DE CONCEPTO DE GASTOS", True, False, False, False, False)
        '//////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////

        'Actualiza la versión
        oVERSION.UPDATE_VERSION(trs, nVersion, dVersion)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, nVersion, Application.ProductVersion, dVersion, bVersion_Modelado_Diferente)

    End Sub

End Module
