' Upgrades the database to version 1011 by reading every row of TABLA_LISTAS_PRECIOS, adding a
' matching entry for each through oTABLA_LISTAS_PRECIOS_CONSUMIDOR_FINAL.INSERT, and then writing
' the version.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Module VERSION1011
    Public Sub ActualizaVersionBase1011(ByVal trs As SqlClient.SqlTransaction)
        'Actualiza la versión
        Dim nVersion As Integer = 1011
        Dim dVersion As Date = #4/18/2018#
        Dim bVersion_Modelado_Diferente As String = "Nuevo módulo de emisión de Vales de créidito."

        '//////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
        Using da As New SqlDataAdapter("SELECT * FROM TABLA_LISTAS_PRECIOS", trs.Connection)
            ' The adapter is built on the transaction's connection. SqlClient rejects a command on
            ' a connection with a pending local transaction unless the command is enlisted, so the
            ' transaction is set before Fill.
            da.SelectCommand.Transaction = trs
            Dim dt As New DataTable
            da.Fill(dt)

            For Each dr As DataRow In dt.Rows
                ' INSERT receives only the list code, so the row's CUIT is passed through
                ' mDB.REGISTRO_CUIT and must be set first. After the loop it holds the last row's
                ' value, and an empty table leaves it unchanged.
                mDB.REGISTRO_CUIT = CInt(dr.Item("REGISTRO_CUIT"))
                oTABLA_LISTAS_PRECIOS_CONSUMIDOR_FINAL.INSERT(trs, CInt(dr.Item("CODIGO")))
            Next
        End Using

        '//////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////

        'Actualiza la versión
        oVERSION.UPDATE_VERSION(trs, nVersion, dVersion)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, nVersion, Application.ProductVersion, dVersion, bVersion_Modelado_Diferente)

    End Sub
End Module
