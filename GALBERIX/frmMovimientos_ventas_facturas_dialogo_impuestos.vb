''' <summary>
''' Lets the user review and edit the tax lines of a sales invoice, working on a private copy of the
''' dataset the caller passes in. Load copies that dataset, records the highest RENGLON, binds the
''' grid to the rows not marked BORRADO sorted by CODIGO, and shows the total. The toolbar buttons
''' add, modify or mark rows as deleted in the copy, and each change calls TOTALIZA to refresh the
''' total. Accept replaces the caller's table with the rows of the copy, while cancel leaves the
''' caller's dataset untouched. The caller must set PARAMETRO_DATASET_VENTAS_FACTURAS_IMPUESTOS
''' before showing the form and read CANCELADO once the form hides.
''' </summary>
Public Class frmMovimientos_ventas_facturas_dialogo_impuestos
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Starts True, so the caller sees a cancellation unless the accept path sets it to False.
    ''' </summary>
    Public CANCELADO As Boolean = True

    Public PARAMETRO_TOOLSTRIP_VISIBLE As Boolean
    Public PARAMETRO_DATASET_VENTAS_FACTURAS_IMPUESTOS As DataSetMovimientos_ventas_facturas_impuestos
    ''' <summary>
    ''' All edits go to this copy, so the caller's dataset only changes when accept runs.
    ''' </summary>
    Private dsCopia_Movimientos_ventas_facturas_impuestos As DataSetMovimientos_ventas_facturas_impuestos
    Private bsIMPUESTOS As BindingSource
    ''' <summary>
    ''' Highest RENGLON in the copy, so that new rows get the next number.
    ''' </summary>
    Private renglon As Int16 = 0

    Private Sub frmMovimientos_ventas_facturas_dialogo_impuestos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Both branches enable accept and differ only in toolbar visibility, so a hidden toolbar
        ' leaves the user no way to add, modify or delete rows.
        If PARAMETRO_TOOLSTRIP_VISIBLE = True Then
            Me.cmdAceptar.Enabled = True
            Me.ToolStrip1.Visible = True
        Else
            Me.cmdAceptar.Enabled = True
            Me.ToolStrip1.Visible = False
        End If

        Me.dsCopia_Movimientos_ventas_facturas_impuestos = CType(Me.PARAMETRO_DATASET_VENTAS_FACTURAS_IMPUESTOS.Copy(), DataSetMovimientos_ventas_facturas_impuestos)

        ' Finds the maximum line number. For rows numbered 1, 3 and 2, renglon ends at 3 and the
        ' next new row gets 4. An empty table leaves 0, so the first new row gets 1.
        For c1 As Int32 = 0 To Me.dsCopia_Movimientos_ventas_facturas_impuestos.VENTAS_FACTURAS_IMPUESTOS.Count - 1
            Dim row As DataSetMovimientos_ventas_facturas_impuestos.VENTAS_FACTURAS_IMPUESTOSRow
            row = Me.dsCopia_Movimientos_ventas_facturas_impuestos.VENTAS_FACTURAS_IMPUESTOS.Item(c1)
            If Me.renglon < row.RENGLON Then
                Me.renglon = row.RENGLON
            End If
        Next c1

        Me.bsIMPUESTOS = New BindingSource
        Me.bsIMPUESTOS.DataSource = Me.dsCopia_Movimientos_ventas_facturas_impuestos.VENTAS_FACTURAS_IMPUESTOS
        Me.bsIMPUESTOS.Sort = "CODIGO"
        ' Rows marked as deleted only disappear from the grid. They stay in the table, where
        ' TOTALIZA and accept still see them.
        Me.bsIMPUESTOS.Filter = "BORRADO = False"

        ' The grid uses only its designer columns, which include dgcRenglon, the column the modify
        ' and delete handlers read.
        Me.dg.AutoGenerateColumns = False
        Me.dg.DataSource = Me.bsIMPUESTOS

        Me.TOTALIZA()

    End Sub

    Private Sub frmMovimientos_ventas_facturas_dialogo_impuestos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.F12 Then
            cmdAceptar_Click(sender:=sender, e:=e)
        ElseIf e.KeyCode = Keys.Escape Then
            cmdCancelar_Click(sender:=sender, e:=e)
        End If
    End Sub

    ''' <summary>
    ''' Adds up IMPORTE over the rows of the copy that are not marked BORRADO, counting a null
    ''' BORRADO as active. For 100.00, 21.50 and a deleted 5.00 the result is 121.50. The format
    ''' adds group separators and two decimals, so 1234.5 displays as 1,234.50.
    ''' </summary>
    Private Sub TOTALIZA()
        Dim importe_total As Decimal = 0D

        For Each row As DataSetMovimientos_ventas_facturas_impuestos.VENTAS_FACTURAS_IMPUESTOSRow In Me.dsCopia_Movimientos_ventas_facturas_impuestos.VENTAS_FACTURAS_IMPUESTOS
            If row.IsNull("BORRADO") OrElse Not row.BORRADO Then
                importe_total += row.IMPORTE
            End If
        Next

        Me.txtImporte_total.Text = Format(importe_total, "###,###,##0.00")
    End Sub

    Private Sub ModificarToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ModificarToolStripButton.Click
        If Not Me.dg.CurrentRow Is Nothing Then
            ' The edit goes ahead on any answer other than No. The default button is the second
            ' one.
            If Fenix_Mensajes_Pantalla.oMessageBox.MostrarPregunta("Una vez que un impuesto ingresado automáticamente es modificado por el usuario, este no es vuelto a calcular." + ControlChars.NewLine + ControlChars.NewLine + "Desea continuar?", "MOVIMIENTOS > VENTAS > FACTURACION > IMPUESTOS", MessageBoxDefaultButton.Button2, MessageBoxIcon.Question) <> DialogResult.No Then
                Dim row As DataSetMovimientos_ventas_facturas_impuestos.VENTAS_FACTURAS_IMPUESTOSRow
                ' The row is found by its RENGLON value, not by its grid position, because the
                ' grid is sorted and filtered.
                row = Me.dsCopia_Movimientos_ventas_facturas_impuestos.VENTAS_FACTURAS_IMPUESTOS.FindByRENGLON(CShort(Me.dg.CurrentRow.Cells(Me.dgcRenglon.Name).Value))

                With My.Forms.frmMovimientos_ventas_facturas_impuestos_modificar
                    .txtDescripcion.Text = row.DESCRIPCION
                    .txtTipo_impuesto.SelectedValue = row.TIPO_IMPUESTO
                    .txtCodigo_jurisdiccion_iibb.SelectedValue = row.TIPO_JURISDICCION_IIBB
                    .txtJurisdiccion_municipal.Text = row.JURISDICCION_MUNICIPAL
                    .txtBase_imponible.Text = Format(row.BASE_IMPONIBLE, "###,###,##0.00")
                    .txtAlicuota.Text = Format(row.ALICUOTA, "###,###,##0.00")
                    .txtImporte.Text = Format(row.IMPORTE, "###,###,##0.00")
                    .ShowDialog()

                    ' Description, base, rate and amount come from the dialog. Tax type,
                    ' jurisdictions and regime are read again from the tax table by the row's
                    ' CODIGO, so changes the user makes to those combos are not stored. The Parse
                    ' calls use the current culture and throw on text they cannot read.
                    If .CANCELADO = False Then
                        row.DESCRIPCION = .txtDescripcion.Text
                        row.TIPO_IMPUESTO = CByte(Fenix_Datos_GT.oTABLA_IMPUESTOS_VENTAS.SELECT_TIPO_IMPUESTO(CShort(row.CODIGO)))
                        row.TIPO_JURISDICCION_IIBB = Fenix_Datos_GT.oTABLA_IMPUESTOS_VENTAS.SELECT_TIPO_JURISDICCION_IIBB(CShort(row.CODIGO))
                        row.JURISDICCION_MUNICIPAL = Fenix_Datos_GT.oTABLA_IMPUESTOS_VENTAS.SELECT_JURISDICCION_MUNICIPAL(CShort(row.CODIGO))
                        row.BASE_IMPONIBLE = Decimal.Parse(.txtBase_imponible.Text)
                        row.ALICUOTA = Single.Parse(.txtAlicuota.Text)
                        row.IMPORTE = Decimal.Parse(.txtImporte.Text)
                        row.CODIGO_REGIMEN = Fenix_Datos_GT.oTABLA_IMPUESTOS_VENTAS.SELECT_CODIGO_REGIMEN(CShort(row.CODIGO))

                        ' Marks the tax as changed by the user, which the confirmation message
                        ' says stops it from being recalculated automatically.
                        row.MODIFICADO = True

                        Me.TOTALIZA()
                    End If

                    ' Disposes the default My.Forms instance, so the next access builds a fresh
                    ' dialog.
                    .Dispose()
                End With
            End If
        End If

    End Sub

    Private Sub BorrarToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BorrarToolStripButton.Click
        If Not Me.dg.CurrentRow Is Nothing Then
            Dim row As DataSetMovimientos_ventas_facturas_impuestos.VENTAS_FACTURAS_IMPUESTOSRow
            row = Me.dsCopia_Movimientos_ventas_facturas_impuestos.VENTAS_FACTURAS_IMPUESTOS.FindByRENGLON(CShort(Me.dg.CurrentRow.Cells(Me.dgcRenglon.Name).Value))
            ' Soft delete: the row stays in the copy and is carried back to the caller on accept
            ' with BORRADO set to True.
            row.BORRADO = True
            Me.TOTALIZA()
        End If
    End Sub

    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.CANCELADO = False
        Me.Hide()
    End Sub

    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        ' Clears the caller's table, then imports every row of the copy, deleted ones included.
        ' ImportRow keeps each row's values and RowState.
        Me.PARAMETRO_DATASET_VENTAS_FACTURAS_IMPUESTOS.VENTAS_FACTURAS_IMPUESTOS.Clear()

        For Each row As DataSetMovimientos_ventas_facturas_impuestos.VENTAS_FACTURAS_IMPUESTOSRow In Me.dsCopia_Movimientos_ventas_facturas_impuestos.VENTAS_FACTURAS_IMPUESTOS
            Me.PARAMETRO_DATASET_VENTAS_FACTURAS_IMPUESTOS.VENTAS_FACTURAS_IMPUESTOS.ImportRow(row)
        Next

        Me.CANCELADO = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        ' Set explicitly because Hide keeps the instance alive, so a CANCELADO of False left by an
        ' earlier accept would otherwise remain.
        Me.CANCELADO = True
        Me.Hide()
    End Sub

    Private Sub NuevoToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NuevoToolStripButton.Click
        With My.Forms.frmMovimientos_ventas_facturas_impuestos_nuevo
            .ShowDialog()
            Dim rowCanceladas() As DataRow
            If Not .cancelado Then
                ' Looks for an existing row with the same code among all rows, including those
                ' marked as deleted. A code that was deleted in this dialog therefore cannot be
                ' added again.
                rowCanceladas = Me.dsCopia_Movimientos_ventas_facturas_impuestos.VENTAS_FACTURAS_IMPUESTOS.Select("CODIGO = " + .txtCodigo.Text)
                If rowCanceladas.Count = 0 Then
                    Dim row As DataSetMovimientos_ventas_facturas_impuestos.VENTAS_FACTURAS_IMPUESTOSRow

                    ' The counter is incremented before use, so RENGLON stays unique above every
                    ' existing line.
                    Me.renglon += CShort(1)

                    row = Me.dsCopia_Movimientos_ventas_facturas_impuestos.VENTAS_FACTURAS_IMPUESTOS.NewVENTAS_FACTURAS_IMPUESTOSRow
                    row.RENGLON = Me.renglon
                    row.TIPO_DETERMINACION = 4
                    ' Int16.Parse throws if the code text is not numeric or is outside the Int16
                    ' range.
                    row.CODIGO = Int16.Parse(.txtCodigo.Text)
                    row.DESCRIPCION = .txtDescripcion.Text
                    row.TIPO_IMPUESTO = CByte(Fenix_Datos_GT.oTABLA_IMPUESTOS_VENTAS.SELECT_TIPO_IMPUESTO(CShort(row.CODIGO)))
                    row.TIPO_JURISDICCION_IIBB = Fenix_Datos_GT.oTABLA_IMPUESTOS_VENTAS.SELECT_TIPO_JURISDICCION_IIBB(CShort(row.CODIGO))
                    row.JURISDICCION_MUNICIPAL = Fenix_Datos_GT.oTABLA_IMPUESTOS_VENTAS.SELECT_JURISDICCION_MUNICIPAL(CShort(row.CODIGO))

                    row.PORCENTAJE_IVA = 0
                    row.BASE_IMPONIBLE = Decimal.Parse(.txtBase_imponible.Text)
                    row.ALICUOTA = Single.Parse(.txtAlicuota.Text)
                    row.IMPORTE = Decimal.Parse(.txtImporte.Text)
                    row.CODIGO_REGIMEN = Fenix_Datos_GT.oTABLA_IMPUESTOS_VENTAS.SELECT_CODIGO_REGIMEN(CShort(row.CODIGO))

                    row.MODIFICADO = True
                    row.BORRADO = False

                    ' The new row has BORRADO set to False, so it passes the binding filter and
                    ' appears in the grid before the total is refreshed.
                    Me.dsCopia_Movimientos_ventas_facturas_impuestos.VENTAS_FACTURAS_IMPUESTOS.AddVENTAS_FACTURAS_IMPUESTOSRow(row)
                    Me.TOTALIZA()

                Else
                    ' Duplicate codes are rejected without changing the copy.
                    Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("Código de impuesto existente.", "MOVIMIENTOS > FACTURACION DE VENTAS > Impuestos", "", Nothing)
                End If

            End If

            .Dispose()
        End With

    End Sub
End Class
