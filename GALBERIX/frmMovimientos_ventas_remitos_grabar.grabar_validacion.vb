' Validates and saves a sales remito from this form. ValidaDatos checks the fields for the chosen
' destination type, rebuilds dsVENTAS_REMITOS.VENTAS_REMITOS_ITEMS from dtITEMS, and may open
' transport, observation and cost-destination dialogs that fill the form's shared fields
' (NOMBRE_CONDUCTOR and the other transport values, OBSERVACIONES1-3, REGISTRO_CENTRO_COSTO).
' GRABAR_REMITO then reads those same fields and the dataset to insert or update the remito in one
' SQL transaction, so the save depends on values that ValidaDatos sets. Two event handlers switch
' which identity fields can be edited, based on the registered/occasional option and the document
' type.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mConstantes
Imports Fenix_Datos_GT.clsStoreProcedure
Imports Fenix_Mensajes_Pantalla
Imports System.Data.SqlClient

Partial Public Class frmMovimientos_ventas_remitos_grabar
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Resolves the customer number for the destination type, then inserts the remito (when
    ''' PARAMETRO_REGISTRO is 0) or updates it, optionally writes the cost-destination entry, and
    ''' commits. After the commit, for destination type 3 with cost registration enabled, it
    ''' re-reads the saved items to warn about rows left out of the cost entry. Last, it shows the
    ''' shared log if anything was written to it.
    ''' </summary>
    Private Sub GRABAR_REMITO()

        Dim TIPO_DESTINATARIO As Fenix_Datos_GT.mTiposGeneral.TiposDestinatarioRemitosVentaENUM = txtTipo_destinatario.SelectedValue

        ' Stays 0 when the destination type matches no Case, or when it is Cliente and neither
        ' customer option is checked.
        Dim NUMERO_CLIENTE As Integer

        Select Case TIPO_DESTINATARIO

            Case Fenix_Datos_GT.mTiposGeneral.TiposDestinatarioRemitosVentaENUM.Cliente

                If opCliente_registrado.Checked Then

                    ' Integer.Parse throws on text that is not numeric. ValidaDatos runs TryParse
                    ' on this box when destination type is 1 and the registered option is checked.
                    NUMERO_CLIENTE = Integer.Parse(txtNumero_cliente.Text)

                ElseIf opCliente_eventual.Checked Then

                    ' An occasional customer is looked up by document type and number. A result of
                    ' 0 is turned into Integer.MinValue, the same sentinel this file uses for
                    ' "none" in REGISTRO_CENTRO_COSTO.
                    NUMERO_CLIENTE = oTABLA_CLIENTES.SELECT_NUMERO(txtTipo_documento.SelectedValue, txtNumero_documento.Text)

                    If NUMERO_CLIENTE = 0 Then
                        NUMERO_CLIENTE = Integer.MinValue
                    End If

                End If

            Case Fenix_Datos_GT.mTiposGeneral.TiposDestinatarioRemitosVentaENUM.Almacen

                ' For a warehouse destination, the warehouse number typed in txtNumero_cliente
                ' goes into the customer-number slot. ValidaDatos checks it as a Short that exists
                ' when destination type is 2.
                NUMERO_CLIENTE = Integer.Parse(txtNumero_cliente.Text)

            Case Fenix_Datos_GT.mTiposGeneral.TiposDestinatarioRemitosVentaENUM.Particular
                NUMERO_CLIENTE = Integer.MinValue

        End Select

        ' For document type 99 the number text is cleared before it is saved, so stale text in the
        ' disabled box is not stored. The type-change handler also disables that box for 99.
        If CShort(txtTipo_documento.SelectedValue) = 99 Then
            txtNumero_documento.Text = ""
        End If

        Dim CODIGO_PROVINCIA As Short = txtCodigo_provincia.SelectedValue

        Dim CONDICION_VENTA As Fenix_Datos_GT.mTiposGeneral.TiposCondicionVentaENUM
        ' The condition of sale is kept only for the Cliente destination. Otherwise it is Nothing,
        ' which for an enum is its zero value. ValidaDatos rejects a non-empty condition for other
        ' destination types.
        If CByte(txtTipo_destinatario.SelectedValue) = Fenix_Datos_GT.mTiposGeneral.TiposDestinatarioRemitosVentaENUM.Cliente Then
            CONDICION_VENTA = txtCondicion_venta.SelectedValue
        Else
            CONDICION_VENTA = Nothing
        End If

        ' The shared log is emptied here so that the check after the save shows only text added
        ' during this save.
        Fenix_Datos_GT.mVariablesGlobales.LOG_STRING_BUILDER_GT.Clear()

        Dim SQLTransaction As SqlTransaction
        ' The Using block disposes the connection. If an exception escapes before Commit, closing
        ' the connection rolls back the open transaction, so no partial remito is kept.
        Using SQLConexion As New SqlConnection(CADENA_CONEXION_SQLSERVER)
            SQLConexion.Open()

            SQLTransaction = SQLConexion.BeginTransaction

            Dim REGISTRO_GRABADO As Integer = PARAMETRO_REGISTRO

            If PARAMETRO_REGISTRO = 0 Then

                ' The new registro is kept in REGISTRO_GRABADO for the cost-entry insert and is
                ' copied to PARAMETRO_REGISTRO after the commit. The item query after the commit
                ' needs it, and a later save of the same form then goes down the UPDATE branch.
                REGISTRO_GRABADO = oVENTAS_REMITOS.INSERT(SQLTransaction,
                                                            PARAMETRO_TIPO_REMITO_VENTA,
                                                            PARAMETRO_TIPO_FORMA_EMISION,
                                                            FECHA,
                                                            IIf(PARAMETRO_TIPO_REMITO_VENTA = Fenix_Datos_GT.mTiposGeneral.TiposRemitoVentaENUM.NoValorizado, "R", "X").ToString,
                                                            PARAMETRO_PUNTO_VENTA,
                                                            NUMERO2,
                                                            txtTipo_destinatario.SelectedValue,
                                                            NUMERO_CLIENTE,
                                                            txtTipo_condicion_iva.SelectedValue,
                                                            txtTipo_documento.SelectedValue,
                                                            txtNumero_documento.Text,
                                                            txtNombre.Text,
                                                            txtCalle.Text,
                                                            txtNumero_casa.Text,
                                                            txtPiso.Text,
                                                            txtDpto.Text,
                                                            txtLocalidad.Text,
                                                            txtCP.Text,
                                                            CODIGO_PROVINCIA,
                                                            txtNumero_Transportista.SelectedValue,
                                                            NOMBRE_CONDUCTOR,
                                                            TIPO_DOCUMENTO_CONDUCTOR,
                                                            NUMERO_DOCUMENTO_CONDUCTOR,
                                                            PATENTE_CAMION,
                                                            PATENTE_ACOPLADO,
                                                            PROVINCIA_CAMION,
                                                            PROVINCIA_ACOPLADO,
                                                            PESO_BRUTO,
                                                            PESO_TARA,
                                                            BULTOS,
                                                            TIPO_PRODUCTO_INYM,
                                                            CONDICION_VENTA,
                                                            txtDescripcion.Text,
                                                            OBSERVACIONES1,
                                                            OBSERVACIONES2,
                                                            OBSERVACIONES3,
                                                            PARAMETRO_NUMERO_VENDEDOR,
                                                            PARAMETRO_TIPO_CONTROL_FACTURACION,
                                                            PARAMETRO_NUMERO_ALMACEN,
                                                            1,
                                                            Integer.MinValue,
                                                            PARAMETRO_NUMERO_UNIDAD_NEGOCIO,
                                                            PARAMETRO_NUMERO_ESTABLECIMIENTO,
                                                            False,
                                                            oTABLA_CUITS.SELECT_HABILITAR_REGISTRO_COSTOS(Fenix_Datos_GT.mDB.REGISTRO_CUIT),
                                                            dsVENTAS_REMITOS)
            Else

                ' Apart from the leading local number and registro, the arguments match the INSERT
                ' call in the same order. The letter is "R" for a NoValorizado remito and "X" for
                ' any other type. REGISTRO_GRABADO keeps the value of PARAMETRO_REGISTRO on this
                ' path.
                oVENTAS_REMITOS.UPDATE(SQLTransaction,
                                       PARAMETRO_NUMERO_LOCAL,
                                       PARAMETRO_REGISTRO,
                                       PARAMETRO_TIPO_REMITO_VENTA,
                                       PARAMETRO_TIPO_FORMA_EMISION,
                                       FECHA,
                                       IIf(PARAMETRO_TIPO_REMITO_VENTA = Fenix_Datos_GT.mTiposGeneral.TiposRemitoVentaENUM.NoValorizado, "R", "X").ToString,
                                       PARAMETRO_PUNTO_VENTA,
                                       NUMERO2,
                                       txtTipo_destinatario.SelectedValue,
                                       NUMERO_CLIENTE,
                                       txtTipo_condicion_iva.SelectedValue,
                                       txtTipo_documento.SelectedValue,
                                       txtNumero_documento.Text,
                                       txtNombre.Text,
                                       txtCalle.Text,
                                       txtNumero_casa.Text,
                                       txtPiso.Text,
                                       txtDpto.Text,
                                       txtLocalidad.Text,
                                       txtCP.Text,
                                       CODIGO_PROVINCIA,
                                       txtNumero_Transportista.SelectedValue,
                                       NOMBRE_CONDUCTOR,
                                       TIPO_DOCUMENTO_CONDUCTOR,
                                       NUMERO_DOCUMENTO_CONDUCTOR,
                                       PATENTE_CAMION,
                                       PATENTE_ACOPLADO,
                                       PROVINCIA_CAMION,
                                       PROVINCIA_ACOPLADO,
                                       PESO_BRUTO,
                                       PESO_TARA,
                                       BULTOS,
                                       TIPO_PRODUCTO_INYM,
                                       CONDICION_VENTA,
                                       txtDescripcion.Text,
                                       OBSERVACIONES1,
                                       OBSERVACIONES2,
                                       OBSERVACIONES3,
                                       PARAMETRO_NUMERO_VENDEDOR,
                                       PARAMETRO_TIPO_CONTROL_FACTURACION,
                                       PARAMETRO_NUMERO_ALMACEN,
                                       1,
                                       Integer.MinValue,
                                       PARAMETRO_NUMERO_UNIDAD_NEGOCIO,
                                       PARAMETRO_NUMERO_ESTABLECIMIENTO,
                                       False,
                                       oTABLA_CUITS.SELECT_HABILITAR_REGISTRO_COSTOS(Fenix_Datos_GT.mDB.REGISTRO_CUIT),
                                       dsVENTAS_REMITOS)

            End If


            ' REGISTRO_CENTRO_COSTO comes from ValidaDatos. It is Integer.MinValue unless the
            ' destination is type 3, cost registration is enabled and a cost-center code was
            ' entered. The entry is written in the same transaction, so it commits or rolls back
            ' together with the remito.
            If REGISTRO_CENTRO_COSTO <> Integer.MinValue Then

                oVENTAS_REMITOS.INSERT_ASIENTOS_COSTOS_DESTINOS(SQLTransaction,
                                                            PARAMETRO_NUMERO_LOCAL,
                                                            REGISTRO_GRABADO,
                                                            REGISTRO_CENTRO_COSTO)

            End If

            SQLTransaction.Commit()

            ' This is reached only after a successful commit. A failed save therefore leaves
            ' PARAMETRO_REGISTRO at 0, and the next attempt inserts again.
            PARAMETRO_REGISTRO = REGISTRO_GRABADO

        End Using

        ' This runs after the commit on a separate connection. It reads back the items of the
        ' saved remito, using PARAMETRO_REGISTRO, which now holds the registro that was written.
        If CByte(txtTipo_destinatario.SelectedValue) = 3 And oTABLA_CUITS.SELECT_HABILITAR_REGISTRO_COSTOS(Fenix_Datos_GT.mDB.REGISTRO_CUIT) Then
            ' The query is parameterized, so the CUIT, local and registro values are passed as
            ' parameters and never concatenated into the SQL text.
            Dim CADENA As String = "SELECT * FROM VENTAS_REMITOS_ITEMS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO"
            Using DataAdapter As New SqlDataAdapter(CADENA, CADENA_CONEXION_SQLSERVER)
                DataAdapter.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
                DataAdapter.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", PARAMETRO_NUMERO_LOCAL)
                DataAdapter.SelectCommand.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO)
                Dim dt As New DataTable

                DataAdapter.Fill(dt)

                Dim CONTADOR As Integer = 0

                For Each dr As DataRow In dt.Rows

                    ' A row whose REGISTRO_ASIENTOS_COSTOS_CONCEPTOS is null is counted as omitted
                    ' from the cost entry, as the message says. For example, 5 saved items with 2
                    ' nulls produce "2 renglones fueron omitidos...".
                    If dr.Item("REGISTRO_ASIENTOS_COSTOS_CONCEPTOS") Is System.DBNull.Value Then
                        CONTADOR += 1
                    End If

                Next

                ' This is only a warning. The remito is already committed and nothing is undone.
                If CONTADOR > 0 Then
                    oMessageBox.MostrarError(CONTADOR & " renglones fueron omitidos en el asiento de costo.", "MOVIMIENTOS > VENTAS > REMITOS > Grabar", "A continuación luego de aceptar verifique los códigos omitidos.")
                End If

            End Using
        End If

        ' The dialog is shown modally and then disposed. Disposing the default form instance lets
        ' the next access create a fresh one. The same pattern is used for the dialogs in
        ' ValidaDatos.
        If LOG_STRING_BUILDER_GT.Length <> 0 Then
            frmMostrarLog.txtTitulo.Text = "Registro grabado"
            frmMostrarLog.txtLog.Text = LOG_STRING_BUILDER_GT.ToString
            frmMostrarLog.ShowDialog()
            frmMostrarLog.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' Returns False at the first failed check, after showing a message and usually focusing the
    ''' control at fault. The order is: destination-specific checks, common field checks, rebuilding
    ''' the item table, the transport and observation dialogs, the item-count check, and the
    ''' cost-destination dialog. It has side effects that GRABAR_REMITO depends on: the document
    ''' fields for registered customers, the item rows, the transport and observation fields, and
    ''' REGISTRO_CENTRO_COSTO.
    ''' </summary>
    Private Function ValidaDatos() As Boolean

        ' Destination types are compared here as raw numbers 1, 2 and 3, while GRABAR_REMITO uses
        ' the enum members.
        If CByte(txtTipo_destinatario.SelectedValue) = 1 Then

            If txtCondicion_venta.SelectedValue Is DBNull.Value Then
                oMessageBox.MostrarError("Condición de venta inválido.", "MOVIMIENTOS > REMITOS > Grabar", "")
                txtCondicion_venta.Focus()
                Return False
            End If

            ' For occasional customers, condition-of-sale value 2 is rejected. The DBNull check
            ' above has already returned when nothing was selected.
            If opCliente_eventual.Checked And CByte(txtCondicion_venta.SelectedValue) = 2 Then
                MessageBox.Show("Condición de venta corriente no válido para clientes eventuales.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtCondicion_venta.Focus()
                Return False
            End If

            If opCliente_registrado.Checked Then

                Dim NUMERO_CLIENTE As Integer

                ' TryParse rejects empty, non-numeric and out-of-range text, so the Integer.Parse
                ' in GRABAR_REMITO gets valid text in this case.
                If Not Integer.TryParse(txtNumero_cliente.Text, NUMERO_CLIENTE) Then
                    MessageBox.Show("Número de cliente incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtNumero_cliente.Focus()
                    Return False
                End If

                If Not oTABLA_CLIENTES.EXISTE(NUMERO_CLIENTE) Then
                    MessageBox.Show("Número de cliente inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtNumero_cliente.Focus()
                    Return False
                End If

                ' The document type and number are overwritten from the customer record. On this
                ' path the saved document therefore matches the registered customer, whatever was
                ' typed.
                txtTipo_documento.SelectedValue = oTABLA_CLIENTES.SELECT_TIPO_DOCUMENTO(NUMERO_CLIENTE)
                txtNumero_documento.Text = oTABLA_CLIENTES.SELECT_NUMERO_DOCUMENTO(NUMERO_CLIENTE)

            Else

                ' A non-99 document that already belongs to a registered customer is refused, and
                ' the message gives that customer's number. AndAlso skips the lookup for type 99.
                If CShort(txtTipo_documento.SelectedValue) <> 99 AndAlso oTABLA_CLIENTES.EXISTE_DOCUMENTO(txtTipo_documento.SelectedValue, txtNumero_documento.Text) Then
                    MessageBox.Show("El número de documento indicado corresponde al cliente registrado Número " & oTABLA_CLIENTES.SELECT_NUMERO(txtTipo_documento.SelectedValue, txtNumero_documento.Text) & ". Cambie el tipo de cliente a Registrado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False
                End If

            End If

        End If

        ' The warehouse number must be present, must parse as a Short (so "40000" fails, since
        ' Short tops out at 32767), and must exist in the warehouse table.
        If CByte(txtTipo_destinatario.SelectedValue) = 2 Then

            If txtNumero_cliente.Text = "" Then
                oMessageBox.MostrarError("Falta el número de almacén.", "MOVIMIENTOS > REMITOS > Grabar.")
                txtNumero_cliente.Focus()
                Return False
            Else

                Dim NUMERO_ALMACEN As Short

                If Not Short.TryParse(txtNumero_cliente.Text, NUMERO_ALMACEN) Then
                    oMessageBox.MostrarError("Número de almacén no válido.", "MOVIMIENTOS > REMITOS > Grabar.")
                    txtNumero_cliente.Focus()
                    Return False
                Else

                    If Not oTABLA_ALMACENES.EXISTE(NUMERO_ALMACEN) Then
                        oMessageBox.MostrarError("Número de almacén inexistente.", "MOVIMIENTOS > REMITOS > Grabar.")
                        txtNumero_cliente.Focus()
                        Return False
                    End If

                End If

            End If

        End If

        ' In this ElseIf chain only the first failing condition is reported.
        If IsNothing(txtTipo_condicion_iva.SelectedValue) Then
            MessageBox.Show("Seleccione la condición frente al IVA.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtTipo_condicion_iva.Focus()
            Return False

        ElseIf txtNombre.Text = "" Then
            MessageBox.Show("Indique el nombre.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNombre.Focus()
            Return False

        ElseIf IsNothing(txtTipo_documento.SelectedValue) Then
            MessageBox.Show("Seleccione el tipo de documento.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtTipo_documento.Focus()
            Return False

        ElseIf (CShort(txtTipo_documento.SelectedValue) = 1 Or CShort(txtTipo_documento.SelectedValue) = 2) AndAlso Not CuitValido(txtNumero_documento.Text) Then
            MessageBox.Show("CUIT/CUIL inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero_documento.Focus()
            Return False

        ElseIf txtCodigo_provincia.SelectedValue Is DBNull.Value Then
            MessageBox.Show("Seleccione la provincia del domicilio del cliente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCodigo_provincia.Focus()
            Return False

        ElseIf CByte(txtTipo_destinatario.SelectedValue) = 1 And txtCondicion_venta.SelectedValue Is Nothing Then
            MessageBox.Show("Seleccione la condición de venta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCondicion_venta.Focus()
            Return False

        ElseIf CByte(txtTipo_destinatario.SelectedValue) <> 1 And Not (txtCondicion_venta.SelectedValue Is DBNull.Value) Then
            MessageBox.Show("Condición de venta inválido para remitos de consumo.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCondicion_venta.Focus()
            Return False

        ElseIf txtNumero_Transportista.SelectedValue Is Nothing Then
            MessageBox.Show("Seleccione un transportista.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero_Transportista.Focus()
            Return False
        End If

        ' The item table is cleared and rebuilt on each validation, so repeated save attempts do
        ' not duplicate rows in the dataset passed to INSERT/UPDATE.
        dsVENTAS_REMITOS.VENTAS_REMITOS_ITEMS.Clear()

        For Each RowItems In dtITEMS

            Dim Row As DataSetVENTAS_REMITOS.VENTAS_REMITOS_ITEMSRow = dsVENTAS_REMITOS.VENTAS_REMITOS_ITEMS.NewRow

            Row.RENGLON = RowItems.RENGLON

            Row.CODIGO = RowItems.CODIGO
            Row.DESCRIPCION = RowItems.DESCRIPCION
            Row.TIPO_UNIDAD_MEDIDA = RowItems.TIPO_UNIDAD_MEDIDA
            Row.UNIDAD_MEDIDA = RowItems.UNIDAD_MEDIDA
            Row.NUMERO_LOTE = RowItems.NUMERO_LOTE

            Row.CANTIDAD = RowItems.CANTIDAD
            ' The source columns are CANTIDAD_FACTURADOS and CANTIDAD_RECHAZADOS, in plural, while
            ' the target columns are singular. This mapping has to be kept when either table
            ' changes.
            Row.CANTIDAD_FACTURADO = RowItems.CANTIDAD_FACTURADOS
            Row.CANTIDAD_RECHAZADO = RowItems.CANTIDAD_RECHAZADOS

            ' Bulto, purchase price and cost date are read from the item master for each code at
            ' validation time. The remito therefore stores the values current at the time of
            ' saving.
            Row.BULTO = oTABLA_ITEMS_VENTA.SELECT_BULTO(RowItems.CODIGO)

            Row.PRECIO_NETO_COMPRA = oTABLA_ITEMS_VENTA.SELECT_PRECIO_COMPRA(RowItems.CODIGO)

            ' A cost date equal to Nothing (the default of its type) is stored as DBNull instead.
            If oTABLA_ITEMS_VENTA.SELECT_FECHA_COSTO(RowItems.CODIGO) <> Nothing Then
                Row.FECHA_PRECIO_COMPRA = oTABLA_ITEMS_VENTA.SELECT_FECHA_COSTO(RowItems.CODIGO)
            Else
                Row.FECHA_PRECIO_COMPRA = DBNull.Value
            End If

            Row.TIPO_ITEM_STOCK = RowItems.TIPO_ITEM_STOCK

            dsVENTAS_REMITOS.VENTAS_REMITOS_ITEMS.Rows.Add(Row)

        Next

        ' Only NoValorizado remitos can prompt for transport data and observations.
        If PARAMETRO_TIPO_REMITO_VENTA = Fenix_Datos_GT.mTiposGeneral.TiposRemitoVentaENUM.NoValorizado Then

            If oTABLA_CUITS.PEDIR_DATOS_TRANSPORTE_REMITOS_VENTA(Fenix_Datos_GT.mDB.REGISTRO_CUIT) Then

                Dim RE_CARGAR_DATOS_TRANSPORTE As Boolean

                With frmMovimientos_ventas_remitos_grabar_transporte
                    ' The dialog is prefilled only when a conductor name is already held. Values
                    ' from an earlier attempt therefore reappear when validation is run again.
                    If NOMBRE_CONDUCTOR <> "" Then
                        .txtNombre_conductor.Text = NOMBRE_CONDUCTOR
                        .txtTipo_documento_conductor.SelectedValue = TIPO_DOCUMENTO_CONDUCTOR
                        .txtNumero_documento_conductor.Text = NUMERO_DOCUMENTO_CONDUCTOR
                        .txtPatente_camion.Text = PATENTE_CAMION
                        .txtPatente_acoplado.Text = PATENTE_ACOPLADO

                        .txtProvincia_dominio_camion.SelectedValue = PROVINCIA_CAMION
                        .txtProvincia_dominio_acoplado.SelectedValue = PROVINCIA_ACOPLADO

                        ' The weights are shown with group separators, for example 12345.5 becomes
                        ' "12,345.50" in an en-US culture. The Decimal.Parse calls below accept
                        ' group separators and read it back as 12345.5.
                        .txtPeso_bruto.Text = Format(PESO_BRUTO, "###,###,##0.00")
                        .txtPeso_tara.Text = Format(PESO_TARA, "###,###,##0.00")

                        .txtBultos.Text = BULTOS.ToString
                        .txtTipo_producto_inym.Text = TIPO_PRODUCTO_INYM
                    End If

                    .ShowDialog()
                    ' Only an accepted dialog copies its values back into the form fields that
                    ' GRABAR_REMITO saves.
                    If Not .CANCELADO Then
                        NOMBRE_CONDUCTOR = .txtNombre_conductor.Text
                        TIPO_DOCUMENTO_CONDUCTOR = .txtTipo_documento_conductor.SelectedValue
                        NUMERO_DOCUMENTO_CONDUCTOR = .txtNumero_documento_conductor.Text
                        PATENTE_CAMION = .txtPatente_camion.Text
                        PATENTE_ACOPLADO = .txtPatente_acoplado.Text

                        PROVINCIA_CAMION = .txtProvincia_dominio_camion.SelectedValue
                        PROVINCIA_ACOPLADO = .txtProvincia_dominio_acoplado.SelectedValue

                        PESO_BRUTO = Decimal.Parse(.txtPeso_bruto.Text)
                        PESO_TARA = Decimal.Parse(.txtPeso_tara.Text)

                        TIPO_PRODUCTO_INYM = .txtTipo_producto_inym.Text
                        BULTOS = Decimal.Parse(.txtBultos.Text)

                        RE_CARGAR_DATOS_TRANSPORTE = False
                    Else
                        ' On cancel the user chooses, with No as the default. No disposes the
                        ' dialog and fails validation. Yes keeps the previous transport values and
                        ' continues.
                        If MessageBox.Show("Desea omitir los datos del transporte?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
                            .Dispose()
                            Return False
                        End If
                    End If
                    .Dispose()
                End With

                If RE_CARGAR_DATOS_TRANSPORTE Then
                    Return False
                End If

            End If

            ' Observations depend on a local company setting. Unlike transport, cancelling here
            ' always fails validation.
            If ZenlaNix.oConfiguracionLocalEmpresa.PEDIR_OBSERVACIONES_REMITOS_R Then

                Dim RE_CARGAR_DATOS_OBSERVACION As Boolean
                With frmMovimientos_ventas_remitos_grabar_observaciones
                    .txtObservaciones1.Text = OBSERVACIONES1
                    .txtObservaciones2.Text = OBSERVACIONES2
                    .txtObservaciones3.Text = OBSERVACIONES3
                    .ShowDialog()
                    If Not (.CANCELADO) Then
                        RE_CARGAR_DATOS_OBSERVACION = False

                        OBSERVACIONES1 = .txtObservaciones1.Text
                        OBSERVACIONES2 = .txtObservaciones2.Text
                        OBSERVACIONES3 = .txtObservaciones3.Text
                    Else
                        RE_CARGAR_DATOS_OBSERVACION = True
                    End If
                    .Dispose()
                End With

                If RE_CARGAR_DATOS_OBSERVACION Then
                    Return False
                End If

            End If

        End If

        ' An empty item list is rejected only after the dialogs above have been shown.
        If dtITEMS.Count = 0 Then
            oMessageBox.MostrarError("No incluyo los Items a remitir.", "MOVIMIENTOS > REMITOS > Grabar")
            Return False
        End If

        ' Every path through this block sets REGISTRO_CENTRO_COSTO, so a value from an earlier
        ' save cannot carry over. Only destination type 3 with cost registration enabled and a
        ' non-blank code gets a registro; every other case gets Integer.MinValue, and
        ' GRABAR_REMITO then skips the cost-destination entry.
        If CByte(txtTipo_destinatario.SelectedValue) = 3 Then

            If oTABLA_CUITS.SELECT_HABILITAR_REGISTRO_COSTOS(Fenix_Datos_GT.mDB.REGISTRO_CUIT) Then

                Dim RE_CARGAR_DATOS_DESTINO As Boolean

                With frmMovimientos_remitos_destino_grabar
                    .ShowDialog()
                    If Not (.CANCELADO) Then

                        RE_CARGAR_DATOS_DESTINO = False

                        If .txtCodigo_centro_costos.Text <> "" Then
                            REGISTRO_CENTRO_COSTO = oTABLA_CENTROS_COSTO.SELECT_REGISTRO(.txtCodigo_centro_costos.Text)
                        Else
                            REGISTRO_CENTRO_COSTO = Integer.MinValue
                        End If

                    Else
                        RE_CARGAR_DATOS_DESTINO = True
                    End If
                    .Dispose()
                End With
                ' Cancelling the destination dialog fails validation, so nothing is saved.
                If RE_CARGAR_DATOS_DESTINO Then
                    Return False
                End If

            Else
                REGISTRO_CENTRO_COSTO = Integer.MinValue
            End If
        Else
            REGISTRO_CENTRO_COSTO = Integer.MinValue
        End If

        Return True

    End Function

    ''' <summary>
    ''' Registered customers take their identity fields from the customer record, so those boxes are
    ''' locked and the number box and search button are enabled. The LostFocus handler of the number
    ''' box is then called directly. Switching to occasional reopens the identity fields, clears the
    ''' number and resets the condition of sale to Contado.
    ''' </summary>
    Private Sub opClienteRegistrado_CheckedChanged(sender As Object, e As EventArgs) Handles opCliente_registrado.CheckedChanged

        If opCliente_registrado.Checked Then
            txtTipo_documento.Enabled = False
            txtNumero_documento.Enabled = False
            txtNombre.Enabled = False
            txtTipo_condicion_iva.Enabled = False
            txtNumero_cliente.Enabled = True
            cmdBuscarCliente.Enabled = True
            txtNumero_cliente_LostFocus(sender, e)
            txtNumero_cliente.Focus()

        Else
            txtTipo_documento.Enabled = True
            txtNumero_documento.Enabled = True
            txtNombre.Enabled = True
            txtTipo_condicion_iva.Enabled = True
            txtNumero_cliente.Enabled = False
            cmdBuscarCliente.Enabled = False
            txtNumero_cliente.Text = ""
            txtCondicion_venta.SelectedValue = CInt(mTiposGeneral.TiposCondicionVentaENUM.Contado)
            txtNombre.Focus()

        End If

    End Sub

    Private Sub txtTipo_documento_SelectedIndexChanged(sender As Object, e As EventArgs) Handles txtTipo_documento.SelectedIndexChanged

        ' The TypeOf check makes sure CShort only runs on a Short value. For registered customers
        ' the number box stays as the option handler left it.
        If Not opCliente_registrado.Checked AndAlso TypeOf txtTipo_documento.SelectedValue Is Short Then

            If (CShort(txtTipo_documento.SelectedValue) <> 99) Then
                txtNumero_documento.Enabled = True
            Else
                txtNumero_documento.Enabled = False
            End If
        End If

    End Sub

End Class
