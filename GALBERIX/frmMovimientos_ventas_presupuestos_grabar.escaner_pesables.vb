' Turns a scanned weighed-item barcode into a sale line on this quote form, and fills the client
' fields from three menu sources. ParseEscanerCodigoPesables cuts the PLU and amount fields out of
' the code and resolves the item. It then works out the price, the tax percentages and the
' quantity, taken either from an embedded amount or from an embedded weight. It passes all of this
' to ADD_ITEM, which appends a formatted row to dtITEMS, selects it in bsITEMS and recomputes
' totals through TOTALIZA. The form-level renglon counter numbers rows in the order they are
' added. The client menu handlers copy a dialog or search result into the client fields, and two
' of them reuse txtNumero_cliente_LostFocus to load the rest of a registered client.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Datos_GT.mVariablesGlobales
Imports Fenix_Datos_GT.Module2
Imports Fenix_Mensajes_Pantalla

Partial Public Class frmMovimientos_ventas_presupuestos_grabar
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Returns True only when the code produced a line; every rejection returns False, most after
    ''' showing a message, so the caller can tell whether an item was added.
    ''' </summary>
    Private Function ParseEscanerCodigoPesables(ByVal codigo_escanner As String) As Boolean
        Dim PLU_ENCONTRADO As String = ""
        Dim CODIGO_ENCONTRADO As String = ""
        Dim DESCRIPCION_ENCONTRADO As String = ""


        Dim PRECIO_NETO_UNITARIO As Decimal
        Dim TIPO_PORCENTAJE_IVA As mTiposGeneral.TiposPorcentajeIvaENUM
        Dim PORCENTAJE_IVA As Decimal
        Dim PORCENTAJE_IMPUESTO_INTERNO As Decimal
        Dim IMPUESTO_INTERNO_FIJO As Decimal
        Dim IMPUESTO_ICLYGN As Decimal
        Dim IMPUESTO_TH As Decimal


        Dim PORCENTAJE_BONIFICACION As Decimal = 0

        Dim TIPO_ITEM As String
        Dim IMPORTE_NETO_TOTAL As Decimal
        Dim IMPTE_PESABLES As Integer
        Dim PESO_UNITARIO_DE_VENTA As Decimal
        Dim PRECIO_NETO_TOTAL As Decimal


        ' Both combos are read later, the price list through CInt and the IVA condition through
        ' CByte, so they must hold a value before any parsing starts.
        If txtCodigo_lista_precios.SelectedValue Is Nothing Then
            oMessageBox.MostrarError("Código de lista de precios inválido.", Me.Text & " > Escaner", "", Nothing)
            txtCodigo_lista_precios.Focus()
            Return False
        End If
        If txtTipo_condicion_iva.SelectedValue Is Nothing Then
            oMessageBox.MostrarError("No ha seleccionado la condicón frente al IVA.", Me.Text & " > Escaner", "", Nothing)
            txtTipo_condicion_iva.Focus()
            Return False
        End If

        'VERIFICAR LONGITUD DEL CODIGO DE BARRAS
        If codigo_escanner.Length < 12 Then
            ' Codes shorter than 12 characters are rejected before any Substring call reads from
            ' them.
            MessageBox.Show("Código de pesables incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If


        'VERIFICA LA EXISTENCIA DEL CODIGO DE BARRAS
        PLU_ENCONTRADO = CInt(codigo_escanner.Substring(PREFIJO_CODIGO_BARRA_PESABLES.Length, LONGITUD_PLU_BARRAS_PESABLES)).ToString.Trim()

        ' The PLU above went through CInt, so leading zeros are dropped: "00123" becomes "123",
        ' and that is the form looked up in the barcode table. A PLU of 0 selects the department
        ' search below.
        Dim IMPORTE_CODIGO As String
        ' The amount field starts right after the prefix and the PLU. The last two digits of the
        ' amount are read as cents below, so they are split and rejoined before parsing.
        IMPORTE_CODIGO = codigo_escanner.Substring(PREFIJO_CODIGO_BARRA_PESABLES.Length + LONGITUD_PLU_BARRAS_PESABLES, LONGITUD_IMPORTE_BARRAS_PESABLES)


        'SI EL PLU NO FUE DEFINIDO EXISTEN DOS OPCIONES
        If CInt(PLU_ENCONTRADO) = 0 Then
            'BUSCAR EL PLU POR DEPARTAMENTO COMERCIAL
            oBuscar_items_venta_sin_precio.BuscarDepartamento()

            ' An empty code from the department search, for example when nothing was chosen,
            ' abandons the scan without a message.
            If oBuscar_items_venta_sin_precio.CODIGO = "" Then
                Return False
            Else
                CODIGO_ENCONTRADO = oBuscar_items_venta_sin_precio.CODIGO
            End If


        Else
            'BUSCAR LA EQUIVALENCIA DEL PLU
            If Not oTABLA_ITEMS_VENTA.EXISTE_CODIGO_BARRAS(mTiposGeneral.TiposCodigoBarraENUM.Barras_Pesables, PLU_ENCONTRADO) Then
                MessageBox.Show("Código de PLU incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            ' The existence check above runs first, so this lookup only runs for a PLU registered
            ' as a weighed-item barcode.
            CODIGO_ENCONTRADO = oTABLA_ITEMS_VENTA.SELECT_CODIGO_POR_CODIGO_BARRAS(mTiposGeneral.TiposCodigoBarraENUM.Barras_Pesables, PLU_ENCONTRADO)
        End If



        'OBTENER LOS DATOS DEL PRODUCTO PESABLE
        Dim FILA_ITEM_PESABLE As DataRow = oTABLA_ITEMS_VENTA.SELECT_DATATABLE(CODIGO_ENCONTRADO).Rows(0)
        ' The first row of the item's table supplies the description here and the tax columns read
        ' further down.
        DESCRIPCION_ENCONTRADO = FILA_ITEM_PESABLE("DESCRIPCION").ToString

        ' Unit price from the selected price list. A zero price sends amount-mode codes down the
        ' branch that derives the price from the scanned amount.
        PRECIO_NETO_UNITARIO = oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO(CODIGO_ENCONTRADO, CInt(txtCodigo_lista_precios.SelectedValue))
        ' Clients who are not Responsable Inscripto and those who are get their IVA rate type from
        ' different routines; the latter also use TIPO_BENEFICIO_INSCRIPTOS_DCTO_567_2019.
        If CByte(txtTipo_condicion_iva.SelectedValue) <> mTiposGeneral.TiposCondicionIVAClientesENUM.Responsable_Inscripto Then
            TIPO_PORCENTAJE_IVA = DeterminarTipoPorcentajeIVADcto567ExeptoInscriptos(CByte(txtTipo_condicion_iva.SelectedValue), CODIGO_ENCONTRADO)
        Else
            TIPO_PORCENTAJE_IVA = DeterminarTipoPorcentajeIVADcto567Inscriptos(CByte(txtTipo_condicion_iva.SelectedValue), TIPO_BENEFICIO_INSCRIPTOS_DCTO_567_2019, CODIGO_ENCONTRADO)
        End If

        PORCENTAJE_IVA = oTIPOS_PORCENTAJE_IVA.SELECT_PORCENTAJE(TIPO_PORCENTAJE_IVA)
        PORCENTAJE_IMPUESTO_INTERNO = FILA_ITEM_PESABLE("PORCENTAJE_IMPUESTO_INTERNO")
        IMPUESTO_INTERNO_FIJO = FILA_ITEM_PESABLE("IMPUESTO_INTERNO_FIJO")
        IMPUESTO_ICLYGN = FILA_ITEM_PESABLE("IMPUESTO_ICLYGN")
        IMPUESTO_TH = FILA_ITEM_PESABLE("IMPUESTO_TH")
        ' A per-item barcode type of Barras_Pesables_con_Precio forces amount mode even when the
        ' CUIT setting does not.
        Dim TIPO_CODIGO_BARRA As mTiposGeneral.TiposCodigoBarraENUM = CType(FILA_ITEM_PESABLE("TIPO_CODIGO_BARRA"), mTiposGeneral.TiposCodigoBarraENUM)

        'CALCULOS DE IMPORTE DE COMPRA Y PESO
        If Not Decimal.TryParse(IMPORTE_CODIGO.Substring(0, LONGITUD_IMPORTE_BARRAS_PESABLES - 2) & IMPORTE_CODIGO.Substring(LONGITUD_IMPORTE_BARRAS_PESABLES - 2, 2), IMPTE_PESABLES) Then
            ' A non-numeric amount field stops the scan here, before any quantity is computed.
            oMessageBox.MostrarError("El código no tenía el formato correcto.", "PUNTO DE VENTA > MOVIMIENOTS > Parse datos del escaner", "", Nothing)
            Return False
        End If

        'COMPRUEBA SI LOS DATOS ESTAN EN PRECIO O CANTIDAD
        If oTABLA_CUITS.SELECT_TIPO_DATO_CODIGO_PESABLES(mDB.REGISTRO_CUIT) = 1 Or TIPO_CODIGO_BARRA = mTiposGeneral.TiposCodigoBarraENUM.Barras_Pesables_con_Precio Then

            'AGREGADO 22/08/2019...................................................
            IMPORTE_NETO_TOTAL = ((IMPTE_PESABLES / 100) / (1 + (PORCENTAJE_IVA / 100))) * (1 + (PORCENTAJE_IMPUESTO_INTERNO / 100))

            ' In amount mode the field is read as cents including IVA. IVA is removed and the
            ' internal-tax percentage is applied: a field of 1250 with 21% IVA and no internal tax
            ' gives 12.50 / 1.21 ≈ 10.33.
            If IMPORTE_NETO_TOTAL <= 0 Then
                MessageBox.Show("El importe total de venta del pesable arrojo cero o negativo.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If


            ' This is always 0, so the discount factor in the next line is 1.
            Dim BONIFICACION_GID_DECIMAL = 0

            ' With a list price, quantity is amount divided by final unit price: 10.33 / 5.00 =
            ' 2.066, rounded to DECIMALES_CANTIDAD places.
            If PRECIO_NETO_UNITARIO <> 0 Then
                PRECIO_NETO_TOTAL = Redondeo(CALCULA_PRECIO_FINAL(PRECIO_NETO_UNITARIO, PORCENTAJE_IVA, PORCENTAJE_IMPUESTO_INTERNO, IMPUESTO_INTERNO_FIJO, IMPUESTO_ICLYGN, IMPUESTO_TH), 2) * (1 - (BONIFICACION_GID_DECIMAL / 100))
                PESO_UNITARIO_DE_VENTA = Redondeo(IMPORTE_NETO_TOTAL / PRECIO_NETO_TOTAL, DECIMALES_CANTIDAD)
            Else
                ' Without a list price, the net unit price is back-computed from the amount, and
                ' the line becomes one unit at that amount.
                PRECIO_NETO_UNITARIO = Redondeo(CALCULA_PRECIO_NETO(IMPORTE_NETO_TOTAL, PORCENTAJE_IVA, PORCENTAJE_IMPUESTO_INTERNO, IMPUESTO_INTERNO_FIJO, IMPUESTO_ICLYGN, IMPUESTO_TH), 2)
                PRECIO_NETO_TOTAL = IMPORTE_NETO_TOTAL
                PESO_UNITARIO_DE_VENTA = 1
            End If

            ' Rejects a line whose price rounded to zero.
            If PRECIO_NETO_TOTAL = 0 Then
                oMessageBox.MostrarError("No fue posible incluir el código debido a que el precio resultó cero.", "MOVIMIENTOS > PUNTO DE VENTA > Código de barras pesables.", "", Nothing)
                Return False
            End If


            ' A quantity that rounds to zero, from a tiny amount against a large unit price, is
            ' rejected.
            If PESO_UNITARIO_DE_VENTA = 0 Then
                MessageBox.Show("La cantidad no puede ser cero.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If


        Else
            'CALCULAR EL PRECIO...............................
            'AGREGADO 22/08/2019...................................................
            PRECIO_NETO_TOTAL = Redondeo(CALCULA_PRECIO_FINAL(PRECIO_NETO_UNITARIO, PORCENTAJE_IVA, PORCENTAJE_IMPUESTO_INTERNO, IMPUESTO_INTERNO_FIJO, IMPUESTO_ICLYGN, IMPUESTO_TH), 2) * (1 - (PORCENTAJE_BONIFICACION / 100))

            ' Weight mode: the final price comes from the list price, and PORCENTAJE_BONIFICACION
            ' is still 0 at this point.
            If PRECIO_NETO_TOTAL = 0 Then
                oMessageBox.MostrarError("No fue posible incluir el código debido a que el precio resultó cero.", "MOVIMIENTOS > PUNTO DE VENTA > Código de barras pesables.", "", Nothing)
                Return False
            End If


            ' A zero weight is rejected before it becomes the quantity.
            If IMPTE_PESABLES = 0 Then
                MessageBox.Show("El peso arrojo cero.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            ' The field is read in thousandths: 1250 becomes a quantity of 1.250.
            PESO_UNITARIO_DE_VENTA = IMPTE_PESABLES / 1000
        End If


        'OBTENER LA BONIFICACION.......................................................
        Dim IMPORTE_BONIFICACION As Decimal
        ' The discount is taken on the price minus the fixed taxes, rounded per unit and then per
        ' line. With PORCENTAJE_BONIFICACION at 0 it is always 0 here.
        IMPORTE_BONIFICACION = Redondeo(Redondeo(((PRECIO_NETO_TOTAL - IMPUESTO_INTERNO_FIJO - IMPUESTO_ICLYGN - IMPUESTO_TH) * PORCENTAJE_BONIFICACION) / 100, 2) * PESO_UNITARIO_DE_VENTA, 2)
        ' The line total is recomputed from price times quantity, replacing the amount-mode value:
        ' 5.00 × 2.066 rounds to 10.33.
        IMPORTE_NETO_TOTAL = Redondeo(PRECIO_NETO_TOTAL * PESO_UNITARIO_DE_VENTA, 2) - IMPORTE_BONIFICACION


        ' Only items that have a stock-type record need a choice; an empty choice abandons the
        ' scan.
        If oTABLA_ITEMS_VENTA_TIPOS_ITEM_STOCK.EXISTE(CODIGO_ENCONTRADO) Then
            oBuscarTiposItemStock.Buscar(CODIGO_ENCONTRADO)
            If oBuscarTiposItemStock.TIPO = String.Empty Then
                Return False
            Else
                TIPO_ITEM = oBuscarTiposItemStock.TIPO
            End If
        Else
            TIPO_ITEM = String.Empty
        End If


        ' Shows the computed quantity in the status bar in the shared quantity format.
        Me.CantidadEscaner2ToolStripStatusLabel.Text = Format(PESO_UNITARIO_DE_VENTA, FORMATO_CANTIDAD)

        'MUESTRA LOS DATOS DEL ITEM
        Me.txtDescripcion.Text = DESCRIPCION_ENCONTRADO

        '...........................................................................

        ADD_ITEM(CODIGO_ENCONTRADO, DESCRIPCION_ENCONTRADO, CShort(FILA_ITEM_PESABLE("TIPO_UNIDAD_MEDIDA")), FILA_ITEM_PESABLE("UNIDAD_MEDIDA").ToString, PESO_UNITARIO_DE_VENTA, PRECIO_NETO_UNITARIO, PRECIO_NETO_TOTAL, TIPO_PORCENTAJE_IVA, IMPORTE_NETO_TOTAL, PORCENTAJE_IMPUESTO_INTERNO, IMPUESTO_INTERNO_FIJO, IMPUESTO_ICLYGN, IMPUESTO_TH, TIPO_ITEM, CInt(txtCodigo_lista_precios.SelectedValue), oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO(CODIGO_ENCONTRADO, CInt(txtCodigo_lista_precios.SelectedValue)))

        ' ADD_ITEM has already called TOTALIZA(True), so totals are recomputed twice per scan.
        TOTALIZA(True)

        Return True

    End Function

    ''' <summary>
    ''' Builds one ITEMS row from already computed values. Numeric columns are stored as strings
    ''' formatted with the form's formats, and the bonification columns always start at zero.
    ''' </summary>
    Private Sub ADD_ITEM(ByVal codigo As String, ByVal descripcion As String, ByVal tipo_unidad_medida As Int16, ByVal unidad_medida As String, _
                         ByVal cantidad As Decimal, ByVal precio_neto As Decimal, _
                         ByVal precio_final As Decimal, ByVal tipo_porcentaje_iva As mTiposGeneral.TiposPorcentajeIvaENUM, _
                         ByVal importe_total As Decimal, ByVal porcentaje_impuesto_interno As Decimal, _
                         ByVal impuesto_interno_fijo As Decimal, ByVal importe_impuesto_iclygn As Decimal, _
                         ByVal importe_impuesto_th As Decimal, ByVal tipo_item_stock As String, ByVal codigo_lista_precios As Integer, ByVal precio_tabla_items As Decimal)

        Dim row As DataSetMovimientos_ventas_presupuesto.ITEMSRow

        ' The counter is raised before use, so the new row gets the next number. That number is
        ' also the key used below to select the row.
        renglon += 1
        row = dtITEMS.NewITEMSRow

        row.RENGLON = renglon
        row.CODIGO = codigo
        row.DESCRIPCION = descripcion
        row.TIPO_UNIDAD_MEDIDA = tipo_unidad_medida
        ' The stored unit name is looked up from tipo_unidad_medida.
        row.UNIDAD_MEDIDA = oTIPOS_UNIDAD_MEDIDA.SELECT_DESCRIPCION(tipo_unidad_medida)
        row.CANTIDAD = Format(cantidad, mVariablesGlobales.FORMATO_CANTIDAD).ToString
        row.PRECIO_NETO = Format(precio_neto, FORMATO_PRECIO)

        row.PRECIO_FINAL = Format(precio_final, FORMATO_PRECIO)

        row.PORCENTAJE_BONIFICACION = Format(0, "###,###,##0.00")
        row.IMPORTE_BONIFICACION = Format(0, "###,###,##0.00")
        row.TIPO_PORCENTAJE_IVA = CByte(tipo_porcentaje_iva)
        ' The IVA percentage is looked up again from the rate type, so the row stays consistent
        ' with TIPO_PORCENTAJE_IVA.
        row.PORCENTAJE_IVA = oTIPOS_PORCENTAJE_IVA.SELECT_PORCENTAJE(tipo_porcentaje_iva)
        row.IMPORTE_TOTAL = Format(importe_total, "###,###,##0.00")
        row.PORCENTAJE_IMPUESTO_INTERNO = porcentaje_impuesto_interno
        row.IMPUESTO_INTERNO_FIJO = impuesto_interno_fijo
        row.IMPUESTO_ICLYGN = importe_impuesto_iclygn
        row.IMPUESTO_TH = importe_impuesto_th
        row.TIPO_ITEM_STOCK = tipo_item_stock
        row.CODIGO_LISTA_PRECIOS = codigo_lista_precios
        row.PRECIO_TABLA_ITEMS = precio_tabla_items

        dtITEMS.AddITEMSRow(row)
        ' Moves the grid's current position to the row just added by finding its RENGLON value.
        bsITEMS.Position = bsITEMS.Find("RENGLON", renglon)


        TOTALIZA(True)

    End Sub

    ''' <summary>
    ''' Opens the client creation dialog modally. On confirmation it switches to a registered client
    ''' and loads the new number as if it had been typed.
    ''' </summary>
    Private Sub AgregarClienteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AgregarClienteToolStripMenuItem.Click

        Dim oFormulario = My.Forms.frmArchivos_clientes_grabar

        oFormulario.ShowDialog()
        If oFormulario.CANCELADO = False Then
            opCliente_registrado.Checked = True
            txtNumero_cliente.Text = oFormulario.txtNumero.Text
            ' Calling the LostFocus handler directly reuses its loading of the client's data for
            ' the new number.
            Me.txtNumero_cliente_LostFocus(sender, e)
            Me.dg.Focus()
        End If
        ' Disposing the My.Forms default instance makes the next access create a fresh form.
        oFormulario.Dispose()
        oFormulario = Nothing
    End Sub

    Private Sub PadrónDeClientesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PadrónDeClientesToolStripMenuItem.Click
        Dim NUMERO_CLIENTE As Integer
        NUMERO_CLIENTE = oBuscar_cliente.Buscar()
        ' The search result is used as a condition: any nonzero number loads that client, and zero
        ' leaves the fields as they were.
        If NUMERO_CLIENTE Then
            opCliente_registrado.Checked = True
            txtNumero_cliente.Text = NUMERO_CLIENTE.ToString
            Me.txtNumero_cliente_LostFocus(sender, e)
        End If

    End Sub

    ''' <summary>
    ''' Fills an eventual client's fields from a record fetched through the AFIP padrón A5 web
    ''' service dialog, setting the document type to CUIT.
    ''' </summary>
    Private Sub DesdeServidorAFIPToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DesdeServidorAFIPToolStripMenuItem.Click
        Dim FORMULARIO As frmBuscar_WS_PadronA5 = My.Forms.frmBuscar_WS_PadronA5
        Dim cliente_5 As FE.WSPadronA5.personaReturn

        FORMULARIO.ShowDialog()
        If FORMULARIO.CANCELADO = False Then
            opCliente_eventual.Checked = True
            cliente_5 = FORMULARIO.PERSONA5
            ' Name and locality are cut to 40 characters and the street to 20 before they reach
            ' the text boxes.
            Me.txtNombre.Text = Microsoft.VisualBasic.Left(cliente_5.datosGenerales.nombre, 40)
            Me.txtNumero_documento.Text = cliente_5.datosGenerales.idPersona.ToString
            Me.txtTipo_documento.SelectedValue = mTiposGeneral.TiposDocumentoENUM.CUIT
            Dim DOMICILIO_FISCAL As FE.WSPadronA5.domicilio = cliente_5.datosGenerales.domicilioFiscal
            Me.txtCalle.Text = Microsoft.VisualBasic.Left(DOMICILIO_FISCAL.direccion, 20)
            Me.txtLocalidad.Text = Microsoft.VisualBasic.Left(DOMICILIO_FISCAL.localidad, 40)
            Me.txtCP.Text = DOMICILIO_FISCAL.codPostal
            ' The service's province id is mapped to the local province code through
            ' oTIPOS_PROVINCIA.
            Me.txtCodigo_provincia.SelectedValue = oTIPOS_PROVINCIA.SELECT_CODIGO(DOMICILIO_FISCAL.idProvincia)

        End If
        ' The dialog is disposed whether or not it was cancelled.
        FORMULARIO.Dispose()
        FORMULARIO = Nothing


    End Sub
End Class
