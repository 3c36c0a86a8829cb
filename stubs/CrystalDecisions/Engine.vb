' Stand-in for the Crystal Reports runtime, namespace CrystalDecisions.CrystalReports.Engine: a report document holds
' its data sources, parameter values and selection formula, and renders them plainly (see Render.vb).
Imports System.ComponentModel
Imports CrystalDecisions.Shared

Namespace CrystalDecisions.CrystalReports.Engine

    ''' <summary>A report: tables with their data, parameter values, a record selection formula and subreports.</summary>
    Public Class ReportDocument
        Inherits Component

        Private ReadOnly _reportDefinition As New ReportDefinition()
        Private ReadOnly _dataDefinition As New DataDefinition()
        Private ReadOnly _database As New Database()
        Private ReadOnly _subreports As New Subreports()
        Private ReadOnly _connections As New DataSourceConnections()
        Private ReadOnly _exportOptions As New ExportOptions()
        Private ReadOnly _printOptions As New PrintOptions()
        Private _title As String

        Public Sub New()
        End Sub

        Friend Sub New(title As String)
            _title = title
        End Sub

        ''' <summary>The name the report is shown under: its subreport name, else its report file, else its class.</summary>
        Friend Overridable ReadOnly Property Title As String
            Get
                If Not String.IsNullOrEmpty(_title) Then Return _title
                Return Me.GetType().Name
            End Get
        End Property

        Public ReadOnly Property ReportDefinition As ReportDefinition
            Get
                Return _reportDefinition
            End Get
        End Property

        Public ReadOnly Property DataDefinition As DataDefinition
            Get
                Return _dataDefinition
            End Get
        End Property

        Public ReadOnly Property Database As Database
            Get
                Return _database
            End Get
        End Property

        Public ReadOnly Property Subreports As Subreports
            Get
                Return _subreports
            End Get
        End Property

        Public ReadOnly Property DataSourceConnections As DataSourceConnections
            Get
                Return _connections
            End Get
        End Property

        Public ReadOnly Property ExportOptions As ExportOptions
            Get
                Return _exportOptions
            End Get
        End Property

        Public ReadOnly Property PrintOptions As PrintOptions
            Get
                Return _printOptions
            End Get
        End Property

        ''' <summary>Keeps only the rows that match, e.g. "{T.F} = 5 AND {T.G} &lt; 3" (see RecordSelection).</summary>
        Public Property RecordSelectionFormula As String = ""

        ''' <summary>Gives the report its data: each table of a DataSet, or one DataTable/DataView, by table name.</summary>
        Public Sub SetDataSource(dataSource As Object)
            If TypeOf dataSource Is DataSet Then
                For Each dt As DataTable In DirectCast(dataSource, DataSet).Tables
                    _database.Tables.Item(dt.TableName).SetDataSource(dt)
                Next
            Else
                Dim dt As DataTable = Table.AsDataTable(dataSource)
                Dim name As String = dt.TableName
                If String.IsNullOrEmpty(name) Then
                    name = If(_database.Tables.Count > 0, _database.Tables.Item(0).Name, "Table1")
                End If
                _database.Tables.Item(name).SetDataSource(dt)
            End If
        End Sub

        ''' <summary>Sets the value of a parameter, adding the parameter when the report has none by that name.</summary>
        Public Sub SetParameterValue(name As String, value As Object)
            _dataDefinition.ParameterFields.Item(name).SetValue(value)
        End Sub

        ''' <summary>Checks that the databases the report reads (each connection that was set) can be reached.</summary>
        Public Sub VerifyDatabase()
            For Each c As ConnectionInfo In _connections
                Dim cs As String = c.ConnectionString()
                If cs Is Nothing Then Continue For
                Using cn As New System.Data.SqlClient.SqlConnection(cs)
                    cn.Open()
                End Using
            Next
        End Sub

        ''' <summary>Reads again from the database the tables that were read from it.</summary>
        Public Sub Refresh()
            For Each t As Table In _database.Tables
                t.ForgetDatabaseRows()
            Next
            For Each s As ReportDocument In _subreports
                s.Refresh()
            Next
        End Sub

        ''' <summary>Lets go of the report's data.</summary>
        Public Sub Close()
            _database.Tables.Clear()
            For Each s As ReportDocument In _subreports
                s.Close()
            Next
        End Sub

        ''' <summary>Writes the report to the file that ExportOptions.DestinationOptions names, as PDF.</summary>
        Public Sub Export()
            Dim dest As DiskFileDestinationOptions = TryCast(_exportOptions.DestinationOptions, DiskFileDestinationOptions)
            If dest Is Nothing OrElse String.IsNullOrEmpty(dest.DiskFileName) Then
                Throw New InvalidOperationException("Export: no file was given in ExportOptions.DestinationOptions.")
            End If
            Render.WritePdf(Render.Lines(Me), dest.DiskFileName)
        End Sub

        ''' <summary>Prints the report on PrintOptions.PrinterName (the default printer when empty).</summary>
        Public Sub PrintToPrinter(nCopies As Integer, collated As Boolean, startPageN As Integer, endPageN As Integer)
            Render.Print(Render.Lines(Me), _printOptions.PrinterName, nCopies, collated, startPageN, endPageN)
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then Close()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    ''' <summary>Base of the program's report classes; they name their report file through these properties.</summary>
    Public Class ReportClass
        Inherits ReportDocument

        Public Overridable Property ResourceName As String
        Public Overridable Property NewGenerator As Boolean
        Public Overridable Property FullResourceName As String

        Friend Overrides ReadOnly Property Title As String
            Get
                Dim r As String = ResourceName
                If String.IsNullOrEmpty(r) Then Return MyBase.Title
                Return System.IO.Path.GetFileNameWithoutExtension(r)
            End Get
        End Property
    End Class

    Public Class PrintOptions
        Public Property PrinterName As String = ""
    End Class

    Public Class Section
        Public Sub New(name As String)
            Me.Name = name
        End Sub
        Public ReadOnly Property Name As String
    End Class

    ''' <summary>The report's sections, by position; a section is added the first time its position is asked for.</summary>
    Public Class Sections
        Inherits List(Of Section)

        Default Public Overloads ReadOnly Property Item(index As Integer) As Section
            Get
                While Count <= index
                    Add(New Section("Section" & (Count + 1)))
                End While
                Return MyBase.Item(index)
            End Get
        End Property
    End Class

    Public Class ReportDefinition
        Public ReadOnly Property Sections As New Sections()
    End Class

    ''' <summary>A parameter of the report and the value it was given.</summary>
    Public Class ParameterFieldDefinition
        Implements IParameterField

        Private _value As Object

        Public Sub New(name As String)
            Me.Name = name
        End Sub

        Public ReadOnly Property Name As String Implements IParameterField.Name

        Public ReadOnly Property CurrentValue As Object Implements IParameterField.CurrentValue
            Get
                Return _value
            End Get
        End Property

        Friend Sub SetValue(value As Object)
            _value = value
        End Sub
    End Class

    ''' <summary>The report's parameters in the order they were first given.</summary>
    Public Class ParameterFieldDefinitions
        Inherits List(Of ParameterFieldDefinition)

        Default Public Overloads ReadOnly Property Item(name As String) As ParameterFieldDefinition
            Get
                Dim p As ParameterFieldDefinition = Find(Function(x) String.Equals(x.Name, name, StringComparison.OrdinalIgnoreCase))
                If p Is Nothing Then
                    p = New ParameterFieldDefinition(name)
                    Add(p)
                End If
                Return p
            End Get
        End Property
    End Class

    Public Class DataDefinition
        Public ReadOnly Property ParameterFields As New ParameterFieldDefinitions()
    End Class

    ''' <summary>A table of the report: the rows given by SetDataSource, or read from the database when none were given.</summary>
    Public Class Table
        Private _data As DataTable
        Private _fromDatabase As Boolean

        Private ReadOnly _name As String
        Private ReadOnly _autoNamed As Boolean

        Public Sub New(name As String)
            _name = name
        End Sub

        Friend Sub New(name As String, autoNamed As Boolean)
            _name = name
            _autoNamed = autoNamed
        End Sub

        ''' <summary>The table's name; a table asked for by position takes the name of the rows it was given.</summary>
        Public ReadOnly Property Name As String
            Get
                If _autoNamed AndAlso _data IsNot Nothing AndAlso Not String.IsNullOrEmpty(_data.TableName) Then Return _data.TableName
                Return _name
            End Get
        End Property

        Public Sub SetDataSource(dataSource As Object)
            _data = AsDataTable(dataSource)
            _fromDatabase = False
        End Sub

        Friend ReadOnly Property Data As DataTable
            Get
                Return _data
            End Get
        End Property

        Friend Sub SetDatabaseRows(dt As DataTable)
            _data = dt
            _fromDatabase = True
        End Sub

        Friend Sub ForgetDatabaseRows()
            If _fromDatabase Then
                _data = Nothing
                _fromDatabase = False
            End If
        End Sub

        Friend Shared Function AsDataTable(dataSource As Object) As DataTable
            If TypeOf dataSource Is DataTable Then Return DirectCast(dataSource, DataTable)
            If TypeOf dataSource Is DataView Then
                Dim v As DataView = DirectCast(dataSource, DataView)
                Return v.ToTable(v.Table.TableName)
            End If
            If dataSource Is Nothing Then Throw New ArgumentNullException(NameOf(dataSource))
            Throw New ArgumentException("SetDataSource takes a DataSet, a DataTable or a DataView, not " & dataSource.GetType().FullName & ".")
        End Function
    End Class

    ''' <summary>The report's tables, by name (added the first time a name is asked for) or by position.</summary>
    Public Class Tables
        Inherits List(Of Table)

        Default Public Overloads ReadOnly Property Item(index As Integer) As Table
            Get
                While Count <= index
                    Add(New Table("Table" & (Count + 1), True))
                End While
                Return MyBase.Item(index)
            End Get
        End Property

        Default Public Overloads ReadOnly Property Item(name As String) As Table
            Get
                Dim t As Table = Find(Function(x) String.Equals(x.Name, name, StringComparison.OrdinalIgnoreCase))
                If t Is Nothing Then
                    t = New Table(name)
                    Add(t)
                End If
                Return t
            End Get
        End Property
    End Class

    Public Class Database
        Public ReadOnly Property Tables As New Tables()
    End Class

    ''' <summary>The report's subreports, by name or position; one is added the first time it is asked for.</summary>
    Public Class Subreports
        Inherits List(Of ReportDocument)

        Default Public Overloads ReadOnly Property Item(name As String) As ReportDocument
            Get
                Dim s As ReportDocument = Find(Function(x) String.Equals(x.Title, name, StringComparison.OrdinalIgnoreCase))
                If s Is Nothing Then
                    s = New ReportDocument(name)
                    Add(s)
                End If
                Return s
            End Get
        End Property

        Default Public Overloads ReadOnly Property Item(index As Integer) As ReportDocument
            Get
                While Count <= index
                    Add(New ReportDocument("Subreport" & (Count + 1)))
                End While
                Return MyBase.Item(index)
            End Get
        End Property
    End Class

    ''' <summary>The report's database connections, one for each index its layout names (the detailed layouts use 1).</summary>
    Public Class DataSourceConnections
        Inherits List(Of ConnectionInfo)

        Default Public Overloads ReadOnly Property Item(index As Integer) As ConnectionInfo
            Get
                While Count <= index
                    Add(New ConnectionInfo())
                End While
                Return MyBase.Item(index)
            End Get
        End Property
    End Class

End Namespace
