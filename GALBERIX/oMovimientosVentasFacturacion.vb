' Starts a new sales voucher and reprints saved ones, with two helpers that supply printer names.
' Nuevo runs its checks in a fixed order: client clock against the server, then activity type,
' seller, point of sale, business unit, establishment, the source invoice when the voucher sign is
' negative, sales profile, cash box, delivery-control type, warehouse and the point of sale's
' emission form; most failed checks or empty pickers return False. It then opens the A, B or C
' entry form with the gathered values and keeps the saved record in the shared REGISTRO_NUEVO.
' Callers set the shared REFERENCIA_ fields before calling Nuevo and read REGISTRO_NUEVO
' afterwards. imprimir picks a printing routine from the voucher type, the stored billing regime
' and the local print format, on a printer name that the two helpers can supply.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Datos_GT.oGT_META_DATOS
Imports ZenlaNix
Imports Fenix_Datos_GT.oTABLA_PUNTOS_VENTA
Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_gt.oTABLA_IDENTIFICACION
Imports Fenix_Datos_GT.oTIPOS_COMPROBANTE
Imports Fenix_Datos_GT.oVENTAS_FACTURAS
Imports Fenix_Datos_GT.oTABLA_CUITS
Imports Fenix_Mensajes_Pantalla
Imports Fenix_Datos_GT.oTIPO_CONTROL_ENTREGA_FACTURA_VENTA
Imports Fenix_Datos_GT.oTABLA_PERFILES_VENTA
Imports Fenix_Datos_GT.oTABLA_CAIS
Imports Fenix_Datos_GT.oTABLA_ESTABLECIMIENTOS
Imports Fenix_Datos_GT.oCOLA_VENTAS_FACTURAS


