' Manages the item grid of the sales delivery-note entry form: scanner input, invoice references,
' the destination type and several keyboard shortcuts. Scanner text goes from txtEscaner_KeyDown
' to ParseEscaner, which routes it by its first character and length. The routes are a quantity
' setting, a hand-typed item code, a unit barcode or a weighed-item barcode, and the last three
' end in ADD_ITEM, which appends a row to dtITEMS. PROCESAR_REFERENCIA_FACTURA rebuilds the
' invoice links in dsVENTAS_REMITOS.VENTAS_REMITOS_FACTURAS and adjusts the matching dtITEMS
' quantities. Every item-adding path advances the form-level RENGLON counter, and normal scans
' take their quantity from CantidadEscaner2ToolStripStatusLabel.
Imports Fenix_Datos_GT

Imports System.Data.SqlClient

Imports Fenix_Datos_GT.mTiposGeneral

Imports Fenix_Mensajes_Pantalla

Partial Public Class frmMovimientos_ventas_remitos_grabar
  Inherits System.Windows.Forms.Form


  ' AGREGADO 02/12/2022 --------------------- INICIO ------------------- 

  Private Sub PROCESAR_REFERENCIA_FACTURA(ByVal dtIMPUTACIONES_FACTURAS As DataSetMovimientos_ventas_remitos_imputar_facturas.IMPUTACIONES_FACTURASDataTable)


    ' Undoes the previous imputation: each existing link row subtracts its quantity from the
    ' dtITEMS row with the same RENGLON, so running this again replaces earlier links instead of
    ' adding to them. For example, an item row holding 5, of which 2 came from an earlier link,
    ' drops to 3.
    For Each VENTAS_REMITOS_FACTURASrow As DataSetVENTAS_REMITOS.VENTAS_REMITOS_FACTURASRow In dsVENTAS_REMITOS.VENTAS_REMITOS_FACTURAS

      Dim renglon_ITEMS As DataSetMovimientos_ventas_remitos_R_items.ITEMSRow = dtITEMS.FindByRENGLON(VENTAS_REMITOS_FACTURASrow.RENGLON)
      renglon_ITEMS.CANTIDAD -= VENTAS_REMITOS_FACTURASrow.CANTIDAD

    Next


    ' This second pass runs only after all subtractions are done. Rows left at exactly 0 got their
    ' whole quantity from earlier links and are removed. Rows with quantity added on top of the
    ' links stay, and a RENGLON with no matching row is skipped.
    For Each VENTAS_REMITOS_FACTURASrow As DataSetVENTAS_REMITOS.VENTAS_REMITOS_FACTURASRow In dsVENTAS_REMITOS.VENTAS_REMITOS_FACTURAS

      Dim renglon_ITEMS As DataSetMovimientos_ventas_remitos_R_items.ITEMSRow = dtITEMS.FindByRENGLON(VENTAS_REMITOS_FACTURASrow.RENGLON)

      If Not renglon_ITEMS Is Nothing Then

        If renglon_ITEMS.CANTIDAD = 0 Then
          dtITEMS.Rows.Remove(renglon_ITEMS)
        End If

      End If

    Next


    ' The old links are dropped only after both passes have read them. Rows.Clear removes them
    ' from the table rather than marking them Deleted.
    dsVENTAS_REMITOS.VENTAS_REMITOS_FACTURAS.Rows.Clear()


    ' Each imputation row is merged into the grid by CODIGO plus TIPO_ITEM_STOCK. Two invoices
    ' with the same item and stock type add to one row, while different stock types get separate
    ' rows.
    For Each IMPUTACIONES_FACTURASrow As DataSetMovimientos_ventas_remitos_imputar_facturas.IMPUTACIONES_FACTURASRow In dtIMPUTACIONES_FACTURAS


      Dim renglon_ITEMS As DataSetMovimientos_ventas_remitos_R_items.ITEMSRow = Nothing
      Dim RENGLON_DE_FKECHA As Short


      ' When a matching row exists, its RENGLON is reused. If several rows share the code and
      ' stock type, only the first match is taken.
      If dtITEMS.Select("CODIGO = '" & IMPUTACIONES_FACTURASrow.CODIGO & "' AND TIPO_ITEM_STOCK = '" & IMPUTACIONES_FACTURASrow.TIPO_ITEM_STOCK & "'").Length > 0 Then

        renglon_ITEMS = CType(dtITEMS.Select("CODIGO = '" & IMPUTACIONES_FACTURASrow.CODIGO & "' AND TIPO_ITEM_STOCK = '" & IMPUTACIONES_FACTURASrow.TIPO_ITEM_STOCK & "'")(0), DataSetMovimientos_ventas_remitos_R_items.ITEMSRow)

        RENGLON_DE_FKECHA = renglon_ITEMS.RENGLON

      Else


        ' A new row takes the next value of the shared RENGLON counter, which ADD_ITEM also
        ' advances. RENGLON is the key searched by FindByRENGLON, so it must stay unique.
        RENGLON += 1

        renglon_ITEMS = dtITEMS.NewITEMSRow

        renglon_ITEMS.RENGLON = RENGLON
        renglon_ITEMS.CODIGO = IMPUTACIONES_FACTURASrow.CODIGO
        renglon_ITEMS.DESCRIPCION = IMPUTACIONES_FACTURASrow.DESCRIPCION
        renglon_ITEMS.TIPO_UNIDAD_MEDIDA = IMPUTACIONES_FACTURASrow.TIPO_UNIDAD_MEDIDA
        renglon_ITEMS.UNIDAD_MEDIDA = IMPUTACIONES_FACTURASrow.UNIDAD_MEDIDA
        renglon_ITEMS.NUMERO_LOTE = ""
        ' Quantity starts at zero because the common step below adds the imputed quantity to both
        ' new and existing rows.
        renglon_ITEMS.CANTIDAD = 0
        renglon_ITEMS.CANTIDAD_FACTURADOS = 0
        renglon_ITEMS.CANTIDAD_RECHAZADOS = 0
        renglon_ITEMS.TIPO_ITEM_STOCK = IMPUTACIONES_FACTURASrow.TIPO_ITEM_STOCK

        dtITEMS.Rows.Add(renglon_ITEMS)

        RENGLON_DE_FKECHA = RENGLON

      End If


      '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
      '' Actualizo el renglón del ítem en "VENTAS_REMITOS_FACTURAS"
      '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

      renglon_ITEMS.CANTIDAD += IMPUTACIONES_FACTURASrow.CANTIDAD

      ' One link row is written per imputation row. It points at the item row through
      ' RENGLON_DE_FKECHA and at the invoice line through NUMERO_LOCAL_FACTURA, REGISTRO_FACTURA
      ' and RENGLON_FACTURA. Its quantity equals what was just added to the item, which is what
      ' the first loop subtracts on the next run.
      Dim VENTAS_REMITOS_FACTURASrow As DataSetVENTAS_REMITOS.VENTAS_REMITOS_FACTURASRow
      VENTAS_REMITOS_FACTURASrow = dsVENTAS_REMITOS.VENTAS_REMITOS_FACTURAS.NewVENTAS_REMITOS_FACTURASRow

      VENTAS_REMITOS_FACTURASrow.RENGLON = RENGLON_DE_FKECHA
      VENTAS_REMITOS_FACTURASrow.NUMERO_LOCAL_FACTURA = IMPUTACIONES_FACTURASrow.NUMERO_LOCAL_FACTURA
      VENTAS_REMITOS_FACTURASrow.REGISTRO_FACTURA = IMPUTACIONES_FACTURASrow.REGISTRO_FACTURA
      VENTAS_REMITOS_FACTURASrow.RENGLON_FACTURA = IMPUTACIONES_FACTURASrow.RENGLON_FACTURA
      VENTAS_REMITOS_FACTURASrow.CANTIDAD = IMPUTACIONES_FACTURASrow.CANTIDAD
      VENTAS_REMITOS_FACTURASrow.TIPO_ITEM_STOCK = IMPUTACIONES_FACTURASrow.TIPO_ITEM_STOCK

      dsVENTAS_REMITOS.VENTAS_REMITOS_FACTURAS.Rows.Add(VENTAS_REMITOS_FACTURASrow)

    Next


    MessageBox.Show("Se han incluído todos los ítems de los remitos seleccionados." & vbCrLf & vbCrLf & "Al grabar este registro, todos los remitos incluídos serán marcados como facturados.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

    ' Sends a Tab keystroke so focus leaves the current control once the message box closes.
    SendKeys.Send("{TAB}")

  End Sub

  ' AGREGADO 02/12/2022 --------------------- FIN -------------------


  Private Sub txtDescripcion_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDescripcion.KeyPress
    ' Any character is accepted in the description box.
    KeyPressed(e, KeyPressedENUM.AceptaTodo)

  End Sub


#Region " Nuevo cliente  "

  ''' <summary>
  ''' Opens the client form as a modal dialog and, unless it was cancelled, carries the new client's
  ''' number into this form.
  ''' </summary>
  Private Sub cmdNuevo_cliente_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdNuevo_cliente.Click

    With frmArchivos_clientes_grabar

      .ShowDialog()

      If .CANCELADO = False Then

        opCliente_registrado.Checked = True
        txtNumero_cliente.Text = .txtNumero.Text
        txtNumero_cliente.Focus()

        ' Focus is placed on the number box and a Tab is sent, so focus then leaves it the same
        ' way it would after the user typed the number.
        SendKeys.Send("{TAB}")

      End If

      ' The dialog is disposed whether or not it was cancelled; the number has already been copied
      ' out by this point.
      .Dispose()

    End With

  End Sub

#End Region   ' Nuevo cliente

#Region " Tipo destinatario "

  Private Sub txtTipo_destinatario_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipo_destinatario.KeyPress

    ' Only digits are accepted while typing in the destination combo.
    KeyPressed(e, KeyPressedENUM.SoloNumeros)

  End Sub

  Private Sub txtTipo_destinatario_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTipo_destinatario.SelectedIndexChanged

    ' A change that selects a value first clears the client number, name and document fields, so
    ' no data from the previous destination type survives. A change to no selection leaves
    ' everything as it is.
    If txtTipo_destinatario.SelectedValue Is Nothing = False Then

      txtNumero_cliente.Text = ""
      txtNombre.Text = ""

      txtTipo_documento.SelectedIndex = -1
      txtNumero_documento.Text = ""

      Select Case CType(txtTipo_destinatario.SelectedValue, TiposDestinatarioRemitosVentaENUM)

        ' Casual client: every client field and the sale condition are enabled, undoing what the
        ' other two cases disable.
        Case TiposDestinatarioRemitosVentaENUM.Cliente_eventual

          opCliente_registrado.Enabled = True
          opCliente_eventual.Enabled = True

          txtNumero_cliente.Enabled = True
          cmdNuevo_cliente.Enabled = True
          cmdBuscarCliente.Enabled = True

          txtNombre.Enabled = True

          txtCondicion_venta.Enabled = True

          txtNumero_cliente.Focus()

        ' Warehouse: the client options and the new-client button are off, but a client number can
        ' still be typed or searched. Document type, number and IVA condition come from the
        ' oTABLA_CUITS record for REGISTRO_CUIT, and the sale condition is fixed at its first
        ' entry.
        Case TiposDestinatarioRemitosVentaENUM.Deposito

          opCliente_registrado.Enabled = False
          opCliente_eventual.Enabled = False

          txtNumero_cliente.Enabled = True
          cmdNuevo_cliente.Enabled = False
          cmdBuscarCliente.Enabled = True

          txtNombre.Enabled = True

          txtNombre.Text = ""

          txtTipo_documento.SelectedValue = TiposDocumentoENUM.CUIT
          txtNumero_documento.Text = oTABLA_CUITS.SELECT_CUIT(REGISTRO_CUIT)
          txtTipo_condicion_iva.SelectedValue = oTABLA_CUITS.SELECT_CONDICION_IVA(REGISTRO_CUIT)

          txtCondicion_venta.SelectedIndex = 0
          txtCondicion_venta.Enabled = False

          txtNumero_cliente.Focus()


        ' Branch: every client lookup control is off. Name, CUIT, IVA condition and province are
        ' all filled from the oTABLA_CUITS record for REGISTRO_CUIT, and focus goes to the name
        ' box.
        Case TiposDestinatarioRemitosVentaENUM.Sucursal

          opCliente_registrado.Enabled = False
          opCliente_eventual.Enabled = False

          txtNumero_cliente.Enabled = False
          cmdNuevo_cliente.Enabled = False
          cmdBuscarCliente.Enabled = False

          txtNombre.Text = oTABLA_CUITS.SELECT_NOMBRE(REGISTRO_CUIT)

          txtTipo_documento.SelectedValue = TiposDocumentoENUM.CUIT
          txtNumero_documento.Text = oTABLA_CUITS.SELECT_CUIT(REGISTRO_CUIT)
          txtTipo_condicion_iva.SelectedValue = oTABLA_CUITS.SELECT_CONDICION_IVA(REGISTRO_CUIT)

          txtCondicion_venta.SelectedIndex = 0
          txtCodigo_provincia.SelectedValue = oTABLA_CUITS.SELECT_CODIGO_PROVINCIA(REGISTRO_CUIT)

          txtCondicion_venta.Enabled = False

          txtNombre.Focus()

      End Select

    End If

  End Sub


#End Region   ' Tipo destinatario

#Region " Escaner "

  Private Sub txtEscaner_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtEscaner.KeyPress
    ' Typed or scanned letters are upper-cased before they reach the box.
    e.KeyChar = UCase(e.KeyChar)
  End Sub

  ''' <summary>
  ''' Enter parses the scanned text, F3 runs the add button and returns focus here, F10 saves and
  ''' Escape cancels. Tab is marked handled.
  ''' </summary>
  Private Sub txtEscaner_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEscaner.KeyDown

    If e.KeyCode = Keys.Enter Then

      ParseEscaner(txtEscaner.Text)

    ElseIf e.KeyCode = Keys.F3 Then

      AgregarToolStripButton_Click(sender, e)
      txtEscaner.Focus()

    ElseIf e.KeyCode = Keys.F10 Then

      e.Handled = True

      ' F10 refuses to save while the grid has no rows.
      If dg.Rows.Count = 0 Then
        MessageBox.Show("No hay renglones.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Exit Sub
      Else
        cmdGrabar_Click(sender, e)
      End If

    ElseIf e.KeyCode = Keys.Escape Then

      e.Handled = True

      cmdCancelar_Click(sender, e)

    ElseIf e.KeyCode = Keys.Tab Then
      e.Handled = True
    End If

  End Sub

  ''' <summary>
  ''' Dispatches one scanner reading by its first character and length. The box is cleared on every
  ''' path except a lone apostrophe or text made only of spaces.
  ''' </summary>
  Private Sub ParseEscaner(ByVal codigo_escaner As String)

    Dim ParseRealizado As Boolean

    If txtEscaner.Text.Length <> 0 Then

      ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
      '' Si es cantidad
      ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

      If txtEscaner.Text.Substring(0, 1) = "*" Then

        Dim cantidad As Decimal

        ' A leading asterisk sets the quantity for the following scans. The rest goes through
        ' ReemplazoPuntoDecimalConSeparadorDecimalWindows before Decimal.TryParse, so "*3" shows 3
        ' formatted with FORMATO_CANTIDAD. Unparsable text keeps the previous quantity.
        If Decimal.TryParse(ReemplazoPuntoDecimalConSeparadorDecimalWindows(txtEscaner.Text.Substring(1, txtEscaner.Text.Length - 1)), cantidad) Then
          CantidadEscaner2ToolStripStatusLabel.Text = Format(Redondeo(cantidad, DECIMALES_CANTIDAD), FORMATO_CANTIDAD)
        End If

        txtEscaner.Text = ""

      ElseIf codigo_escaner.Substring(0, 1) = "'" Then

        ' A leading apostrophe means the rest is an item code typed by hand. A lone apostrophe
        ' does nothing and stays in the box.
        If codigo_escaner.Length <> 1 Then
          Dim codigo As String = codigo_escaner.Substring(1, codigo_escaner.Length - 1)

          ParseEscanerCodigoNormal(codigo)
          txtEscaner.Text = ""
        End If

      Else

        If txtEscaner.Text.Trim.Length <> 0 Then

          ' Only a 13-character reading that starts with PREFIJO_CODIGO_BARRA_PESABLES is treated
          ' as a weighed-item barcode. Anything else, including a 13-character reading with
          ' another start, is looked up as a unit barcode.
          If codigo_escaner.Length = 13 Then
            If txtEscaner.Text.Substring(0, PREFIJO_CODIGO_BARRA_PESABLES.Length) = PREFIJO_CODIGO_BARRA_PESABLES Then
              ParseRealizado = True
            Else
              ParseRealizado = False
            End If
          Else
            ParseRealizado = False
          End If

          If ParseRealizado = False Then

            ' An unknown unit barcode is reported and cleared here, before
            ' ParseEscanerCodigoNormal is reached.
            If oTABLA_ITEMS_VENTA.EXISTE_CODIGO_BARRAS(TiposCodigoBarraENUM.Unidades, codigo_escaner) = False Then

              MessageBox.Show("Código de barras inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)

              txtEscaner.Text = ""

              Exit Sub

            Else

              Dim codigo As String = oTABLA_ITEMS_VENTA.SELECT_CODIGO_POR_CODIGO_BARRAS(TiposCodigoBarraENUM.Unidades, codigo_escaner)

              ' The item code found for the barcode is passed on. ParseEscanerCodigoNormal looks
              ' it up again as a barcode only if the code itself has 13 characters.
              ParseEscanerCodigoNormal(codigo)

            End If

          Else

            ParseEscanerCodigoPesables(codigo_escaner)

          End If

          ' The box is cleared whatever the parse functions returned.
          txtEscaner.Text = ""

        End If

      End If

    End If

  End Sub

  ''' <summary>
  ''' Adds one row for a unit item and returns True, or returns False after an error. A 13-character
  ''' argument is treated as a unit barcode; anything else is taken as the item code itself.
  ''' </summary>
  Private Function ParseEscanerCodigoNormal(ByVal escaner As String) As Boolean

    Dim codigo_normal As String

    If escaner.Length = 13 Then
      codigo_normal = oTABLA_ITEMS_VENTA.SELECT_CODIGO_POR_CODIGO_BARRAS(TiposCodigoBarraENUM.Unidades, escaner)
    Else
      codigo_normal = escaner
    End If

    ' An empty code here means the barcode lookup found nothing.
    If codigo_normal = "" Then

      MessageBox.Show("Código de barra inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)

      Return False

    Else

      If oTABLA_ITEMS_VENTA.EXISTE(codigo_normal) = False Then

        oMessageBox.MostrarError("Código inexistente.", "MOVIMIENTOS > FACTURAS", "", Nothing)

        Return False

      Else

        Dim tipo_item_stock As String

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '' Busco la descripción del ítem
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

        Dim descripcion As String = ""

        Dim tablaDescripcion As New DataTable

        ' Reads the item straight from TABLA_ITEMS_VENTA with parameters for the current
        ' REGISTRO_CUIT and code, to get its description.
        Using Adaptador As New SqlDataAdapter("SELECT * FROM TABLA_ITEMS_VENTA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
          Adaptador.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
          Adaptador.SelectCommand.Parameters.AddWithValue("@CODIGO", codigo_normal)
          Adaptador.Fill(tablaDescripcion)

        End Using

        ' Row 0 is read without a count check, so the item must be present for REGISTRO_CUIT.
        descripcion = tablaDescripcion.Rows.Item(0)("DESCRIPCION").ToString

        ' Items with stock types need one chosen through oBuscarTiposItemStock, and an empty
        ' choice abandons the scan without a message. Items without stock types get an empty
        ' TIPO_ITEM_STOCK.
        If oTABLA_ITEMS_VENTA_TIPOS_ITEM_STOCK.EXISTE(codigo_normal) = True Then

          oBuscarTiposItemStock.Buscar(codigo_normal)

          If oBuscarTiposItemStock.TIPO = String.Empty Then
            Return False
          End If

          tipo_item_stock = oBuscarTiposItemStock.TIPO
        Else
          tipo_item_stock = String.Empty
        End If

        ' The quantity comes from the status label set by the asterisk path, so the label must
        ' hold text that Decimal.Parse can read in the current culture.
        Dim cantidad_ As Decimal = Decimal.Parse(CantidadEscaner2ToolStripStatusLabel.Text)

        ADD_ITEM(codigo_normal, descripcion, cantidad_, tipo_item_stock)

        Return True

      End If

    End If

  End Function

  ''' <summary>
  ''' Decodes a weighed-item barcode into an item code and a quantity and adds a row. It returns
  ''' False after showing an error, or silently when no stock type is chosen.
  ''' </summary>
  Private Function ParseEscanerCodigoPesables(ByVal codigo_escanner As String) As Boolean

    Dim PLU As String = ""
    Dim codigo As String = ""

    Dim descripcion As String = ""

    Dim cantidad As Decimal
    Dim precio_unitario_bruto As Decimal
    Dim porcentaje_iva As Decimal
    Dim porcentaje_iva_pesable As Decimal
    Dim importe_venta_total As Decimal

    Dim porcentaje_impuesto_interno As Decimal
    Dim impuesto_interno_fijo As Decimal
    Dim impuesto_ICLyGN As Decimal
    Dim impuesto_TH As Decimal

    Dim TIPO_CODIGO_BARRA As TiposCodigoBarraENUM

    Dim precio_unitario_final As Decimal

    Dim codigo_promocion_precio As Decimal = Nothing

    ' Readings shorter than 12 characters are refused before any Substring call, because the PLU
    ' and the amount are cut at fixed offsets.
    If codigo_escanner.Length < 12 Then

      MessageBox.Show("Código de pesables incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)

      Return False

    Else

      ' The PLU digits after the prefix are parsed as an integer and turned back into text to drop
      ' leading zeros, so "00120" becomes "120" before the PesablesPesos lookup.
      PLU = Integer.Parse(codigo_escanner.Substring(PREFIJO_CODIGO_BARRA_PESABLES.Length, LONGITUD_PLU_BARRAS_PESABLES)).ToString.Trim

      ' The amount starts right after the prefix and the PLU.
      Dim importe As String = codigo_escanner.Substring(PREFIJO_CODIGO_BARRA_PESABLES.Length + LONGITUD_PLU_BARRAS_PESABLES, LONGITUD_IMPORTE_BARRAS_PESABLES)


      If oTABLA_ITEMS_VENTA.EXISTE_CODIGO_BARRAS(TiposCodigoBarraENUM.PesablesPesos, PLU) = False Then

        MessageBox.Show("Código de PLU incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Return False

      Else

        Dim tabla_item_ventas As DataTable

        ' The PLU resolves to the item code, whose full row supplies the description, IVA type,
        ' internal taxes and barcode type.
        codigo = oTABLA_ITEMS_VENTA.SELECT_CODIGO_POR_CODIGO_BARRAS(TiposCodigoBarraENUM.PesablesPesos, PLU)

        tabla_item_ventas = oTABLA_ITEMS_VENTA.SELECT_DATATABLE(codigo)

        Dim renglon_item_ventas As DataRow = tabla_item_ventas.Rows.Item(0)


        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '' Obtengo la cantidad en unidades a través de las dos cifras decimales
        '' que vienen en el código. Que para el caso serían los miligramos.
        '' Si por ejemplo para un pesable el cliente me lleva 0,750 kg de carne y yo
        '' en la balanza me fijo que me marca $1.34. Tendré siempre 5 dígitos como
        '' parte entera de PLU y 5 dígitos decimales. En el ejemplo serían Lo que sigue:
        ''
        '' 00120.00134
        ''
        '' La parte entera (120) se utiliza para buscar el ítem en las definiciones.
        '' La parte decimal se utiliza directamente para la asignación al stock.
        'Esto generalemnte se lo utiliza para pesables que se pueden vender por unidad
        '' o por kg.
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

        Dim str_parte_entera_cantidad_pesables As String

        str_parte_entera_cantidad_pesables = codigo_escanner.Substring(7, 5)

        'Obtengo la parte entera (si es que la tiene)
        cantidad = Decimal.Parse(str_parte_entera_cantidad_pesables.Substring(0, 3) & str_parte_entera_cantidad_pesables.Substring(3, 2))


        ''''''''''''''''''''''''''''''''''''
        '' Obtengo los datos del código
        ''''''''''''''''''''''''''''''''''''

        codigo = renglon_item_ventas("CODIGO").ToString

        descripcion = renglon_item_ventas("DESCRIPCION").ToString

        ' The unit price comes from the ticket price list of the REGISTRO_CUIT record.
        ' porcentaje_iva and porcentaje_iva_pesable are read with the same IVA type.
        precio_unitario_bruto = oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO(codigo, oTABLA_CUITS.SELECT_CODIGO_LISTA_PRECIOS_TIQUES(REGISTRO_CUIT))
        porcentaje_iva = oTIPOS_PORCENTAJE_IVA.SELECT_PORCENTAJE(CType(CByte(renglon_item_ventas("TIPO_PORCENTAJE_IVA")), TiposPorcentajeIvaENUM))

        porcentaje_iva_pesable = oTIPOS_PORCENTAJE_IVA.SELECT_PORCENTAJE(CType(CByte(renglon_item_ventas("TIPO_PORCENTAJE_IVA")), TiposPorcentajeIvaENUM))
        porcentaje_impuesto_interno = CType(renglon_item_ventas("PORCENTAJE_IMPUESTO_INTERNO"), Decimal)
        impuesto_interno_fijo = CType(renglon_item_ventas("IMPUESTO_INTERNO_FIJO"), Decimal)
        impuesto_ICLyGN = CType(renglon_item_ventas("IMPUESTO_ICLYGN"), Decimal)
        impuesto_TH = CType(renglon_item_ventas("IMPUESTO_TH"), Decimal)

        TIPO_CODIGO_BARRA = CType(renglon_item_ventas("TIPO_CODIGO_BARRA"), TiposCodigoBarraENUM)


        '''''''''''''''''''''''''''''''''''''
        '' Obtengo el precio unitario final
        '''''''''''''''''''''''''''''''''''''

        precio_unitario_final = Redondeo(CALCULA_PRECIO_FINAL(precio_unitario_bruto, porcentaje_iva, porcentaje_impuesto_interno, impuesto_interno_fijo, impuesto_ICLyGN, impuesto_TH), DECIMALES_PRECIO)

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '' Obtengo el importe total incluido en el código de barras (el valor monetario que me
        '' llevo el cliente)
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

        If Decimal.TryParse(importe.Substring(0, LONGITUD_IMPORTE_BARRAS_PESABLES - 2) &
                            importe.Substring(LONGITUD_IMPORTE_BARRAS_PESABLES - 2, 2), importe_venta_total) = False Then

          oMessageBox.MostrarError("El código no tenía el formato correcto.", "PUNTO DE VENTA > MOVIMIENOTS > Parse datos del escaner", "", Nothing)

          Return False

        Else
          ' The amount field is read as money when the pesables setting of REGISTRO_CUIT is 1 or
          ' the item's barcode type is Unidades, and as weight otherwise. importe_venta_total
          ' holds the field's digits as a whole number, so "00134" gives 134.
          If oTABLA_CUITS.SELECT_TIPO_DATO_CODIGO_PESABLES(REGISTRO_CUIT) = 1 Or TIPO_CODIGO_BARRA = TiposCodigoBarraENUM.Unidades Then

            'Calculo las unidades por lo que me pide el cliente
            '(CORRECCION: 02/04/2019
            'Antes sólo se utilizaba el precio final sin IVA ni perc IVA. Ahora se denormalizan
            'los valores para el cálculo.
            cantidad = (importe_venta_total / 100) / (1 + (porcentaje_iva_pesable / 100)) * (1 + (porcentaje_iva / 100))

            ' Here cantidad holds the amount with two implied decimals, so 134 becomes 1.34. When
            ' both IVA percentages come back equal, the two factors cancel. A zero or negative
            ' amount stops here.
            If cantidad <= 0 Then
              MessageBox.Show("El importe total de venta del pesable arrojo cero o negativo.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
              Return False
            End If

            'Si el precio que de la tabla es 0 significa que está tomando el precio del código de barras.
            'En ese caso se calcula a la inversa.
            If precio_unitario_bruto <> 0 Then
              ' With a list price, the quantity is the amount divided by the final unit price.
              ' codigo_promocion_precio is zero, so the discount factor is 1. For example, 1.34 at
              ' 2.68 gives 0.5 units, rounded to DECIMALES_CANTIDAD.
              precio_unitario_final = Redondeo(CALCULA_PRECIO_FINAL(precio_unitario_bruto,
                                                                    porcentaje_iva,
                                                                    porcentaje_impuesto_interno,
                                                                    impuesto_interno_fijo,
                                                                    impuesto_ICLyGN,
                                                                    impuesto_TH), 2) * (1 - (codigo_promocion_precio / 100))
              cantidad = Redondeo(cantidad / precio_unitario_final, DECIMALES_CANTIDAD)
            Else
              ' With no list price, the barcode amount becomes the final price of a single unit,
              ' and the net price is derived backwards from it with CALCULA_PRECIO_NETO.
              precio_unitario_bruto = Redondeo(CALCULA_PRECIO_NETO(cantidad,
                                                                    porcentaje_iva,
                                                                    porcentaje_impuesto_interno,
                                                                    impuesto_interno_fijo,
                                                                    impuesto_ICLyGN,
                                                                    impuesto_TH), 2)
              precio_unitario_final = cantidad
              cantidad = 1
            End If

            If precio_unitario_final = 0 Then
              oMessageBox.MostrarError("No fue posible incluir el código debido a que el precio resultó cero.", "MOVIMIENTOS > PUNTO DE VENTA > Código de barras pesables.", "", Nothing)
              Return False
            End If

            ' Rounding can turn a very small amount into zero units, which is rejected.
            If cantidad = 0 Then
              MessageBox.Show("La cantidad no puede ser cero.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
              Return False
            End If

          Else
            '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            '' Calculo las unidades a través de la tabla sólo para recuperar
            '' el precio del item
            '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

            precio_unitario_final = Redondeo(CALCULA_PRECIO_FINAL(precio_unitario_bruto,
                                                                 porcentaje_iva,
                                                                 porcentaje_impuesto_interno, impuesto_interno_fijo, impuesto_ICLyGN, impuesto_TH), 2) * (1 - (codigo_promocion_precio / 100))

            ' Weight case: the price computed above only serves to reject an item priced at zero.
            If precio_unitario_final = 0 Then
              oMessageBox.MostrarError("No fue posible incluir el código debido a que el precio resultó cero.", "MOVIMIENTOS > PUNTO DE VENTA > Código de barras pesables.", "", Nothing)
              Return False
            End If

            '''''''''''''''''''''''
            '' Obtengo la cantidad
            '''''''''''''''''''''''

            If importe_venta_total = 0 Then
              MessageBox.Show("El peso arrojo cero.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
              Return False
            End If

            ' The weight field is read as thousandths, so "00750" gives 750 and a quantity of
            ' 0.750.
            cantidad = importe_venta_total / 1000 '* 5). Se cambió el * 5 por / 1000 para que sólo tomen los tres primeros dígitos como enteros del peso

          End If

        End If

      End If

      Dim tipo_item_stock As String

      ' Stock-type selection works as in ParseEscanerCodigoNormal; an empty choice returns False
      ' with no message.
      If oTABLA_ITEMS_VENTA_TIPOS_ITEM_STOCK.EXISTE(codigo) = True Then

        oBuscarTiposItemStock.Buscar(codigo)

        If oBuscarTiposItemStock.TIPO = String.Empty Then
          Return False
        End If

        tipo_item_stock = oBuscarTiposItemStock.TIPO
      Else
        tipo_item_stock = String.Empty
      End If


      '' Si el precio final del producto es cero
      If precio_unitario_final = 0 Then

        oMessageBox.MostrarError("No fue posible incluir el código debido a que el precio resultó cero.", "MOVIMIENTOS > REMITOS > Código de barras pesables.", "", Nothing)

        Return False

      Else

        ' The weighed quantity is not written to the status label. ParseEscanerCodigoNormal reads
        ' that label, so the next ordinary scan keeps the quantity chosen with "*".

        txtDescripcion.Text = descripcion

        ' RENGLON is advanced here and again inside ADD_ITEM, so a weighed item's row number ends
        ' up two above the previous counter value.
        RENGLON += 1

        ' Only the code, description, quantity and stock type reach the grid. The unit price
        ' computed above is used only to derive and check the quantity.
        ADD_ITEM(codigo, descripcion, cantidad, tipo_item_stock)

        Return True

      End If

    End If

  End Function

  ''' <summary>
  ''' Appends one row to dtITEMS, with its unit of measure read from oTABLA_ITEMS_VENTA, then
  ''' selects that row in the grid.
  ''' </summary>
  Private Sub ADD_ITEM(ByVal codigo As String,
                       ByVal descripcion As String,
                       ByVal cantidad As Decimal,
                       ByVal tipo_item_stock As String)

    ' RENGLON is the form-level counter shared with PROCESAR_REFERENCIA_FACTURA. It is the key
    ' searched by FindByRENGLON, so it must not repeat among the rows.
    RENGLON += 1

    Dim ITEMSrow As DataSetMovimientos_ventas_remitos_R_items.ITEMSRow
    ITEMSrow = dtITEMS.NewITEMSRow

    ITEMSrow.RENGLON = RENGLON
    ITEMSrow.CODIGO = codigo
    ITEMSrow.DESCRIPCION = descripcion
    ITEMSrow.TIPO_UNIDAD_MEDIDA = oTABLA_ITEMS_VENTA.SELECT_TIPO_UNIDAD_MEDIDA(codigo)
    ITEMSrow.UNIDAD_MEDIDA = oTABLA_ITEMS_VENTA.SELECT_UNIDAD_MEDIDA(codigo, Nothing)
    ITEMSrow.NUMERO_LOTE = ""
    ITEMSrow.CANTIDAD = cantidad
    ITEMSrow.TIPO_ITEM_STOCK = tipo_item_stock
    ITEMSrow.CANTIDAD_FACTURADOS = 0
    ITEMSrow.CANTIDAD_RECHAZADOS = 0

    dtITEMS.AddITEMSRow(ITEMSrow)

    ' Moving the binding source to the new RENGLON makes the grid select the row just added.
    bsITEMS.Position = bsITEMS.Find("RENGLON", RENGLON)

  End Sub

#End Region   ' Escaner

  Private Sub dg_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dg.GotFocus
    ' The grid shows a border only while it has focus.
    dg.BorderStyle = BorderStyle.FixedSingle
  End Sub

  Private Sub dg_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dg.LostFocus
    dg.BorderStyle = BorderStyle.None
  End Sub

  Private Sub dg_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dg.KeyDown

    ' Insert in the grid runs the same add action as F3 in the scanner box.
    If e.KeyCode = Keys.Insert Then
      AgregarToolStripButton_Click(sender, e)
    End If

  End Sub

End Class
