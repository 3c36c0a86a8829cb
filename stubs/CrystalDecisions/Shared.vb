' Stand-in for the Crystal Reports runtime, namespace CrystalDecisions.Shared: export options, parameter fields and
' connection info as the program calls them.
Namespace CrystalDecisions.Shared

    ''' <summary>A report parameter: its name and the value the program gave it.</summary>
    Public Interface IParameterField
        ReadOnly Property Name As String
        ReadOnly Property CurrentValue As Object
    End Interface

    Public Enum ExportFormatType
        PortableDocFormat = 5
    End Enum

    Public Enum ExportDestinationType
        DiskFile = 1
    End Enum

    ''' <summary>Where an export goes: the file named here.</summary>
    Public Class DiskFileDestinationOptions
        Public Property DiskFileName As String
    End Class

    ''' <summary>Format options of a PDF export: every page, as plain text.</summary>
    Public Class PdfRtfWordFormatOptions
    End Class

    ''' <summary>What ReportDocument.Export writes, and where.</summary>
    Public Class ExportOptions
        Public Property ExportDestinationType As ExportDestinationType = ExportDestinationType.DiskFile
        Public Property ExportFormatType As ExportFormatType = ExportFormatType.PortableDocFormat
        Public Property DestinationOptions As Object
        Public Property FormatOptions As Object
    End Class

    ''' <summary>The request a cached report is asked for (only passed through).</summary>
    Public Class RequestContext
    End Class

    ''' <summary>The database a report reads: server, database and login, as SetConnection and SetLogon give them.</summary>
    Public Interface IConnectionInfo
        Sub SetConnection(server As String, database As String, useIntegratedSecurity As Boolean)
        Sub SetLogon(user As String, password As String)
    End Interface

    Public Class ConnectionInfo
        Implements IConnectionInfo

        Private _server, _database, _user, _password As String
        Private _integrated As Boolean

        Public Sub SetConnection(server As String, database As String, useIntegratedSecurity As Boolean) Implements IConnectionInfo.SetConnection
            _server = server
            _database = database
            _integrated = useIntegratedSecurity
        End Sub

        Public Sub SetLogon(user As String, password As String) Implements IConnectionInfo.SetLogon
            _user = user
            _password = password
        End Sub

        ''' <summary>SqlClient connection string for this server and database, or Nothing when no server was set.</summary>
        Friend Function ConnectionString() As String
            If String.IsNullOrEmpty(_server) Then Return Nothing
            Dim b As New System.Data.SqlClient.SqlConnectionStringBuilder()
            b.DataSource = _server
            If Not String.IsNullOrEmpty(_database) Then b.InitialCatalog = _database
            If _integrated Then
                b.IntegratedSecurity = True
            Else
                b.UserID = If(_user, "")
                b.Password = If(_password, "")
            End If
            Return b.ConnectionString
        End Function
    End Class

End Namespace
