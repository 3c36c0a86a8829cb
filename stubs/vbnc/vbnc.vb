' Stand-in for vbnc, the Mono Visual Basic compiler that Mono's VBCodeProvider runs (Debian's Mono lacks it): the same command line, compiled with Roslyn (Microsoft.CodeAnalysis.VisualBasic).
Imports System.IO
Imports System.Runtime.InteropServices
Imports Microsoft.CodeAnalysis
Imports Microsoft.CodeAnalysis.VisualBasic

''' <summary>
''' Takes the command line Mono's VBCodeProvider builds (/quiet /target: /warnaserror /out: /r: and
''' the CompilerOptions, then the source files), writes the assembly, and prints each error as
''' "file(line,column) : Error BCnnnnn: message" on standard output, the form the provider reads
''' back. Exit code 0 when the assembly was written, 1 when there were errors.
''' </summary>
Module vbnc

    ' What vbc references without being told (its response file): the framework assemblies the
    ' program's generated code reaches through the types it uses.
    Private ReadOnly ReferenciasPorDefecto As String() = {"mscorlib.dll", "System.dll", "System.Core.dll", "System.Data.dll", "System.Xml.dll", "Microsoft.VisualBasic.dll"}

    Function Main(ByVal args As String()) As Integer
        Dim salida As String = ""
        Dim tipo As OutputKind = OutputKind.DynamicallyLinkedLibrary
        Dim advertenciasComoErrores As Boolean = False
        Dim optimizar As Boolean = False
        Dim referencias As New List(Of String)(ReferenciasPorDefecto)
        Dim fuentes As New List(Of String)

        For Each arg As String In args
            ' On Unix a source's full path also begins with "/".
            If arg.StartsWith("/") AndAlso Not File.Exists(arg) Then
                Dim i As Integer = arg.IndexOf(":"c)
                Dim nombre As String = If(i > 0, arg.Substring(1, i - 1), arg.Substring(1)).ToLowerInvariant
                Dim valor As String = If(i > 0, arg.Substring(i + 1).Trim(""""c), "")
                Select Case nombre
                    Case "quiet"
                    Case "target" : tipo = If(valor = "library", OutputKind.DynamicallyLinkedLibrary, OutputKind.ConsoleApplication)
                    Case "out" : salida = valor
                    Case "r" : referencias.Add(valor)
                    Case "warnaserror" : advertenciasComoErrores = True
                    Case "optimize" : optimizar = True
                    Case Else : Return ErrorDeLinea("BC2007", "unrecognized option '" & arg & "'")
                End Select
            Else
                fuentes.Add(arg)
            End If
        Next

        Dim arboles As New List(Of SyntaxTree)
        For Each fuente As String In fuentes
            Using s As FileStream = File.OpenRead(fuente)
                arboles.Add(VisualBasicSyntaxTree.ParseText(Text.SourceText.From(s), path:=fuente))
            End Using
        Next

        Dim metadatos As New List(Of MetadataReference)
        Dim vistas As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
        For Each referencia As String In referencias
            Dim archivo As String = UbicarReferencia(referencia)
            If archivo Is Nothing Then Return ErrorDeLinea("BC2017", "could not find library '" & referencia & "'")
            If vistas.Add(Path.GetFileName(archivo)) Then metadatos.Add(MetadataReference.CreateFromFile(archivo))
        Next

        Dim opciones As New VisualBasicCompilationOptions(tipo,
            optionStrict:=OptionStrict.Off,
            optimizationLevel:=If(optimizar, OptimizationLevel.Release, OptimizationLevel.Debug),
            generalDiagnosticOption:=If(advertenciasComoErrores, ReportDiagnostic.Error, ReportDiagnostic.Default))
        Dim compilacion As VisualBasicCompilation = VisualBasicCompilation.Create(Path.GetFileNameWithoutExtension(salida), arboles, metadatos, opciones)

        Dim resultado As Emit.EmitResult
        Using ms As New MemoryStream
            resultado = compilacion.Emit(ms)
            If resultado.Success Then File.WriteAllBytes(salida, ms.ToArray)
        End Using
        For Each d As Diagnostic In resultado.Diagnostics
            If d.Severity = DiagnosticSeverity.Error OrElse d.Severity = DiagnosticSeverity.Warning Then
                Dim lugar As FileLinePositionSpan = d.Location.GetLineSpan
                Console.WriteLine("{0}({1},{2}) : {3} {4}: {5}", lugar.Path, lugar.StartLinePosition.Line + 1, lugar.StartLinePosition.Character + 1,
                                  If(d.Severity = DiagnosticSeverity.Error, "Error", "Warning"), d.Id, d.GetMessage)
            End If
        Next
        Return If(resultado.Success, 0, 1)
    End Function

    ''' <summary>A file as given, else by its name in the runtime's folder, as vbc finds framework assemblies.</summary>
    Private Function UbicarReferencia(ByVal referencia As String) As String
        If File.Exists(referencia) Then Return Path.GetFullPath(referencia)
        Dim enElRuntime As String = Path.Combine(RuntimeEnvironment.GetRuntimeDirectory, Path.GetFileName(referencia))
        Return If(File.Exists(enElRuntime), enElRuntime, Nothing)
    End Function

    Private Function ErrorDeLinea(ByVal numero As String, ByVal mensaje As String) As Integer
        Console.WriteLine("vbnc : Command line : Error {0}: {1}", numero, mensaje)
        Return 1
    End Function

End Module
