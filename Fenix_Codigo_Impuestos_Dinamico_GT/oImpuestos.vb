' Sales taxes computed from the formulas the company defines (TABLA_IMPUESTOS_VENTAS_OTROS), compiled at run time.
Imports System.IO
Imports System.Reflection
Imports System.Text
Imports Microsoft.CodeAnalysis
Imports Microsoft.CodeAnalysis.VisualBasic
Imports Estatico = Fenix_Codigo_Impuestos_Estatico_GT.Module1

''' <summary>
''' Each tax becomes a class that inherits ClassImpuesto and overrides PORCIVA, BASE, ALIC, IMPORTE
''' and INCLUIR with the tax's five formulas. The formulas are Visual Basic expressions over the
''' functions of the static tax module (GRIVA, NETO, LETRA, SI, ...) and over the class's own
''' results (BASE * ALIC / 100). Order of use: IniciaCompilador, GenerarCodigoDinamico (or
''' GeneraClaseImpuestoDinamica for one tax), CompilarCodigoDinamico, IniciarColeccionImpuestos,
''' then IniciarParametros before reading the taxes of ColeccionImpuestos, keyed "K" &amp; code.
''' </summary>
Public Class oImpuestos

    Private Class ClaseGenerada
        Public nombre As String
        Public codigo As Short
        Public descripcion As String
        Public tipo_impuesto As Integer
        Public tipo_jurisdiccion_iibb As Short
        Public jurisdiccion_municipal As String
        Public codigo_regimen As String
    End Class

    Public Shared sbCodigoDinamico As New StringBuilder
    Public Shared sbErroresCompilacion As New StringBuilder
    Public Shared ColeccionImpuestos As New Collection

    Private Shared clases As New List(Of ClaseGenerada)
    ''' <summary>Line of the generated source where each formula stands, and what it is.</summary>
    Private Shared lineasFormulas As New Dictionary(Of Integer, String)
    Private Shared ensamblado As [Assembly]
    Private Shared numeroCompilacion As Integer

    ''' <summary>The failure flag of the formulas, shared with the static tax module.</summary>
    Public Shared Property FALLA_CALCULO As Boolean
        Get
            Return Estatico.FALLA_CALCULO
        End Get
        Set(value As Boolean)
            Estatico.FALLA_CALCULO = value
        End Set
    End Property

    Public Shared Property FALLA_MENSAJE As String
        Get
            Return Estatico.FALLA_MENSAJE
        End Get
        Set(value As String)
            Estatico.FALLA_MENSAJE = value
        End Set
    End Property

    ''' <summary>Starts a new source with no tax classes; the last compiled taxes stay usable.</summary>
    Public Shared Sub IniciaCompilador()
        FALLA_CALCULO = False
        FALLA_MENSAJE = ""
        clases.Clear()
        lineasFormulas.Clear()
        sbErroresCompilacion.Clear()
        sbCodigoDinamico.Clear()
        sbCodigoDinamico.AppendLine("Option Strict Off")
        sbCodigoDinamico.AppendLine("Option Explicit On")
        sbCodigoDinamico.AppendLine("Imports System")
        sbCodigoDinamico.AppendLine("Imports Microsoft.VisualBasic")
        sbCodigoDinamico.AppendLine("Imports Fenix_Codigo_Impuestos_Estatico_GT")
    End Sub

    Public Shared Sub TerminaCompilador()
        clases.Clear()
        lineasFormulas.Clear()
        sbCodigoDinamico.Clear()
    End Sub

    ''' <summary>
    ''' One class for each tax of the current company (mDB.REGISTRO_CUIT) that has its formulas.
    ''' </summary>
    Public Shared Sub GenerarCodigoDinamico()
        Dim dt As New DataTable
        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Using cmd As New SqlCommand("SELECT V.CODIGO, V.DESCRIPCION, V.TIPO_IMPUESTO, V.TIPO_JURISDICCION_IIBB, V.JURISDICCION_MUNICIPAL, V.CODIGO_REGIMEN, " &
                                        "O.FORMULA_PORCIVA, O.FORMULA_BASE, O.FORMULA_ALICUOTA, O.FORMULA_IMPORTE, O.FORMULA_INCLUIR " &
                                        "FROM TABLA_IMPUESTOS_VENTAS V INNER JOIN TABLA_IMPUESTOS_VENTAS_OTROS O ON O.REGISTRO_CUIT = V.REGISTRO_CUIT AND O.CODIGO = V.CODIGO " &
                                        "WHERE V.REGISTRO_CUIT = @REGISTRO_CUIT ORDER BY V.CODIGO", cn)
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                Using da As New SqlDataAdapter(cmd)
                    da.Fill(dt)
                End Using
            End Using
        End Using
        For Each r As DataRow In dt.Rows
            GeneraClaseImpuestoDinamica(CShort(r("CODIGO")), Texto(r("DESCRIPCION")),
                                        Texto(r("FORMULA_PORCIVA")), Texto(r("FORMULA_BASE")), Texto(r("FORMULA_ALICUOTA")),
                                        Texto(r("FORMULA_IMPORTE")), Texto(r("FORMULA_INCLUIR")),
                                        If(IsDBNull(r("TIPO_IMPUESTO")), 0, CInt(r("TIPO_IMPUESTO"))),
                                        If(IsDBNull(r("TIPO_JURISDICCION_IIBB")), Short.MinValue, CShort(r("TIPO_JURISDICCION_IIBB"))),
                                        Texto(r("JURISDICCION_MUNICIPAL")), Texto(r("CODIGO_REGIMEN")))
        Next
    End Sub

    ''' <summary>
    ''' Adds the class of one tax to the source. An empty formula counts as 0 (INCLUIR: as NO).
    ''' INCLUIR is a condition: its function gives 1 when it holds and 0 when not.
    ''' </summary>
    Public Shared Sub GeneraClaseImpuestoDinamica(ByVal codigo As Short, ByVal descripcion As String,
                                                  ByVal formula_porciva As String, ByVal formula_base As String, ByVal formula_alicuota As String,
                                                  ByVal formula_importe As String, ByVal formula_incluir As String,
                                                  ByVal tipo_impuesto As Integer, ByVal tipo_jurisdiccion_iibb As Short,
                                                  ByVal jurisdiccion_municipal As String, ByVal codigo_regimen As String)
        Dim clase As New ClaseGenerada With {
            .nombre = "ClassImpuestoDinamico" & clases.Count.ToString,
            .codigo = codigo, .descripcion = If(descripcion, ""), .tipo_impuesto = tipo_impuesto,
            .tipo_jurisdiccion_iibb = tipo_jurisdiccion_iibb, .jurisdiccion_municipal = If(jurisdiccion_municipal, ""),
            .codigo_regimen = If(codigo_regimen, "")}
        clases.Add(clase)
        Dim titulo As String = "Impuesto " & codigo.ToString & " " & clase.descripcion

        Linea("Public Class " & clase.nombre)
        Linea("    Inherits Global.Fenix_Datos_GT.ClassImpuesto")
        Linea("    Public Sub New(ByVal codigo As Short, ByVal descripcion As String, ByVal tipo_impuesto As Global.Fenix_Datos_GT.mTiposGeneral.TiposImpuestosENUM, ByVal tipo_jurisdiccion_iibb As Short, ByVal jurisdiccion_municipal As String, ByVal codigo_regimen As String)")
        Linea("        MyBase.New(codigo, descripcion, tipo_impuesto, tipo_jurisdiccion_iibb, jurisdiccion_municipal, codigo_regimen)")
        Linea("    End Sub")
        Funcion(titulo, "PORCIVA", "Single", "_porciva_manual <> Single.MinValue", "_porciva_manual", "CSng(", formula_porciva, ")", "0")
        Funcion(titulo, "BASE", "Decimal", "_base_manual <> Decimal.MinValue", "_base_manual", "CDec(", formula_base, ")", "0")
        Funcion(titulo, "ALIC", "Single", "_alic_manual <> Single.MinValue", "_alic_manual", "CSng(", formula_alicuota, ")", "0")
        Funcion(titulo, "IMPORTE", "Decimal", "_importe_manual <> Decimal.MinValue", "_importe_manual", "CDec(", formula_importe, ")", "0")
        Funcion(titulo, "INCLUIR", "Short", "_incluir_manual <> Short.MinValue", "_incluir_manual", "If(CBool(", If(String.IsNullOrWhiteSpace(formula_incluir), "False", formula_incluir), "), 1S, 0S)", "0")
        Linea("    Public Overrides Function Clone() As Global.Fenix_Datos_GT.ClassImpuesto")
        Linea("        Return CType(Me.MemberwiseClone(), Global.Fenix_Datos_GT.ClassImpuesto)")
        Linea("    End Function")
        Linea("End Class")
    End Sub

    Private Shared Sub Funcion(ByVal titulo As String, ByVal nombre As String, ByVal tipo As String, ByVal condicion_manual As String, ByVal valor_manual As String,
                               ByVal antes As String, ByVal formula As String, ByVal despues As String, ByVal valor_falla As String)
        If String.IsNullOrWhiteSpace(formula) Then formula = "0"
        ' A formula is one expression: its line breaks are joined so the line map stays right.
        formula = formula.Replace(vbCrLf, " ").Replace(vbLf, " ").Replace(vbCr, " ")
        Linea("    Public Overrides Function " & nombre & "() As " & tipo)
        Linea("        If " & condicion_manual & " Then Return " & valor_manual)
        Linea("        Try")
        lineasFormulas(LineaActual()) = titulo & ", fórmula " & nombre & ": " & formula
        Linea("            Return " & antes & formula & despues)
        Linea("        Catch ex As Exception")
        Linea("            If Not FALLA_CALCULO Then")
        Linea("                FALLA_CALCULO = True")
        Linea("                FALLA_MENSAJE = " & Literal(titulo & ", fórmula " & nombre & ": ") & " & ex.Message")
        Linea("            End If")
        Linea("            Return " & valor_falla)
        Linea("        End Try")
        Linea("    End Function")
    End Sub

    ''' <summary>
    ''' Compiles the source. On errors returns False and leaves in sbErroresCompilacion each error
    ''' with the tax and formula it stands in; the taxes compiled before stay in use.
    ''' </summary>
    Public Shared Function CompilarCodigoDinamico() As Boolean
        sbErroresCompilacion.Clear()
        numeroCompilacion += 1
        Dim arbol As SyntaxTree = VisualBasicSyntaxTree.ParseText(sbCodigoDinamico.ToString)
        Dim opciones As New VisualBasicCompilationOptions(OutputKind.DynamicallyLinkedLibrary, optionStrict:=OptionStrict.Off)
        Dim compilacion As VisualBasicCompilation = VisualBasicCompilation.Create("ImpuestosDinamicos" & numeroCompilacion.ToString, {arbol}, Referencias(), opciones)
        Using ms As New MemoryStream
            Dim resultado As Emit.EmitResult = compilacion.Emit(ms)
            If Not resultado.Success Then
                For Each d As Diagnostic In resultado.Diagnostics
                    If d.Severity <> DiagnosticSeverity.Error Then Continue For
                    Dim linea As Integer = d.Location.GetLineSpan.StartLinePosition.Line
                    Dim donde As String = Nothing
                    If lineasFormulas.TryGetValue(linea, donde) Then
                        sbErroresCompilacion.AppendLine(donde)
                    End If
                    sbErroresCompilacion.AppendLine(d.GetMessage(Globalization.CultureInfo.CurrentCulture))
                    sbErroresCompilacion.AppendLine()
                Next
                Return False
            End If
            ensamblado = [Assembly].Load(ms.ToArray)
        End Using
        Return True
    End Function

    ''' <summary>
    ''' Fills ColeccionImpuestos with one object of each compiled tax, keyed "K" &amp; code. Taxes
    ''' whose class did not compile are left out.
    ''' </summary>
    Public Shared Sub IniciarColeccionImpuestos()
        ColeccionImpuestos = New Collection
        If ensamblado Is Nothing Then Exit Sub
        For Each c As ClaseGenerada In clases
            Dim tipo As Type = ensamblado.GetType(c.nombre)
            If tipo Is Nothing Then Continue For
            Dim tipo_impuesto As Object = [Enum].ToObject(GetType(mTiposGeneral.TiposImpuestosENUM), c.tipo_impuesto)
            Dim impuesto As ClassImpuesto = CType(Activator.CreateInstance(tipo, New Object() {c.codigo, c.descripcion, tipo_impuesto, c.tipo_jurisdiccion_iibb, c.jurisdiccion_municipal, c.codigo_regimen}), ClassImpuesto)
            Dim clave As String = "K" & c.codigo.ToString
            If ColeccionImpuestos.Contains(clave) Then ColeccionImpuestos.Remove(clave)
            ColeccionImpuestos.Add(impuesto, clave)
        Next
    End Sub

    ''' <summary>
    ''' The invoice the formulas are computed on: sign (1, or -1 for credit notes), discount
    ''' percentage, the client's IVA condition and the items table.
    ''' </summary>
    Public Shared Sub IniciarParametros(ByVal signo As Integer, ByVal porcentaje_descuento As Decimal, ByVal tipo_condicion_iva As mTiposGeneral.TiposCondicionIVAClientesENUM, ByVal dtItems As DataTable)
        Estatico.PARAMETRO_SIGNO = signo
        Estatico.PARAMETRO_PORCENTAJE_DESCUENTO = porcentaje_descuento
        Estatico.PARAMETRO_CONDICION_IVA_CLIENTE = tipo_condicion_iva
        Estatico.PARAMETRO_DATATABLE_VENTAS_FACTURAS_ITEMS = dtItems
    End Sub

    Private Shared Function Referencias() As List(Of MetadataReference)
        Dim lista As New List(Of MetadataReference)
        Dim ubicaciones As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
        For Each t As Type In {GetType(Object), GetType(Uri), GetType(Enumerable), GetType(DataTable), GetType(Xml.XmlDocument),
                               GetType(Microsoft.VisualBasic.Constants), GetType(ClassImpuesto), GetType(Estatico)}
            If ubicaciones.Add(t.Assembly.Location) Then lista.Add(MetadataReference.CreateFromFile(t.Assembly.Location))
        Next
        Return lista
    End Function

    Private Shared Sub Linea(ByVal texto As String)
        sbCodigoDinamico.AppendLine(texto)
    End Sub

    ''' <summary>0-based number of the line about to be appended.</summary>
    Private Shared Function LineaActual() As Integer
        Dim n As Integer = 0
        For i As Integer = 0 To sbCodigoDinamico.Length - 1
            If sbCodigoDinamico(i) = vbLf Then n += 1
        Next
        Return n
    End Function

    Private Shared Function Literal(ByVal texto As String) As String
        Return """" & texto.Replace("""", """""") & """"
    End Function

    Private Shared Function Texto(ByVal valor As Object) As String
        Return If(IsDBNull(valor) OrElse valor Is Nothing, "", valor.ToString)
    End Function

End Class
