' Upgrades the database to versions 910 and 911 on the caller's transaction, recording each
' version through oVERSION only after its schema steps have run without an exception. Version 910
' drops two purchase-receipt tables and then calls a series of CREATE and INICIALIZA routines.
' Version 911 adds an exchange-rate column to ENVIANDO_ASIENTOS_TESORERIA_IMPUTACIONES and fills
' it.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Datos_GT

Public Module VERSION0910

    Public Sub ActualizaVersionBase911(ByVal trs As SqlClient.SqlTransaction)
        'Actualiza la versión
        Dim nVersion As Integer = 911
        Dim dVersion As Date = #3/28/2018#
        Dim bVersion_Modelado_Diferente As String = ""

        '//////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
        Using cmd As New SqlCommand("ALTER TABLE ENVIANDO_ASIENTOS_TESORERIA_IMPUTACIONES ADD TIPO_CAMBIO MONEY", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        ' Every existing row is set to 1 so that none is left NULL. This runs as its own command
        ' so the column added above is already known when it compiles.
        Using cmd As New SqlCommand("UPDATE ENVIANDO_ASIENTOS_TESORERIA_IMPUTACIONES SET TIPO_CAMBIO = 1", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        '//////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////

        'Actualiza la versión
        oVERSION.UPDATE_VERSION(trs, nVersion, dVersion)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, nVersion, Application.ProductVersion, dVersion, bVersion_Modelado_Diferente)

    End Sub


    Public Sub ActualizaVersionBase910(ByVal trs As SqlClient.SqlTransaction)
        'Actualiza la versión
        Dim nVersion As Integer = 910
        Dim dVersion As Date = #1/7/2017#
        Dim bVersion_Modelado_Diferente As String = ""

        '//////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
        Using cmd As New SqlCommand("DROP TABLE COMPRAS_RECEPCION", trs.Connection, trs)
            ' DROP TABLE has no existence check here. If either table is missing, the error leaves
            ' the method before the CREATE calls and the version update.
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("DROP TABLE COMPRAS_RECEPCION_ITEMS", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        ' These calls run only after both DROP statements have succeeded, and INICIALIZA runs
        ' last.
        oTIPOS_CONTROL_ENTREGA_FACTURA_COMPRA.CREATE(trs)
        oCOMPRAS_RECEPCION.CREATE(trs)
        oCOMPRAS_RECEPCION_ITEMS.CREATE(trs)
        oCOMPRAS_FACTURAS_RECEPCION.CREATE(trs)
        oTIPOS_IMPUTACION_ITEM_COMPRA.INICIALIZA(trs)
        '//////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////

        'Actualiza la versión
        oVERSION.UPDATE_VERSION(trs, nVersion, dVersion)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, nVersion, Application.ProductVersion, dVersion, bVersion_Modelado_Diferente)

    End Sub
End Module
