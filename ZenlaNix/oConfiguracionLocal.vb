''' <summary>
''' Keeps the program's local settings in one XML document held in a shared field, loaded from and
''' saved to CONFIGURACION.XML in the folder given by oConfiguracionPATHs.PATH_ACTUAL. Init must run
''' first: it loads or creates the file, then runs a chain of numbered upgrade steps that add
''' elements and defaults, saving after each one. Every shared property reads or writes the text of
''' one element found by a "//NAME" path, so reaching an element that does not exist fails with a
''' null reference unless that getter catches it. Several getters turn unparsable text into a fixed
''' default. Changes stay in memory until Grabar writes them through SafeSaveXml, which uses a
''' temporary file and a backup, and password values pass through the encryption library's DES
''' calls.
''' </summary>
Public Class oConfiguracionLocal

    ''' <summary>
    ''' Stays Nothing until Init assigns it; every property dereferences it, so any property access
    ''' before Init throws a NullReferenceException.
    ''' </summary>
    Private Shared XmlConfiguracion As System.Xml.XmlDocument

#Region "Manejo de version"
    Public Shared Property VERSION() As Integer
        Get
            ' Integer.Parse throws on empty or non-numeric text, and a missing VERSION element
            ' throws a null reference, so either case stops Init at its first version check.
            VERSION = Integer.Parse(XmlConfiguracion.SelectSingleNode("//VERSION").InnerText)
        End Get
        Set(ByVal value As Integer)
            ' Only changes the in-memory document; each upgrade step in Init follows it with
            ' Grabar so the new number reaches the disk.
            XmlConfiguracion.SelectSingleNode("//VERSION").InnerText = value.ToString
        End Set
    End Property
#End Region

#Region "Propiedades de acceso al SQLServer"
    Public Shared Property LOGIN_NAME_SQLSERVER() As String
        Get
            Return XmlConfiguracion.SelectSingleNode("//LOGIN_NAME_SQLSERVER").InnerText
        End Get
        Set(ByVal value As String)
            XmlConfiguracion.SelectSingleNode("//LOGIN_NAME_SQLSERVER").InnerText = value
        End Set
    End Property
    Public Shared Property PASSWORD_SQLSERVER() As String
        Get
            ' Decrypts the stored text, passing the same shared key value as both key and vector,
            ' exactly as the setter below encrypts, so a value written here reads back unchanged.
            ' A decryption failure reaches the caller here, while the central password getter
            ' catches it.
            Return Fenix_Encripta_Lib.DesencriptaDES(XmlConfiguracion.SelectSingleNode("//PASSWORD_SQLSERVER").InnerText, Fenix_Encripta_Lib.KeyDES, Fenix_Encripta_Lib.KeyDES)

        End Get
        Set(ByVal value As String)
            XmlConfiguracion.SelectSingleNode("//PASSWORD_SQLSERVER").InnerText = Fenix_Encripta_Lib.EncriptaDES(value, Fenix_Encripta_Lib.KeyDES, Fenix_Encripta_Lib.KeyDES)

        End Set
    End Property

#End Region
    ''' <summary>
    ''' Each upgrade step compares VERSION with an ascending threshold and ends by writing its new
    ''' number and calling Grabar, so if a run stops partway, the file on disk still holds the last
    ''' finished number and the next run resumes from there. Example: a file at version 24 skips
    ''' every block up to the "&lt; 25" one, then runs steps 25 through 36 in order and ends at 36.
    ''' </summary>
    Public Shared Sub Init()

        XmlConfiguracion = New System.Xml.XmlDocument
        ' Opens read-only with FileShare.Read so other readers can keep the file open; the Using
        ' block releases the handle before any later Grabar replaces the file.
        If System.IO.File.Exists(oConfiguracionPATHs.PATH_ACTUAL & "\CONFIGURACION.XML") Then
            Using vFileStream As New IO.FileStream(oConfiguracionPATHs.PATH_ACTUAL & "\CONFIGURACION.XML", IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.Read)
                XmlConfiguracion.Load(vFileStream)
            End Using

        Else
            'Creamos una nueva con la plantilla
            XmlConfiguracion.LoadXml(oConfiguracionLocal.plantilla)
            ' Saving at once puts the template on disk before the upgrade chain reads VERSION and
            ' starts adding elements.
            oConfiguracionLocal.Grabar()
        End If

        ' Whenever the loaded version is 0, everything loaded is discarded for the template, and
        ' the steps below then run from whatever version the template carries.
        If VERSION = 0 Then
            'Proceso de migración de versiones: Creamos una nueva con la plantilla
            XmlConfiguracion.LoadXml(oConfiguracionLocal.plantilla)
            oConfiguracionLocal.Grabar()
        End If

        If VERSION < 2 Then
            ' Adds TOOLTIP under the document's first child node with the text "1", giving the
            ' TOOLTIP getter a value it can parse.
            XmlConfiguracion.ChildNodes(0).AppendChild(XmlConfiguracion.CreateElement("TOOLTIP")).AppendChild(XmlConfiguracion.CreateTextNode("1"))
            VERSION = 2
            Grabar()
        End If
        ' Steps 3, 4 and 34 change no elements; they only advance the number and persist it.
        If VERSION < 3 Then
            VERSION = 3
            Grabar()
        End If
        If VERSION < 4 Then
            VERSION = 4
            Grabar()
        End If
        If VERSION < 5 Then
            ' The elements are appended before the properties are assigned because each setter
            ' finds its node with SelectSingleNode and would dereference Nothing otherwise. The
            ' password setter stores the value encrypted.
            XmlConfiguracion.ChildNodes(0).AppendChild(XmlConfiguracion.CreateElement("LOGIN_NAME_SQLSERVER"))
            XmlConfiguracion.ChildNodes(0).AppendChild(XmlConfiguracion.CreateElement("PASSWORD_SQLSERVER"))
            VERSION = 5
            LOGIN_NAME_SQLSERVER = "sa"
            PASSWORD_SQLSERVER = "SQL_PASSWORD_PLACEHOLDER"
            Grabar()
        End If
        If VERSION < 6 Then
            ' Same order as step 5: create the empty element, then assign through the property,
            ' which writes "False".
            XmlConfiguracion.ChildNodes(0).AppendChild(XmlConfiguracion.CreateElement("LOAD_MAXIMIZED"))
            LOAD_MAXIMIZED = False
            VERSION = 6
            Grabar()
        End If
        If VERSION < 7 Then
            XmlConfiguracion.ChildNodes(0).AppendChild(XmlConfiguracion.CreateElement("INTERFAZ_MDI"))
            INTERFAZ_MDI = True
            VERSION = 7
            Grabar()
        End If
        If VERSION < 8 Then
            XmlConfiguracion.ChildNodes(0).AppendChild(XmlConfiguracion.CreateElement("FORMS_MAXIMIZED"))
            FORMS_MAXIMIZED = False
            VERSION = 8
            Grabar()
        End If
        If VERSION < 9 Then
            XmlConfiguracion.ChildNodes(0).AppendChild(XmlConfiguracion.CreateElement("NOMBRE_BASE_DATOS"))
            ' Sets the local database name default; step 22 later copies it into
            ' NOMBRE_BASE_DATOS_CENTRAL when the central server is empty.
            NOMBRE_BASE_DATOS = "GT"
            VERSION = 9
            Grabar()
        End If
        If VERSION < 10 Then
            ' The four HARDKEY elements are created empty and get no values in this step.
            XmlConfiguracion.ChildNodes(0).AppendChild(XmlConfiguracion.CreateElement("HARDKEY_AUTODESCONEXION"))
            XmlConfiguracion.ChildNodes(0).AppendChild(XmlConfiguracion.CreateElement("HARDKEY_REINTENTOSRED"))
            XmlConfiguracion.ChildNodes(0).AppendChild(XmlConfiguracion.CreateElement("HARDKEY_WATCHDOGS"))
            XmlConfiguracion.ChildNodes(0).AppendChild(XmlConfiguracion.CreateElement("HARDKEY_TIMEOUT"))
            VERSION = 10
            Grabar()
        End If
        If VERSION < 11 Then
            ' Assigning False stores the marker text that the COMPROBANTES_1001 setter writes for
            ' False, not the word "False".
            XmlConfiguracion.ChildNodes(0).AppendChild(XmlConfiguracion.CreateElement("COMPROBANTES_1001"))
            COMPROBANTES_1001 = False
            VERSION = 11
            Grabar()
        End If
        If VERSION < 20 Then
            'Nuevos parametros
            XmlConfiguracion.ChildNodes(0).AppendChild(XmlConfiguracion.CreateElement("SERVIDOR_SQLSERVER_CENTRAL"))
            ' All six elements start empty; step 22 fills the five central connection fields from
            ' the local ones, and PATH_LOGO_PV stays empty.
            XmlConfiguracion.ChildNodes(0).AppendChild(XmlConfiguracion.CreateElement("INSTANCIA_SQLSERVER_CENTRAL"))
            XmlConfiguracion.ChildNodes(0).AppendChild(XmlConfiguracion.CreateElement("LOGIN_NAME_SQLSERVER_CENTRAL"))
            XmlConfiguracion.ChildNodes(0).AppendChild(XmlConfiguracion.CreateElement("PASSWORD_SQLSERVER_CENTRAL"))
            XmlConfiguracion.ChildNodes(0).AppendChild(XmlConfiguracion.CreateElement("NOMBRE_BASE_DATOS_CENTRAL"))
            XmlConfiguracion.ChildNodes(0).AppendChild(XmlConfiguracion.CreateElement("PATH_LOGO_PV"))
            VERSION = 20
            Grabar()
        End If
        If VERSION < 21 Then
            XmlConfiguracion.ChildNodes(0).AppendChild(XmlConfiguracion.CreateElement("COMPROBANTES_1001"))
            COMPROBANTES_1001 = False
            VERSION = 21
            Grabar()
        End If
        If VERSION < 22 Then
            'Codigo para completar los nuevos campos SQLServer Central
            If SERVIDOR_SQLSERVER_CENTRAL = "" Then
                ' Runs only while the central server is still empty, so central values a user
                ' already entered are kept. The password passes through the local getter, which
                ' decrypts, and the central setter, which encrypts again, so both elements end up
                ' holding encrypted forms of the same text.
                SERVIDOR_SQLSERVER_CENTRAL = SERVIDOR_SQLSERVER
                INSTANCIA_SQLSERVER_CENTRAL = INSTANCIA_SQLSERVER
                LOGIN_NAME_SQLSERVER_CENTRAL = LOGIN_NAME_SQLSERVER
                PASSWORD_SQLSERVER_CENTRAL = PASSWORD_SQLSERVER
                NOMBRE_BASE_DATOS_CENTRAL = NOMBRE_BASE_DATOS
            End If
            VERSION = 22
            Grabar()
        End If
        If VERSION < 23 Then
            'Nuevos parametros
            XmlConfiguracion.ChildNodes(0).AppendChild(XmlConfiguracion.CreateElement("INICIAR_TIQUEADORA_MAXIMIZADO"))
            XmlConfiguracion.ChildNodes(0).AppendChild(XmlConfiguracion.CreateElement("INICIAR_MENU_TIQUEADORA"))
            XmlConfiguracion.ChildNodes(0).AppendChild(XmlConfiguracion.CreateElement("VENTANA_INICIO"))
            ' VENTANA_INICIO is set to "", which its getter returns as "" because it only passes
            ' "1" or "2" through.
            INICIAR_TIQUEADORA_MAXIMIZADO = False
            INICIAR_MENU_TIQUEADORA = False
            VENTANA_INICIO = ""
            VERSION = 23
            Grabar()
        End If
        If VERSION < 24 Then
            XmlConfiguracion.ChildNodes(0).AppendChild(XmlConfiguracion.CreateElement("TIPO_CONTROL_RTC"))
            ' This stored text is not "SERVIDOR", so TIPO_CONTROL_RTC reads back as "SERVIDOR_LAN"
            ' after this step.
            TIPO_CONTROL_RTC = "SERVIDOR_SQLSERVER_CENTRAL"
            VERSION = 24
            Grabar()
        End If
        If VERSION < 25 Then
            XmlConfiguracion.ChildNodes(0).AppendChild(XmlConfiguracion.CreateElement("NOVEDADES_VERSION"))
            ' The getter returns this text exactly as stored, here "0000".
            NOVEDADES_VERSION = "0000"
            VERSION = 25
            Grabar()
        End If
        If VERSION < 26 Then
            ''Nuevos parametros
            XmlConfiguracion.ChildNodes(0).AppendChild(XmlConfiguracion.CreateElement("INFORMAR_ACTUALIZACION_DISPONIBLE"))
            XmlConfiguracion.ChildNodes(0).AppendChild(XmlConfiguracion.CreateElement("VERSION_ACTUALIZACION_INFORMADA"))
            ' The availability flag starts True and the informed version starts empty; the flag's
            ' getter reads unparsable text as False.
            INFORMAR_ACTUALIZACION_DISPONIBLE = True
            VERSION_ACTUALIZACION_INFORMADA = ""
            VERSION = 26
            Grabar()
        End If
        If VERSION < 27 Then
            'Nuevos parámetros de COMMAND_TIMEOUT
            XmlConfiguracion.ChildNodes(0).AppendChild(XmlConfiguracion.CreateElement("COMMAND_TIMEOUT"))
            ' The step stores 180, while the getter falls back to 600 only when the text cannot be
            ' parsed as an integer.
            COMMAND_TIMEOUT = 180
            VERSION = 27
            Grabar()
        End If
        If VERSION < 28 Then
            ' This step and step 35 find the parent through the //CONFIGURACION path rather than
            ' ChildNodes(0), and give the new element an empty text node in the same call chain.
            XmlConfiguracion.SelectSingleNode("//CONFIGURACION").AppendChild(XmlConfiguracion.CreateElement("USUARIO")).AppendChild(XmlConfiguracion.CreateTextNode(""))
            VERSION = 28
            Grabar()
        End If
        If VERSION < 29 Then
            'Nuevos parametros
            XmlConfiguracion.ChildNodes(0).AppendChild(XmlConfiguracion.CreateElement("PANTALLA_INICIAL"))
            PANTALLA_INICIAL = True
            VERSION = 29
            Grabar()
        End If
        If VERSION < 30 Then
            'Nuevos parametros
            XmlConfiguracion.ChildNodes(0).AppendChild(XmlConfiguracion.CreateElement("REGISTRO_CUIT"))
            ' REGISTRO_CUIT gets no value here; its getter reads empty text as 0.
            VERSION = 30
            Grabar()
        End If
        If VERSION < 31 Then
            'Nuevos parametros
            XmlConfiguracion.ChildNodes(0).AppendChild(XmlConfiguracion.CreateElement("NUMERO_ABONADO"))
            XmlConfiguracion.ChildNodes(0).AppendChild(XmlConfiguracion.CreateElement("LICENCIA_FINGERPRINT"))
            ' Only the subscriber number gets a default; LICENCIA_FINGERPRINT stays empty.
            NUMERO_ABONADO = "000000"
            VERSION = 31
            Grabar()
        End If
        If VERSION < 32 Then
            'Nuevos parametros
            XmlConfiguracion.ChildNodes(0).AppendChild(XmlConfiguracion.CreateElement("wsLLAVES"))
            ' Both web-service addresses set here are overwritten by steps 33 and 36, so a file
            ' upgraded from below 32 ends with the step 36 values.
            wsLLAVES = "http://legacy-host.example/ws/TABLA_LLAVES.asmx"
            XmlConfiguracion.ChildNodes(0).AppendChild(XmlConfiguracion.CreateElement("wsVERSION"))
            wsVERSION = "http://legacy-host.example/ws/VERSIONES.asmx"
            VERSION = 32
            Grabar()
        End If
        If VERSION < 33 Then
            'Nuevos parametros
            wsLLAVES = "http://203.0.113.10:5001/GL/TABLA_LLAVES.asmx"
            wsVERSION = "http://203.0.113.10:5001/GL/VERSIONES.asmx"
            VERSION = 33
            Grabar()
        End If
        If VERSION < 34 Then
            VERSION = 34
            Grabar()
        End If
        If VERSION < 35 Then
            'Nuevo parametro
            XmlConfiguracion.SelectSingleNode("//CONFIGURACION").AppendChild(XmlConfiguracion.CreateElement("MOSTRAR_OBSERVACIONES_CAE")).AppendChild(XmlConfiguracion.CreateTextNode(""))
            ' The setter replaces the empty text node created above with "True".
            MOSTRAR_OBSERVACIONES_CAE = True
            VERSION = 35
            Grabar()
        End If
        If VERSION < 36 Then
            ' These are the last addresses written by the chain; every file below version 36 ends
            ' with them once Init finishes.
            wsLLAVES = "http://updates-host.example:5001/TABLA_LLAVES.asmx"
            wsVERSION = "http://updates-host.example:5001/VERSIONES.asmx"
            VERSION = 36
            Grabar()
        End If

    End Sub


#Region "Propiedades de acceso al SQLServer"

    Public Shared Property SERVIDOR_SQLSERVER() As String
        Get
            ' The string properties of this kind return the element text exactly as stored and
            ' write values without validation.
            Return XmlConfiguracion.SelectSingleNode("//SERVIDOR_SQLSERVER").InnerText
        End Get
        Set(ByVal value As String)
            XmlConfiguracion.SelectSingleNode("//SERVIDOR_SQLSERVER").InnerText = value
        End Set
    End Property
    Public Shared Property INSTANCIA_SQLSERVER() As String
        Get
            Return XmlConfiguracion.SelectSingleNode("//INSTANCIA_SQLSERVER").InnerText
        End Get
        Set(ByVal value As String)
            XmlConfiguracion.SelectSingleNode("//INSTANCIA_SQLSERVER").InnerText = value
        End Set
    End Property
    Public Shared Property NOMBRE_BASE_DATOS() As String
        Get
            Return XmlConfiguracion.SelectSingleNode("//NOMBRE_BASE_DATOS").InnerText
        End Get
        Set(ByVal value As String)
            XmlConfiguracion.SelectSingleNode("//NOMBRE_BASE_DATOS").InnerText = value
        End Set
    End Property

#End Region

#Region "Propiedades de acceso a internet"
    'Porpiedades para el acceso a internet ( software,sincronizadores... )
    Public Shared Property PROXY_URI() As String
        Get
            Return XmlConfiguracion.SelectSingleNode("//PROXY_URI").InnerText
        End Get
        Set(ByVal value As String)
            XmlConfiguracion.SelectSingleNode("//PROXY_URI").InnerText = value
        End Set
    End Property

    Public Shared Property PROXY_USER() As String
        Get
            Return XmlConfiguracion.SelectSingleNode("//PROXY_USER").InnerText
        End Get
        Set(ByVal value As String)
            XmlConfiguracion.SelectSingleNode("//PROXY_USER").InnerText = value
        End Set
    End Property

    Public Shared Property PROXY_PASSWORD() As String
        Get
            Dim Password_desencriptada As String = ""
            Dim Password_Encrip As String = XmlConfiguracion.SelectSingleNode("//PROXY_PASSWORD").InnerText
            ' Decryption is skipped when the stored text is empty, so a blank proxy password reads
            ' back as "" without calling the library.
            If Password_Encrip <> "" Then
                Password_desencriptada = Fenix_Encripta_Lib.DesencriptaDES(XmlConfiguracion.SelectSingleNode("//PROXY_PASSWORD").InnerText, Fenix_Encripta_Lib.KeyDES, Fenix_Encripta_Lib.KeyDES)
            Else
                Password_desencriptada = ""
            End If

            Return Password_desencriptada
        End Get
        Set(ByVal value As String)
            XmlConfiguracion.SelectSingleNode("//PROXY_PASSWORD").InnerText = Fenix_Encripta_Lib.EncriptaDES(value, Fenix_Encripta_Lib.KeyDES, Fenix_Encripta_Lib.KeyDES)
        End Set
    End Property
#End Region

#Region "Propiedades de acceso a la HardKey"

    Public Shared Property HARDKEY_IP() As String
        'Para guardar como IP fija 
        Get
            Return XmlConfiguracion.SelectSingleNode("//HARDKEY_IP").InnerText
        End Get
        Set(ByVal value As String)
            XmlConfiguracion.SelectSingleNode("//HARDKEY_IP").InnerText = value
        End Set
    End Property

#End Region

#Region "Propiedades PORTATILES"
    Public Shared Property HARDKEY_CONEXION() As String
        'Para el guardado de la dirección de la HARDKEY para las PC 
        Get
            Return XmlConfiguracion.SelectSingleNode("//HARDKEY_CONEXION").InnerText
        End Get
        Set(ByVal value As String)
            XmlConfiguracion.SelectSingleNode("//HARDKEY_CONEXION").InnerText = value
        End Set
    End Property
    Public Shared Property TOOLTIP() As Short
        Get
            Dim vtooltip As Short
            ' Short.MinValue marks "no value": empty or unparsable text yields it, and the setter
            ' turns it back into an empty element. Example: text "1" reads as 1, text "" reads as
            ' -32768, and writing -32768 stores "".
            If Short.TryParse(XmlConfiguracion.SelectSingleNode("//TOOLTIP").InnerText, vtooltip) = False Then
                vtooltip = Short.MinValue
            End If
            Return vtooltip
        End Get
        Set(ByVal value As Short)
            If value <> Short.MinValue Then
                XmlConfiguracion.SelectSingleNode("//TOOLTIP").InnerText = value.ToString
            Else
                XmlConfiguracion.SelectSingleNode("//TOOLTIP").InnerText = ""
            End If
        End Set
    End Property
    Public Shared Property CUIT() As String
        Get
            Return XmlConfiguracion.SelectSingleNode("//CUIT").InnerText
        End Get
        Set(ByVal value As String)
            XmlConfiguracion.SelectSingleNode("//CUIT").InnerText = value
        End Set
    End Property
    Public Shared Property REGISTRO_CUIT() As Integer
        Get
            Dim vCuit As Integer

            ' TryParse leaves 0 on failure anyway; the Try also swallows the exception from a
            ' missing REGISTRO_CUIT element, so the getter returns 0 instead of throwing.
            Try
                If Integer.TryParse(XmlConfiguracion.SelectSingleNode("//REGISTRO_CUIT").InnerText, vCuit) = False Then
                    vCuit = 0
                End If


            Catch ex As Exception

            End Try

            Return vCuit
        End Get
        Set(ByVal value As Integer)
            XmlConfiguracion.SelectSingleNode("//REGISTRO_CUIT").InnerText = value.ToString
        End Set
    End Property
    Public Shared Property LOAD_MAXIMIZED() As Boolean
        Get
            Dim vboolean As Boolean = False
            ' Boolean.TryParse accepts "True" or "False" in any letter case, which matches what
            ' the setter's value.ToString writes; any other text, including empty, reads as False.
            If Boolean.TryParse(XmlConfiguracion.SelectSingleNode("//LOAD_MAXIMIZED").InnerText, vboolean) = False Then
                vboolean = False
            End If
            Return vboolean
        End Get
        Set(ByVal value As Boolean)
            XmlConfiguracion.SelectSingleNode("//LOAD_MAXIMIZED").InnerText = value.ToString
        End Set
    End Property
    Public Shared Property FORMS_MAXIMIZED() As Boolean
        Get
            Dim vboolean As Boolean = False
            ' Same parsing as LOAD_MAXIMIZED: an empty element reads as False.
            If Boolean.TryParse(XmlConfiguracion.SelectSingleNode("//FORMS_MAXIMIZED").InnerText, vboolean) = False Then
                vboolean = False
            End If
            Return vboolean
        End Get
        Set(ByVal value As Boolean)
            XmlConfiguracion.SelectSingleNode("//FORMS_MAXIMIZED").InnerText = value.ToString
        End Set
    End Property
    Public Shared Property INTERFAZ_MDI() As Boolean
        Get
            Dim vboolean As Boolean = False
            If Boolean.TryParse(XmlConfiguracion.SelectSingleNode("//INTERFAZ_MDI").InnerText, vboolean) = False Then
                vboolean = False
            End If
            Return vboolean
        End Get
        Set(ByVal value As Boolean)
            XmlConfiguracion.SelectSingleNode("//INTERFAZ_MDI").InnerText = value.ToString
        End Set
    End Property
#End Region


#Region "PARÁMETROS PARA LOS RTC"
    Public Shared Property SERVIDOR_SQLSERVER_CENTRAL() As String
        Get
            Return XmlConfiguracion.SelectSingleNode("//SERVIDOR_SQLSERVER_CENTRAL").InnerText
        End Get
        Set(ByVal value As String)
            XmlConfiguracion.SelectSingleNode("//SERVIDOR_SQLSERVER_CENTRAL").InnerText = value
        End Set
    End Property
    Public Shared Property INSTANCIA_SQLSERVER_CENTRAL() As String
        Get
            Return XmlConfiguracion.SelectSingleNode("//INSTANCIA_SQLSERVER_CENTRAL").InnerText
        End Get
        Set(ByVal value As String)
            XmlConfiguracion.SelectSingleNode("//INSTANCIA_SQLSERVER_CENTRAL").InnerText = value
        End Set
    End Property
    Public Shared Property NOMBRE_BASE_DATOS_CENTRAL() As String
        Get
            Return XmlConfiguracion.SelectSingleNode("//NOMBRE_BASE_DATOS_CENTRAL").InnerText
        End Get
        Set(ByVal value As String)
            XmlConfiguracion.SelectSingleNode("//NOMBRE_BASE_DATOS_CENTRAL").InnerText = value
        End Set
    End Property

    Public Shared Property LOGIN_NAME_SQLSERVER_CENTRAL() As String
        Get
            Return XmlConfiguracion.SelectSingleNode("//LOGIN_NAME_SQLSERVER_CENTRAL").InnerText
        End Get
        Set(ByVal value As String)
            XmlConfiguracion.SelectSingleNode("//LOGIN_NAME_SQLSERVER_CENTRAL").InnerText = value
        End Set
    End Property

    Public Shared Property PASSWORD_SQLSERVER_CENTRAL() As String
        Get
            Try
                ' The Try also covers a missing PASSWORD_SQLSERVER_CENTRAL element, which returns
                ' "" instead of throwing.
                Return Fenix_Encripta_Lib.DesencriptaDES(XmlConfiguracion.SelectSingleNode("//PASSWORD_SQLSERVER_CENTRAL").InnerText, Fenix_Encripta_Lib.KeyDES, Fenix_Encripta_Lib.KeyDES)
            Catch ex As Exception
                'Si hubiese excepcion en la des encriptacion , entonces el campo aun no esta encriptado. 
                Return ""
            End Try
        End Get
        Set(ByVal value As String)

            XmlConfiguracion.SelectSingleNode("//PASSWORD_SQLSERVER_CENTRAL").InnerText = Fenix_Encripta_Lib.EncriptaDES(value, Fenix_Encripta_Lib.KeyDES, Fenix_Encripta_Lib.KeyDES)

        End Set
    End Property

    Public Shared Property PATH_LOGO_PV() As String
        Get
            Return XmlConfiguracion.SelectSingleNode("//PATH_LOGO_PV").InnerText
        End Get
        Set(ByVal value As String)
            XmlConfiguracion.SelectSingleNode("//PATH_LOGO_PV").InnerText = value
        End Set
    End Property
    Public Shared Property COMPROBANTES_1001() As Boolean
        Get
            ' Returns True only when the stored text equals the marker the setter writes for True;
            ' any other text, including the False marker or an empty element, reads as False.
            If XmlConfiguracion.SelectSingleNode("//COMPROBANTES_1001").InnerText = "1541425" Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            If value Then
                XmlConfiguracion.SelectSingleNode("//COMPROBANTES_1001").InnerText = "1541425"
            Else
                XmlConfiguracion.SelectSingleNode("//COMPROBANTES_1001").InnerText = "@@@@@@@"
            End If
        End Set
    End Property
    Public Shared Property VENTANA_INICIO() As String
        Get
            ' Only "1" or "2" pass through; a stored "3" or an empty element both return "".
            If XmlConfiguracion.SelectSingleNode("//VENTANA_INICIO").InnerText <> "1" And XmlConfiguracion.SelectSingleNode("//VENTANA_INICIO").InnerText <> "2" Then
                Return ""
            Else
                Return XmlConfiguracion.SelectSingleNode("//VENTANA_INICIO").InnerText
            End If
        End Get
        Set(ByVal value As String)
            XmlConfiguracion.SelectSingleNode("//VENTANA_INICIO").InnerText = value
        End Set
    End Property
    Public Shared Property PANTALLA_INICIAL() As Boolean
        Get
            Dim vboolean As Boolean = False
            ' Unlike LOAD_MAXIMIZED, unparsable or empty text here defaults to True.
            If Boolean.TryParse(XmlConfiguracion.SelectSingleNode("//PANTALLA_INICIAL").InnerText, vboolean) = False Then
                vboolean = True
            End If
            Return vboolean
        End Get
        Set(ByVal value As Boolean)
            XmlConfiguracion.SelectSingleNode("//PANTALLA_INICIAL").InnerText = value.ToString
        End Set
    End Property
    ' 20220222 - Se incorporan al índice de parámetros los correspondientes a la tiqueadora RTC_TD
    Public Shared Property INICIAR_TIQUEADORA_MAXIMIZADO() As Boolean
        Get
            Dim vboolean As Boolean = False
            Try

                ' Empty or unparsable text gives True, and the catch turns any exception, such as
                ' a missing element, into True as well.
                If Boolean.TryParse(XmlConfiguracion.SelectSingleNode("//INICIAR_TIQUEADORA_MAXIMIZADO").InnerText, vboolean) = False Then
                    vboolean = True
                End If

            Catch ex As Exception
                vboolean = True
            End Try
            Return vboolean

        End Get
        Set(ByVal value As Boolean)
            XmlConfiguracion.SelectSingleNode("//INICIAR_TIQUEADORA_MAXIMIZADO").InnerText = value.ToString
        End Set
    End Property
    Public Shared Property INICIAR_MENU_TIQUEADORA() As Boolean
        Get
            Dim vboolean As Boolean = False
            Try
                ' Same defaults as INICIAR_TIQUEADORA_MAXIMIZADO: unparsable text or any exception
                ' yields True.
                If Boolean.TryParse(XmlConfiguracion.SelectSingleNode("//INICIAR_MENU_TIQUEADORA").InnerText, vboolean) = False Then
                    vboolean = True
                End If

            Catch ex As Exception
                vboolean = True
            End Try
            Return vboolean
        End Get
        Set(ByVal value As Boolean)
            XmlConfiguracion.SelectSingleNode("//INICIAR_MENU_TIQUEADORA").InnerText = value.ToString
        End Set
    End Property
    Public Shared Property TIPO_CONTROL_RTC() As String
        Get
            ' Returns "" only when the stored text is exactly "SERVIDOR"; every other stored
            ' value, empty included, reads back as "SERVIDOR_LAN".
            If XmlConfiguracion.SelectSingleNode("//TIPO_CONTROL_RTC").InnerText = "SERVIDOR" Then
                Return ""
            Else
                Return "SERVIDOR_LAN"
            End If
        End Get
        Set(ByVal value As String)
            XmlConfiguracion.SelectSingleNode("//TIPO_CONTROL_RTC").InnerText = value.ToString
        End Set
    End Property
#End Region

#Region "MANEJO DE VERSIONES"
    Public Shared Property NOVEDADES_VERSION() As String
        Get
            Return XmlConfiguracion.SelectSingleNode("//NOVEDADES_VERSION").InnerText
        End Get
        Set(ByVal value As String)
            XmlConfiguracion.SelectSingleNode("//NOVEDADES_VERSION").InnerText = value
        End Set
    End Property

    Public Shared Sub Grabar()

        ' Writes to the same path Init loads from, so saving after Init replaces the file that was
        ' read.
        Dim pathDestino As String = oConfiguracionPATHs.PATH_ACTUAL & "\CONFIGURACION.XML"
        SafeSaveXml(XmlConfiguracion, pathDestino)

    End Sub

    Public Shared Sub SafeSaveXml(xmlDoc As Xml.XmlDocument, targetPath As String)
        ' A bare file name has an empty directory part, in which case the current directory is
        ' used.
        Dim directory = IO.Path.GetDirectoryName(targetPath)
        If String.IsNullOrEmpty(directory) Then
            directory = IO.Directory.GetCurrentDirectory()
        End If
        ' CreateDirectory does nothing when the folder already exists, so this is harmless on
        ' every save after the first.
        IO.Directory.CreateDirectory(directory)

        ' The temporary file sits in the target's folder so that Replace and Move work within one
        ' volume, and the GUID keeps concurrent saves from colliding on the same name.
        Dim tempFile = IO.Path.Combine(directory, IO.Path.GetFileName(targetPath) & "." & Guid.NewGuid().ToString() & ".tmp")
        Dim backupFile = targetPath & ".bak"

        Try
            ' 1) Escribir en un temporal y forzar flush
            Using fs = New IO.FileStream(tempFile, IO.FileMode.Create, IO.FileAccess.Write, IO.FileShare.None)
                xmlDoc.Save(fs)
                ' Flush(True) pushes the operating system's buffers to disk before the swap, so
                ' the file put in place already holds all its bytes.
                fs.Flush(True)   ' escritura a disco
            End Using

            ' 2) Intercambio atómico (crea backup)
            If IO.File.Exists(targetPath) Then
                ' Moves the temporary file over the target and keeps the previous contents as
                ' CONFIGURACION.XML.bak, replacing any older backup.
                IO.File.Replace(tempFile, targetPath, backupFile, True)   ' ignoreMetadataErrors=true
            Else
                ' On the first save there is nothing to replace, so no backup is created.
                IO.File.Move(tempFile, targetPath)
            End If

        Catch ex As Exception
            ' Any failure is rethrown with the original as inner exception, so a caller such as
            ' Init stops at the step whose save failed.
            Throw New Exception("Fallo en guardado atómico de XML: " & ex.Message, ex)
        Finally
            ' Asegurar eliminación del temporal en caso de error
            If IO.File.Exists(tempFile) Then
                Try
                    ' After a successful Replace or Move the temporary file no longer exists, so
                    ' this only removes leftovers from a failure; a failed delete is ignored so it
                    ' cannot hide the exception already thrown.
                    IO.File.Delete(tempFile)
                Catch
                End Try
            End If
        End Try
    End Sub

    Public Shared Property INFORMAR_ACTUALIZACION_DISPONIBLE() As Boolean
        Get
            Dim vbool As Boolean = False
            ' Unparsable or empty text reads as False here, although step 26 stores True as the
            ' starting value.
            If Boolean.TryParse(XmlConfiguracion.SelectSingleNode("//INFORMAR_ACTUALIZACION_DISPONIBLE").InnerText, vbool) = False Then
                vbool = False
            End If

            Return vbool
        End Get
        Set(ByVal value As Boolean)
            XmlConfiguracion.SelectSingleNode("//INFORMAR_ACTUALIZACION_DISPONIBLE").InnerText = value.ToString
        End Set
    End Property
    Public Shared Property VERSION_ACTUALIZACION_INFORMADA() As String
        Get
            Return XmlConfiguracion.SelectSingleNode("//VERSION_ACTUALIZACION_INFORMADA").InnerText
        End Get
        Set(ByVal value As String)
            XmlConfiguracion.SelectSingleNode("//VERSION_ACTUALIZACION_INFORMADA").InnerText = value
        End Set
    End Property
#End Region

#Region "Propiedades del DataBase"
    Public Shared Property COMMAND_TIMEOUT() As Integer
        Get
            Dim vtimeout As Integer
            ' Fallback of 600 applies to empty or non-integer text; a stored number is returned as
            ' is, even zero or negative.
            If Integer.TryParse(XmlConfiguracion.SelectSingleNode("//COMMAND_TIMEOUT").InnerText, vtimeout) = False Then
                vtimeout = 600
            End If
            Return vtimeout
        End Get
        Set(ByVal value As Integer)
            XmlConfiguracion.SelectSingleNode("//COMMAND_TIMEOUT").InnerText = value.ToString
        End Set
    End Property

    Public Shared Property USUARIO() As String

        Get
            Return XmlConfiguracion.SelectSingleNode("//USUARIO").InnerText
        End Get
        Set(ByVal value As String)
            XmlConfiguracion.SelectSingleNode("//USUARIO").InnerText = value.ToString
        End Set
    End Property

    Public Shared Property NUMERO_ABONADO() As String

        Get
            Dim vabonado As String = XmlConfiguracion.SelectSingleNode("//NUMERO_ABONADO").InnerText

            Return vabonado
        End Get
        Set(ByVal value As String)
            XmlConfiguracion.SelectSingleNode("//NUMERO_ABONADO").InnerText = value.ToString
        End Set
    End Property

    Public Shared Property LICENCIA_FINGERPRINT() As String

        Get
            Dim vfingerprint As String = XmlConfiguracion.SelectSingleNode("//LICENCIA_FINGERPRINT").InnerText

            Return vfingerprint
        End Get
        Set(ByVal value As String)
            XmlConfiguracion.SelectSingleNode("//LICENCIA_FINGERPRINT").InnerText = value.ToString
        End Set
    End Property
#End Region

#Region "Migración de Parámetros de Versión"
    ''' <summary>
    ''' Writes a new indented CONFIGURACION.XML in the given folder with VERSION 3 and only the
    ''' listed elements, taking each value from the in-memory document, so Init must have loaded it
    ''' first. XmlWriter.Create replaces an existing file of that name. If Init later loads that
    ''' file, the steps from version 4 onward add their elements.
    ''' </summary>
    Public Shared Sub Migrar3(ByVal Path As String)

        'Creamos el xml con formato de caracteres
        Dim settings As New System.Xml.XmlWriterSettings
        settings.Indent = True

        'Creamos el archivo 
        Using writer As System.Xml.XmlWriter = System.Xml.XmlWriter.Create(Path & "\CONFIGURACION.XML", settings)

            'inicio del documento
            writer.WriteStartDocument()

            'raiz
            writer.WriteStartElement("CONFIGURACION")

            'VERSION
            writer.WriteElementString("VERSION", "3")

            'SQLServer
            writer.WriteElementString("SERVIDOR_SQLSERVER", SERVIDOR_SQLSERVER)
            writer.WriteElementString("INSTANCIA_SQLSERVER", INSTANCIA_SQLSERVER)

            'PROXI
            writer.WriteElementString("PROXY_URI", PROXY_URI)
            writer.WriteElementString("PROXY_USER", PROXY_USER)
            writer.WriteElementString("PROXY_PASSWORD", PROXY_PASSWORD)

            'HARDKEY
            writer.WriteElementString("HARDKEY_CONEXION", HARDKEY_CONEXION)
            writer.WriteElementString("HARDKEY_IP", HARDKEY_IP)

            'CUIT
            writer.WriteElementString("CUIT", CUIT)

            ' LOAD_MAXIMIZED.ToString writes "True" or "False", the form its getter parses back.
            writer.WriteElementString("LOAD_MAXIMIZED", LOAD_MAXIMIZED.ToString)

            'raiz
            writer.WriteEndElement()

            'Fin del documento
            writer.WriteEndDocument()
        End Using

    End Sub
#End Region

#Region "Llaves de Licencia"

    Public Shared Property wsLLAVES() As String

        Get
            ' Returns the stored address as is; an empty element returns "".
            Dim pUrl As String = XmlConfiguracion.SelectSingleNode("//wsLLAVES").InnerText

            Return pUrl
        End Get
        Set(ByVal value As String)
            XmlConfiguracion.SelectSingleNode("//wsLLAVES").InnerText = value.ToString
        End Set
    End Property

    Public Shared Property wsVERSION() As String

        Get
            Dim pUrl As String = XmlConfiguracion.SelectSingleNode("//wsVERSION").InnerText

            Return pUrl
        End Get
        Set(ByVal value As String)
            XmlConfiguracion.SelectSingleNode("//wsVERSION").InnerText = value.ToString
        End Set
    End Property

#End Region

#Region "Observacion CAE"

    Public Shared Property MOSTRAR_OBSERVACIONES_CAE() As Boolean
        Get
            ' Starts at True and keeps True for unparsable text, so only text that parses as False
            ' returns False.
            Dim vboolean As Boolean = True
            If Boolean.TryParse(XmlConfiguracion.SelectSingleNode("//MOSTRAR_OBSERVACIONES_CAE").InnerText, vboolean) = False Then
                vboolean = True
            End If
            Return vboolean
        End Get
        Set(ByVal value As Boolean)
            XmlConfiguracion.SelectSingleNode("//MOSTRAR_OBSERVACIONES_CAE").InnerText = value.ToString
        End Set
    End Property

#End Region

End Class
