' Upgrades the database to version 1174 in one transaction by adding two address columns to
' TABLA_PUNTOS_VENTA and filling them from TABLA_CUITS. The columns are added first. Then every
' CUIT row is read, and its DOMICILIO and DOMICILIO2 are copied to every point of sale whose
' REGISTRO_CUIT matches. Finally the table is stamped with 1174, and the global version and
' history are committed.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Public Class oVERSION1174
    Private Shared trs As SqlTransaction
    Const numero_version = 1174
    Const fecha_version = #12/10/2020#
    Const comentarios = ""

    Public Shared Sub ACTUALIZAR(ByVal cnn As SqlConnection)

        trs = cnn.BeginTransaction()

        'CONTROL DE VERSIONES POR TABLAS

        TABLA_PUNTOS_VENTA(trs)



        'hasta acá

        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)

        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

        trs.Commit()

    End Sub

    Private Shared Sub TABLA_PUNTOS_VENTA(ByVal trs As SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "TABLA_PUNTOS_VENTA") < numero_version Then

            Using cmd As New SqlCommand("
            ALTER TABLE TABLA_PUNTOS_VENTA 
            ADD 
            DOMICILIO1 NVARCHAR(50), 
            DOMICILIO2 NVARCHAR(50)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using da As New SqlDataAdapter("SELECT * FROM TABLA_CUITS", trs.Connection)
                ' The adapter's select command must carry the open transaction, or SqlClient
                ' refuses to run it on this connection.
                da.SelectCommand.Transaction = trs

                Dim dt As New DataTable
                da.Fill(dt)

                For Each row As DataRow In dt.Rows

                    ' A CUIT with no matching points of sale updates zero rows. A NULL address in
                    ' the CUIT row is passed through as DBNull, which leaves the new column NULL.
                    Using cmd As New SqlCommand("
                  UPDATE 
                  TABLA_PUNTOS_VENTA 
                  SET 
                  DOMICILIO1 = @DOMICILIO1, 
                  DOMICILIO2 = @DOMICILIO2
                  WHERE REGISTRO_CUIT = @REGISTRO_CUIT", trs.Connection, trs)
                        cmd.Parameters.AddWithValue("@REGISTRO_CUIT", row("REGISTRO"))
                        cmd.Parameters.AddWithValue("@DOMICILIO1", row("DOMICILIO"))
                        cmd.Parameters.AddWithValue("@DOMICILIO2", row("DOMICILIO2"))
                        cmd.ExecuteNonQuery()
                    End Using

                Next
            End Using

            oGT_TABLAS.UPDATE(trs, "TABLA_PUNTOS_VENTA", numero_version, fecha_version)
        End If
    End Sub



End Class
