' The form of issue of a point of sale as the program reads it under its several names: an
' electronic invoice that oMovimientos_ventas_fe queued (PUNTO_DE_VENTA) and that never got its
' CAE stops the next invoice that oMovimientosVentasFacturacion.Nuevo starts on the electronic point
' of sale (FacturacionElectronicaWSFE).
Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' xUnit runs the classes of one collection one at a time. That matters here because the
''' constructor rewrites process-wide settings: the configuration paths, the mDB connection
''' parameters, REGISTRO_CUIT and the station's voucher list.
''' </summary>
<Collection("mDB")>
Public Class FormsOfIssueTests
    Implements IClassFixture(Of AfipServicesFixture)

    ''' <summary>
    ''' The same voucher type is used in three places: the station's voucher list, the queued row
    ''' and the call to Nuevo. The whole first test therefore concerns one voucher type.
    ''' </summary>
    Private Const FACTURA_ELECTRONICA_B As Short = 27
    ''' <summary>
    ''' Preparar creates this point of sale with the FacturacionElectronicaWSFE form of issue. The
    ''' queued row names the same number but carries PUNTO_DE_VENTA.
    ''' </summary>
    Private Const PUNTO_VENTA As Integer = 41

    ''' <summary>Answers No to the question about pending electronic invoices, the first choice to any other message, the login with SUPERVISOR; closes any other modal screen.</summary>
    Private Class Respondedor
        Implements IDisposable
        ''' <summary>
        ''' Each tick adds one entry per visible modal form: its type name, then the message text,
        ''' then its controls' texts. A dialog still open on the next tick is added again. Tests
        ''' only search these entries with Contains.
        ''' </summary>
        Public ReadOnly Vistos As New List(Of String)
        ''' <summary>
        ''' This is a Windows Forms timer, so Tick runs on the UI thread while a modal loop pumps
        ''' messages. That lets it answer dialogs that would otherwise block the test's own call.
        ''' WithEvents is what allows the Handles clause below.
        ''' </summary>
        Private WithEvents Reloj As New Timer With {.Interval = 150}

        Public Sub New()
            ' Dialogs are answered from construction until Dispose, so a Using block must enclose
            ' every call that can open one.
            Reloj.Start()
        End Sub

        Private Sub Reloj_Tick(sender As Object, e As EventArgs) Handles Reloj.Tick
            ' ToList takes a snapshot first, because closing a form changes Application.OpenForms
            ' while the loop runs.
            For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                ' Forms shown with Show, such as frmBase_datos_crear in Preparar, are not modal
                ' and are left for the test to drive.
                If Not f.Visible OrElse Not f.Modal Then Continue For
                ' Mono's message box draws its text, kept in msgbox_text.
                Dim mensaje = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                ' When the field is absent the text part is empty. A message box then yields an
                ' entry of the form "MessageBox: <its text> <its controls' texts>".
                Dim texto = f.GetType().Name & ": " & If(mensaje Is Nothing, "", CStr(mensaje.GetValue(f)) & " ") & String.Join(" ", f.Controls.Cast(Of Control)().Select(Function(c) c.Text))
                Vistos.Add(texto)
                If f.GetType().Name.Contains("MessageBox") Then
                    ' Setting DialogResult ends the modal loop with that answer. A message
                    ' containing "pendientes" gets No; every other message box gets Yes.
                    f.DialogResult = If(texto.Contains("pendientes"), DialogResult.No, DialogResult.Yes)
                ElseIf f.GetType().Name = "frmLogin" Then
                    ' The login form is accepted with whatever it already holds. First throws
                    ' inside Tick if no button reads exactly "Aceptar".
                    f.Controls.OfType(Of Button)().First(Function(b) b.Text = "Aceptar").PerformClick()
                Else
                    ' Closing a modal form ends its ShowDialog, which then returns Cancel.
                    f.Close()
                End If
            Next
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Reloj.Dispose()
        End Sub
    End Class

    ''' <summary>
    ''' A database made by the program's own form; a company with its web service and certificate;
    ''' an electronic point of sale with its seller, sales profile and cash box, set for this station.
    ''' </summary>
    Public Sub New(ByVal fixture As AfipServicesFixture)
        ' Each class instance gets its own folder: the Guid in "N" format is 32 hex digits without
        ' hyphens.
        Dim carpeta = IO.Path.Combine(IO.Path.GetTempPath(), "gt-fe-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(carpeta)
        ZenlaNix.oConfiguracionPATHs.Init()
        ' The local configuration is initialised only after PATH_ACTUAL points at the new folder.
        ZenlaNix.oConfiguracionPATHs.PATH_ACTUAL = carpeta
        ZenlaNix.oConfiguracionLocal.Init()
        ' Creating the database and logging in may open dialogs, so setup runs with a responder
        ' active.
        Using New Respondedor()
            Preparar(carpeta)
        End Using
    End Sub

    Private Sub Preparar(ByVal carpeta As String)
        ' Names have the form "GTFO" plus eight upper-case hex digits, for example GTFO3FA85F64,
        ' so each fixture gets its own database.
        Dim nombre = "GTFO" & Guid.NewGuid().ToString("N").Substring(0, 8).ToUpper()
        ' The form is driven through its own controls. It is shown before the fields are filled
        ' and Iniciar is clicked, and cancelado must stay False.
        Using crear As New GALBERIX.frmBase_datos_crear()
            crear.Show()
            crear.txtFolder.Text = carpeta
            crear.txtNombreServidor.Text = "127.0.0.1"
            crear.txtNombreInstancia.Text = ""
            crear.txtLogin_name.Text = "sa"
            crear.txtPassword.Text = "gt"
            crear.txtNombre_base_datos.Text = nombre
            crear.txtNumero_local.Value = 0
            crear.cmdIniciar.PerformClick()
            Assert.False(crear.cancelado)
        End Using
        ' The data layer is pointed at the database just created, with the same server and login
        ' typed into the form.
        Fenix_Datos_GT.mDB.ParametrosConexionBaseDatos("127.0.0.1", "", "sa", "gt", nombre)
        ' The schema is brought up to the program's version before any table is written.
        GALBERIX.VERSION.ACTUALIZA_BASE_DATOS()
        Assert.True(Fenix_Seguridad_SQLServer_GT.oSeguridad.Login("SUPERVISOR"))
        Dim registro As Integer
        Using cn As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Using trs = cn.BeginTransaction()
                ' INSERT returns the new company's REGISTRO. The transaction is committed before
                ' that number is used outside it.
                registro = Fenix_Datos_GT.oTABLA_CUITS.INSERT(trs, "EMPRESA DE PRUEBA", Fenix_Datos_GT.mTiposGeneral.TiposCondicionIvaEmpresasENUM.RESPONSABLE_INSCRIPTO, Fenix_Datos_GT.mTiposGeneral.TiposRegimenIngresosBrutosENUM.IngresosBrutosMisiones, AfipServicesFixture.CUIT_EMISOR, "", "", Today, "", "", "", "CALLE FALSA", "123", "", "", "", "", "", "POSADAS", "3300", 14, Fenix_Datos_GT.mTiposGeneral.TiposPersonaEnum.Juridica, "", "", "", "", "", "", "", "", "", Nothing)
                trs.Commit()
            End Using
        End Using
        ' From here on, both tests and the rest of the setup act on this company.
        Fenix_Datos_GT.mDB.REGISTRO_CUIT = registro
        ' The station settings assigned at the end of Preparar come after this Init, so they are
        ' the values in force when the tests run.
        ZenlaNix.oConfiguracionLocalEmpresa.Init(registro)
        Fenix_Datos_GT.oTABLA_CUITS.UPDATE_FE_TIPO_WEBSERVICE(registro, 1)
        ' The company gets the fixture's PFX certificate together with its password.
        Fenix_Datos_GT.oTABLA_CUITS.UPDATE_FE_CERTIFICADO_X509(registro, AfipServicesFixture.PFX)
        Fenix_Datos_GT.oTABLA_CUITS.UPDATE_FE_PASSWORD_CERTIFICADO_X509(registro, "prueba")
        Using cn As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Using trs = cn.BeginTransaction()
                ' The profile's returned key ties the seller to it in the next insert.
                Dim perfil = Fenix_Datos_GT.oTABLA_PERFILES_VENTA.INSERT(trs, "MOSTRADOR", Fenix_Datos_GT.mTiposGeneral.TiposControlEntregaFacturaVentaENUM.SI, False, False, 0D)
                Fenix_Datos_GT.oTABLA_VENDEDORES.INSERT(trs, 1, "VENDEDOR", "SUPERVISOR", perfil, True)
                Fenix_Datos_GT.oTABLA_CAJAS.INSERT(trs, 1, "CAJA 1", 0)
                Fenix_Datos_GT.oTABLA_PUNTOS_VENTA.INSERT(trs, PUNTO_VENTA, 14S, Fenix_Datos_GT.mTiposGeneral.TiposFormaEmisionFacturaENUM.FacturacionElectronicaWSFE, "CALLE FALSA 123", "POSADAS", "", Nothing, "", Integer.MinValue, 1, 0, 1)
                trs.Commit()
            End Using
        End Using
        ' These three station settings are set after all rows exist. The voucher list holds a
        ' single entry: FACTURA_ELECTRONICA_B on PUNTO_VENTA.
        ZenlaNix.oConfiguracionLocalEmpresa.TIPO_ACTIVIDAD = Fenix_Datos_GT.mTiposGeneral.TiposActividadENUM.BLANCOS
        ZenlaNix.oConfiguracionLocalEmpresa.NUMERO_CAJA = 1
        ZenlaNix.oConfiguracionLocalEmpresa.TIPOS_COMPROBANTES_VENTA = New List(Of ZenlaNix.ClassComprobante) From {New ZenlaNix.ClassComprobante With {.tipo = FACTURA_ELECTRONICA_B, .punto_venta = PUNTO_VENTA}}
    End Sub

    <Fact>
    Public Sub Factura_electronica_sin_CAE_en_cola_detiene_la_siguiente_del_punto_de_venta_electronico()
        ' The queue row as oMovimientos_ventas_fe.SOLICITAR_CAE leaves it when the call to the service fails.
        Using cn As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Using trs = cn.BeginTransaction()
                ' The row is queued under PUNTO_DE_VENTA, while the point of sale itself is WSFE.
                ' The test depends on the two being read as the same form of issue.
                Fenix_Datos_GT.oCOLA_VENTAS_FACTURAS.INSERT(trs, Fenix_Datos_GT.mTiposGeneral.TiposRegimenFacturacionENUM.FACTURA_ELECTRONICA, Fenix_Datos_GT.mTiposGeneral.TiposFormaEmisionFacturaENUM.PUNTO_DE_VENTA,
                                                            Today, FACTURA_ELECTRONICA_B, "B", PUNTO_VENTA, 8, 8, Integer.MinValue, 5, 96, "28111222", "JUAN PEREZ", "", "", "", "", "POSADAS", "3300", 14, "", 1, 1, importe_total:=121D)
                trs.Commit()
            End Using
        End Using

        Using respondedor As New Respondedor()
            ' Nuevo must refuse to start the invoice. The responder has answered No to the
            ' question about pending invoices.
            Assert.False(GALBERIX.oMovimientosVentasFacturacion.Nuevo(CType(FACTURA_ELECTRONICA_B, Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM)))
            ' This proves the refusal came from the pending-invoices question and not from some
            ' other dialog.
            Assert.Contains(respondedor.Vistos, Function(v) v.Contains("pendientes de confirmar"))
        End Using
    End Sub

    <Fact>
    Public Sub Un_tique_X_pedido_a_una_impresora_que_no_existe_avisa_y_no_sale_por_la_anterior()
        ' A non-fiscal voucher (1001) of one item, reprinted on the wide roll without letterhead.
        PointOfSaleTests.Ejecutar(
            "INSERT INTO VENTAS_FACTURAS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, TIPO_COMPROBANTE, LETRA, NUMERO1, NUMERO2, FECHA, F_ALTA, NOMBRE, TIPO_DOCUMENTO, NUMERO_DOCUMENTO, CONDICION_VENTA, IMPORTE_TOTAL, ANULADO) VALUES (@R, 0, 1, 1001, 'X', 3, 45, GETDATE(), GETDATE(), 'JUAN PEREZ', 96, '28111222', 1, 121, 0)",
            "INSERT INTO VENTAS_FACTURAS_ITEMS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON, CODIGO, DESCRIPCION, CANTIDAD, PRECIO, IMPORTE_BONIFICACION, IMPORTE_DESCUENTO, PORCENTAJE_IVA) VALUES (@R, 0, 1, 1, 'YER', 'YERBA MATE', 1, 121, 0, 0, 21)")
        ' The print format is set after the rows exist and before each imprimir call.
        ZenlaNix.oConfiguracionLocalEmpresa.FORMATO_IMPRESION_FACTURA_X = Fenix_Datos_GT.mTiposGeneral.TiposFormatoImpresionFacturasX.Punteo_ROLLO_ANCHO_sin_membrete
        ' GT_ARCHIVO, the station's default printer, writes here.
        Dim archivo = IO.Path.Combine(IO.Path.GetDirectoryName(Environment.GetEnvironmentVariable("CUPS_SERVER")), "out", "GT_ARCHIVO.ps")
        ' Deleting first keeps output from an earlier run from satisfying the wait. File.Delete
        ' does nothing when the file is absent.
        IO.File.Delete(archivo)
        Using respondedor As New Respondedor()
            GALBERIX.oMovimientosVentasFacturacion.imprimir(0, 1, GALBERIX.oMovimientosVentasFacturacion.ObtenerDefaultPrinterName())
            ' The loop waits up to 50 × 200 ms = 10 s for the print job to write a non-empty file.
            For intento As Integer = 1 To 50
                If IO.File.Exists(archivo) AndAlso New IO.FileInfo(archivo).Length > 0 Then Exit For
                Threading.Thread.Sleep(200)
            Next
            Assert.True(IO.File.Exists(archivo))
            ' The file is removed so that the final check can only see output from the second
            ' call.
            IO.File.Delete(archivo)

            GALBERIX.oMovimientosVentasFacturacion.imprimir(0, 1, "IMPRESORA_QUE_NO_EXISTE")
            ' The printer's name must appear in a message seen while the second job ran.
            Assert.Contains(respondedor.Vistos, Function(v) v.Contains("IMPRESORA_QUE_NO_EXISTE"))
        End Using
        ' The test waits three seconds outside the responder for any late job. No file may appear,
        ' meaning the voucher did not go out through the default printer used before.
        Threading.Thread.Sleep(3000)
        Assert.False(IO.File.Exists(archivo))
    End Sub

End Class
