' Loads the bank list from the first worksheet, HOJA1, of an Excel workbook through the ACE OLE DB
' provider and then replaces the contents of TABLA_BANCOS in SQL Server with those rows. The
' workbook is read completely into a DataTable before any database work starts. If reading fails,
' a message box is shown and the method returns without touching the table. The delete and every
' insert share one transaction, so they only take effect together at the commit.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Datos_GT.mInstruccionesSistema

Imports System.Data.SqlClient
Imports System.IO
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility
Imports System.Drawing.Printing
Imports System.Math
Imports Gma.QrCodeNet.Encoding
Imports Newtonsoft.Json.Bson

Class oInicializaTablas


    Public Shared Sub InicializaTablaBancos(ByVal Path As String)

        Dim objConnectionString As New System.Data.OleDb.OleDbConnectionStringBuilder()

        objConnectionString.DataSource = Path
        objConnectionString.Provider = "Microsoft.ACE.OLEDB.12.0"
        ' HDR=YES treats the sheet's first row as column names, so the sheet must have headers
        ' TIPO and NOMBRE, which the insert loop reads by name.
        objConnectionString.Add("Extended Properties", "Excel 12.0 Xml;HDR=YES;IMEX=0;")

        Dim dt As New DataTable

        Using myOleDbConnection As New System.Data.OleDb.OleDbConnection(objConnectionString.ConnectionString)

            Try

                myOleDbConnection.Open()
                Using adData As New System.Data.OleDb.OleDbDataAdapter("SELECT * FROM [HOJA1$]", myOleDbConnection)
                    Try
                        adData.Fill(dt)
                    Catch ex As Exception
                        MessageBox.Show("No se pudo inicializar la tabla de bancos debido a " & vbCrLf & ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        ' Returning here, or in the outer handler, happens before the SQL block,
                        ' so TABLA_BANCOS keeps its previous rows.
                        Return
                    End Try

                End Using

            Catch ex As Exception
                MessageBox.Show("No se pudo inicializar la tabla de bancos debido a " & vbCrLf & ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return
            End Try

        End Using

        Using sqlconection As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER)

            sqlconection.Open()

            Dim trans As SqlClient.SqlTransaction = sqlconection.BeginTransaction

            ' The delete runs inside the same transaction as the inserts, so other readers never
            ' see the table empty unless the commit succeeds.
            Using sqlcommand As New SqlCommand("DELETE FROM TABLA_BANCOS", trans.Connection, trans)

                sqlcommand.ExecuteNonQuery()

            End Using

            For fila As Integer = 0 To dt.Rows.Count - 1

                ' CInt on TIPO throws for an empty or non-numeric cell; the exception then escapes
                ' before Commit, and disposing the connection discards the uncommitted delete.
                oTABLA_BANCOS.INSERT(trans, CInt(dt.Rows(fila)("TIPO")), dt.Rows(fila)("NOMBRE").ToString())

            Next

            trans.Commit()

        End Using

    End Sub

End Class
