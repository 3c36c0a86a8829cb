' Applies version 1096: it adds IMPORTE_VALE to ASIENTOS_TESORERIA_VALES_COMPRA and fills it from
' VALES_COMPRA, then records the database version and history. The column step runs only while the
' table's stored version is below 1096.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT


Module VERSION1096

    Dim numero_version As Integer = 1096
    Dim fecha_version As Date = #4/16/2019#
    Dim comentarios As String = ""


    Public Sub ACTUALIZAR1096(ByVal trs As SqlTransaction)

        'Se agrega la columna IMPORTE_VALE a la tabla ASIENTOS_TESORERIA_VALES_COMPRA
        ASIENTOS_TESORERIA_VALES_COMPRA(trs)


        '*) actualizamos la version de la base
        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)
    End Sub

    Private Sub ASIENTOS_TESORERIA_VALES_COMPRA(ByVal trs As SqlTransaction)
        If Not oGT_TABLAS.SELECT_VERSION(trs, "ASIENTOS_TESORERIA_VALES_COMPRA") >= numero_version Then

            Using oCmd As New SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_VALES_COMPRA ADD IMPORTE_VALE MONEY", trs.Connection, trs)
                oCmd.ExecuteNonQuery()
            End Using

            ' Copies IMPORTE from the VALES_COMPRA row with the same REGISTRO_CUIT whose REGISTRO
            ' equals REGISTRO_VALE_CREDITO; rows with no match get 0 through ISNULL. The query
            ' refers to REGISTRO_VALE_CREDITO, which step 1100 renames, so this step has to run
            ' before that one.
            Using oCmd As New SqlCommand("UPDATE ASIENTOS_TESORERIA_VALES_COMPRA SET IMPORTE_VALE = ISNULL((SELECT IMPORTE FROM VALES_COMPRA WHERE REGISTRO_CUIT = ASIENTOS_TESORERIA_VALES_COMPRA.REGISTRO_CUIT AND REGISTRO = ASIENTOS_TESORERIA_VALES_COMPRA.REGISTRO_VALE_CREDITO), 0)", trs.Connection, trs)
                oCmd.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "ASIENTOS_TESORERIA_VALES_COMPRA", numero_version, fecha_version)
        End If
    End Sub


End Module
