' Stand-in for System.Data.OleDb (connection string builder, connection) as the program calls it: Excel workbooks through ExcelDataReader, dBASE/FoxPro tables through its own DBF reader.
Imports System.Data.Common
Imports System.IO

Namespace Global.System.Data.OleDb

    Friend Class OleDbConnectionStringBuilder
        Inherits DbConnectionStringBuilder

        Public Property DataSource As String
            Get
                Return Leer("Data Source")
            End Get
            Set(ByVal value As String)
                Me("Data Source") = value
            End Set
        End Property

        Public Property Provider As String
            Get
                Return Leer("Provider")
            End Get
            Set(ByVal value As String)
                Me("Provider") = value
            End Set
        End Property

        Friend Function Leer(ByVal clave As String) As String
            Dim valor As Object = Nothing
            If TryGetValue(clave, valor) Then Return valor.ToString.Trim
            Return ""
        End Function

    End Class

    ''' <summary>
    ''' What the connection string names: a workbook (Extended Properties "Excel ...", Data Source
    ''' the file) or a folder of DBF tables (Provider vfpoledb or Extended Properties "dBASE ...",
    ''' Data Source the folder).
    ''' </summary>
    Friend Class OleDbConnection
        Implements IDisposable

        Friend ReadOnly Origen As String
        Friend ReadOnly EsExcel As Boolean
        Friend ReadOnly ConEncabezado As Boolean = True
        Friend Abierta As Boolean

        Public Sub New(ByVal connectionString As String)
            Dim sb As New OleDbConnectionStringBuilder With {.ConnectionString = connectionString}
            Origen = sb.DataSource
            Dim propiedades As String = sb.Leer("Extended Properties")
            If propiedades.IndexOf("Excel", StringComparison.OrdinalIgnoreCase) >= 0 Then
                EsExcel = True
                ' HDR=NO names the columns F1, F2, ... and reads the first row as data.
                ConEncabezado = propiedades.Replace(" ", "").IndexOf("HDR=NO", StringComparison.OrdinalIgnoreCase) < 0
            ElseIf sb.Provider.IndexOf("vfpoledb", StringComparison.OrdinalIgnoreCase) < 0 AndAlso
                   propiedades.IndexOf("dBASE", StringComparison.OrdinalIgnoreCase) < 0 Then
                Throw New InvalidOperationException("El proveedor '" & sb.Provider & "' no está registrado en el equipo local.")
            End If
        End Sub

        Public Sub Open()
            If EsExcel AndAlso Not File.Exists(Origen) Then
                Throw New FileNotFoundException("No se encuentra el archivo '" & Origen & "'.", Origen)
            End If
            If Not EsExcel AndAlso Not Directory.Exists(Origen) Then
                Throw New DirectoryNotFoundException("No se encuentra la carpeta '" & Origen & "'.")
            End If
            Abierta = True
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Abierta = False
        End Sub

    End Class

End Namespace
