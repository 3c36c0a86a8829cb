' Keeps the scale station's local settings in one shared XML document. That document is loaded
' from, or created as, CONFIGURACION_BASCULA.XML under oConfiguracionPATHs.PATH_ACTUAL. Init must
' run before any property is touched, because every property reads or writes XmlConfiguracion
' directly by looking up its element by name. Init loads the file or writes the template, then
' upgrades the structure step by step by appending missing elements and raising VERSION. Property
' setters only change memory; nothing reaches disk until Grabar is called.
Imports Fenix_Encripta_Lib.Module1
Public Class oConfiguracionLocalBascula

    ''' <summary>
    ''' In-memory document shared by every member; it stays Nothing until Init runs, so any property
    ''' used earlier fails.
    ''' </summary>
    Private Shared XmlConfiguracion As Xml.XmlDocument

    'si hay update de estructura incrmentar este campo
    Private Shared plantilla As String = "<CONFIGURACION><VERSION>2</VERSION>" &
                                        "<SERVIDOR_SQLSERVER></SERVIDOR_SQLSERVER>" &
                                        "<INSTANCIA_SQLSERVER></INSTANCIA_SQLSERVER>" &
                                        "<LOGIN_NAME_SQLSERVER></LOGIN_NAME_SQLSERVER>" &
                                        "<PASSWORD_SQLSERVER></PASSWORD_SQLSERVER>" &
                                        "<NOMBRE_BASE_DATOS></NOMBRE_BASE_DATOS>" &
                                        "<CUIT></CUIT>" &
                                        "<NUMERO_BASCULA></NUMERO_BASCULA>" &
                                        "<PEDIR_FECHA_TIQUE></PEDIR_FECHA_TIQUE>" &
                                        "<PEDIR_NUMERO_BASCULA></PEDIR_NUMERO_BASCULA>" &
                                        "<NUMERO_ABONADO></NUMERO_ABONADO>" & vbCrLf &
                                        "<LICENCIA_FINGERPRINT></LICENCIA_FINGERPRINT>" & vbCrLf &
                                        "</CONFIGURACION>"

    Public Shared Sub Init()
        XmlConfiguracion = New Xml.XmlDocument
        If IO.File.Exists(oConfiguracionPATHs.PATH_ACTUAL & "\CONFIGURACION_BASCULA.XML") Then
            XmlConfiguracion.Load(oConfiguracionPATHs.PATH_ACTUAL & "\CONFIGURACION_BASCULA.XML")
        Else
            XmlConfiguracion.LoadXml(plantilla)
            ' The template is saved at once, so the next run takes the Load branch instead of
            ' rebuilding.
            Grabar()
        End If

        ' A VERSION of 0 throws away everything loaded and restarts from the template, which then
        ' reads as 2 and skips the next step; an empty or non-numeric VERSION makes Integer.Parse
        ' throw here instead.
        If VERSION = 0 Then 'este caso es cuando la estructura es mas chica que la ultima y en algun estado
            XmlConfiguracion.LoadXml(plantilla)
            Grabar()
        End If

        'si la version es mas baja que 2 ejecuto los updates de estructuras, leer bien esto
        If VERSION < 2 Then
            ' Each upgrade step appends its elements to the document's first child node, fills
            ' them and only then raises VERSION and saves. A file at version 1 therefore runs both
            ' steps in order and ends at 3.
            XmlConfiguracion.ChildNodes(0).AppendChild(XmlConfiguracion.CreateElement("NUMERO_ABONADO"))
            XmlConfiguracion.ChildNodes(0).AppendChild(XmlConfiguracion.CreateElement("LICENCIA_FINGERPRINT"))

            ' The setter can only work now because the element was appended just above; setting
            ' before appending would find no node.
            NUMERO_ABONADO = "000000"
            VERSION = 2
            Grabar()
        End If

        If VERSION < 3 Then
            ' Same create-then-set order as the previous step: each element is appended before its
            ' property writes the value.
            XmlConfiguracion.ChildNodes(0).AppendChild(XmlConfiguracion.CreateElement("wsLLAVES"))
            wsLLAVES = "http://servicios.example/ws/TABLA_LLAVES.asmx"
            XmlConfiguracion.ChildNodes(0).AppendChild(XmlConfiguracion.CreateElement("wsVERSION"))
            wsVERSION = "http://servicios.example/ws/VERSIONES.asmx"
            VERSION = 3
            Grabar()
        End If

    End Sub

    ''' <summary>
    ''' Checks a folder passed in rather than PATH_ACTUAL and never touches XmlConfiguracion, so it
    ''' can be called before Init.
    ''' </summary>
    Public Shared Function EXISTE(PathConfiguracionLocal As String) As Boolean
        Return IO.File.Exists(PathConfiguracionLocal & "\CONFIGURACION_BASCULA.XML")
    End Function

    ''' <summary>
    ''' Overwrites the whole file with the current in-memory document, including any unsaved
    ''' property changes.
    ''' </summary>
    Public Shared Sub Grabar()
        XmlConfiguracion.Save(oConfiguracionPATHs.PATH_ACTUAL & "\CONFIGURACION_BASCULA.XML")
    End Sub

    '------------------------------------------VERIONES DEL XML
    Public Shared Property VERSION() As Integer
        Set(ByVal VAL As Integer)
            ' The "//NAME" lookups used by every property return the first element with that name
            ' anywhere in the document.
            XmlConfiguracion.SelectSingleNode("//VERSION").InnerText = VAL.ToString()
        End Set
        Get
            ' Throws if the element is empty or not a whole number; Init relies on this value at
            ' every step.
            Return Integer.Parse(XmlConfiguracion.SelectSingleNode("//VERSION").InnerText)
        End Get
    End Property

    Public Shared Property LOGIN_NAME_SQLSERVER() As String
        Set(ByVal VAL As String)
            XmlConfiguracion.SelectSingleNode("//LOGIN_NAME_SQLSERVER").InnerText = VAL
        End Set
        Get
            Return XmlConfiguracion.SelectSingleNode("//LOGIN_NAME_SQLSERVER").InnerText
        End Get
    End Property

    Public Shared Property PASSWORD_SQLSERVER() As String
        Set(ByVal VAL As String)
            ' Stored encrypted; KeyDES is passed as both of the last two arguments, and the getter
            ' must use the same pair to read it back.
            XmlConfiguracion.SelectSingleNode("//PASSWORD_SQLSERVER").InnerText = EncriptaDES(VAL, KeyDES, KeyDES)
        End Set
        Get
            Return DesencriptaDES(XmlConfiguracion.SelectSingleNode("//PASSWORD_SQLSERVER").InnerText, KeyDES, KeyDES)
        End Get
    End Property

    Public Shared Property SERVIDOR_SQLSERVER() As String
        Set(ByVal VAL As String)
            XmlConfiguracion.SelectSingleNode("//SERVIDOR_SQLSERVER").InnerText = VAL
        End Set
        Get
            Return XmlConfiguracion.SelectSingleNode("//SERVIDOR_SQLSERVER").InnerText
        End Get
    End Property

    Public Shared Property INSTANCIA_SQLSERVER() As String
        Set(ByVal VAL As String)
            XmlConfiguracion.SelectSingleNode("//INSTANCIA_SQLSERVER").InnerText = VAL
        End Set
        Get
            Return XmlConfiguracion.SelectSingleNode("//INSTANCIA_SQLSERVER").InnerText
        End Get
    End Property

    Public Shared Property CUIT() As String
        Set(ByVal VAL As String)
            XmlConfiguracion.SelectSingleNode("//CUIT").InnerText = VAL
        End Set
        Get
            Return XmlConfiguracion.SelectSingleNode("//CUIT").InnerText
        End Get
    End Property

    Public Shared Property NUMERO_BASCULA() As Int16
        Set(ByVal VAL As Int16)
            ' Int16.MinValue (-32768) means no scale number, and setting it writes an empty
            ' element.
            If VAL <> Int16.MinValue Then 'es el NULL aray querido
                XmlConfiguracion.SelectSingleNode("//NUMERO_BASCULA").InnerText = VAL.ToString()
            Else
                XmlConfiguracion.SelectSingleNode("//NUMERO_BASCULA").InnerText = ""
            End If
        End Set
        Get
            Dim rValor As Int16
            ' Empty text, non-numeric text or a value outside the Int16 range, such as 70000, all
            ' read back as -32768, matching what the setter writes for it.
            If Int16.TryParse(XmlConfiguracion.SelectSingleNode("//NUMERO_BASCULA").InnerText, rValor) = False Then
                rValor = Int16.MinValue
            End If
            Return rValor
        End Get
    End Property

    Public Shared Property NOMBRE_BASE_DATOS() As String
        Set(ByVal VAL As String)
            XmlConfiguracion.SelectSingleNode("//NOMBRE_BASE_DATOS").InnerText = VAL
        End Set
        Get
            Return XmlConfiguracion.SelectSingleNode("//NOMBRE_BASE_DATOS").InnerText
        End Get
    End Property

    Public Shared Property PEDIR_FECHA_TIQUE() As Boolean
        Set(ByVal VAL As Boolean)
            ' Written as "True" or "False".
            XmlConfiguracion.SelectSingleNode("//PEDIR_FECHA_TIQUE").InnerText = VAL.ToString()
        End Set
        Get
            Dim retorno As Boolean = False
            ' Boolean.TryParse ignores case, so "true" also counts; an empty or unrecognised value
            ' reads as False.
            If Boolean.TryParse(CStr(XmlConfiguracion.SelectSingleNode("//PEDIR_FECHA_TIQUE").InnerText), retorno) = False Then
                retorno = False
            End If
            Return retorno
        End Get
    End Property

    Public Shared Property PEDIR_NUMERO_BASCULA() As Boolean
        Set(ByVal VAL As Boolean)
            XmlConfiguracion.SelectSingleNode("//PEDIR_NUMERO_BASCULA").InnerText = VAL.ToString()
        End Set
        Get
            Dim retorno As Boolean = False
            ' Same rule as PEDIR_FECHA_TIQUE: anything that is not a boolean word reads as False.
            If Boolean.TryParse(CStr(XmlConfiguracion.SelectSingleNode("//PEDIR_NUMERO_BASCULA").InnerText), retorno) = False Then
                retorno = False
            End If
            Return retorno
        End Get
    End Property

    Public Shared Property NUMERO_ABONADO() As String
        Set(ByVal VAL As String)
            ' Init puts "000000" here when it upgrades a file from below version 2.
            XmlConfiguracion.SelectSingleNode("//NUMERO_ABONADO").InnerText = VAL.ToString()
        End Set
        Get
            Dim retorno As String
            retorno = XmlConfiguracion.SelectSingleNode("//NUMERO_ABONADO").InnerText
            Return retorno
        End Get
    End Property

    Public Shared Property LICENCIA_FINGERPRINT() As String
        Set(ByVal VAL As String)
            XmlConfiguracion.SelectSingleNode("//LICENCIA_FINGERPRINT").InnerText = VAL.ToString()
        End Set
        Get
            Dim retorno As String
            retorno = XmlConfiguracion.SelectSingleNode("//LICENCIA_FINGERPRINT").InnerText
            Return retorno
        End Get
    End Property

    Public Shared Property wsLLAVES() As String
        Set(ByVal VAL As String)
            ' This element only exists from version 3 onward, so the property works only after
            ' Init has run that upgrade.
            XmlConfiguracion.SelectSingleNode("//wsLLAVES").InnerText = VAL.ToString()
        End Set
        Get
            Dim retorno As String
            retorno = XmlConfiguracion.SelectSingleNode("//wsLLAVES").InnerText
            Return retorno
        End Get
    End Property

    Public Shared Property wsVERSION() As String
        Set(ByVal VAL As String)
            ' Like wsLLAVES, this element is added by the version 3 step of Init.
            XmlConfiguracion.SelectSingleNode("//wsVERSION").InnerText = VAL.ToString()
        End Set
        Get
            Dim retorno As String
            retorno = XmlConfiguracion.SelectSingleNode("//wsVERSION").InnerText
            Return retorno
        End Get
    End Property


End Class
