''' <summary>
''' Fills REGISTRO_INTERNO on ASIENTOS_TESORERIA_CHEQUES_PROPIOS rows with a sequence number, copies
''' it to the matching ANULADOS and COBRADOS rows, then records database version 1114.
''' ASIENTOS_TESORERIA_CHEQUES_PROPIOS works in two passes within the same transaction. The first
''' numbers the entry rows of each TABLA_CUITS record. The second reads those numbers back and
''' writes them to the other two tables, so it must follow the first. All three tables are stamped
''' only when the main table's stored version was below this one.
''' </summary>
Module VERSION01114

    Dim numero_version As Integer = 1114
    Dim fecha_version As Date = #8/13/2019#
    Dim comentarios As String = "Campo nuevo en TABLA_ALMACENES de CONTROL_STOCK."

    '10944 version
    Public Sub ACTUALIZAR1114(ByVal trs As SqlClient.SqlTransaction)
        '10930 version
        ASIENTOS_TESORERIA_CHEQUES_PROPIOS(trs)
        'Fin 10930 version

        'Fin 10944 version


        Fenix_Datos_GT.oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        Fenix_Datos_GT.oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

    End Sub

    '10930 version
    Private Sub ASIENTOS_TESORERIA_CHEQUES_PROPIOS(ByVal trs As SqlClient.SqlTransaction)
        ' Only the main table's version is checked. The ANULADOS and COBRADOS tables are stamped
        ' inside this branch without their own stored versions being read.
        If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "ASIENTOS_TESORERIA_CHEQUES_PROPIOS") < numero_version Then


            'Actualizar numero de registro interno para que puedan importar automaticamente el asiento del cheque al entrar un cheque al sistema
            Using da As New SqlClient.SqlDataAdapter("SELECT * FROM TABLA_CUITS", trs.Connection)
                ' A command on a connection with a pending local transaction must carry that
                ' transaction, or SqlClient refuses to execute it.
                da.SelectCommand.Transaction = trs

                Dim dt As New DataTable
                ' Fill reads the whole result set and closes its reader before the loop below
                ' sends UPDATEs on the same connection.
                da.Fill(dt)

                For i As Integer = 0 To dt.Rows.Count - 1 Step 1

                    ' Reset for each TABLA_CUITS row, so numbering restarts at 1 for every
                    ' REGISTRO_CUIT.
                    Dim IndiceComprobante As Integer = 0

                    Using da2 As New SqlClient.SqlDataAdapter("SELECT * 
                                                      FROM ASIENTOS_TESORERIA_CHEQUES_PROPIOS 
                                                      WHERE 
                                                      REGISTRO_CUIT = @REGISTRO_CUIT 
                                                      ORDER BY 
                                                      REGISTRO, RENGLON_IMPUTACION", trs.Connection)
                        da2.SelectCommand.Transaction = trs

                        da2.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", dt.Rows(i)("REGISTRO"))

                        Dim dt2 As New DataTable

                        da2.Fill(dt2)

                        For j As Integer = 0 To dt2.Rows.Count - 1 Step 1

                            IndiceComprobante += 1

                            ' Matches on the row's REGISTRO_CUIT, REGISTRO and RENGLON_IMPUTACION
                            ' to write the counter value just reached for it.
                            Using cmd As New SqlClient.SqlCommand("UPDATE ASIENTOS_TESORERIA_CHEQUES_PROPIOS SET REGISTRO_INTERNO = @REGISTRO_INTERNO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO AND RENGLON_IMPUTACION = @RENGLON_IMPUTACION", trs.Connection, trs)
                                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", dt2.Rows(j)("REGISTRO_CUIT"))
                                cmd.Parameters.AddWithValue("@REGISTRO", dt2.Rows(j)("REGISTRO"))
                                cmd.Parameters.AddWithValue("@RENGLON_IMPUTACION", dt2.Rows(j)("RENGLON_IMPUTACION"))
                                cmd.Parameters.AddWithValue("@REGISTRO_INTERNO", IndiceComprobante)
                                cmd.ExecuteNonQuery()
                            End Using

                        Next

                    End Using

                Next
            End Using


            ' Read after the first pass in the same transaction, so REGISTRO_INTERNO already holds
            ' the newly assigned numbers.
            Using da As New SqlClient.SqlDataAdapter("SELECT * FROM ASIENTOS_TESORERIA_CHEQUES_PROPIOS", trs.Connection)
                da.SelectCommand.Transaction = trs

                Dim dt As New DataTable
                da.Fill(dt)

                ' Rows are matched by REGISTRO_CUIT, BANCO and NUMERO_CHEQUE. When several entry
                ' rows share a cheque, each overwrites the previous value and the row read last
                ' wins; without an ORDER BY, that read order is whatever the server returns.
                For i As Integer = 0 To dt.Rows.Count - 1 Step 1

                    Using cmd As New SqlClient.SqlCommand("UPDATE 
                                             ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS 
                                             SET REGISTRO_INTERNO = @REGISTRO_INTERNO 
                                             WHERE 
                                             REGISTRO_CUIT = @REGISTRO_CUIT AND 
                                             BANCO = @BANCO AND 
                                             NUMERO_CHEQUE = @NUMERO_CHEQUE", trs.Connection, trs)
                        cmd.Parameters.AddWithValue("@REGISTRO_CUIT", dt.Rows(i)("REGISTRO_CUIT"))
                        cmd.Parameters.AddWithValue("@BANCO", dt.Rows(i)("BANCO"))
                        cmd.Parameters.AddWithValue("@NUMERO_CHEQUE", dt.Rows(i)("NUMERO_CHEQUE"))
                        cmd.Parameters.AddWithValue("@REGISTRO_INTERNO", dt.Rows(i)("REGISTRO_INTERNO"))
                        cmd.ExecuteNonQuery()
                    End Using

                    ' The same copy into ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS; a cheque
                    ' with no row there updates nothing.
                    Using cmd As New SqlClient.SqlCommand("UPDATE 
                                             ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS 
                                             SET REGISTRO_INTERNO = @REGISTRO_INTERNO 
                                             WHERE 
                                             REGISTRO_CUIT = @REGISTRO_CUIT AND 
                                             BANCO = @BANCO AND 
                                             NUMERO_CHEQUE = @NUMERO_CHEQUE", trs.Connection, trs)
                        cmd.Parameters.AddWithValue("@REGISTRO_CUIT", dt.Rows(i)("REGISTRO_CUIT"))
                        cmd.Parameters.AddWithValue("@BANCO", dt.Rows(i)("BANCO"))
                        cmd.Parameters.AddWithValue("@NUMERO_CHEQUE", dt.Rows(i)("NUMERO_CHEQUE"))
                        cmd.Parameters.AddWithValue("@REGISTRO_INTERNO", dt.Rows(i)("REGISTRO_INTERNO"))
                        cmd.ExecuteNonQuery()
                    End Using

                Next
            End Using


            Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "ASIENTOS_TESORERIA_CHEQUES_PROPIOS", numero_version, fecha_version)

            '10943 version
            Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS", numero_version, fecha_version)

            '10944 version
            Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS", numero_version, fecha_version)

            'Fin 10944 version
        End If
    End Sub
    'Fin 10946 version


End Module