''' <summary>
''' All members are Shared, so the state below is kept between calls and between callers, and values
''' left by one call of Nuevo stay until the next call overwrites them.
''' </summary>
Public Class oMovimientosVentasFacturacion

    ''' <summary>
    ''' Output of Nuevo. It is reset to 0 at the start, set to the record saved by the entry form,
    ''' and set to Nothing (0 for Integer) on cancel. Nuevo returns True only when it ends nonzero.
    ''' </summary>
    Public Shared REGISTRO_NUEVO As Integer
    Public Shared REFERENCIA_NUMERO_LOCAL_PRESUPUESTO As Integer
    ''' <summary>
    ''' Caller-set input. It is passed unchanged as PARAMETRO_REGISTRO_PRESUPUESTO to each of the
    ''' five entry forms Nuevo can open.
    ''' </summary>
    Public Shared REFERENCIA_REGISTRO_PRESUPUESTO As Integer
    ''' <summary>
    ''' Local number of the invoice that a negative-sign voucher is based on. It is filled from the
    ''' invoice picker, set to Nothing (0) for other vouchers, and passed to the letter forms as
    ''' PARAMETRO_NUMERO_LOCAL_NC.
    ''' </summary>
    Public Shared NUMERO_LOCAL_FACTURA As Byte
    ''' <summary>
    ''' Record of that source invoice. Integer.MinValue means none, either because the voucher sign
    ''' is not negative or because the picker came back with 0.
    ''' </summary>
    Public Shared REGISTRO_FACTURA As Integer
    ''' <summary>
    ''' Caller-set input passed only to the A, B and C forms of regular vouchers. The 1001 path
    ''' always sends Integer.MinValue instead.
    ''' </summary>
    Public Shared REFERENCIA_REGISTRO_PEDIDO As Integer

    ''' <summary>
    ''' Empty constructor; every member is Shared, so no instance is needed to use this class.
    ''' </summary>
    Public Sub New()

    End Sub
    'FIN oMovimientosVentasFacturacion->NEW()

    Public Shared Function Nuevo(tipo_comprobante As mTiposGeneral.TiposComprobanteENUM) As Boolean


        'CONTROL DE HORAS ENTRE SERVIDOR Y CLIENTE
        If oConfiguracionLocal.TIPO_CONTROL_RTC = "SERVIDOR_SQLSERVER_CENTRAL" Then
            ' The PC clock is compared only when the local RTC control is set to the central SQL
            ' Server. A DateTime.MinValue result means the server time could not be read.
            Dim fecha_hora As DateTime = FechaHoraServidorLAN()
            If Not fecha_hora = DateTime.MinValue Then
                ' DateDiff counts minute boundaries crossed, and Abs makes the order irrelevant.
                ' With the PC at 10:00 and the server at 10:20 the result is 20, above 15, so the
                ' user is asked. At 10:10 it is 10 and the check passes silently.
                If Math.Abs(DateDiff(DateInterval.Minute, DateTime.Now, fecha_hora)) > 15 Then
                    If oMessageBox.MostrarPregunta("La fecha y hora de su PC " + Format(DateTime.Now, "dd/MM/yyyy HH:mm") + " comparada con 
la fecha y hora de su servidor de red " + Format(fecha_hora, "dd/MM/yyyy HH:mm") + "
no coinciden.

Se sugiere cerrar el sistema y corregir el problema antes de continuar.", "Control de hora de PC

Ignorar y continuar?", MessageBoxDefaultButton.Button2, MessageBoxIcon.Question) = DialogResult.No Then
                        ' Answering No aborts before any lookup runs; Button2 is passed as the
                        ' default button of the question.
                        Return False
                    End If
                End If
            Else
                ' An unreadable server time only shows an error message; the remaining checks then
                ' run as usual.
                oMessageBox.MostrarError("No fue posible obtener la hora del Servidor de red " + SERVIDOR_SQLSERVER + ".", "Control de hora de PC")
            End If
        End If
        'FIN CONTROL HORA SERVER/CLIENTE

        Dim REGISTRO As Integer
        Dim MENSAJE As String
        Dim punto_venta_tabla As Integer
        Dim numero_caja As Int16
        Dim numero_vendedor As Integer
        Dim numero_almacen As Int16
        Dim tipo_control_entrega_factura As TiposControlEntregaFacturaVentaENUM
        Dim TIPO_ACTIVIDAD As TiposActividadENUM
        Dim NUMERO_UNIDAD_NEGOCIO As Byte
        Dim NUMERO_ESTABLECIMIENTO As Int16
        Dim lista_precios As Integer
        'COMPROVACIONES

        'TIPO ACTIVIDAD----------------------------------------------------
        REGISTRO_NUEVO = 0

        ' A zero activity type in the company configuration means undefined. The user then picks
        ' one, and a SIN_DEFINIR result from the picker aborts.
        TIPO_ACTIVIDAD = oConfiguracionLocalEmpresa.TIPO_ACTIVIDAD

        If TIPO_ACTIVIDAD = 0 Then  'ACTIVIDAD NO DEFINIDA SE ELIGE SOLA
            oBuscar_tipos_actividad.Buscar(0)
            If oBuscar_tipos_actividad.TIPO = mTiposGeneral.TiposActividadENUM.SIN_DEFINIR Then
                Return False
            Else
                TIPO_ACTIVIDAD = oBuscar_tipos_actividad.TIPO
            End If
        End If


        'VENDEDOR
        numero_vendedor = oTABLA_VENDEDORES.SELECT_NUMERO(USUARIO)
        ' SELECT_NUMERO gives Integer.MinValue when USUARIO has no seller number. The seller
        ' picker then runs, and a 0 selection aborts.
        If numero_vendedor = Integer.MinValue Then
            oBuscar_tabla_vendedores.Buscar(0, True, False)
            If oBuscar_tabla_vendedores.NUMERO = 0 Then
                Return False
            Else
                numero_vendedor = oBuscar_tabla_vendedores.NUMERO
            End If
        End If


        'BUSCO EL PUNTO DE VENTA PARA EL COMPROBANTE SELECCIONADO
        If Not tipo_comprobante = 1001 Then   'OTROS
            ' Code 1001 marks 'other' vouchers, which use the company's single PUNTO_VENTA_OTROS
            ' instead of the per-type point-of-sale mapping.
            punto_venta_tabla = oConfiguracionLocalEmpresa.PUNTO_VENTA_TIPO_COMPROBANTE(tipo_comprobante)
        Else 'OTROS
            punto_venta_tabla = oConfiguracionLocalEmpresa.PUNTO_VENTA_OTROS
        End If


        ' Integer.MinValue from either lookup means no point of sale is configured for this
        ' voucher type. The method stops before any table query.
        If punto_venta_tabla = Integer.MinValue Then
            MessageBox.Show("No ha establecido el punto de venta para el comprobante seleccionado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Return False
        End If


        'SI EXISTE EL PUNTO DE VENTA
        If Not oTABLA_PUNTOS_VENTA.EXISTE(punto_venta_tabla) Then
            ' A point of sale that is configured but missing from the points-of-sale table also
            ' stops the process.
            oMessageBox.MostrarError("Punto de venta " & punto_venta_tabla & " inexistente.", "Comando Nuevo comprobante de venta.", "Ingrese a Parámetros del menú Archivos y establezca un punto de venta válido para el comprobante que desea emitir.")
            Return False
        End If

        'VERIFICO QUE EL NMERO LOCAL DEL PUNTO DE VENTA COINCIDA CON EL DE LA BASE
        If Not oTABLA_PUNTOS_VENTA.SELECT_NUMERO_LOCAL(punto_venta_tabla) = oGT_META_DATOS.SELECT_NUMERO_LOCAL() Then
            ' The local database number stored on the point of sale must equal the number of the
            ' installed database; for example, point of sale 3 is shown as 00003 in the message.
            oMessageBox.MostrarError("El número local de base de datos del punto de venta " + Format(punto_venta_tabla, "00000") + " no coincide con el de la base de datos instalada.", "MOVIMIENTOS > FACTURACION > Nuevo")
            Return False
        End If

        'UNIDAD DE NEGOCIO
        If Not oTABLA_PUNTOS_VENTA.SELECT_NUMERO_UNIDAD_NEGOCIO(punto_venta_tabla) = Nothing Then
            ' A result equal to Nothing from the point-of-sale row means no business unit is set
            ' there. Otherwise the value is read a second time and used. The fallback picker
            ' aborts when it returns 0.
            NUMERO_UNIDAD_NEGOCIO = oTABLA_PUNTOS_VENTA.SELECT_NUMERO_UNIDAD_NEGOCIO(punto_venta_tabla)
        Else
            If oBuscar_numero_unidad_negocio.Buscar(0) = 0 Then
                Return False
            Else
                NUMERO_UNIDAD_NEGOCIO = oBuscar_numero_unidad_negocio.NUMERO
            End If
        End If


        'ESTABLECIMIENTO
        If Not oTABLA_PUNTOS_VENTA.SELECT_NUMERO_ESTABLECIMIENTO(punto_venta_tabla) = Int16.MinValue Then
            ' Int16.MinValue is the "not set" marker for the establishment. The picker is seeded
            ' with that same marker, and a 0 result aborts.
            NUMERO_ESTABLECIMIENTO = oTABLA_PUNTOS_VENTA.SELECT_NUMERO_ESTABLECIMIENTO(punto_venta_tabla)
        Else
            If oBuscar_numero_establecimiento.Buscar(Int16.MinValue) = 0 Then
                Return False
            Else
                NUMERO_ESTABLECIMIENTO = oBuscar_numero_establecimiento.NUMERO
            End If
        End If

        'FACTURA
        If oTIPOS_COMPROBANTE.SELECT_SIGNO(tipo_comprobante) < 0 Then
            ' A negative voucher sign is treated by the messages below as a credit note, which is
            ' tied to an invoice. The invoice picker opens with no preselection.
            oBuscar_ventas_factura.Buscar(Nothing)


            NUMERO_LOCAL_FACTURA = oBuscar_ventas_factura.NUMERO_LOCAL
            ' A picker REGISTRO of Nothing (0) is turned into Integer.MinValue, the marker used
            ' everywhere else for "no invoice".
            If Not oBuscar_ventas_factura.REGISTRO = Nothing Then
                REGISTRO_FACTURA = oBuscar_ventas_factura.REGISTRO
            Else
                REGISTRO_FACTURA = Integer.MinValue
            End If

            'SI DEJO EN BLANCO SE SALAJA LA FACTURA
            If REGISTRO_FACTURA = Integer.MinValue Then
                ' Leaving the picker blank is accepted. The jump skips every invoice check below,
                ' so the voucher goes on with REGISTRO_FACTURA at Integer.MinValue.
                GoTo Inicio
            End If

            ' The chosen invoice's own type must not have a negative sign, so one credit note
            ' cannot be based on another.
            If oTIPOS_COMPROBANTE.SELECT_SIGNO(oVENTAS_FACTURAS.SELECT_TIPO_COMPROBANTE(NUMERO_LOCAL_FACTURA, REGISTRO_FACTURA)) < 0 Then
                oMessageBox.MostrarError("No puede hacer notas de crédito en base a otra nota de crédito.", "NuevoToolStripButton en Facturación", "Escoja una factura.")
                Return False
            End If

            'CONTROL DE MARCA DE TX YA TRANSMITIDO
            If Not P_NUMERO_LOCAL = Nothing Then
                ' This question is asked only when P_NUMERO_LOCAL is nonzero, the invoice was sold
                ' on current account, and its archive flag is False. No aborts the process.
                If oVENTAS_FACTURAS.SELECT_CONDICION_VENTA(NUMERO_LOCAL_FACTURA, REGISTRO_FACTURA) = TiposCondicionVentaENUM.Cuenta_corriente Then

                    If Not oVENTAS_FACTURAS.SELECT_FLAG_ARCHIVAR(NUMERO_LOCAL_FACTURA, REGISTRO_FACTURA) Then
                        If oMessageBox.MostrarPregunta("El registro ya había sido transmitido al Servidor Central. Si continúa no podrá realizarse la compensación en cuenta corriente prevista para estos casos. En su lugar la nota de crédito quedaría 'impaga'.", "MOVIMIENTOS > VENTAS > FACTURACION > Nueva nota de crédito.", MessageBoxDefaultButton.Button2, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.No Then
                            Return False
                        End If
                    End If
                End If
            End If



            ' A nonzero count of records already tied to this invoice blocks a second credit note
            ' on it.
            If Not oVENTAS_FACTURAS.SELECT_REGISTRO_FACTURA_COUNT(NUMERO_LOCAL_FACTURA, REGISTRO_FACTURA, False) = 0 Then
                Call oMessageBox.MostrarError("La factura elegida ya cuenta con su nota de crédito.", "MOVIMIENTOS > FACTURACION > NuevaFactura.", "No se puede hacer dos notas de crédito en base a la misma factura.")
                Return False
            End If

            'SI ES UNA NOTA DE CREDITO DEL TIPO A DEBE HACERSE SOBRE UNA FACTURA TIPO A
            If oTIPOS_COMPROBANTE.SELECT_LETRA(tipo_comprobante) = "A" Then
                ' Only letter A is enforced: an A voucher with a negative sign needs an A invoice.
                ' B and C vouchers are not checked against the invoice letter here.
                If Not oVENTAS_FACTURAS.SELECT_LETRA(NUMERO_LOCAL_FACTURA, REGISTRO_FACTURA) = "A" Then
                    Call oMessageBox.MostrarError("Se esperaba una factura tipo A.", "MOVIMIENTOS > FACTURACION > NuevaFactura", "Escoja un comprobante con la misma letra que la nota de crédito.")
                    Return False
                End If
            End If

        Else
            ' Vouchers with a non-negative sign carry no source invoice. Both shared fields get
            ' their empty markers so the forms do not inherit an invoice from a previous call.
            NUMERO_LOCAL_FACTURA = Nothing
            REGISTRO_FACTURA = Integer.MinValue
        End If

' Both paths meet here: a regular voucher, or a negative-sign voucher with or without a chosen
' invoice.
Inicio:

        'BUSCAR PERFIL DE VENTA----------------------------------------------------------
        REGISTRO = oTABLA_VENDEDORES.SELECT_REGISTRO_PERFIL_VENTAS(numero_vendedor)
        ' The seller's sales-profile record is used, or a picked one when the seller has none, and
        ' a 0 pick aborts. REGISTRO then feeds the delivery-control lookup and is passed to the
        ' forms as the sales profile.
        If REGISTRO = Integer.MinValue Then

            REGISTRO = mBuscarTablaPerfilesVentas.BuscarTablaPerfilesVentas(0)
            If REGISTRO = Nothing Then
                Return False
            End If
        End If
        'FIN BUSCAR PERFILES DE VENTA-------------------------------


        'BUSCAR CAJAS------------------------------------------------------
        If Not oConfiguracionLocalEmpresa.NUMERO_CAJA = Int16.MinValue Then
            ' The configured cash box is used when set. Otherwise the picker is called with
            ' numero_caja still at its default 0.
            numero_caja = oConfiguracionLocalEmpresa.NUMERO_CAJA
        Else
            oBuscar_numero_cajas.Buscar(True, numero_caja)
            ' A picker result of Nothing (0) means nothing was chosen and aborts.
            If oBuscar_numero_cajas.NUMERO = Nothing Then
                Return False
            Else
                numero_caja = oBuscar_numero_cajas.NUMERO
            End If
        End If
        'SI EXISTE EL NUMERO DE CAJA
        If Not oTABLA_CAJAS.EXISTE(numero_caja) Then
            ' Both a configured box and a picked box must exist in the cash-box table before the
            ' form opens.
            oMessageBox.MostrarError("Número de caja inexistente.", "MOVIMIENTOS > FACTURACION > Nuevo", "Ingrese a los parámetros en Archivos y establezca un número de caja válido.")
            Return False
        End If
        'FIN BUSCAR CAJAS------------------------------------------------------


        'BUSCAR TIPO_CONTROL_ENTREGA----------------------------------------------------------

        tipo_control_entrega_factura = oTABLA_PERFILES_VENTA.SELECT_TIPO_CONTROL_ENTREGA_FACTURAS(REGISTRO)

        ' A profile without a delivery-control type (the enum's zero value) makes the user pick
        ' one, and a zero pick aborts.
        If tipo_control_entrega_factura = Nothing Then
            oBuscar_tipo_control_entrega_factura.Buscar(tipo_control_entrega_factura)
            If oBuscar_tipo_control_entrega_factura.TIPO = Nothing Then
                Return False
            Else
                tipo_control_entrega_factura = oBuscar_tipo_control_entrega_factura.TIPO
            End If
        End If

        'FIN BUSCAR CONTROL DE ENTREGA RENGIONES------------------------------------------------
        'BUSCAR ALMACEN-----------------------------------------------------------------------
        If tipo_control_entrega_factura = TiposControlEntregaFacturaVentaENUM.ENTREGAN_FACTURA Then
            ' A warehouse is needed only when delivery is made with the invoice
            ' (ENTREGAN_FACTURA). A configured warehouse must exist in the warehouse table;
            ' without one configured, the user picks one.
            If Not oConfiguracionLocalEmpresa.NUMERO_ALMACEN = Int16.MinValue Then
                If Not oTABLA_ALMACENES.EXISTE(oConfiguracionLocalEmpresa.NUMERO_ALMACEN) Then
                    oMessageBox.MostrarError("Número de almacén inexistente.", "MOVIMIENTOS > FACTURACION > Nuevo", "Ingrese a los parámetros en el menú archivos y establezca el número de almacén.")
                    Return False
                End If
                numero_almacen = oConfiguracionLocalEmpresa.NUMERO_ALMACEN
            Else
                oBuscar_numero_almacen.Buscar(Int16.MinValue)
                ' A picked warehouse of Nothing (0) aborts.
                If oBuscar_numero_almacen.NUMERO = Nothing Then
                    Return False
                Else
                    numero_almacen = oBuscar_numero_almacen.NUMERO
                End If
            End If
        Else
            ' Int16.MinValue tells the entry forms that no warehouse applies to this voucher.
            numero_almacen = Int16.MinValue

        End If

        'SI ES FACTURA COMO OTROS NO HACE CONTROL EL PTO VENTA
        If Not tipo_comprobante = 1001 Then   'OTROS
            ' Emission form 1 is reserved for manual vouchers, which are entered through a
            ' separate command.
            If oTABLA_PUNTOS_VENTA.SELECT_TIPO_FORMA_EMISION_FACTURA(punto_venta_tabla) = 1 Then 'Rollo manual
                oMessageBox.MostrarError("Punto de venta exclusivo para comprobantes manuales.", "MOVIMIENTOS > VENTAS > FACTURACION.", "Ingrese los comprobantes manuales desde el comando Manual.")
                Return False
            End If


            ' Each emission form has its own prerequisites checked before the entry form opens: a
            ' fiscal printer type, web-service and certificate data, or a preprinted layout for
            ' the voucher letter.
            Select Case oTABLA_PUNTOS_VENTA.SELECT_TIPO_FORMA_EMISION_FACTURA(punto_venta_tabla)
                Case mTiposGeneral.TiposFormaEmisionFacturaENUM.Fiscal   'FISCAL
                    ' Int16.MinValue means no fiscal printer type is configured; both fiscal forms
                    ' refuse to continue without one.
                    If oConfiguracionLocalEmpresa.TIPO_IMPRESORA_FISCAL = Int16.MinValue Then
                        oMessageBox.MostrarError("No ha configurado la Impresora Fiscal.", "Nueva factura por impresora fiscal", "Ingrese a configuraciones locales por Parámetros en el menú Archivos y defina la impresora fiscal instalada.")
                        Return False
                    End If
                Case mTiposGeneral.TiposFormaEmisionFacturaENUM.ImpresoraTiqueFiscal   'FISCAL IMPRESORA
                    If oConfiguracionLocalEmpresa.TIPO_IMPRESORA_FISCAL = Int16.MinValue Then
                        oMessageBox.MostrarError("No ha configurado la Impresora Fiscal.", "Nueva factura por impresora fiscal", "Ingrese a configuraciones locales por Parámetros en el menú Archivos y defina la impresora fiscal instalada.")
                        Return False
                    End If


                Case mTiposGeneral.TiposFormaEmisionFacturaENUM.FacturacionElectronicaWSFE  'FACTURACION ELECTIRONICA
                    ' Electronic invoicing reads all its data from the current REGISTRO_CUIT row,
                    ' starting with the web-service type; Nothing there aborts.
                    If oTABLA_CUITS.SELECT_FE_TIPO_WEBSERVICE(REGISTRO_CUIT) = Nothing Then
                        oMessageBox.MostrarError("No ha establecido una URL para el Web Service. Diríjase al menu Archivos/Parámetros, donde podrá seleccionar la URL de Web Service.", "MOVIMIENTOS > VENTAS > FACTURACION")
                        Return False
                    End If

                    ' A missing X509 certificate aborts.
                    If oTABLA_CUITS.SELECT_FE_CERTIFICADO_X509(REGISTRO_CUIT) Is Nothing Then
                        oMessageBox.MostrarError("El certificado digital no está instalado.", "MOVIMIENTOS > VENTAS > FACTURACION")
                        Return False
                    End If

                    ' An expired certificate shows its NotAfter date as dd/MM/yyyy.
                    If CertificadoX509Vencido() = True Then
                        oMessageBox.MostrarError("El certificado digital está vencido desde " + Format(oTABLA_CUITS.SELECT_FE_CERTIFICADO_X509(REGISTRO_CUIT).NotAfter, "dd/MM/yyyy") + " y deberá renovarlo antes de continuar.", "MOVIMIENTOS > VENTAS > FACTURACION")
                    End If

                    ' IVA condition 1 also requires a street address on the CUIT row; an empty
                    ' street aborts.
                    If oTABLA_CUITS.SELECT_CONDICION_IVA(REGISTRO_CUIT) = 1 Then '1.-	Responsable Inscripto
                        If oTABLA_CUITS.SELECT_CALLE(REGISTRO_CUIT) = "" Then
                            oMessageBox.MostrarError("No ha completado el domicilio necesarios para cumplimentar la RG 1361. Diríjase al menu Archivos/Parámetros, donde podrá ingresar los datos necesarios.", "MOVIMIENTOS > VENTAS > FACTURACION")
                            Return False
                        End If
                    End If

                    'controlo que no queden pendientes
                    If Not oCOLA_VENTAS_FACTURAS.SELECT_CANTIDAD_PENDIENTES(TiposFormaEmisionFacturaENUM.FacturacionElectronicaWSFE) = 0 Then
                        ' Entries still pending in the electronic-invoice queue lead to a
                        ' question. No resets REGISTRO_NUEVO to 0 and aborts, while Yes continues.
                        If oMessageBox.MostrarPregunta("Aún tiene comprobantes factura electrónicas pendientes de confirmar probablemente debido a un problema técnico en la última venta." + vbCrLf + vbCrLf _
                                + "Ingrese al menú ""Recuperar factura electrónica "" en el menú Herramientas para recuperar el CAE." + vbCrLf + vbCrLf _
                                + "Ignorar y continuar?", "MOVIMIENTOS > VENTAS > FACTURACION", MessageBoxDefaultButton.Button2, MessageBoxIcon.Question) = DialogResult.No Then
                            REGISTRO_NUEVO = 0
                            Return False
                        End If
                    End If


                    'FECHA COMPROBANTES ANTERIORES Y serviciAnteriores
                    If Not oTABLA_CUITS.SELECT_FE_FECHA_COMPROBANTES(REGISTRO_CUIT) = DateTime.MinValue Then
                        ' When the CUIT has a voucher date set, a date dialog opens first. Its
                        ' CANCELADO flag is copied into retorno before Dispose, so cancelling
                        ' aborts and confirming goes on to the entry form.
                        With frmMovimientos_ventas_facturas_cambiar_fecha_fe2
                            .ShowDialog()
                            Dim retorno As Boolean
                            If Not .CANCELADO Then
                                retorno = False
                            Else
                                retorno = True
                            End If
                            .Dispose()
                            If retorno Then
                                Return False
                            End If
                        End With

                    End If

                ' Preprinted points of sale need an XML layout for the voucher letter. A letter
                ' other than A, B or C passes without a check.
                Case 4 'PREIMPRESO
                    Select Case oTIPOS_COMPROBANTE.SELECT_LETRA(tipo_comprobante)
                        Case "A"
                            If oTABLA_CUITS.SELECT_FORMATO_COMPROBANTES_A(REGISTRO_CUIT) = "" Then
                                MessageBox.Show("No ha definido el formato de factura preimpresa de comprobantes A.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                                Return False
                            End If
                        Case "B"
                            If oTABLA_CUITS.SELECT_FORMATO_COMPROBANTES_B(REGISTRO_CUIT) = "" Then
                                MessageBox.Show("No ha definido el formato de factura preimpresa de comprobantes B.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                                Return False
                            End If
                        Case "C"
                            If oTABLA_CUITS.SELECT_FORMATO_COMPROBANTES_C(REGISTRO_CUIT) = "" Then
                                MessageBox.Show("No ha definido el formato de factura preimpresa de comprobantes C.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                                Return False
                            End If
                    End Select

                Case Else
                    ' Any other emission form cannot issue fiscal or electronic vouchers. The
                    ' message includes the form's description, read from the emission-form table.
                    oMessageBox.MostrarError("Forma de emisión del punto de venta " + punto_venta_tabla.ToString + " (" + oTIPOS_FORMA_EMISION_FACTURAS.SELECT_DESCRIPCION(oTABLA_PUNTOS_VENTA.SELECT_TIPO_FORMA_EMISION_FACTURA(punto_venta_tabla)) + ") no compatible con comprobantes fiscales o electrónicos.", "Verifique y corrija la forma de emisión indicada en el punto de venta ingresando por la opción Parámetros del menú Archvios.")
                    Return False
            End Select

        End If


        ' One entry form is used per letter, and anything that is neither A nor B goes to the C
        ' form. All three receive the same parameter set, including the source invoice and the
        ' caller's references.
        If Not tipo_comprobante = 1001 Then   'OTROS 
            If oTIPOS_COMPROBANTE.SELECT_LETRA(tipo_comprobante) = "A" Then

                ' The A form gets the CUIT's price list for A invoices.
                lista_precios = oTABLA_CUITS.SELECT_CODIGO_LISTA_PRECIOS_FACTURAS_A(REGISTRO_CUIT)
                With frmMovimientos_ventas_facturas_A
                    .PARAMETRO_TIPO_COMPROBANTE = tipo_comprobante
                    .PARAMETRO_PUNTO_VENTA = punto_venta_tabla
                    .PARAMETRO_NUMERO_CAJA = numero_caja
                    .PARAMETRO_NUMERO_ALMACEN = numero_almacen
                    .PARAMETRO_NUMERO_VENDEDOR = numero_vendedor
                    ' The emission form is read again from the point of sale and passed on, so the
                    ' form prints the way the point of sale is set up.
                    .PARAMETRO_TIPO_FORMA_EMISION = oTABLA_PUNTOS_VENTA.SELECT_TIPO_FORMA_EMISION_FACTURA(punto_venta_tabla)
                    .PARAMETRO_CODIGO_LISTA_PRECIOS = lista_precios
                    .PARAMETRO_TIPO_CONTROL_ENTREGA = tipo_control_entrega_factura
                    .PARAMETRO_NUMERO_LOCAL_NC = NUMERO_LOCAL_FACTURA
                    .PARAMETRO_REGISTRO_FACTURA_NC = REGISTRO_FACTURA
                    .PARAMETRO_REGISTRO_PERFIL_VENTAS = REGISTRO
                    .PARAMETRO_REGISTRO_PRESUPUESTO = REFERENCIA_REGISTRO_PRESUPUESTO
                    .PARAMETRO_REGISTRO_PEDIDO = REFERENCIA_REGISTRO_PEDIDO
                    .PARAMETRO_TIPO_ACTIVIDAD = TIPO_ACTIVIDAD
                    .PARAMETRO_NUMERO_UNIDAD_NEGOCIO = NUMERO_UNIDAD_NEGOCIO
                    .PARAMETRO_NUMERO_ESTABLECIMIENTO = NUMERO_ESTABLECIMIENTO
                    ' ShowDialog blocks until the entry form closes. CANCELADO and the saved
                    ' record are read before Dispose.
                    .ShowDialog()
                    If Not .CANCELADO Then
                        REGISTRO_NUEVO = .REGISTRO_VENTAS_FACTURAS_GRABADO
                    Else
                        ' Nothing is 0 for Integer, which the final check treats as failure.
                        REGISTRO_NUEVO = Nothing
                    End If
                    .Dispose()
                End With

            ElseIf oTIPOS_COMPROBANTE.SELECT_LETRA(tipo_comprobante) = "B" Then
                ' The B form gets the CUIT's price list for B invoices.
                lista_precios = oTABLA_CUITS.SELECT_CODIGO_LISTA_PRECIOS_FACTURAS_B(REGISTRO_CUIT)
                With frmMovimientos_ventas_facturas_B
                    .PARAMETRO_TIPO_COMPROBANTE = tipo_comprobante
                    .PARAMETRO_PUNTO_VENTA = punto_venta_tabla
                    .PARAMETRO_NUMERO_CAJA = numero_caja
                    .PARAMETRO_NUMERO_ALMACEN = numero_almacen
                    .PARAMETRO_NUMERO_VENDEDOR = numero_vendedor
                    .PARAMETRO_TIPO_FORMA_EMISION = oTABLA_PUNTOS_VENTA.SELECT_TIPO_FORMA_EMISION_FACTURA(punto_venta_tabla)
                    .PARAMETRO_CODIGO_LISTA_PRECIOS = lista_precios
                    .PARAMETRO_TIPO_CONTROL_ENTREGA = tipo_control_entrega_factura
                    .PARAMETRO_NUMERO_LOCAL_NC = NUMERO_LOCAL_FACTURA
                    .PARAMETRO_REGISTRO_FACTURA_NC = REGISTRO_FACTURA
                    .PARAMETRO_REGISTRO_PERFIL_VENTAS = REGISTRO
                    .PARAMETRO_REGISTRO_PRESUPUESTO = REFERENCIA_REGISTRO_PRESUPUESTO
                    .PARAMETRO_REGISTRO_PEDIDO = REFERENCIA_REGISTRO_PEDIDO
                    .PARAMETRO_TIPO_ACTIVIDAD = TIPO_ACTIVIDAD
                    .PARAMETRO_NUMERO_UNIDAD_NEGOCIO = NUMERO_UNIDAD_NEGOCIO
                    .PARAMETRO_NUMERO_ESTABLECIMIENTO = NUMERO_ESTABLECIMIENTO
                    .ShowDialog()
                    If Not .CANCELADO Then
                        REGISTRO_NUEVO = .REGISTRO_VENTAS_FACTURAS_GRABADO
                    Else
                        REGISTRO_NUEVO = Nothing
                    End If
                    .Dispose()
                End With

            Else  'LETRA C
                ' The C form is given the CUIT's B price list.
                lista_precios = oTABLA_CUITS.SELECT_CODIGO_LISTA_PRECIOS_FACTURAS_B(REGISTRO_CUIT)

                With frmMovimientos_ventas_facturas_C
                    .PARAMETRO_TIPO_COMPROBANTE = tipo_comprobante
                    .PARAMETRO_PUNTO_VENTA = punto_venta_tabla
                    .PARAMETRO_NUMERO_CAJA = numero_caja
                    .PARAMETRO_NUMERO_ALMACEN = numero_almacen
                    .PARAMETRO_NUMERO_VENDEDOR = numero_vendedor
                    .PARAMETRO_TIPO_FORMA_EMISION = oTABLA_PUNTOS_VENTA.SELECT_TIPO_FORMA_EMISION_FACTURA(punto_venta_tabla)
                    .PARAMETRO_CODIGO_LISTA_PRECIOS = lista_precios
                    .PARAMETRO_TIPO_CONTROL_ENTREGA = tipo_control_entrega_factura
                    .PARAMETRO_NUMERO_LOCAL_NC = NUMERO_LOCAL_FACTURA
                    .PARAMETRO_REGISTRO_FACTURA_NC = REGISTRO_FACTURA
                    .PARAMETRO_REGISTRO_PERFIL_VENTAS = REGISTRO
                    .PARAMETRO_REGISTRO_PRESUPUESTO = REFERENCIA_REGISTRO_PRESUPUESTO
                    .PARAMETRO_REGISTRO_PEDIDO = REFERENCIA_REGISTRO_PEDIDO
                    .PARAMETRO_TIPO_ACTIVIDAD = TIPO_ACTIVIDAD
                    .PARAMETRO_NUMERO_UNIDAD_NEGOCIO = NUMERO_UNIDAD_NEGOCIO
                    .PARAMETRO_NUMERO_ESTABLECIMIENTO = NUMERO_ESTABLECIMIENTO
                    ' The result is handled the same way as for the A and B forms: the saved
                    ' record on confirm, Nothing on cancel.
                    .ShowDialog()

                    If Not .CANCELADO Then
                        REGISTRO_NUEVO = .REGISTRO_VENTAS_FACTURAS_GRABADO
                    Else
                        REGISTRO_NUEVO = Nothing
                    End If
                    .Dispose()


                End With
            End If


        Else 'OTROS 'COMPROBANTES FISCALES---------------------------------------------------------------------------
            'FECHA COMPROBANTES ANTERIORES Y serviciAnteriores
            If oTABLA_CUITS.SELECT_FE_FECHA_COMPROBANTES(REGISTRO_CUIT) <> DateTime.MinValue Then
                ' This is the same date dialog as the electronic path. For 'other' vouchers it
                ' opens whenever the CUIT has a voucher date set, and cancelling aborts.
                With frmMovimientos_ventas_facturas_cambiar_fecha_fe2
                    .ShowDialog()
                    Dim retorno As Boolean
                    If Not .CANCELADO Then
                        retorno = False
                    Else
                        retorno = True
                    End If
                    .Dispose()
                    If retorno Then
                        Return False
                    End If
                End With
            End If

            ' 'Other' vouchers always use the B price list, whichever form opens.
            lista_precios = oTABLA_CUITS.SELECT_CODIGO_LISTA_PRECIOS_FACTURAS_B(REGISTRO_CUIT)

            'RESP INSCRIPTO
            If oTABLA_CUITS.SELECT_CONDICION_IVA(REGISTRO_CUIT) = 1 Then '1.-	Responsable Inscripto

                ' IVA condition 1 sends 'other' vouchers through the B form, and any other
                ' condition sends them through the C form. Both get code 1001, the
                ' PUNTO_VENTA_OTROS point of sale, manual non-fiscal emission, and empty markers
                ' for the source invoice and the order.
                With frmMovimientos_ventas_facturas_B
                    .PARAMETRO_NUMERO_CAJA = numero_caja
                    .PARAMETRO_TIPO_COMPROBANTE = 1001   'COMPROBANTE COMO OTROS
                    .PARAMETRO_NUMERO_VENDEDOR = numero_vendedor
                    .PARAMETRO_PUNTO_VENTA = oConfiguracionLocalEmpresa.PUNTO_VENTA_OTROS
                    .PARAMETRO_TIPO_FORMA_EMISION = mTiposGeneral.TiposFormaEmisionFacturaENUM.FacturaManualNoFiscal 'FORMA EMISION
                    .PARAMETRO_CODIGO_LISTA_PRECIOS = lista_precios
                    .PARAMETRO_TIPO_CONTROL_ENTREGA = tipo_control_entrega_factura
                    .PARAMETRO_NUMERO_LOCAL_NC = Nothing
                    .PARAMETRO_REGISTRO_FACTURA_NC = Integer.MinValue
                    .PARAMETRO_REGISTRO_PERFIL_VENTAS = REGISTRO
                    .PARAMETRO_REGISTRO_PEDIDO = Integer.MinValue
                    .PARAMETRO_REGISTRO_PRESUPUESTO = REFERENCIA_REGISTRO_PRESUPUESTO
                    .PARAMETRO_TIPO_ACTIVIDAD = TIPO_ACTIVIDAD
                    .PARAMETRO_NUMERO_UNIDAD_NEGOCIO = NUMERO_UNIDAD_NEGOCIO
                    .PARAMETRO_NUMERO_ESTABLECIMIENTO = NUMERO_ESTABLECIMIENTO
                    .PARAMETRO_NUMERO_ALMACEN = numero_almacen
                    .ShowDialog()
                    If Not .CANCELADO Then
                        REGISTRO_NUEVO = .REGISTRO_VENTAS_FACTURAS_GRABADO
                    Else
                        REGISTRO_NUEVO = Nothing
                    End If
                    .Dispose()
                End With
            Else  'RESP NO INSCRIPTO
                ' The caller's REFERENCIA_REGISTRO_PEDIDO is not used on this path;
                ' Integer.MinValue is sent instead.
                With frmMovimientos_ventas_facturas_C
                    .PARAMETRO_NUMERO_CAJA = numero_caja
                    .PARAMETRO_TIPO_COMPROBANTE = 1001   'COMPROBANTE COMO OTROS
                    .PARAMETRO_NUMERO_VENDEDOR = numero_vendedor
                    .PARAMETRO_PUNTO_VENTA = oConfiguracionLocalEmpresa.PUNTO_VENTA_OTROS
                    .PARAMETRO_TIPO_FORMA_EMISION = TiposFormaEmisionFacturaENUM.FacturaManualNoFiscal 'FORMA EMISION
                    .PARAMETRO_CODIGO_LISTA_PRECIOS = lista_precios
                    .PARAMETRO_TIPO_CONTROL_ENTREGA = tipo_control_entrega_factura
                    .PARAMETRO_NUMERO_LOCAL_NC = Nothing
                    .PARAMETRO_REGISTRO_FACTURA_NC = Integer.MinValue
                    .PARAMETRO_REGISTRO_PERFIL_VENTAS = REGISTRO
                    .PARAMETRO_REGISTRO_PEDIDO = Integer.MinValue
                    .PARAMETRO_TIPO_ACTIVIDAD = TIPO_ACTIVIDAD
                    .PARAMETRO_REGISTRO_PRESUPUESTO = REFERENCIA_REGISTRO_PRESUPUESTO
                    .PARAMETRO_NUMERO_UNIDAD_NEGOCIO = NUMERO_UNIDAD_NEGOCIO
                    .PARAMETRO_NUMERO_ESTABLECIMIENTO = NUMERO_ESTABLECIMIENTO
                    .PARAMETRO_NUMERO_ALMACEN = numero_almacen
                    .ShowDialog()
                    If Not .CANCELADO Then
                        REGISTRO_NUEVO = .REGISTRO_VENTAS_FACTURAS_GRABADO
                    Else
                        REGISTRO_NUEVO = Nothing
                    End If
                    .Dispose()
                End With
            End If
        End If


        ' Success means a nonzero saved record. Cancelling any entry form leaves REGISTRO_NUEVO at
        ' Nothing (0), so the result is False.
        If REGISTRO_NUEVO = Nothing Then
            Return False
        Else
            Return True
        End If

    End Function
    'FIN oMovimientosVentasFacturacion->NEW()


    Public Shared Sub imprimir(numero_local As Byte, registro As Integer, PrinterName As String)

        ' Type 1001 'other' vouchers go to the local X formats below. All others first pass an
        ' annulment check and are then routed by the billing regime stored with the record.
        If Not oVENTAS_FACTURAS.SELECT_TIPO_COMPROBANTE(numero_local, registro) = 1001 Then   'OTROS

            If oVENTAS_FACTURAS.SELECT_ANULADO(numero_local, registro) Then
                oMessageBox.MostrarError("El registro está anulado.", "MOVIMIENTOS > VENTAS > FACTURACION > Imprimir")
                Return
            End If
            ' Select Case runs the first Case that matches, so the order of these cases decides
            ' which branch wins if an enum member equals 3 or 4.
            Select Case oVENTAS_FACTURAS.SELECT_TIPO_REGIMEN(numero_local, registro)
                Case TiposRegimenFacturacionENUM.Controladora_fiscal_HASAR_SMH_PR_10_TEF
                    ' The controller fiscal regime returns with no message and no printing.
                    Return

                Case 3, 4   'NO FISCAL PREIMPRESO
                    Call oMessageBox.MostrarError("El régimen no admite repetir la reimpresión del comprobante", "Imprimir comprobante.", "Imprimir comprobante de venta.")
                    Return


                Case TiposRegimenFacturacionENUM.Preimpreso    'PREIMPRESO---------------------------------------------------



                    ' An empty CAE field on a preprinted voucher only warns, and the message
                    ' speaks of CAI. No aborts, while Yes prints anyway.
                    If oVENTAS_FACTURAS.SELECT_NUMERO_CAE(numero_local, registro) = "" Then
                        If MessageBox.Show("No contiene número de CAI." + vbCrLf + vbCrLf + "Ignorar y continaur?", "ATENCION.", MessageBoxButtons.YesNo, MessageBoxIcon.Stop, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
                            Return
                        End If
                    End If

                    ' Each letter loads its XML layout from the current REGISTRO_CUIT into a new
                    ' ClassFormatoComprobanteXML and prints on PrinterName. Any other letter
                    ' prints nothing.
                    Select Case oVENTAS_FACTURAS.SELECT_LETRA(numero_local, registro)
                        Case "A"
                            Dim OFORMATO As New ClassFormatoComprobanteXML
                            OFORMATO.CadenaXML = oTABLA_CUITS.SELECT_FORMATO_COMPROBANTES_A(REGISTRO_CUIT)
                            Call mMovimientos_ventas_facturas_imprimir_preimpreso.Imprimir_factura_formulario_preimpreso(PrinterName, numero_local, registro, OFORMATO)

                        Case "B"
                            Dim OFORMATO As New ClassFormatoComprobanteXML
                            OFORMATO.CadenaXML = oTABLA_CUITS.SELECT_FORMATO_COMPROBANTES_B(REGISTRO_CUIT)
                            Call mMovimientos_ventas_facturas_imprimir_preimpreso.Imprimir_factura_formulario_preimpreso(PrinterName, numero_local, registro, OFORMATO)

                        Case "C"
                            Dim OFORMATO As New ClassFormatoComprobanteXML
                            OFORMATO.CadenaXML = oTABLA_CUITS.SELECT_FORMATO_COMPROBANTES_C(REGISTRO_CUIT)
                            Call mMovimientos_ventas_facturas_imprimir_preimpreso.Imprimir_factura_formulario_preimpreso(PrinterName, numero_local, registro, OFORMATO)


                    End Select


                Case TiposRegimenFacturacionENUM.FACTURA_ELECTRONICA   'FISCAL----------------------------------------------------------------

                    ' An electronic voucher without a CAE is never printed.
                    If oVENTAS_FACTURAS.SELECT_NUMERO_CAE(numero_local, registro) = "" Then
                        Call oMessageBox.MostrarError("No contiene número de CAE.", "Imprimir comprobante.", "Imprimir comprobante de venta.")
                        Return
                    End If

                    ' Local format 1 uses the Crystal A4 routine with argument 3, and format 2
                    ' uses the roll printer. Any other value prints nothing.
                    Select Case oConfiguracionLocalEmpresa.FORMATO_IMPRESION_FACTURA_ELECTRONICA
                        Case 1 'CRYSTAL
                            Call oMovimientos_ventas_facturas_imprimir_factura_electronica_crystal_A4.Imprimir(numero_local, registro, 3, PrinterName)
                        Case 2 'ROLLO
                            Call oMovimientos_ventas_facturas_imprimir_printer_rollo_factura_electronica.Imprimir(numero_local, registro, PrinterName)
                    End Select
            End Select
        Else  'OTROS COMPROBANTES FISCALES
            ' The Try covers only the 'other' voucher routines, so errors in the regime paths
            ' above are not caught here. An exception is shown together with a hint to reprint
            ' from billing.
            Try
                ' The format comes from the local company configuration, and an unmatched value
                ' prints nothing. The two Crystal routines receive no printer name.
                Select Case oConfiguracionLocalEmpresa.FORMATO_IMPRESION_FACTURA_X
                    Case mTiposGeneral.TiposFormatoImpresionFacturasX.Crystal_NORMAL_A4
                        oMovimientos_ventas_facturas_imprimir_crystal_facturaX.ImprimirA4NormalCrystal(numero_local, registro)
                    Case mTiposGeneral.TiposFormatoImpresionFacturasX.Crystal_ECONOMICO_A4_sin_membrete
                        oMovimientos_ventas_facturas_imprimir_crystal_facturaX.ImprimirA4SinMembreteCrystal(numero_local, registro)
                    Case mTiposGeneral.TiposFormatoImpresionFacturasX.PrinterObjetc_ECONOMICO_A4
                        oMovimientos_ventas_facturas_imprimir_facturaX_printer_object_A4.ImprimirA4EcoVerticalPrinterObject(numero_local, registro, PrinterName)
                    Case mTiposGeneral.TiposFormatoImpresionFacturasX.Punteo_ROLLO_ANCHO_con_membrete
                        oMovimientos_ventas_facturas_imprimir_printer_rollo_facturaX.ImprimirTiqueRolloConEncabezadoRolloAncho(numero_local, registro, PrinterName)
                    Case mTiposGeneral.TiposFormatoImpresionFacturasX.Punteo_ROLLO_ANCHO_sin_membrete
                        oMovimientos_ventas_facturas_imprimir_printer_rollo_facturaX.ImprimirTiqueRolloAnchoSinMebrete(numero_local, registro, PrinterName)
                End Select
            Catch ex As Exception
                oMessageBox.MostrarExepcion("No fue posible imprimir el comprobante.", "MOVIMIENTOS > FACTURACION > IMPRIMIR COMPROBANTE", ex, "Imprima el tique desde Facturación una vez resueldo el problema en windows.")
            End Try

        End If
    End Sub


    ''' <summary>
    ''' Shows the print dialog preset to PrinterName, with page-range, selection and current-page
    ''' options turned off. Cancel returns an empty string, and any other result returns the chosen
    ''' printer's name.
    ''' </summary>
    Public Shared Function ShowDialogoPrinterName(PrinterName As String) As String
        Dim OPRINTERDIALOG As New PrintDialog
        OPRINTERDIALOG.AllowCurrentPage = False
        OPRINTERDIALOG.AllowSomePages = False
        OPRINTERDIALOG.AllowSelection = False
        OPRINTERDIALOG.PrinterSettings.PrinterName = PrinterName
        If OPRINTERDIALOG.ShowDialog = Windows.Forms.DialogResult.Cancel Then
            Return ""
        Else
            Return OPRINTERDIALOG.PrinterSettings.PrinterName
        End If
    End Function

    ''' <summary>
    ''' A new PrinterSettings instance refers to the system's default printer, so its PrinterName is
    ''' that printer's name.
    ''' </summary>
    Public Shared Function ObtenerDefaultPrinterName() As String

        Dim MyPrinter As New System.Drawing.Printing.PrinterSettings

        Return MyPrinter.PrinterName

    End Function
End Class
