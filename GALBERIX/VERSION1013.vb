' Upgrade step 1013 drops a price list column from TABLA_PERFILES_VENTAS and a ticket description
' length column from TABLA_CUITS, then records version 1013. Both ALTERs share the caller's
' transaction, so a failure in either one leaves this step's version and history rows unwritten.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Module VERSION1013
    ''' <summary>
    ''' Schema step 1013 drops two columns. Their data is lost, and they are not checked for
    ''' existence first.
    ''' </summary>
    Public Sub ActualizaVersionBase1013(ByVal trs As SqlClient.SqlTransaction)
        'Actualiza la versión
        Dim nVersion As Integer = 1013
        Dim dVersion As Date = #4/24/2018#
        Dim bVersion_Modelado_Diferente As String = "Nuevo módulo de emisión de Vales de créidito."

        '//////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
        Using cmd As New SqlCommand("ALTER TABLE TABLA_PERFILES_VENTAS DROP COLUMN CODIGO_LISTA_PRECIOS_CLIENTES_EVENTUALES", trs.Connection, trs) : cmd.ExecuteNonQuery() : End Using
        ' Runs only if the first drop succeeded. SQL Server refuses DROP COLUMN while an index or
        ' constraint depends on the column, and that exception ends the step here.
        Using cmd As New SqlCommand("ALTER TABLE TABLA_CUITS DROP COLUMN LONGITUD_DESCRIPCION_ITEM_TIQUE", trs.Connection, trs) : cmd.ExecuteNonQuery() : End Using
        '//////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////

        'Actualiza la versión
        oVERSION.UPDATE_VERSION(trs, nVersion, dVersion)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, nVersion, Application.ProductVersion, dVersion, bVersion_Modelado_Diferente)

    End Sub
End Module
