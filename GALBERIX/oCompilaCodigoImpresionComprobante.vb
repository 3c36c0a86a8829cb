' Turns the formulas of a document layout into Visual Basic source, compiles that source in
' memory, and attaches one compiled formula object to each formula node. The calls must run in
' order: IniciaCompilador, then GenerarCodigoDinamico, then CompilarCodigoDinamico, then
' InstanciarObjetosDinamicos. The steps share state through shared fields: the source builder, the
' compile result and the layout itself. Class names are built from the section and the node's list
' index, and the same names are built again when instances are created. The shared properties
' forward to fields of Module1, which the formula library owns.
Imports System
Imports Microsoft.VisualBasic
Imports System.Text
Imports ValleVo
Imports Fenix_Datos_GT


Public Class oCompilaCodigoImpresionComprobante




    ''' <summary>
    ''' Set by IniciaCompilador and cleared by TerminaCompilador, so CompilarCodigoDinamico must run
    ''' between those two calls.
    ''' </summary>
    Public Shared cp As Microsoft.VisualBasic.VBCodeProvider
    Public Shared cpar As System.CodeDom.Compiler.CompilerParameters
    ''' <summary>
    ''' Holds the last compile result; InstanciarObjetosDinamicos creates its objects from this
    ''' result's CompiledAssembly.
    ''' </summary>
    Public Shared cres As System.CodeDom.Compiler.CompilerResults
    Public Shared executingAssembly As [Reflection].Assembly
    ''' <summary>
    ''' Collects the whole source: first the header that IniciaCompilador writes, then one class for
    ''' each formula.
    ''' </summary>
    Public Shared sbCodigoDinamico As New StringBuilder
    Public Shared sbErroresCompilacion As New StringBuilder


    ''' <summary>
    ''' Replaced by GenerarCodigoDinamico and read again by InstanciarObjetosDinamicos, so both
    ''' steps work on the same layout.
    ''' </summary>
    Public Shared oFacturaPreimpresaXML As New ClassFormatoComprobanteXML

    Public Shared ColeccionFormulasEncabezado As New Collection
    Public Shared ColeccionFormulasDetalle As New Collection
    Public Shared ColeccionFormulasTotal As New Collection

    ''' <summary>
    ''' Forwards to the shared flag in Module1. The generated VALOR code sets this flag on its first
    ''' exception, and IniciaCompilador resets it.
    ''' </summary>
    Shared Property FALLA_CALCULO As Boolean
        Get
            Return ValleVo.Module1.FALLA_CALCULO
        End Get
        Set(value As Boolean)
            ValleVo.Module1.FALLA_CALCULO = value
        End Set
    End Property

    ''' <summary>
    ''' A read-only view of the message that the generated code stores together with the failure
    ''' flag.
    ''' </summary>
    Shared ReadOnly Property FALLA_MENSAJE As String
        Get
            Return ValleVo.Module1.FALLA_MENSAJE
        End Get
    End Property

    Public Shared Sub IniciaCompilador()
        FALLA_CALCULO = False
        cp = New VBCodeProvider
        cpar = New System.CodeDom.Compiler.CompilerParameters
        cpar.GenerateExecutable = False
        ' The assembly is loaded into this process and no output file is kept, so its types can be
        ' reached only through cres.CompiledAssembly.
        cpar.GenerateInMemory = True
        cpar.IncludeDebugInformation = True

        cpar.ReferencedAssemblies.Add("Microsoft.VisualBasic.dll")
        ' The generated classes inherit the formula base class and may use the dataset types, so
        ' each of these assemblies is found through the Location of one of its types.
        cpar.ReferencedAssemblies.Add(GetType(ValleVo.ClassFormula).Assembly.Location)
        cpar.ReferencedAssemblies.Add(GetType(Fenix_Datos_GT.DataSetVENTAS_FACTURAS).Assembly.Location)

        cpar.WarningLevel = 3
        ' Warnings alone do not stop the assembly from being built.
        cpar.TreatWarningsAsErrors = False
        cpar.CompilerOptions = "/optimize"

        ' Clearing both builders drops the classes of any earlier layout. The Imports header has
        ' to come before any class, so this must run before GenerarCodigoDinamico.
        sbCodigoDinamico.Clear()
        sbErroresCompilacion.Clear()
        ' With Option Strict Off, formula expressions can use late binding and implicit
        ' conversions when they are assigned to the Object variable y.
        sbCodigoDinamico.Append("Option Strict Off" & vbCrLf)
        sbCodigoDinamico.Append("Imports System" & vbCrLf)
        sbCodigoDinamico.Append("Imports Microsoft.VisualBasic" & vbCrLf)
        sbCodigoDinamico.Append("Imports System.Text" & vbCrLf)
        sbCodigoDinamico.Append("Imports ValleVo" & vbCrLf)
        sbCodigoDinamico.Append("Imports Fenix_Datos_GT" & vbCrLf)

    End Sub

    ''' <summary>
    ''' Walks the sections in this order: header, detail, Totales2, Totales1. Each class name is a
    ''' section prefix plus the node's index in its list. For example, a header formula at index 2
    ''' becomes ClassFormulaEncabezado2. TEXTO nodes are skipped, so the numbers can have gaps.
    ''' </summary>
    Public Shared Sub GenerarCodigoDinamico(ByVal poFacturaPreimpresaXML As ClassFormatoComprobanteXML)
        oFacturaPreimpresaXML = poFacturaPreimpresaXML
        Dim indiceEncabezado As Integer
        For indiceEncabezado = 0 To oFacturaPreimpresaXML.NodosEncabezadoList.Count - 1
            If oFacturaPreimpresaXML.NodosEncabezadoList(indiceEncabezado).tipo = "FORMULA" Then
                GenerarCodigoDinamicoClaseCampo("ClassFormulaEncabezado" & indiceEncabezado, oFacturaPreimpresaXML.NodosEncabezadoList(indiceEncabezado).Formula)
            End If
        Next
        Dim indiceDetalle As Integer
        For indiceDetalle = 0 To oFacturaPreimpresaXML.NodosDetalleList.Count - 1
            ' Detail nodes are not filtered by tipo, so every detail node gets a class.
            GenerarCodigoDinamicoClaseCampo("ClassFormulaDetalle" & indiceDetalle, oFacturaPreimpresaXML.NodosDetalleList(indiceDetalle).Formula)
        Next

        Dim indiceTotales2 As Integer

        For indiceTotales2 = 0 To oFacturaPreimpresaXML.NodosTotalesList2.Count - 1
            If oFacturaPreimpresaXML.NodosTotalesList2(indiceTotales2).tipo = "FORMULA" Then
                GenerarCodigoDinamicoClaseCampo("ClassFormulaTotales2" & indiceTotales2, oFacturaPreimpresaXML.NodosTotalesList2(indiceTotales2).Formula)
            End If
        Next

        Dim indiceTotales1 As Integer

        For indiceTotales1 = 0 To oFacturaPreimpresaXML.NodosTotalesList1.Count - 1
            If oFacturaPreimpresaXML.NodosTotalesList1(indiceTotales1).tipo = "FORMULA" Then
                GenerarCodigoDinamicoClaseCampo("ClassFormulaTotales1" & indiceTotales1, oFacturaPreimpresaXML.NodosTotalesList1(indiceTotales1).Formula)
            End If
        Next

    End Sub




    ''' <summary>
    ''' Appends one class that overrides VALOR. The formula text is pasted as it stands after "y =",
    ''' so it must be a valid single-line VB expression. For example, the formula "1 + 2" produces
    ''' "y = 1 + 2", and VALOR returns 3. Bad text shows up as a compile error in
    ''' CompilarCodigoDinamico.
    ''' </summary>
    Public Shared Sub GenerarCodigoDinamicoClaseCampo(ByVal TagXML As String, ByVal formula As String)

        sbCodigoDinamico.Append(vbCrLf)
        sbCodigoDinamico.Append(vbCrLf)
        sbCodigoDinamico.Append(vbCrLf)

        sbCodigoDinamico.Append("Public Class " & TagXML)
        sbCodigoDinamico.Append(vbCrLf)
        ' The lowercase name still resolves because VB names are case-insensitive, through the
        ' generated Imports ValleVo line.
        sbCodigoDinamico.Append(" Inherits classFormula" & vbCrLf)
        sbCodigoDinamico.Append(vbCrLf)
        sbCodigoDinamico.Append(vbCrLf)
        sbCodigoDinamico.Append(" Public Overrides Function VALOR() As Object" & vbCrLf)

        sbCodigoDinamico.Append("    Dim y as Object" & vbCrLf)
        sbCodigoDinamico.Append("    Try" & vbCrLf)
        sbCodigoDinamico.Append("       y = " & formula & vbCrLf)
        sbCodigoDinamico.Append("    Catch ex As Exception" & vbCrLf)
        ' Only the first exception's message is kept, because once the flag is set, later failures
        ' leave the message alone. The VALOR call that failed returns Nothing.
        sbCodigoDinamico.Append("       If Not FALLA_CALCULO Then" & vbCrLf)
        sbCodigoDinamico.Append("          FALLA_CALCULO = True" & vbCrLf)
        sbCodigoDinamico.Append("          FALLA_MENSAJE = ex.Message & vbCrLf & vbCrLf" & vbCrLf)
        sbCodigoDinamico.Append("       End If" & vbCrLf)
        sbCodigoDinamico.Append("       Return Nothing" & vbCrLf)
        sbCodigoDinamico.Append("    End Try" & vbCrLf)
        sbCodigoDinamico.Append("    Return y" & vbCrLf)

        sbCodigoDinamico.Append(" End Function" & vbCrLf)
        sbCodigoDinamico.Append(vbCrLf)

        sbCodigoDinamico.Append(vbCrLf)

        sbCodigoDinamico.Append(vbCrLf)
        sbCodigoDinamico.Append(" End Class" & vbCrLf)

    End Sub

    ''' <summary>
    ''' Drops only the provider and its parameters. cres and the source builder stay, so instances
    ''' created before this call remain usable.
    ''' </summary>
    Public Shared Sub TerminaCompilador()
        cpar = Nothing
        cp = Nothing
    End Sub


    Public Shared Function CompilarCodigoDinamico() As Boolean
        sbErroresCompilacion.Clear()
        ' The file fuente.vb in the user's Personal folder is overwritten, not appended to, and
        ' written in the system default encoding. It is then compiled from disk.
        Dim escritor As New System.IO.StreamWriter(Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\fuente.vb", False, System.Text.Encoding.Default)
        escritor.Write(sbCodigoDinamico.ToString())
        escritor.Close()
        cres = cp.CompileAssemblyFromFile(cpar, New String() {Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\fuente.vb"})

        ' Each entry in cres.Errors is appended followed by two line breaks. Any entry at all
        ' makes this function return False.
        If cres.Errors.Count > 0 Then
            Dim indiceError As Integer
            For indiceError = 0 To cres.Errors.Count - 1
                sbErroresCompilacion.Append(cres.Errors.Item(indiceError).ErrorText & vbCrLf & vbCrLf)
            Next
            Return False
        Else
            Return True
        End If

    End Function


    ''' <summary>
    ''' Needs a successful compile for the same layout. It rebuilds the names with the same
    ''' prefixes, indexes and tipo filters used in GenerarCodigoDinamico. If a name is not found,
    ''' CreateInstance returns Nothing, so a mismatch between the two steps would leave oFormula set
    ''' to Nothing.
    ''' </summary>
    Public Shared Sub InstanciarObjetosDinamicos()

        ' Only the header collection is cleared here.
        ColeccionFormulasEncabezado.Clear()
        Dim indiceEncabezado As Integer
        For indiceEncabezado = 0 To oFacturaPreimpresaXML.NodosEncabezadoList.Count - 1
            If oFacturaPreimpresaXML.NodosEncabezadoList(indiceEncabezado).tipo = "FORMULA" Then
                oFacturaPreimpresaXML.NodosEncabezadoList.Item(indiceEncabezado).oFormula = CType(cres.CompiledAssembly.CreateInstance("ClassFormulaEncabezado" & indiceEncabezado), ValleVo.ClassFormula)
            End If
        Next

        Dim indiceDetalle As Integer
        For indiceDetalle = 0 To oFacturaPreimpresaXML.NodosDetalleList.Count - 1
            oFacturaPreimpresaXML.NodosDetalleList.Item(indiceDetalle).oFormula = CType(cres.CompiledAssembly.CreateInstance("ClassFormulaDetalle" & indiceDetalle), ValleVo.ClassFormula)
        Next

        Dim indiceTotales2 As Integer

        For indiceTotales2 = 0 To oFacturaPreimpresaXML.NodosTotalesList2.Count - 1
            If oFacturaPreimpresaXML.NodosTotalesList2(indiceTotales2).tipo = "FORMULA" Then
                oFacturaPreimpresaXML.NodosTotalesList2.Item(indiceTotales2).oFormula = CType(cres.CompiledAssembly.CreateInstance("ClassFormulaTotales2" & indiceTotales2), ValleVo.ClassFormula)
            End If
        Next

        Dim indiceTotales1 As Integer

        For indiceTotales1 = 0 To oFacturaPreimpresaXML.NodosTotalesList1.Count - 1
            If oFacturaPreimpresaXML.NodosTotalesList1(indiceTotales1).tipo = "FORMULA" Then
                oFacturaPreimpresaXML.NodosTotalesList1.Item(indiceTotales1).oFormula = CType(cres.CompiledAssembly.CreateInstance("ClassFormulaTotales1" & indiceTotales1), ValleVo.ClassFormula)
            End If
        Next
    End Sub


    ''' <summary>
    ''' This property and the ones below forward to shared fields of Module1, so a value set here is
    ''' seen by any code that reads those fields.
    ''' </summary>
    Shared Property PARAMETROS_DATATABLE_CABECERA As System.Data.DataTable
        Get
            Return ValleVo.Module1.PARAMETRO_DATATABLE_CABECERA
        End Get
        Set(value As System.Data.DataTable)
            ValleVo.Module1.PARAMETRO_DATATABLE_CABECERA = value
        End Set
    End Property


    Shared Property PARAMETROS_DATATABLE_ITEMS_TOTALES As System.Data.DataTable
        Get
            ' The getter casts to the items table type. A DataTable of another type is accepted by
            ' the setter but throws InvalidCastException when it is read back.
            Return CType(ValleVo.Module1.PARAMETRO_DATATABLE_ITEMS_TOTALES, Fenix_Datos_GT.DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMSDataTable)
        End Get
        Set(value As System.Data.DataTable)
            ValleVo.Module1.PARAMETRO_DATATABLE_ITEMS_TOTALES = value
        End Set
    End Property


    Shared Property PARAMETRO_DATATABLE_DETALLE As System.Data.DataTable
        Get
            ' The same cast rule applies here: a DataTable of any other type fails when it is
            ' read.
            Return CType(ValleVo.Module1.PARAMETRO_DATATABLE_DETALLE, Fenix_Datos_GT.DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMSDataTable)
        End Get
        Set(value As System.Data.DataTable)
            ValleVo.Module1.PARAMETRO_DATATABLE_DETALLE = value
        End Set
    End Property


    Shared Property PARAMETROS_DATATABLE_IMPUESTOS As Fenix_Datos_GT.DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOSDataTable
        Get
            Return CType(ValleVo.Module1.PARAMETRO_DATATABLE_IMPUESTOS, DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOSDataTable)
        End Get
        Set(value As Fenix_Datos_GT.DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOSDataTable)
            ValleVo.Module1.PARAMETRO_DATATABLE_IMPUESTOS = value
        End Set
    End Property

    Shared Property PARAMETROS_DATATABLE_REMITOS As System.Data.DataTable
        Get
            ' Expects a remitos table when read; any other DataTable type causes the cast to fail.
            Return CType(ValleVo.Module1.PARAMETRO_DATATABLE_REMITOS, Fenix_Datos_GT.DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_REMITOSDataTable)
        End Get
        Set(value As System.Data.DataTable)
            ValleVo.Module1.PARAMETRO_DATATABLE_REMITOS = value
        End Set
    End Property

    ''' <summary>
    ''' Stores the current item index in Module1's shared field. Nothing here checks the index
    ''' against the detail table's row count.
    ''' </summary>
    Shared Sub IndiceVentasFacturasItems(ByVal indice_ventas_facturas_items As Integer)
        ValleVo.Module1.indice_ventas_facturas_items = indice_ventas_facturas_items
    End Sub
End Class
