' Lets the user design where each field of a preprinted voucher is printed, for the invoice and
' delivery-note kinds named by PARAMETRO_TIPO. On load, the XML layout stored for
' mDB.REGISTRO_CUIT, or a built-in template when none is stored, is parsed by InicializaDataGrid.
' It fills private fields with page and font settings and fills four typed tables (header, detail,
' totals 1 and totals 2), each shown in its own grid. Toolbar handlers add, edit and delete rows
' through modal editor dialogs, which can be seeded from fixed field catalogs. CodificarXML
' rebuilds the XML from those fields and tables for saving or exporting, while flag_modificado
' tracks unsaved changes.
Imports Fenix_Datos_GT, Fenix_Datos_GT.mTiposGeneral, Fenix_Mensajes_Pantalla

Public Class frmArchivos_formato_preimpreso

    ''' <summary>
    ''' Must be assigned before the form is shown, because Load reads it for the caption and to pick
    ''' the stored layout. Only FACTURA_A, FACTURA_B, FACTURA_C, REMITO_R and REMITO_X are handled.
    ''' Any other value loads no layout, gives no catalog list and makes saving write nothing.
    ''' </summary>
    Public PARAMETRO_TIPO As String 'FACTURA_A, REMITO_R, RECIBO_P, ETC
    ''' <summary>
    ''' Working copies of the design, one typed table per printed band. Both totals tables use the
    ''' CAMPOS_TOTAL schema, which adds LUGAR_TITULO to what header rows hold. Detail rows are never
    ''' given a TIPO or a POSICION_Y here, and CodificarXML writes every one of them as a formula
    ''' column placed by X alone.
    ''' </summary>
    Private dtCampos_encabezado As New DataSetArchivos_parametros_disenio_factura.CAMPOS_ENCABEZADODataTable
    Private dtCampos_detalle As New DataSetArchivos_parametros_disenio_factura.CAMPOS_DETALLEDataTable
    Private dtCampos_totales2 As New DataSetArchivos_parametros_disenio_factura.CAMPOS_TOTALDataTable
    Private dtCampos_totales1 As New DataSetArchivos_parametros_disenio_factura.CAMPOS_TOTALDataTable
    ''' <summary>
    ''' Created with the form and tied to the four tables in New. The add and edit handlers move
    ''' their Position to the row they just touched, looking it up by ID with Find.
    ''' </summary>
    Private bsCampos_encabezado As New BindingSource
    Private bsCampos_detalle As New BindingSource
    Private bsCampos_total2 As New BindingSource
    Private bsCampos_total1 As New BindingSource

    ''' <summary>
    ''' A single counter shared by all four tables. Every new row takes the next value, whether it
    ''' is typed in, picked from a catalog or loaded from XML, so IDs stay distinct across tables
    ''' while the form is open. It is never reset, and FindByID relies on that uniqueness within
    ''' each table.
    ''' </summary>
    Public id_campo As Integer = 0

    'Propiedades
    Private altura_pagina As Single = 27.7
    ''' <summary>
    ''' Layout settings mirrored from the XML. The literals only hold until InicializaDataGrid
    ''' overwrites them from a stored layout or template. PropiedadesToolStripButton_Click edits
    ''' them and CodificarXML writes them back.
    ''' </summary>
    Private nombre_fuente_encabezado As String = "Arial Narrow"
    Private tamano_fuente_encabezado As Single = 7
    Private encabezado_imprimir_negrita As Boolean = False

    ''' <summary>
    ''' Detail band settings. interlineado_detalle and imprimir_titulos_campo are written to the XML
    ''' as interlineado_detalle and imprimir_titulos_campo_detalle.
    ''' </summary>
    Private nombre_fuente_detalle As String = "Arial Narrow"
    Private tamano_fuente_detalle As Single = 7
    Private altura_encabezado As Single = 10
    Private interlineado_detalle As Single = 0.5
    Private detalle_imprimir_negrita As Boolean = False
    Private imprimir_titulos_campo As Boolean = True

    ''' <summary>
    ''' Totals band settings, edited together in the properties dialog alongside the header and
    ''' detail ones.
    ''' </summary>
    Private altura_totales As Single = 7
    Private nombre_fuente_totales As String = "Arial Narrow"
    Private tamano_fuente_totales As Single = 7
    Private totales_imprimir_negrita As Boolean = False
    ''' <summary>
    ''' These four have no initializer, so until a layout is loaded they hold 0, 0, the enum's zero
    ''' value and Nothing.
    ''' </summary>
    Private posicion_x_campo_total As Single
    Private posicion_y_campo_total As Single
    Private lugar_titulo_campo_total As mTiposGeneral.TiposLugarTituloFacturaENUM
    Private alineado_campo_total As String

    ''' <summary>
    ''' Height of the second totals band. It starts at 0 and changes only through the properties
    ''' dialog or a loaded layout.
    ''' </summary>
    Private totales2_altura As Single = 0
    Private imprimir_negrita_totales2 As Boolean = False

    ''' <summary>
    ''' True whenever the in-memory design may differ from what was last saved. Every confirmed add,
    ''' edit, delete, property change and import sets it, and so does falling back to a template on
    ''' load. Only GrabarToolStripButton_Click_1 clears it, and FormClosing asks for confirmation
    ''' while it is True.
    ''' </summary>
    Private flag_modificado As Boolean = False

    ''' <summary>
    ''' Binds each BindingSource to its table before any rows exist, so rows added later by
    ''' InicializaDataGrid or the handlers show up through them without rebinding.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        bsCampos_encabezado.DataSource = dtCampos_encabezado
        ' Header rows are ordered top to bottom, then left to right. For example, rows at (Y=2,
        ' X=5), (Y=1, X=9) and (Y=1, X=3) are listed as (1,3), (1,9), (2,5). The detail source
        ' gets no sort here and keeps insertion order.
        bsCampos_encabezado.Sort = "POSICION_Y, POSICION_X"
        bsCampos_detalle.DataSource = dtCampos_detalle
        bsCampos_total2.DataSource = dtCampos_totales2
        bsCampos_total1.DataSource = dtCampos_totales1
    End Sub

    ''' <summary>
    ''' Reads the layout for PARAMETRO_TIPO, falls back to a template when none is stored, fills the
    ''' tables, and then binds each grid. The tables are filled before the grids are bound, so the
    ''' grids show the loaded rows as soon as the form appears.
    ''' </summary>
    Private Sub frmArchivos_formato_factura_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = "Formato de comprobante " & PARAMETRO_TIPO
        Dim CadenaXML As String = ""
        ' Each case follows the same rule. A non-empty layout stored for mDB.REGISTRO_CUIT wins.
        ' An empty string means nothing is stored, so a template from mArchivos_formato_preimpreso
        ' is used, the user is told, and flag_modificado is set so that closing without saving
        ' asks first.
        Select Case PARAMETRO_TIPO
            Case "FACTURA_A"
                'Leo el formato de la última modificación
                If oTABLA_CUITS.SELECT_FORMATO_COMPROBANTES_A(mDB.REGISTRO_CUIT) <> "" Then
                    CadenaXML = oTABLA_CUITS.SELECT_FORMATO_COMPROBANTES_A(mDB.REGISTRO_CUIT)
                Else 'Si no existiera leo algún formato sugerido
                    CadenaXML = mArchivos_formato_preimpreso.PLANTILLA_FACTURA_A
                    ' Marking the template as a change means the suggested layout counts as
                    ' unsaved until Grabar writes it for this CUIT.
                    Me.flag_modificado = True
                    MessageBox.Show("No se encontró un formato del usuario. Le será sugerido un formato del fabricante.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Case "FACTURA_B"
                'Leo el formato de la última modificación
                If oTABLA_CUITS.SELECT_FORMATO_COMPROBANTES_B(mDB.REGISTRO_CUIT) <> "" Then
                    CadenaXML = oTABLA_CUITS.SELECT_FORMATO_COMPROBANTES_B(mDB.REGISTRO_CUIT)
                Else 'Si no existiera leo algún formato sugerido
                    CadenaXML = mArchivos_formato_preimpreso.PLANTILLA_FACTURA_B
                    Me.flag_modificado = True
                    MessageBox.Show("No se encontró un formato del usuario. Le será sugerido un formato del fabricante.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Case "FACTURA_C"
                'Leo el formato de la última modificación
                If oTABLA_CUITS.SELECT_FORMATO_COMPROBANTES_C(mDB.REGISTRO_CUIT) <> "" Then
                    CadenaXML = oTABLA_CUITS.SELECT_FORMATO_COMPROBANTES_C(mDB.REGISTRO_CUIT)
                Else 'Si no existiera leo algún formato sugerido
                    CadenaXML = mArchivos_formato_preimpreso.PLANTILLA_FACTURA_C
                    Me.flag_modificado = True
                    MessageBox.Show("No se encontró un formato del usuario. Le será sugerido un formato del fabricante.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Case "REMITO_R"
                'Leo el formato de la última modificación
                If oTABLA_CUITS.SELECT_FORMATO_REMITOS_R(mDB.REGISTRO_CUIT) <> "" Then
                    CadenaXML = oTABLA_CUITS.SELECT_FORMATO_REMITOS_R(mDB.REGISTRO_CUIT)
                Else 'Si no existiera leo algún formato sugerido
                    CadenaXML = mArchivos_formato_preimpreso.PLANTILLA_REMITOS_R
                    Me.flag_modificado = True
                    MessageBox.Show("No se encontró un formato del usuario. Le será sugerido un formato del fabricante.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Case "REMITO_X"
                'Leo el formato de la última modificación
                If oTABLA_CUITS.SELECT_FORMATO_REMITOS_X(mDB.REGISTRO_CUIT) <> "" Then
                    CadenaXML = oTABLA_CUITS.SELECT_FORMATO_REMITOS_X(mDB.REGISTRO_CUIT)
                Else 'Si no existiera leo algún formato sugerido
                    CadenaXML = mArchivos_formato_preimpreso.PLANTILLA_REMITOS_R
                    Me.flag_modificado = True
                    MessageBox.Show("No se encontró un formato del usuario. Le será sugerido un formato del fabricante.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
        End Select
        'Formateo y contenido del dataGrid
        If CadenaXML <> "" Then Call InicializaDataGrid(CadenaXML)

        '*********************************************************************************
        'Grilla encabezado
        Dim bindingsource2 As New BindingSource
        ' Each grid gets its own BindingSource over the shared table. Turning AutoGenerateColumns
        ' off keeps only the columns defined on the grid. The header and totals grids use the same
        ' Y-then-X sort as in New.
        bindingsource2.DataSource = dtCampos_encabezado
        bindingsource2.Sort = "POSICION_Y, POSICION_X"
        Me.dgEncabezado.AutoGenerateColumns = False 'No creo columnas en forma timática
        Me.dgEncabezado.DataSource = bindingsource2

        '*********************************************************************************
        'Grilla detalle
        Dim bindingsource1 As New BindingSource
        bindingsource1.DataSource = dtCampos_detalle
        ' Detail columns are ordered by POSICION_X alone, because detail rows carry no Y. For
        ' example, X values 12, 3 and 7 are listed as 3, 7, 12.
        bindingsource1.Sort = "POSICION_X"
        Me.dgDetalle.AutoGenerateColumns = False 'No creo columnas en forma timática
        Me.dgDetalle.DataSource = bindingsource1
        '*********************************************************************************
        'Grilla TOTALES2
        Dim bindingsourt2 As New BindingSource
        bindingsourt2.DataSource = dtCampos_totales2
        bindingsourt2.Sort = "POSICION_Y, POSICION_X"
        Me.dgTotales2.AutoGenerateColumns = False 'No creo columnas en forma timática
        Me.dgTotales2.DataSource = bindingsourt2

        '*********************************************************************************
        'Grilla TOTALES1
        Dim bindingsourt As New BindingSource
        bindingsourt.DataSource = dtCampos_totales1
        bindingsourt.Sort = "POSICION_Y, POSICION_X"
        Me.dgTotales1.AutoGenerateColumns = False 'No creo columnas en forma timática
        Me.dgTotales1.DataSource = bindingsourt
    End Sub

    ''' <summary>
    ''' Acts only while flag_modificado is True; answering No cancels the close. Close calls from
    ''' cmdSalir_Click and the Escape key also raise this event, so every exit route passes through
    ''' the check.
    ''' </summary>
    Private Sub frmArchivos_formato_factura_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        If flag_modificado Then
            ' Button2 (No) is the default, so pressing Enter on the prompt keeps the form open
            ' instead of discarding the changes.
            If MessageBox.Show("Ha hecho modificaciones pero aún no ha guardado los campos." & vbCrLf & "Desea salir sin guardar?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
                e.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Escape takes the same path as the Salir button, ending in Close and so in the
    ''' unsaved-changes check. F1 opens the help page for this screen.
    ''' </summary>
    Private Sub frmArchivos_formato_factura_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then 'Esc
            SalirToolStripButton10_Click(sender, e)
        ElseIf e.KeyCode = Keys.F1 Then
            mHELP.Help("archivos/parametros/diseno-comprobantes/archivos-parametros-formato-comprobantes.html")
        End If
    End Sub

#Region "ENCABEZADO"
    ''' <summary>
    ''' Adds a header FORMULA row from a blank formula editor. The table is touched only when the
    ''' dialog's cancelado flag is False after it closes.
    ''' </summary>
    Private Sub NuevoToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NuevaFormulaToolStripButton1.Click
        ' Uses the project's default instance of the dialog. Because it is disposed at the end,
        ' the next access to that default instance creates a fresh form, so the editor fields
        ' start empty each time.
        Dim frmEdit As frmArchivos_formato_factura_formula_encabezado = frmArchivos_formato_factura_formula_encabezado
        frmEdit.ShowDialog()
        If frmEdit.cancelado = False Then
            Me.flag_modificado = True
            Dim rowCampos As DataSetArchivos_parametros_disenio_factura.CAMPOS_ENCABEZADORow
            id_campo += 1
            rowCampos = dtCampos_encabezado.NewCAMPOS_ENCABEZADORow
            rowCampos.ID = id_campo
            rowCampos.TIPO = "FORMULA"
            rowCampos.TITULO = frmEdit.txtTitulo.Text
            rowCampos.FORMULA = frmEdit.txtFormula.Text
            rowCampos.FORMATO = frmEdit.txtFormato.Text
            ' These parses run before Rows.Add, and Single.Parse follows the current culture's
            ' decimal separator. Text that does not parse raises an exception and leaves the table
            ' unchanged, although id_campo has already advanced and flag_modificado is already
            ' True.
            rowCampos.LONGITUD = Short.Parse(frmEdit.txtLongitud.Text)
            rowCampos.ALINEADO = frmEdit.txtAlin.Text
            rowCampos.POSICION_X = Single.Parse(frmEdit.txtPosicion_X.Text)
            rowCampos.POSICION_Y = Single.Parse(frmEdit.txtPosicion_Y.Text)
            rowCampos.IMPRIMIR_TITULO_CAMPO = frmEdit.chkImprimir_titulo_campo.Checked
            Me.dtCampos_encabezado.Rows.Add(rowCampos)
            'Seteo la actual posición
            bsCampos_encabezado.Position = bsCampos_encabezado.Find("ID", id_campo)
        End If
        frmEdit.Dispose()
        frmEdit = Nothing
    End Sub

    ''' <summary>
    ''' Opens the editor that matches the selected row's TIPO. FORMULA rows go to the formula dialog
    ''' with every column prefilled; any other TIPO goes to the text dialog with only the title and
    ''' position.
    ''' </summary>
    Private Sub EditarToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditarToolStripButton1.Click
        If Me.dgEncabezado.CurrentRow Is Nothing Then Exit Sub
        Dim rowCampos As DataSetArchivos_parametros_disenio_factura.CAMPOS_ENCABEZADORow
        ' Reads the ID from the dgcID1 column and looks the row up by key in the table, so the
        ' right row is edited whatever the grid's current sort order.
        rowCampos = Me.dtCampos_encabezado.FindByID(CInt(Me.dgEncabezado.CurrentRow.Cells("dgcID1").Value))
        If rowCampos.TIPO = "FORMULA" Then
            Dim frmEdit As frmArchivos_formato_factura_formula_encabezado = frmArchivos_formato_factura_formula_encabezado
            frmEdit.txtTitulo.Text = rowCampos.TITULO
            frmEdit.txtFormula.Text = rowCampos.FORMULA
            frmEdit.txtFormato.Text = rowCampos.FORMATO
            frmEdit.txtLongitud.Text = rowCampos.LONGITUD.ToString
            frmEdit.txtAlin.Text = rowCampos.ALINEADO
            frmEdit.txtPosicion_X.Text = rowCampos.POSICION_X.ToString
            frmEdit.txtPosicion_Y.Text = rowCampos.POSICION_Y.ToString
            frmEdit.chkImprimir_titulo_campo.Checked = rowCampos.IMPRIMIR_TITULO_CAMPO
            frmEdit.ShowDialog()
            ' Changes are written into the existing row in place. The bound grid reflects them and
            ' re-sorts if POSICION_X or POSICION_Y changed.
            If frmEdit.cancelado = False Then
                Me.flag_modificado = True
                rowCampos.TITULO = frmEdit.txtTitulo.Text
                rowCampos.FORMULA = frmEdit.txtFormula.Text
                rowCampos.FORMATO = frmEdit.txtFormato.Text
                rowCampos.LONGITUD = Short.Parse(frmEdit.txtLongitud.Text)
                rowCampos.ALINEADO = frmEdit.txtAlin.Text
                rowCampos.POSICION_X = Single.Parse(frmEdit.txtPosicion_X.Text)
                rowCampos.POSICION_Y = Single.Parse(frmEdit.txtPosicion_Y.Text)
                rowCampos.IMPRIMIR_TITULO_CAMPO = frmEdit.chkImprimir_titulo_campo.Checked
            End If
            frmEdit.Dispose()
            frmEdit = Nothing
        Else
            ' Text rows keep only a title and a position, so only those three values are offered
            ' and written back.
            Dim frmEdit As frmArchivos_formato_factura_texto = frmArchivos_formato_factura_texto
            frmEdit.txtTitulo.Text = rowCampos.TITULO
            frmEdit.txtPosicion_X.Text = rowCampos.POSICION_X.ToString
            frmEdit.txtPosicion_Y.Text = rowCampos.POSICION_Y.ToString
            frmEdit.ShowDialog()
            If frmEdit.cancelado = False Then
                Me.flag_modificado = True
                id_campo += 1
                rowCampos.ID = id_campo
                rowCampos.TIPO = "TEXTO"
                rowCampos.TITULO = frmEdit.txtTitulo.Text
                rowCampos.POSICION_X = Single.Parse(frmEdit.txtPosicion_X.Text)
                rowCampos.POSICION_Y = Single.Parse(frmEdit.txtPosicion_Y.Text)
                'Seteo la actual posición
                bsCampos_encabezado.Position = bsCampos_encabezado.Find("ID", id_campo)
            End If
            frmEdit.Dispose()
            frmEdit = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Deletes the selected header row without asking. The ID is read from the grid's first cell,
    ''' so column 0 of dgEncabezado must hold the ID. Rows.Remove takes the row out of the table
    ''' entirely, so it is gone from the next CodificarXML output.
    ''' </summary>
    Private Sub BorrarToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BorrarToolStripMenuItem1.Click
        If Me.dgEncabezado.CurrentRow IsNot Nothing Then
            Dim ID As Integer
            ID = CInt(Me.dgEncabezado.CurrentRow.Cells(0).Value)
            Me.dtCampos_encabezado.Rows.Remove(Me.dtCampos_encabezado.FindByID(ID))
            Me.flag_modificado = True
        End If
    End Sub

#End Region

#Region "DETALLE"
    ''' <summary>
    ''' Adds a detail column from a blank detail editor. Unlike header and totals rows it sets no
    ''' TIPO and no Y, and CodificarXML turns every detail row into a ClassNodoDetalleXML.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Dim frmEdit As frmArchivos_formato_factura_formula_detalle = frmArchivos_formato_factura_formula_detalle
        frmEdit.ShowDialog()
        If frmEdit.cancelado = False Then
            Me.flag_modificado = True
            Dim rowCampos As DataSetArchivos_parametros_disenio_factura.CAMPOS_DETALLERow
            id_campo += 1
            rowCampos = dtCampos_detalle.NewCAMPOS_DETALLERow
            rowCampos.ID = id_campo
            rowCampos.TITULO = frmEdit.txtTitulo.Text
            rowCampos.FORMULA = frmEdit.txtFormula.Text
            rowCampos.FORMATO = frmEdit.txtFormato.Text
            rowCampos.LONGITUD = Short.Parse(frmEdit.txtLongitud.Text)
            rowCampos.ALINEADO = frmEdit.txtAlin.Text
            rowCampos.POSICION_X = Single.Parse(frmEdit.txtPosicion_X.Text)
            ' The row gets an ID from the same counter as the header and totals rows, so it cannot
            ' clash with any of them.
            Me.dtCampos_detalle.Rows.Add(rowCampos)
            'Seteo la actual posición
            bsCampos_detalle.Position = bsCampos_detalle.Find("ID", id_campo)
        End If
        frmEdit.Dispose()
        frmEdit = Nothing
    End Sub

    ''' <summary>
    ''' Detail rows have only one kind, so the formula editor is always used and every stored column
    ''' is prefilled. dgcID2 must be the grid column that holds the ID.
    ''' </summary>
    Private Sub EditarToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditarToolStripButton2.Click
        If Me.dgDetalle.CurrentRow Is Nothing Then Exit Sub
        Dim frmEdit As frmArchivos_formato_factura_formula_detalle = frmArchivos_formato_factura_formula_detalle
        Dim rowCampos As DataSetArchivos_parametros_disenio_factura.CAMPOS_DETALLERow
        rowCampos = Me.dtCampos_detalle.FindByID(CInt(Me.dgDetalle.CurrentRow.Cells("dgcID2").Value))
        frmEdit.txtTitulo.Text = rowCampos.TITULO
        frmEdit.txtFormula.Text = rowCampos.FORMULA
        frmEdit.txtFormato.Text = rowCampos.FORMATO
        frmEdit.txtLongitud.Text = rowCampos.LONGITUD.ToString
        frmEdit.txtAlin.Text = rowCampos.ALINEADO
        frmEdit.txtPosicion_X.Text = rowCampos.POSICION_X.ToString
        frmEdit.ShowDialog()
        If frmEdit.cancelado = False Then
            Me.flag_modificado = True
            rowCampos.TITULO = frmEdit.txtTitulo.Text
            rowCampos.FORMULA = frmEdit.txtFormula.Text
            rowCampos.FORMATO = frmEdit.txtFormato.Text
            rowCampos.LONGITUD = Short.Parse(frmEdit.txtLongitud.Text)
            rowCampos.ALINEADO = frmEdit.txtAlin.Text
            rowCampos.POSICION_X = Single.Parse(frmEdit.txtPosicion_X.Text)
        End If
        frmEdit.Dispose()
        frmEdit = Nothing
    End Sub

    ''' <summary>
    ''' Same rule as the header delete: column 0 of dgDetalle must hold the ID, and the row is
    ''' removed without confirmation.
    ''' </summary>
    Private Sub BorrarToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BorrarToolStripMenuItem2.Click
        If Me.dgDetalle.CurrentRow IsNot Nothing Then
            Dim ID As Integer
            ID = CInt(Me.dgDetalle.CurrentRow.Cells(0).Value)
            Me.dtCampos_detalle.Rows.Remove(Me.dtCampos_detalle.FindByID(ID))
            Me.flag_modificado = True
        End If
    End Sub

#End Region

#Region "TOTALES 1"
    ''' <summary>
    ''' Adds a FORMULA row to the first totals band. Apart from the target table and BindingSource,
    ''' it follows the same steps as NuevaFormula2ToolStripButton2_Click.
    ''' </summary>
    Private Sub NuevaFormulaTotal1ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NuevaFormulaTotal1ToolStripButton3.Click
        Dim frmEdit As frmArchivos_formato_factura_formula_total = frmArchivos_formato_factura_formula_total
        frmEdit.ShowDialog()
        If frmEdit.cancelado = False Then
            Me.flag_modificado = True
            Dim rowCampos As DataSetArchivos_parametros_disenio_factura.CAMPOS_TOTALRow
            id_campo += 1
            rowCampos = dtCampos_totales1.NewCAMPOS_TOTALRow
            rowCampos.ID = id_campo
            rowCampos.TIPO = "FORMULA"
            rowCampos.TITULO = frmEdit.txtTitulo.Text
            ' LUGAR_TITULO stores the combo box's SelectedIndex. The position of each entry in
            ' that list is therefore the stored number, and the edit handlers map it back through
            ' the same index.
            rowCampos.LUGAR_TITULO = frmEdit.txtLugar_titulo.SelectedIndex
            rowCampos.FORMULA = frmEdit.txtFormula.Text
            rowCampos.FORMATO = frmEdit.txtFormato.Text
            rowCampos.LONGITUD = Short.Parse(frmEdit.txtLongitud.Text)
            rowCampos.ALINEADO = frmEdit.txtAlin.Text
            rowCampos.POSICION_X = Single.Parse(frmEdit.txtPosicion_X.Text)
            rowCampos.POSICION_Y = Single.Parse(frmEdit.txtPosicion_Y.Text)
            Me.dtCampos_totales1.Rows.Add(rowCampos)
            'Seteo la actual posición
            bsCampos_total1.Position = bsCampos_total1.Find("ID", id_campo)
        End If
        frmEdit.Dispose()
        frmEdit = Nothing
    End Sub

    ''' <summary>
    ''' Uses the same TIPO split as the header editor, with the ID taken from dgcID31. The formula
    ''' branch also round-trips LUGAR_TITULO through the combo's SelectedIndex and reselects the row
    ''' by its unchanged ID afterwards.
    ''' </summary>
    Private Sub EditarToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditarTotal1ToolStripButton3.Click
        If Me.dgTotales1.CurrentRow Is Nothing Then Exit Sub
        Dim rowCampos As DataSetArchivos_parametros_disenio_factura.CAMPOS_TOTALRow
        rowCampos = Me.dtCampos_totales1.FindByID(CInt(Me.dgTotales1.CurrentRow.Cells("dgcID31").Value))
        If rowCampos.TIPO = "FORMULA" Then
            Dim frmEdit As frmArchivos_formato_factura_formula_total = frmArchivos_formato_factura_formula_total
            frmEdit.txtTitulo.Text = rowCampos.TITULO
            frmEdit.txtLugar_titulo.SelectedIndex = rowCampos.LUGAR_TITULO
            frmEdit.txtFormula.Text = rowCampos.FORMULA
            frmEdit.txtFormato.Text = rowCampos.FORMATO
            frmEdit.txtLongitud.Text = rowCampos.LONGITUD.ToString
            frmEdit.txtAlin.Text = rowCampos.ALINEADO
            frmEdit.txtPosicion_X.Text = rowCampos.POSICION_X.ToString
            frmEdit.txtPosicion_Y.Text = rowCampos.POSICION_Y.ToString
            frmEdit.ShowDialog()
            If frmEdit.cancelado = False Then
                Me.flag_modificado = True
                rowCampos.TITULO = frmEdit.txtTitulo.Text
                rowCampos.LUGAR_TITULO = frmEdit.txtLugar_titulo.SelectedIndex
                rowCampos.FORMULA = frmEdit.txtFormula.Text
                rowCampos.FORMATO = frmEdit.txtFormato.Text
                rowCampos.LONGITUD = Short.Parse(frmEdit.txtLongitud.Text)
                rowCampos.ALINEADO = frmEdit.txtAlin.Text
                rowCampos.POSICION_X = Single.Parse(frmEdit.txtPosicion_X.Text)
                rowCampos.POSICION_Y = Single.Parse(frmEdit.txtPosicion_Y.Text)
                'Seteo la actual posición
                bsCampos_total1.Position = bsCampos_total1.Find("ID", rowCampos.ID)
            End If
            frmEdit.Dispose()
            frmEdit = Nothing
        Else
            Dim frmEdit As frmArchivos_formato_factura_texto = frmArchivos_formato_factura_texto
            frmEdit.txtTitulo.Text = rowCampos.TITULO
            frmEdit.txtPosicion_X.Text = rowCampos.POSICION_X.ToString
            frmEdit.txtPosicion_Y.Text = rowCampos.POSICION_Y.ToString
            frmEdit.ShowDialog()
            If frmEdit.cancelado = False Then
                Me.flag_modificado = True
                id_campo += 1
                rowCampos.ID = id_campo
                rowCampos.TIPO = "TEXTO"
                rowCampos.TITULO = frmEdit.txtTitulo.Text
                rowCampos.POSICION_X = Single.Parse(frmEdit.txtPosicion_X.Text)
                rowCampos.POSICION_Y = Single.Parse(frmEdit.txtPosicion_Y.Text)
                'Seteo la actual posición
                bsCampos_total1.Position = bsCampos_total1.Find("ID", id_campo)
            End If
            frmEdit.Dispose()
            frmEdit = Nothing
        End If


    End Sub

    ''' <summary>
    ''' Column 0 of dgTotales1 must hold the ID. The row is removed from dtCampos_totales1 only; the
    ''' second totals band is untouched.
    ''' </summary>
    Private Sub BorrarToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BorrarTotal1ToolStripMenuItem3.Click
        If Me.dgTotales1.CurrentRow IsNot Nothing Then
            Dim ID As Integer
            ID = CInt(Me.dgTotales1.CurrentRow.Cells(0).Value)
            Me.dtCampos_totales1.Rows.Remove(Me.dtCampos_totales1.FindByID(ID))
            Me.flag_modificado = True
        End If
    End Sub


#End Region

    'Lista de campos disponibles para imprimir
    Private Function ListaCamposEncabezadoFactura() As DataSetArchivos_parametros_disenio_factura
        ' Builds a new dataset on every call and fills its LISTA table with the 19 header fields
        ' offered for invoices. NOMBRE is what the user picks in the list dialog and is the key
        ' FindByNOMBRE searches, so each NOMBRE must be unique within one list. The other columns
        ' become the editor's starting values.
        Dim dsCampos As New DataSetArchivos_parametros_disenio_factura
        Dim rowCampos As DataSetArchivos_parametros_disenio_factura.LISTARow

        rowCampos = dsCampos.LISTA.NewLISTARow
        rowCampos.NOMBRE = "LETRA"
        rowCampos.TITULO = ""
        ' The FORMULA token is copied as-is into the new row and then into the saved layout.
        ' FORMATO values are plain text; dd/MM/yyyy and ###,###,##0.00 follow the syntax of .NET
        ' custom date and number format strings.
        rowCampos.FORMULA = "LETRA"
        rowCampos.FORMATO = ""
        rowCampos.LONGITUD = 1
        rowCampos.ALINEADO = "IZQUIERDA"
        dsCampos.LISTA.AddLISTARow(rowCampos)

        rowCampos = dsCampos.LISTA.NewLISTARow
        rowCampos.NOMBRE = "FECHA DEL COMPROBANTE"
        rowCampos.TITULO = "FECHA:"
        rowCampos.FORMULA = "FECO"
        rowCampos.FORMATO = "dd/MM/yyyy"
        rowCampos.LONGITUD = 10
        rowCampos.ALINEADO = "IZQUIERDA"
        dsCampos.LISTA.AddLISTARow(rowCampos)

        rowCampos = dsCampos.LISTA.NewLISTARow
        rowCampos.NOMBRE = "HOJA"
        rowCampos.TITULO = "HOJA:"
        rowCampos.FORMULA = "HOJA"
        rowCampos.FORMATO = ""
        rowCampos.LONGITUD = 10
        rowCampos.ALINEADO = "IZQUIERDA"
        dsCampos.LISTA.AddLISTARow(rowCampos)

        rowCampos = dsCampos.LISTA.NewLISTARow
        rowCampos.NOMBRE = "TIPO DE COMPROBANTE (FACTURA/NC/ND)"
        rowCampos.TITULO = "TIPO: "
        rowCampos.FORMULA = "TICO"
        rowCampos.FORMATO = ""
        rowCampos.LONGITUD = 99
        rowCampos.ALINEADO = "IZQUIERDA"
        dsCampos.LISTA.AddLISTARow(rowCampos)

        rowCampos = dsCampos.LISTA.NewLISTARow
        rowCampos.NOMBRE = "NUMERO DE COMPROBANTE"
        rowCampos.TITULO = "NUMERO:"
        rowCampos.FORMULA = "NUCO"
        rowCampos.FORMATO = ""
        rowCampos.LONGITUD = 14
        rowCampos.ALINEADO = "IZQUIERDA"
        dsCampos.LISTA.AddLISTARow(rowCampos)

        rowCampos = dsCampos.LISTA.NewLISTARow
        rowCampos.NOMBRE = "NUMERO DE CLIENTE"
        rowCampos.TITULO = "Nº CLIENTE:"
        rowCampos.FORMULA = "NUCLI"
        rowCampos.FORMATO = "000000"
        rowCampos.LONGITUD = 10
        rowCampos.ALINEADO = "IZQUIERDA"
        dsCampos.LISTA.AddLISTARow(rowCampos)

        rowCampos = dsCampos.LISTA.NewLISTARow
        rowCampos.NOMBRE = "NOMBRE O RAZÓN SOCIAL"
        rowCampos.TITULO = "NOMBRE O RAZÓN SOCIAL:"
        rowCampos.FORMULA = "NOCLI"
        rowCampos.FORMATO = ""
        rowCampos.LONGITUD = 30
        rowCampos.ALINEADO = "IZQUIERDA"
        dsCampos.LISTA.AddLISTARow(rowCampos)

        rowCampos = dsCampos.LISTA.NewLISTARow
        rowCampos.NOMBRE = "NUMERO DE DOCUMENTO DEL CLIENTE"
        rowCampos.TITULO = "Nº DOCUEMNTO:"
        rowCampos.FORMULA = "NUDOC"
        rowCampos.FORMATO = ""
        rowCampos.LONGITUD = 11
        rowCampos.ALINEADO = "IZQUIERDA"
        dsCampos.LISTA.AddLISTARow(rowCampos)

        rowCampos = dsCampos.LISTA.NewLISTARow
        rowCampos.NOMBRE = "TIPO DE DOCUMENTO DEL CLIENTE"
        rowCampos.TITULO = "TIPO DOCUMENTO:"
        rowCampos.FORMULA = "TDOC"
        rowCampos.FORMATO = ""
        rowCampos.LONGITUD = 99
        rowCampos.ALINEADO = "IZQUIERDA"
        dsCampos.LISTA.AddLISTARow(rowCampos)

        rowCampos = dsCampos.LISTA.NewLISTARow
        rowCampos.NOMBRE = "CONDICION IVA DEL CLIENTE"
        rowCampos.TITULO = "CONDICION IVA:"
        rowCampos.FORMULA = "TIVA"
        rowCampos.FORMATO = ""
        rowCampos.LONGITUD = 99
        rowCampos.ALINEADO = "IZQUIERDA"
        dsCampos.LISTA.AddLISTARow(rowCampos)

        rowCampos = dsCampos.LISTA.NewLISTARow
        rowCampos.NOMBRE = "CALLE DEL CLIENTE"
        rowCampos.TITULO = "CALLE:"
        rowCampos.FORMULA = "CALLE"
        rowCampos.FORMATO = ""
        rowCampos.LONGITUD = 30
        rowCampos.ALINEADO = "IZQUIERDA"
        dsCampos.LISTA.AddLISTARow(rowCampos)

        rowCampos = dsCampos.LISTA.NewLISTARow
        rowCampos.NOMBRE = "Nº CASA DEL CLIENTE"
        rowCampos.TITULO = "CASA:"
        rowCampos.FORMULA = "CASA"
        rowCampos.FORMATO = ""
        rowCampos.LONGITUD = 10
        rowCampos.ALINEADO = "IZQUIERDA"
        dsCampos.LISTA.AddLISTARow(rowCampos)

        rowCampos = dsCampos.LISTA.NewLISTARow
        rowCampos.NOMBRE = "PISO DEL CLIENTE"
        rowCampos.TITULO = "PISO:"
        rowCampos.FORMULA = "PISO"
        rowCampos.FORMATO = ""
        rowCampos.LONGITUD = 4
        rowCampos.ALINEADO = "IZQUIERDA"
        dsCampos.LISTA.AddLISTARow(rowCampos)

        rowCampos = dsCampos.LISTA.NewLISTARow
        rowCampos.NOMBRE = "DEPARTAMENTO DEL CLIENTE"
        rowCampos.TITULO = "DPTO:"
        rowCampos.FORMULA = "DPTO"
        rowCampos.FORMATO = ""
        rowCampos.LONGITUD = 10
        rowCampos.ALINEADO = "IZQUIERDA"
        dsCampos.LISTA.AddLISTARow(rowCampos)

        rowCampos = dsCampos.LISTA.NewLISTARow
        rowCampos.NOMBRE = "LOCALIDAD DEL CLIENTE"
        rowCampos.TITULO = "LOCALIDAD:"
        rowCampos.FORMULA = "LOCA"
        rowCampos.FORMATO = ""
        rowCampos.LONGITUD = 30
        rowCampos.ALINEADO = "IZQUIERDA"
        dsCampos.LISTA.AddLISTARow(rowCampos)

        rowCampos = dsCampos.LISTA.NewLISTARow
        rowCampos.NOMBRE = "PROVINCIA"
        rowCampos.TITULO = "PROVINCIA:"
        rowCampos.FORMULA = "PROV"
        rowCampos.FORMATO = ""
        rowCampos.LONGITUD = 30
        rowCampos.ALINEADO = "IZQUIERDA"
        dsCampos.LISTA.AddLISTARow(rowCampos)

        rowCampos = dsCampos.LISTA.NewLISTARow
        rowCampos.NOMBRE = "CONDICION DE VENTA"
        rowCampos.TITULO = "CONDICION VENTA:"
        rowCampos.FORMULA = "COVE"
        rowCampos.FORMATO = ""
        rowCampos.LONGITUD = 99
        rowCampos.ALINEADO = "IZQUIERDA"
        dsCampos.LISTA.AddLISTARow(rowCampos)

        rowCampos = dsCampos.LISTA.NewLISTARow
        rowCampos.NOMBRE = "REMITOS"
        rowCampos.TITULO = "REMITO:"
        rowCampos.FORMULA = "REMITO"
        rowCampos.FORMATO = ""
        rowCampos.LONGITUD = 99
        rowCampos.ALINEADO = "IZQUIERDA"
        dsCampos.LISTA.AddLISTARow(rowCampos)

        rowCampos = dsCampos.LISTA.NewLISTARow
        rowCampos.NOMBRE = "FACTURA"
        rowCampos.TITULO = "FACTURA:"
        rowCampos.FORMULA = "FACTURA"
        rowCampos.FORMATO = ""
        rowCampos.LONGITUD = 99
        rowCampos.ALINEADO = "IZQUIERDA"
        dsCampos.LISTA.AddLISTARow(rowCampos)

        Return dsCampos
    End Function
    ''' <summary>
    ''' Same shape as the invoice header list but with 17 entries. The type field uses formula TIRE
    ''' instead of TICO, and there are no REMITO or FACTURA entries. Rows are added with
    ''' dtCampos.Rows.Add instead of AddLISTARow, and both place them in the same LISTA table.
    ''' </summary>
    Private Function ListaCamposEncabezadoRemito() As DataSetArchivos_parametros_disenio_factura
        Dim dsCampos As New DataSetArchivos_parametros_disenio_factura
        Dim dtCampos As DataSetArchivos_parametros_disenio_factura.LISTADataTable
        dtCampos = dsCampos.LISTA
        Dim rowCampos As DataSetArchivos_parametros_disenio_factura.LISTARow

        rowCampos = dtCampos.NewLISTARow
        rowCampos.NOMBRE = "LETRA"
        rowCampos.TITULO = ""
        rowCampos.FORMULA = "LETRA"
        rowCampos.FORMATO = ""
        rowCampos.LONGITUD = 1
        rowCampos.ALINEADO = "IZQUIERDA"
        dtCampos.Rows.Add(rowCampos)

        rowCampos = dtCampos.NewLISTARow
        rowCampos.NOMBRE = "FECHA DEL COMPROBANTE"
        rowCampos.TITULO = "FECHA:"
        rowCampos.FORMULA = "FECO"
        rowCampos.FORMATO = "dd/MM/yyyy"
        rowCampos.LONGITUD = 10
        rowCampos.ALINEADO = "IZQUIERDA"
        dtCampos.Rows.Add(rowCampos)

        rowCampos = dtCampos.NewLISTARow
        rowCampos.NOMBRE = "HOJA"
        rowCampos.TITULO = "HOJA:"
        rowCampos.FORMULA = "HOJA"
        rowCampos.FORMATO = ""
        rowCampos.LONGITUD = 10
        rowCampos.ALINEADO = "IZQUIERDA"
        dtCampos.Rows.Add(rowCampos)

        rowCampos = dtCampos.NewLISTARow
        rowCampos.NOMBRE = "TIPO DE REMITO (R/X)"
        rowCampos.TITULO = "TIPO: "
        rowCampos.FORMULA = "TIRE"
        rowCampos.FORMATO = ""
        rowCampos.LONGITUD = 99
        rowCampos.ALINEADO = "IZQUIERDA"
        dtCampos.Rows.Add(rowCampos)

        rowCampos = dtCampos.NewLISTARow
        rowCampos.NOMBRE = "NUMERO DE COMPROBANTE"
        rowCampos.TITULO = "NUMERO:"
        rowCampos.FORMULA = "NUCO"
        rowCampos.FORMATO = ""
        rowCampos.LONGITUD = 14
        rowCampos.ALINEADO = "IZQUIERDA"
        dtCampos.Rows.Add(rowCampos)

        rowCampos = dtCampos.NewLISTARow
        rowCampos.NOMBRE = "NUMERO DE CLIENTE"
        rowCampos.TITULO = "Nº CLIENTE:"
        rowCampos.FORMULA = "NUCLI"
        rowCampos.FORMATO = "000000"
        rowCampos.LONGITUD = 10
        rowCampos.ALINEADO = "IZQUIERDA"
        dtCampos.Rows.Add(rowCampos)

        rowCampos = dtCampos.NewLISTARow
        rowCampos.NOMBRE = "NOMBRE O RAZÓN SOCIAL"
        rowCampos.TITULO = "NOMBRE O RAZÓN SOCIAL:"
        rowCampos.FORMULA = "NOCLI"
        rowCampos.FORMATO = ""
        rowCampos.LONGITUD = 30
        rowCampos.ALINEADO = "IZQUIERDA"
        dtCampos.Rows.Add(rowCampos)

        rowCampos = dtCampos.NewLISTARow
        rowCampos.NOMBRE = "NUMERO DE DOCUMENTO DEL CLIENTE"
        rowCampos.TITULO = "Nº DOCUEMNTO:"
        rowCampos.FORMULA = "NUDOC"
        rowCampos.FORMATO = ""
        rowCampos.LONGITUD = 11
        rowCampos.ALINEADO = "IZQUIERDA"
        dtCampos.Rows.Add(rowCampos)

        rowCampos = dtCampos.NewLISTARow
        rowCampos.NOMBRE = "TIPO DE DOCUMENTO DEL CLIENTE"
        rowCampos.TITULO = "TIPO DOCUMENTO:"
        rowCampos.FORMULA = "TDOC"
        rowCampos.FORMATO = ""
        rowCampos.LONGITUD = 99
        rowCampos.ALINEADO = "IZQUIERDA"
        dtCampos.Rows.Add(rowCampos)

        rowCampos = dtCampos.NewLISTARow
        rowCampos.NOMBRE = "CONDICION IVA DEL CLIENTE"
        rowCampos.TITULO = "CONDICION IVA:"
        rowCampos.FORMULA = "TIVA"
        rowCampos.FORMATO = ""
        rowCampos.LONGITUD = 99
        rowCampos.ALINEADO = "IZQUIERDA"
        dtCampos.Rows.Add(rowCampos)

        rowCampos = dtCampos.NewLISTARow
        rowCampos.NOMBRE = "CALLE DEL CLIENTE"
        rowCampos.TITULO = "CALLE:"
        rowCampos.FORMULA = "CALLE"
        rowCampos.FORMATO = ""
        rowCampos.LONGITUD = 30
        rowCampos.ALINEADO = "IZQUIERDA"
        dtCampos.Rows.Add(rowCampos)

        rowCampos = dtCampos.NewLISTARow
        rowCampos.NOMBRE = "Nº CASA DEL CLIENTE"
        rowCampos.TITULO = "CASA:"
        rowCampos.FORMULA = "CASA"
        rowCampos.FORMATO = ""
        rowCampos.LONGITUD = 10
        rowCampos.ALINEADO = "IZQUIERDA"
        dtCampos.Rows.Add(rowCampos)

        rowCampos = dtCampos.NewLISTARow
        rowCampos.NOMBRE = "PISO DEL CLIENTE"
        rowCampos.TITULO = "PISO:"
        rowCampos.FORMULA = "PISO"
        rowCampos.FORMATO = ""
        rowCampos.LONGITUD = 4
        rowCampos.ALINEADO = "IZQUIERDA"
        dtCampos.Rows.Add(rowCampos)

        rowCampos = dtCampos.NewLISTARow
        rowCampos.NOMBRE = "DEPARTAMENTO DEL CLIENTE"
        rowCampos.TITULO = "DPTO:"
        rowCampos.FORMULA = "DPTO"
        rowCampos.FORMATO = ""
        rowCampos.LONGITUD = 10
        rowCampos.ALINEADO = "IZQUIERDA"
        dtCampos.Rows.Add(rowCampos)

        rowCampos = dtCampos.NewLISTARow
        rowCampos.NOMBRE = "LOCALIDAD DEL CLIENTE"
        rowCampos.TITULO = "LOCALIDAD:"
        rowCampos.FORMULA = "LOCA"
        rowCampos.FORMATO = ""
        rowCampos.LONGITUD = 30
        rowCampos.ALINEADO = "IZQUIERDA"
        dtCampos.Rows.Add(rowCampos)

        rowCampos = dtCampos.NewLISTARow
        rowCampos.NOMBRE = "PROVINCIA"
        rowCampos.TITULO = "PROVINCIA:"
        rowCampos.FORMULA = "PROV"
        rowCampos.FORMATO = ""
        rowCampos.LONGITUD = 30
        rowCampos.ALINEADO = "IZQUIERDA"
        dtCampos.Rows.Add(rowCampos)

        rowCampos = dtCampos.NewLISTARow
        rowCampos.NOMBRE = "CONDICION DE VENTA"
        rowCampos.TITULO = "CONDICION VENTA:"
        rowCampos.FORMULA = "COVE"
        rowCampos.FORMATO = ""
        rowCampos.LONGITUD = 99
        rowCampos.ALINEADO = "IZQUIERDA"
        dtCampos.Rows.Add(rowCampos)

        Return dsCampos
    End Function
    ''' <summary>
    ''' Picks the header catalog that matches PARAMETRO_TIPO and lets the user choose one entry. It
    ''' then opens the header formula editor prefilled from that entry; confirming adds a FORMULA
    ''' row the same way NuevoToolStripButton1_Click does. Any other PARAMETRO_TIPO leaves dtCampos
    ''' as Nothing.
    ''' </summary>
    Private Sub ListaCamposEncabezadoToolStripButton1_Click(sender As Object, e As EventArgs) Handles ListaCamposEncabezadoToolStripButton1.Click
        Dim dtCampos As DataSetArchivos_parametros_disenio_factura.LISTADataTable = Nothing

        Select Case PARAMETRO_TIPO
            Case "FACTURA_A", "FACTURA_B", "FACTURA_C"
                ' Each click builds the catalog anew, so the list always matches the current
                ' PARAMETRO_TIPO.
                dtCampos = ListaCamposEncabezadoFactura.LISTA
            Case "REMITO_R", "REMITO_X"
                dtCampos = ListaCamposEncabezadoRemito.LISTA

        End Select

        ' dg is the list dialog's grid. Switching off AutoGenerateColumns before binding keeps
        ' only the columns defined on it.
        Dim frmlista As frmArchivos_formato_factura_lista_campos = frmArchivos_formato_factura_lista_campos
        frmlista.dg.AutoGenerateColumns = False
        frmlista.dg.DataSource = dtCampos
        frmlista.ShowDialog()
        If frmlista.cancelado = False Then
            Dim rowCampos As DataSetArchivos_parametros_disenio_factura.LISTARow

            ' frmlista.nombre is looked up with FindByNOMBRE, which returns Nothing for a name not
            ' in this table. The dialog must therefore hand back a NOMBRE taken from this same
            ' list before the prefills below can read the row.
            rowCampos = dtCampos.FindByNOMBRE(frmlista.nombre)
            ' Only title, formula, format and length are prefilled. Position, alignment and the
            ' print-title checkbox keep whatever the fresh dialog shows, and those values are what
            ' gets stored on confirmation.
            Dim frmEdit As frmArchivos_formato_factura_formula_encabezado = frmArchivos_formato_factura_formula_encabezado
            frmEdit.txtTitulo.Text = rowCampos.TITULO
            frmEdit.txtFormula.Text = rowCampos.FORMULA
            frmEdit.txtFormato.Text = rowCampos.FORMATO
            frmEdit.txtLongitud.Text = rowCampos.LONGITUD.ToString
            frmEdit.ShowDialog()
            If frmEdit.cancelado = False Then
                Me.flag_modificado = True
                Dim rowCampos2 As DataSetArchivos_parametros_disenio_factura.CAMPOS_ENCABEZADORow
                id_campo += 1
                rowCampos2 = dtCampos_encabezado.NewCAMPOS_ENCABEZADORow
                rowCampos2.ID = id_campo
                rowCampos2.TIPO = "FORMULA"
                rowCampos2.TITULO = frmEdit.txtTitulo.Text
                rowCampos2.FORMULA = frmEdit.txtFormula.Text
                rowCampos2.FORMATO = frmEdit.txtFormato.Text
                rowCampos2.LONGITUD = Short.Parse(frmEdit.txtLongitud.Text)
                rowCampos2.ALINEADO = frmEdit.txtAlin.Text
                rowCampos2.POSICION_X = Single.Parse(frmEdit.txtPosicion_X.Text)
                rowCampos2.POSICION_Y = Single.Parse(frmEdit.txtPosicion_Y.Text)
                rowCampos2.IMPRIMIR_TITULO_CAMPO = frmEdit.chkImprimir_titulo_campo.Checked
                Me.dtCampos_encabezado.Rows.Add(rowCampos2)
                'Seteo la actual posición
                bsCampos_encabezado.Position = bsCampos_encabezado.Find("ID", id_campo)
            End If
            frmEdit.Dispose()
            frmEdit = Nothing

        End If
        frmlista.Dispose()
        frmlista = Nothing
    End Sub
    ''' <summary>
    ''' Detail catalog for invoices: 7 entries for FACTURA_B and FACTURA_C, and 9 for FACTURA_A,
    ''' which adds two columns before TOTAL.
    ''' </summary>
    Private Function ListaCamposFacturaDetalle() As DataSetArchivos_parametros_disenio_factura
        Dim dsCampos As New DataSetArchivos_parametros_disenio_factura
        Dim dtCampos As DataSetArchivos_parametros_disenio_factura.LISTADataTable
        dtCampos = dsCampos.LISTA
        Dim rowCampos As DataSetArchivos_parametros_disenio_factura.LISTARow

        rowCampos = dtCampos.NewLISTARow
        rowCampos.NOMBRE = "CODIGO DE ITEM"
        rowCampos.TITULO = "CODIGO"
        rowCampos.FORMULA = "CODID"
        rowCampos.FORMATO = ""
        rowCampos.LONGITUD = 11
        rowCampos.ALINEADO = "IZQUIERDA"
        dtCampos.Rows.Add(rowCampos)

        rowCampos = dtCampos.NewLISTARow
        rowCampos.NOMBRE = "DESCRIPCION DEL ITEM"
        rowCampos.TITULO = "DESCRIPCION"
        rowCampos.FORMULA = "DESCD"
        rowCampos.FORMATO = ""
        rowCampos.LONGITUD = 25
        rowCampos.ALINEADO = "IZQUIERDA"
        dtCampos.Rows.Add(rowCampos)

        rowCampos = dtCampos.NewLISTARow
        rowCampos.NOMBRE = "UNIDAD MEDIDA"
        rowCampos.TITULO = "UM"
        rowCampos.FORMULA = "UMD"
        rowCampos.FORMATO = ""
        rowCampos.LONGITUD = 11
        rowCampos.ALINEADO = "IZQUIERDA"
        dtCampos.Rows.Add(rowCampos)

        rowCampos = dtCampos.NewLISTARow
        rowCampos.NOMBRE = "CANTIDAD VENDIDA"
        rowCampos.TITULO = "CANTIDAD"
        rowCampos.FORMULA = "CANTD"
        ' FORMATO is read from the global at the moment the list is built. Changes to
        ' mVariablesGlobales.FORMATO_CANTIDAD appear in lists opened later, while rows already
        ' added keep the copy taken then.
        rowCampos.FORMATO = mVariablesGlobales.FORMATO_CANTIDAD
        rowCampos.LONGITUD = 11
        rowCampos.ALINEADO = "DERECHA"
        dtCampos.Rows.Add(rowCampos)

        rowCampos = dtCampos.NewLISTARow
        rowCampos.NOMBRE = "PRECIO UNITARIO DEL ITEM"
        rowCampos.TITULO = "PRECIO"
        rowCampos.FORMULA = "PRECD"
        rowCampos.FORMATO = mVariablesGlobales.FORMATO_PRECIO
        rowCampos.LONGITUD = 11
        rowCampos.ALINEADO = "DERECHA"
        dtCampos.Rows.Add(rowCampos)

        rowCampos = dtCampos.NewLISTARow
        rowCampos.NOMBRE = "% DE BONIFICACIÓN POR ITEM"
        rowCampos.TITULO = "% BONIF."
        rowCampos.FORMULA = "PBONID"
        rowCampos.FORMATO = "###,###,##0.00"
        rowCampos.LONGITUD = 11
        rowCampos.ALINEADO = "DERECHA"
        dtCampos.Rows.Add(rowCampos)

        ' The internal-tax and VAT-rate columns are added only for FACTURA_A, between the bonus
        ' column and TOTAL. The two If blocks test the same condition and keep that order.
        If PARAMETRO_TIPO = "FACTURA_A" Then
            rowCampos = dtCampos.NewLISTARow
            rowCampos.NOMBRE = "IMPUESTO INTERNO"
            rowCampos.TITULO = "IMP.INT."
            rowCampos.FORMULA = "IMPIND"
            rowCampos.FORMATO = "###,###,##0.00"
            rowCampos.LONGITUD = 11
            rowCampos.ALINEADO = "DERECHA"
            dtCampos.Rows.Add(rowCampos)
        End If

        If PARAMETRO_TIPO = "FACTURA_A" Then
            rowCampos = dtCampos.NewLISTARow
            rowCampos.NOMBRE = "% DE IVA"
            rowCampos.TITULO = "% IVA"
            rowCampos.FORMULA = "PIVAD"
            rowCampos.FORMATO = "###,###,##0.00"
            rowCampos.LONGITUD = 11
            rowCampos.ALINEADO = "DERECHA"
            dtCampos.Rows.Add(rowCampos)
        End If

        rowCampos = dtCampos.NewLISTARow
        rowCampos.NOMBRE = "TOTAL"
        rowCampos.TITULO = "TOTAL"
        rowCampos.FORMULA = "SUBTOTALD"
        rowCampos.FORMATO = "###,###,##0.00"
        rowCampos.LONGITUD = 11
        rowCampos.ALINEADO = "DERECHA"
        dtCampos.Rows.Add(rowCampos)

        Return dsCampos
    End Function
    ''' <summary>
    ''' Detail catalog for delivery notes, with 4 entries: code, description, unit and quantity. It
    ''' has no price, bonus or total columns.
    ''' </summary>
    Private Function ListaCamposRemitoDetalle() As DataSetArchivos_parametros_disenio_factura
        Dim dsCampos As New DataSetArchivos_parametros_disenio_factura
        Dim dtCampos As DataSetArchivos_parametros_disenio_factura.LISTADataTable
        dtCampos = dsCampos.LISTA
        Dim rowCampos As DataSetArchivos_parametros_disenio_factura.LISTARow

        rowCampos = dtCampos.NewLISTARow
        rowCampos.NOMBRE = "CODIGO DE ITEM"
        rowCampos.TITULO = "CODIGO"
        rowCampos.FORMULA = "CODID"
        rowCampos.FORMATO = ""
        rowCampos.LONGITUD = 11
        rowCampos.ALINEADO = "IZQUIERDA"
        dtCampos.Rows.Add(rowCampos)

        rowCampos = dtCampos.NewLISTARow
        rowCampos.NOMBRE = "DESCRIPCION DEL ITEM"
        rowCampos.TITULO = "DESCRIPCION"
        rowCampos.FORMULA = "DESCD"
        rowCampos.FORMATO = ""
        rowCampos.LONGITUD = 25
        rowCampos.ALINEADO = "IZQUIERDA"
        dtCampos.Rows.Add(rowCampos)

        rowCampos = dtCampos.NewLISTARow
        rowCampos.NOMBRE = "UNIDAD MEDIDA"
        rowCampos.TITULO = "UM"
        rowCampos.FORMULA = "UMD"
        rowCampos.FORMATO = ""
        rowCampos.LONGITUD = 11
        rowCampos.ALINEADO = "IZQUIERDA"
        dtCampos.Rows.Add(rowCampos)

        rowCampos = dtCampos.NewLISTARow
        rowCampos.NOMBRE = "CANTIDAD VENDIDA"
        rowCampos.TITULO = "CANTIDAD"
        rowCampos.FORMULA = "CANTD"
        rowCampos.FORMATO = mVariablesGlobales.FORMATO_CANTIDAD
        rowCampos.LONGITUD = 11
        rowCampos.ALINEADO = "DERECHA"
        dtCampos.Rows.Add(rowCampos)


        Return dsCampos
    End Function
    ''' <summary>
    ''' Same flow as the header list, except that alignment is also prefilled. The new row gets no
    ''' TIPO or Y, just like a hand-entered detail row.
    ''' </summary>
    Private Sub ListaCamposDetalleToolStripButton2_Click(sender As Object, e As EventArgs) Handles ListaCamposDetalleToolStripButton2.Click
        Dim dtCampos As DataSetArchivos_parametros_disenio_factura.LISTADataTable = Nothing
        Select Case PARAMETRO_TIPO
            Case "FACTURA_A", "FACTURA_B", "FACTURA_C"
                dtCampos = ListaCamposFacturaDetalle.LISTA
            Case "REMITO_R", "REMITO_X"
                dtCampos = ListaCamposRemitoDetalle.LISTA

        End Select

        Dim frmlista As frmArchivos_formato_factura_lista_campos = frmArchivos_formato_factura_lista_campos
        frmlista.dg.AutoGenerateColumns = False
        frmlista.dg.DataSource = dtCampos
        frmlista.ShowDialog()
        If frmlista.cancelado = False Then
            Dim rowCampos As DataSetArchivos_parametros_disenio_factura.LISTARow

            rowCampos = dtCampos.FindByNOMBRE(frmlista.nombre)
            Dim frmEdit As frmArchivos_formato_factura_formula_detalle = frmArchivos_formato_factura_formula_detalle
            frmEdit.txtTitulo.Text = rowCampos.TITULO
            frmEdit.txtFormula.Text = rowCampos.FORMULA
            frmEdit.txtFormato.Text = rowCampos.FORMATO
            frmEdit.txtLongitud.Text = rowCampos.LONGITUD.ToString
            frmEdit.txtAlin.Text = rowCampos.ALINEADO
            frmEdit.ShowDialog()
            If frmEdit.cancelado = False Then
                Me.flag_modificado = True
                Dim rowCampos2 As DataSetArchivos_parametros_disenio_factura.CAMPOS_DETALLERow
                id_campo += 1
                rowCampos2 = dtCampos_detalle.NewCAMPOS_DETALLERow
                rowCampos2.ID = id_campo
                rowCampos2.TITULO = frmEdit.txtTitulo.Text
                rowCampos2.FORMULA = frmEdit.txtFormula.Text
                rowCampos2.FORMATO = frmEdit.txtFormato.Text
                rowCampos2.LONGITUD = Short.Parse(frmEdit.txtLongitud.Text)
                rowCampos2.ALINEADO = frmEdit.txtAlin.Text
                rowCampos2.POSICION_X = Single.Parse(frmEdit.txtPosicion_X.Text)
                Me.dtCampos_detalle.Rows.Add(rowCampos2)
                'Seteo la actual posición
                bsCampos_detalle.Position = bsCampos_detalle.Find("ID", id_campo)
            End If
            frmEdit.Dispose()
            frmEdit = Nothing

        End If
        frmlista.Dispose()
        frmlista = Nothing
    End Sub

  
    ''' <summary>
    ''' Unlike the other catalogs, the content depends on PARAMETRO_TIPO inside the function: 14
    ''' entries for FACTURA_A, 4 for FACTURA_B, only SUBTOTAL for FACTURA_C and an empty table
    ''' otherwise. Both totals list buttons use it.
    ''' </summary>
    Private Function ListaCamposTotalesFactura() As DataSetArchivos_parametros_disenio_factura
        Dim dsCampos As New DataSetArchivos_parametros_disenio_factura
        Dim dtCampos As DataSetArchivos_parametros_disenio_factura.LISTADataTable
        dtCampos = dsCampos.LISTA
        Dim rowCampos As DataSetArchivos_parametros_disenio_factura.LISTARow

        Select Case PARAMETRO_TIPO
            Case "FACTURA_A"
                rowCampos = dtCampos.NewLISTARow
                rowCampos.NOMBRE = "SUBTOTAL"
                rowCampos.TITULO = "SUBTOTAL"
                rowCampos.FORMULA = "SUBTOTAL"
                rowCampos.FORMATO = "###,###,##0.00"
                rowCampos.LONGITUD = 11
                rowCampos.ALINEADO = "DERECHA"
                dtCampos.Rows.Add(rowCampos)

                rowCampos = dtCampos.NewLISTARow
                rowCampos.NOMBRE = "IMPORTE GRAVADO AL 21%"
                rowCampos.TITULO = "GRAVADO IVA 21%"
                ' The argument in parentheses matches the rate in NOMBRE, for example GRIVA(10.5)
                ' for the 10.5% entry and IVA(27) for the 27% tax entry.
                rowCampos.FORMULA = "GRIVA(21)"
                rowCampos.FORMATO = "###,###,##0.00"
                rowCampos.LONGITUD = 11
                rowCampos.ALINEADO = "DERECHA"
                dtCampos.Rows.Add(rowCampos)

                rowCampos = dtCampos.NewLISTARow
                rowCampos.NOMBRE = "IMPORTE GRAVADO AL 10.5%"
                rowCampos.TITULO = "GRAVADO IVA 10.5%"
                rowCampos.FORMULA = "GRIVA(10.5)"
                rowCampos.FORMATO = "###,###,##0.00"
                rowCampos.LONGITUD = 11
                rowCampos.ALINEADO = "DERECHA"
                dtCampos.Rows.Add(rowCampos)

                rowCampos = dtCampos.NewLISTARow
                rowCampos.NOMBRE = "IMPORTE GRAVADO AL 27%"
                rowCampos.TITULO = "GRAVADO IVA 27%"
                rowCampos.FORMULA = "GRIVA(27)"
                rowCampos.FORMATO = "###,###,##0.00"
                rowCampos.LONGITUD = 11
                rowCampos.ALINEADO = "DERECHA"
                dtCampos.Rows.Add(rowCampos)

                rowCampos = dtCampos.NewLISTARow
                rowCampos.NOMBRE = "IMPORTE GRAVADO AL 0%"
                rowCampos.TITULO = "GRAVADO IVA 0%"
                rowCampos.FORMULA = "GRIVA(0)"
                rowCampos.FORMATO = "###,###,##0.00"
                rowCampos.LONGITUD = 11
                rowCampos.ALINEADO = "DERECHA"
                dtCampos.Rows.Add(rowCampos)

                rowCampos = dtCampos.NewLISTARow
                rowCampos.NOMBRE = "TOTAL IMPORTE NO GRAVADO"
                rowCampos.TITULO = "NO GRAVADO"
                rowCampos.FORMULA = "NGIVA"
                rowCampos.FORMATO = "###,###,##0.00"
                rowCampos.LONGITUD = 11
                rowCampos.ALINEADO = "DERECHA"
                dtCampos.Rows.Add(rowCampos)

                rowCampos = dtCampos.NewLISTARow
                rowCampos.NOMBRE = "TOTAL IMPORTE EXENTO"
                rowCampos.TITULO = "IMPORTE EXENTO"
                rowCampos.FORMULA = "EXIVA"
                rowCampos.FORMATO = "###,###,##0.00"
                rowCampos.LONGITUD = 11
                rowCampos.ALINEADO = "DERECHA"
                dtCampos.Rows.Add(rowCampos)

                rowCampos = dtCampos.NewLISTARow
                rowCampos.NOMBRE = "TOTAL IMPORTE IMPUESTO INTERNO"
                rowCampos.TITULO = "IMP.INTERNO"
                rowCampos.FORMULA = "IMPIN"
                rowCampos.FORMATO = "###,###,##0.00"
                rowCampos.LONGITUD = 11
                rowCampos.ALINEADO = "DERECHA"
                dtCampos.Rows.Add(rowCampos)

                rowCampos = dtCampos.NewLISTARow
                rowCampos.NOMBRE = "TOTAL IMPORTE IVA AL 21%"
                rowCampos.TITULO = "IVA 21%"
                rowCampos.FORMULA = "IVA(21)"
                rowCampos.FORMATO = "###,###,##0.00"
                rowCampos.LONGITUD = 11
                rowCampos.ALINEADO = "DERECHA"
                dtCampos.Rows.Add(rowCampos)

                rowCampos = dtCampos.NewLISTARow
                rowCampos.NOMBRE = "TOTAL IMPORTE IVA AL 10.5%"
                rowCampos.TITULO = "IVA 10.5%"
                rowCampos.FORMULA = "IVA(10.5)"
                rowCampos.FORMATO = "###,###,##0.00"
                rowCampos.LONGITUD = 11
                rowCampos.ALINEADO = "DERECHA"
                dtCampos.Rows.Add(rowCampos)

                rowCampos = dtCampos.NewLISTARow
                rowCampos.NOMBRE = "TOTAL IMPORTE IVA AL 27%"
                rowCampos.TITULO = "IVA 27%"
                rowCampos.FORMULA = "IVA(27)"
                rowCampos.FORMATO = "###,###,##0.00"
                rowCampos.LONGITUD = 11
                rowCampos.ALINEADO = "DERECHA"
                dtCampos.Rows.Add(rowCampos)

                ' The three IMPU(?) entries share one formula; the NOMBRE text asks the user to
                ' replace the ? with a tax code in the editor. Their different NOMBRE values keep
                ' them apart as list keys. The first has LONGITUD 11 and the other two have 15.
                rowCampos = dtCampos.NewLISTARow
                rowCampos.NOMBRE = "IMPORTE PERCEPCION EN IVA (INDICAR CODIGO DE IMPUESTO)"
                rowCampos.TITULO = "PERC.IVA"
                rowCampos.FORMULA = "IMPU(?)"
                rowCampos.FORMATO = "###,###,##0.00"
                rowCampos.LONGITUD = 11
                rowCampos.ALINEADO = "DERECHA"
                dtCampos.Rows.Add(rowCampos)

                rowCampos = dtCampos.NewLISTARow
                rowCampos.NOMBRE = "IMPORTE PERCEPCION IIBB (INDICAR CODIGO DE IMPUESTO)"
                rowCampos.TITULO = "PERC.IIBB"
                rowCampos.FORMULA = "IMPU(?)"
                rowCampos.FORMATO = "###,###,##0.00"
                rowCampos.LONGITUD = 15
                rowCampos.ALINEADO = "DERECHA"
                dtCampos.Rows.Add(rowCampos)


                rowCampos = dtCampos.NewLISTARow
                rowCampos.NOMBRE = "IMPORTE PERCEPCION MUNICIPAL (INDICAR CODIGO)"
                rowCampos.TITULO = "PERC.MUNICIPAL"
                rowCampos.FORMULA = "IMPU(?)"
                rowCampos.FORMATO = "###,###,##0.00"
                rowCampos.LONGITUD = 15
                rowCampos.ALINEADO = "DERECHA"
                dtCampos.Rows.Add(rowCampos)

            ' FACTURA_B offers SUBTOTAL, the IVANC perception and the same IIBB and municipal
            ' IMPU(?) entries as FACTURA_A, with no per-rate rows.
            Case "FACTURA_B"
                rowCampos = dtCampos.NewLISTARow
                rowCampos.NOMBRE = "SUBTOTAL"
                rowCampos.TITULO = "SUBTOTAL"
                rowCampos.FORMULA = "SUBTOTAL"
                rowCampos.FORMATO = "###,###,##0.00"
                rowCampos.LONGITUD = 11
                rowCampos.ALINEADO = "DERECHA"
                dtCampos.Rows.Add(rowCampos)

                rowCampos = dtCampos.NewLISTARow
                rowCampos.NOMBRE = "IMPORTE PERCEPCION IVA NO CATEGORIZADOS"
                rowCampos.TITULO = "IVA NO CATEG."
                rowCampos.FORMULA = "IVANC"
                rowCampos.FORMATO = "###,###,##0.00"
                rowCampos.LONGITUD = 15
                rowCampos.ALINEADO = "DERECHA"
                dtCampos.Rows.Add(rowCampos)

                rowCampos = dtCampos.NewLISTARow
                rowCampos.NOMBRE = "IMPORTE PERCEPCION IIBB (INDICAR CODIGO DE IMPUESTO)"
                rowCampos.TITULO = "PERC.IIBB"
                rowCampos.FORMULA = "IMPU(?)"
                rowCampos.FORMATO = "###,###,##0.00"
                rowCampos.LONGITUD = 15
                rowCampos.ALINEADO = "DERECHA"
                dtCampos.Rows.Add(rowCampos)


                rowCampos = dtCampos.NewLISTARow
                rowCampos.NOMBRE = "IMPORTE PERCEPCION MUNICIPAL (INDICAR CODIGO)"
                rowCampos.TITULO = "PERC.MUNICIPAL"
                rowCampos.FORMULA = "IMPU(?)"
                rowCampos.FORMATO = "###,###,##0.00"
                rowCampos.LONGITUD = 15
                rowCampos.ALINEADO = "DERECHA"
                dtCampos.Rows.Add(rowCampos)

            Case "FACTURA_C"
                rowCampos = dtCampos.NewLISTARow
                rowCampos.NOMBRE = "SUBTOTAL"
                rowCampos.TITULO = "SUBTOTAL"
                rowCampos.FORMULA = "SUBTOTAL"
                rowCampos.FORMATO = "###,###,##0.00"
                rowCampos.LONGITUD = 11
                rowCampos.ALINEADO = "DERECHA"
                dtCampos.Rows.Add(rowCampos)
        End Select

        Return dsCampos
    End Function
    ''' <summary>
    ''' Totals catalog for delivery notes, with 13 entries regardless of R or X. The weight and
    ''' package totals use the number pattern, and the carrier, driver and plate fields use an empty
    ''' FORMATO and left alignment.
    ''' </summary>
    Private Function ListaCamposTotalesRemito() As DataSetArchivos_parametros_disenio_factura
        Dim dsCampos As New DataSetArchivos_parametros_disenio_factura
        Dim dtCampos As DataSetArchivos_parametros_disenio_factura.LISTADataTable
        dtCampos = dsCampos.LISTA
        Dim rowCampos As DataSetArchivos_parametros_disenio_factura.LISTARow


        rowCampos = dtCampos.NewLISTARow
        rowCampos.NOMBRE = "TOTAL KG BRUTO"
        rowCampos.TITULO = "TOTAL KG BRUTO"
        rowCampos.FORMULA = "PESO_BRUTO"
        rowCampos.FORMATO = "###,###,##0.00"
        rowCampos.LONGITUD = 11
        rowCampos.ALINEADO = "DERECHA"
        dtCampos.Rows.Add(rowCampos)

        rowCampos = dtCampos.NewLISTARow
        rowCampos.NOMBRE = "TOTAL KG TARA"
        rowCampos.TITULO = "TOTAL KG TARA"
        rowCampos.FORMULA = "PESO_TARA"
        rowCampos.FORMATO = "###,###,##0.00"
        rowCampos.LONGITUD = 11
        rowCampos.ALINEADO = "DERECHA"
        dtCampos.Rows.Add(rowCampos)

        rowCampos = dtCampos.NewLISTARow
        rowCampos.NOMBRE = "TOTAL KG NETO"
        rowCampos.TITULO = "TOTAL KG NETO"
        rowCampos.FORMULA = "PESO_NETO2"
        rowCampos.FORMATO = "###,###,##0.00"
        rowCampos.LONGITUD = 11
        rowCampos.ALINEADO = "DERECHA"
        dtCampos.Rows.Add(rowCampos)


        rowCampos = dtCampos.NewLISTARow
        rowCampos.NOMBRE = "BULTOS"
        rowCampos.TITULO = "BULTOS"
        rowCampos.FORMULA = "BULTOS"
        rowCampos.FORMATO = "###,###,##0.00"
        rowCampos.LONGITUD = 11
        rowCampos.ALINEADO = "DERECHA"
        dtCampos.Rows.Add(rowCampos)

        rowCampos = dtCampos.NewLISTARow
        rowCampos.NOMBRE = "NOMBRE DEL TRANSPORTISTA"
        rowCampos.TITULO = "NOMBRE TRANSPORT."
        rowCampos.FORMULA = "NOMTR"
        rowCampos.FORMATO = ""
        rowCampos.LONGITUD = 30
        rowCampos.ALINEADO = "IZQUIERDA"
        dtCampos.Rows.Add(rowCampos)

        rowCampos = dtCampos.NewLISTARow
        rowCampos.NOMBRE = "CUIT DEL TRANSPORTISTA"
        rowCampos.TITULO = "CUIT TRANSPORT."
        rowCampos.FORMULA = "CUITTR"
        rowCampos.FORMATO = ""
        rowCampos.LONGITUD = 11
        rowCampos.ALINEADO = "IZQUIERDA"
        dtCampos.Rows.Add(rowCampos)

        rowCampos = dtCampos.NewLISTARow
        rowCampos.NOMBRE = "DOM. DEL TRANSPORTISTA"
        rowCampos.TITULO = "DIRECCION TRANSPORT."
        rowCampos.FORMULA = "DOMITR"
        rowCampos.FORMATO = ""
        rowCampos.LONGITUD = 11
        rowCampos.ALINEADO = "IZQUIERDA"
        dtCampos.Rows.Add(rowCampos)

        rowCampos = dtCampos.NewLISTARow
        rowCampos.NOMBRE = "LOCALIDAD DEL TRANSPORTISTA"
        rowCampos.TITULO = "LOCALIDAD TRANSPORT."
        rowCampos.FORMULA = "LOCATR"
        rowCampos.FORMATO = ""
        rowCampos.LONGITUD = 11
        rowCampos.ALINEADO = "IZQUIERDA"
        dtCampos.Rows.Add(rowCampos)

        rowCampos = dtCampos.NewLISTARow
        rowCampos.NOMBRE = "PROVINCIA DEL TRANSPORTISTA"
        rowCampos.TITULO = "PROVINCIA TRANSPORT."
        rowCampos.FORMULA = "PROVTR"
        rowCampos.FORMATO = ""
        rowCampos.LONGITUD = 30
        rowCampos.ALINEADO = "IZQUIERDA"
        dtCampos.Rows.Add(rowCampos)

        rowCampos = dtCampos.NewLISTARow
        rowCampos.NOMBRE = "NOMBRE DEL CHOFER"
        rowCampos.TITULO = "NOMBRE CHOFER"
        rowCampos.FORMULA = "NOMCHOF"
        rowCampos.FORMATO = ""
        rowCampos.LONGITUD = 30
        rowCampos.ALINEADO = "IZQUIERDA"
        dtCampos.Rows.Add(rowCampos)

        rowCampos = dtCampos.NewLISTARow
        rowCampos.NOMBRE = "DOCUMENTO DEL CHOFER"
        rowCampos.TITULO = "DOCUMENTO CHOFER"
        rowCampos.FORMULA = "DOCCHOF"
        rowCampos.FORMATO = ""
        rowCampos.LONGITUD = 11
        rowCampos.ALINEADO = "IZQUIERDA"
        dtCampos.Rows.Add(rowCampos)

        rowCampos = dtCampos.NewLISTARow
        rowCampos.NOMBRE = "PATENTE DEL CAMION"
        rowCampos.TITULO = "PATENTE CAMION"
        rowCampos.FORMULA = "PATE1"
        rowCampos.FORMATO = ""
        rowCampos.LONGITUD = 11
        rowCampos.ALINEADO = "IZQUIERDA"
        dtCampos.Rows.Add(rowCampos)

        rowCampos = dtCampos.NewLISTARow
        rowCampos.NOMBRE = "PATENTE DEL ACOPLADO"
        rowCampos.TITULO = "PATENTE ACOPLADO"
        rowCampos.FORMULA = "PATE2"
        rowCampos.FORMATO = ""
        rowCampos.LONGITUD = 11
        rowCampos.ALINEADO = "IZQUIERDA"
        dtCampos.Rows.Add(rowCampos)

        Return dsCampos
    End Function
    ''' <summary>
    ''' Adds a catalog entry to the first totals band. It shares the catalog builder with
    ''' ListaCamposTotal2ToolStripButton5_Click and differs only in the target table and
    ''' BindingSource.
    ''' </summary>
    Private Sub ListaCamposTotalesToolStripButton3_Click(sender As Object, e As EventArgs) Handles ListaCamposTotales1ToolStripButton3.Click
        Dim dtCampos As DataSetArchivos_parametros_disenio_factura.LISTADataTable = Nothing
        Select Case PARAMETRO_TIPO
            Case "FACTURA_A", "FACTURA_B", "FACTURA_C"
                dtCampos = ListaCamposTotalesFactura.LISTA
            Case "REMITO_R", "REMITO_X"
                dtCampos = ListaCamposTotalesRemito.LISTA

        End Select

        Dim frmlista As frmArchivos_formato_factura_lista_campos = frmArchivos_formato_factura_lista_campos
        frmlista.dg.AutoGenerateColumns = False
        frmlista.dg.DataSource = dtCampos
        frmlista.ShowDialog()
        If frmlista.cancelado = False Then
            Dim rowCampos As DataSetArchivos_parametros_disenio_factura.LISTARow

            rowCampos = dtCampos.FindByNOMBRE(frmlista.nombre)
            Dim frmEdit As frmArchivos_formato_factura_formula_total = frmArchivos_formato_factura_formula_total
            frmEdit.txtTitulo.Text = rowCampos.TITULO
            ' Title placement is preset to index 1 for every catalog entry, because the catalog
            ' has no placement column. The user can still change it before confirming.
            frmEdit.txtLugar_titulo.SelectedIndex = 1
            frmEdit.txtFormula.Text = rowCampos.FORMULA
            frmEdit.txtFormato.Text = rowCampos.FORMATO
            frmEdit.txtLongitud.Text = rowCampos.LONGITUD.ToString
            frmEdit.txtAlin.Text = rowCampos.ALINEADO
            frmEdit.ShowDialog()
            If frmEdit.cancelado = False Then
                Me.flag_modificado = True
                Dim rowCampos2 As DataSetArchivos_parametros_disenio_factura.CAMPOS_TOTALRow
                id_campo += 1
                rowCampos2 = dtCampos_totales1.NewCAMPOS_TOTALRow
                rowCampos2.ID = id_campo
                rowCampos2.TIPO = "FORMULA"
                rowCampos2.TITULO = frmEdit.txtTitulo.Text
                rowCampos2.LUGAR_TITULO = frmEdit.txtLugar_titulo.SelectedIndex
                rowCampos2.FORMULA = frmEdit.txtFormula.Text
                rowCampos2.FORMATO = frmEdit.txtFormato.Text
                rowCampos2.LONGITUD = Short.Parse(frmEdit.txtLongitud.Text)
                rowCampos2.ALINEADO = frmEdit.txtAlin.Text
                rowCampos2.POSICION_X = Single.Parse(frmEdit.txtPosicion_X.Text)
                rowCampos2.POSICION_Y = Single.Parse(frmEdit.txtPosicion_Y.Text)
                Me.dtCampos_totales1.Rows.Add(rowCampos2)
                'Seteo la actual posición
                bsCampos_total1.Position = bsCampos_total1.Find("ID", id_campo)
            End If
            frmEdit.Dispose()
            frmEdit = Nothing

        End If
        frmlista.Dispose()
        frmlista = Nothing
    End Sub

#Region "PROPIEDADES"
    ''' <summary>
    ''' Copies every layout setting into the properties dialog and, on confirmation, parses them all
    ''' back. The assignments run one field at a time, so an entry that fails to parse raises an
    ''' exception after the earlier fields have already been overwritten.
    ''' </summary>
    Private Sub PropiedadesToolStripButton_Click(sender As Object, e As EventArgs) Handles PropiedadesToolStripButton.Click
        Dim frmPropiedades As frmArchivos_formato_factura_propiedades = frmArchivos_formato_factura_propiedades
        frmPropiedades.txtAltura_pagina.Text = altura_pagina.ToString
        frmPropiedades.txtNombre_Fuente_encabezado.Text = nombre_fuente_encabezado
        frmPropiedades.txtTamaño_fuente_encabezado.Text = tamano_fuente_encabezado.ToString
        frmPropiedades.chkEncabezado_imprimir_negrita.Checked = encabezado_imprimir_negrita
        frmPropiedades.txtNombre_fuente_detalle.Text = nombre_fuente_detalle
        frmPropiedades.chkDetalle_Imprimir_negrita.Checked = detalle_imprimir_negrita
        frmPropiedades.txtTamaño_fuente_detalle.Text = tamano_fuente_detalle.ToString
        frmPropiedades.chkImprimir_titulos_campo.Checked = imprimir_titulos_campo
        frmPropiedades.txtAltura_encabezado.Text = altura_encabezado.ToString
        frmPropiedades.txtInterlineado.Text = interlineado_detalle.ToString
        frmPropiedades.txtAltura_totales.Text = altura_totales.ToString
        frmPropiedades.txtNombre_fuente_totales.Text = nombre_fuente_totales
        frmPropiedades.chkTotales_imprimir_negrita.Checked = totales_imprimir_negrita
        frmPropiedades.txtTamaño_fuente_totales.Text = tamano_fuente_totales.ToString
        ' The enum is shown as the combo's SelectedIndex and read back the same way, so enum
        ' values must line up with item positions. An index outside the combo's range makes this
        ' assignment throw.
        frmPropiedades.txtLugar_titulo_total.SelectedIndex = lugar_titulo_campo_total
        frmPropiedades.txtPosicion_X_totales.Text = posicion_x_campo_total.ToString
        frmPropiedades.txtPosicion_Y_totales.Text = posicion_y_campo_total.ToString
        frmPropiedades.txtAlineado_campo_total.Text = alineado_campo_total
        frmPropiedades.txtTotales2_altura.Text = totales2_altura.ToString
        frmPropiedades.ShowDialog()
        If frmPropiedades.cancelado = False Then
            Me.flag_modificado = True
            altura_pagina = Decimal.Parse(frmPropiedades.txtAltura_pagina.Text)
            nombre_fuente_encabezado = frmPropiedades.txtNombre_Fuente_encabezado.Text
            tamano_fuente_encabezado = Single.Parse(frmPropiedades.txtTamaño_fuente_encabezado.Text)
            encabezado_imprimir_negrita = frmPropiedades.chkEncabezado_imprimir_negrita.Checked
            nombre_fuente_detalle = frmPropiedades.txtNombre_fuente_detalle.Text
            tamano_fuente_detalle = Single.Parse(frmPropiedades.txtTamaño_fuente_detalle.Text)
            detalle_imprimir_negrita = frmPropiedades.chkDetalle_Imprimir_negrita.Checked
            altura_encabezado = Single.Parse(frmPropiedades.txtAltura_encabezado.Text)
            imprimir_titulos_campo = frmPropiedades.chkImprimir_titulos_campo.Checked
            interlineado_detalle = Single.Parse(frmPropiedades.txtInterlineado.Text)
            altura_totales = Single.Parse(frmPropiedades.txtAltura_totales.Text)
            nombre_fuente_totales = frmPropiedades.txtNombre_fuente_totales.Text
            tamano_fuente_totales = Single.Parse(frmPropiedades.txtTamaño_fuente_totales.Text)
            totales_imprimir_negrita = frmPropiedades.chkTotales_imprimir_negrita.Checked
            lugar_titulo_campo_total = frmPropiedades.txtLugar_titulo_total.SelectedIndex
            posicion_x_campo_total = Single.Parse(frmPropiedades.txtPosicion_X_totales.Text)
            posicion_y_campo_total = Single.Parse(frmPropiedades.txtPosicion_Y_totales.Text)
            alineado_campo_total = frmPropiedades.txtAlineado_campo_total.Text
            totales2_altura = Single.Parse(frmPropiedades.txtTotales2_altura.Text)
        End If
        frmPropiedades.Dispose()
        frmPropiedades = Nothing
    End Sub

#End Region

    ''' <summary>
    ''' Adds a header TEXTO row holding only a title and X/Y. The formula columns stay unset, and
    ''' CodificarXML writes the row as a ClassNodoTexto.
    ''' </summary>
    Private Sub NuevoTextoToolStripButton1_Click(sender As Object, e As EventArgs) Handles NuevoTextoToolStripButton1.Click
        Dim frmEdit As frmArchivos_formato_factura_texto = frmArchivos_formato_factura_texto
        frmEdit.ShowDialog()
        If frmEdit.cancelado = False Then
            Me.flag_modificado = True
            Dim rowCampos As DataSetArchivos_parametros_disenio_factura.CAMPOS_ENCABEZADORow
            id_campo += 1
            rowCampos = dtCampos_encabezado.NewCAMPOS_ENCABEZADORow
            rowCampos.ID = id_campo
            rowCampos.TIPO = "TEXTO"
            rowCampos.TITULO = frmEdit.txtTitulo.Text
            rowCampos.POSICION_X = Single.Parse(frmEdit.txtPosicion_X.Text)
            rowCampos.POSICION_Y = Single.Parse(frmEdit.txtPosicion_Y.Text)
            Me.dtCampos_encabezado.Rows.Add(rowCampos)
            'Seteo la actual posición
            bsCampos_encabezado.Position = bsCampos_encabezado.Find("ID", id_campo)
        End If
        frmEdit.Dispose()
        frmEdit = Nothing
    End Sub

    ''' <summary>
    ''' Same as NuevoTextoToolStripButton1_Click, but the text row goes into the first totals band.
    ''' </summary>
    Private Sub NuevoTextoToolStripButton3_Click(sender As Object, e As EventArgs) Handles NuevoTextoTotal1ToolStripButton3.Click
        Dim frmEdit As frmArchivos_formato_factura_texto = frmArchivos_formato_factura_texto
        frmEdit.ShowDialog()
        If frmEdit.cancelado = False Then
            Me.flag_modificado = True
            Dim rowCampos As DataSetArchivos_parametros_disenio_factura.CAMPOS_TOTALRow
            id_campo += 1
            rowCampos = dtCampos_totales1.NewCAMPOS_TOTALRow
            rowCampos.ID = id_campo
            rowCampos.TIPO = "TEXTO"
            rowCampos.TITULO = frmEdit.txtTitulo.Text
            rowCampos.POSICION_X = Single.Parse(frmEdit.txtPosicion_X.Text)
            rowCampos.POSICION_Y = Single.Parse(frmEdit.txtPosicion_Y.Text)
            Me.dtCampos_totales1.Rows.Add(rowCampos)
            'Seteo la actual posición
            bsCampos_total1.Position = bsCampos_total1.Find("ID", id_campo)
        End If
        frmEdit.Dispose()
        frmEdit = Nothing
    End Sub

    ''' <summary>
    ''' Routes through cmdSalir_Click so the toolbar button, the Escape key and the Salir button all
    ''' end in the same Close call.
    ''' </summary>
    Private Sub SalirToolStripButton10_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton10.Click
        Call cmdSalir_Click(sender, e)
    End Sub

    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Serializes the whole current design and overwrites the stored layout for PARAMETRO_TIPO and
    ''' mDB.REGISTRO_CUIT. That is the value the matching SELECT_FORMATO call reads on the next
    ''' Load.
    ''' </summary>
    Private Sub GrabarToolStripButton_Click_1(sender As Object, e As EventArgs) Handles GrabarToolStripButton.Click
        Dim Formato As String = Me.CodificarXML

        ' Each voucher kind writes to its own stored layout. A PARAMETRO_TIPO outside these five
        ' writes nothing.
        Select Case PARAMETRO_TIPO
            Case "FACTURA_A"
                Call oTABLA_CUITS.UPDATE_FORMATO_COMPROBANTES_A(mDB.REGISTRO_CUIT, Formato)
            Case "FACTURA_B"
                Call oTABLA_CUITS.UPDATE_FORMATO_COMPROBANTES_B(mDB.REGISTRO_CUIT, Formato)
            Case "FACTURA_C"
                Call oTABLA_CUITS.UPDATE_FORMATO_COMPROBANTES_C(mDB.REGISTRO_CUIT, Formato)
            Case "REMITO_R"
                Call oTABLA_CUITS.UPDATE_FORMATO_REMITOS_R(mDB.REGISTRO_CUIT, Formato)
            Case "REMITO_X"
                Call oTABLA_CUITS.UPDATE_FORMATO_REMITOS_X(mDB.REGISTRO_CUIT, Formato)
        End Select
        ' Clearing the flag here lets the form close afterwards without the unsaved-changes
        ' prompt.
        Me.flag_modificado = False
        MessageBox.Show("El registro fue grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
    ''' <summary>
    ''' Builds the XML text from scratch. A new ClassFormatoComprobanteXML receives every layout
    ''' setting and then one node per table row in four lists, and the OuterXml of its own
    ''' CodificarXML result is returned. It only reads the form's fields and tables, so saving and
    ''' exporting can both call it freely.
    ''' </summary>
    Private Function CodificarXML() As String
        Dim CLASE_FORMATO_COMPROBANTE As New ClassFormatoComprobanteXML
        CLASE_FORMATO_COMPROBANTE.tipo_documento = PARAMETRO_TIPO
        CLASE_FORMATO_COMPROBANTE.pagina_altura = altura_pagina
        CLASE_FORMATO_COMPROBANTE.NombreFuenteEncabezado = nombre_fuente_encabezado
        CLASE_FORMATO_COMPROBANTE.TamanoFuenteEncabezado = tamano_fuente_encabezado
        CLASE_FORMATO_COMPROBANTE.encabezado_imprimir_negrita = encabezado_imprimir_negrita
        CLASE_FORMATO_COMPROBANTE.NombreFuenteDetalle = nombre_fuente_detalle
        CLASE_FORMATO_COMPROBANTE.TamanoFuenteDetalle = tamano_fuente_detalle
        CLASE_FORMATO_COMPROBANTE.detalle_imprimir_negrita = detalle_imprimir_negrita
        CLASE_FORMATO_COMPROBANTE.altura_encabezado = altura_encabezado
        CLASE_FORMATO_COMPROBANTE.interlineado_detalle = interlineado_detalle
        CLASE_FORMATO_COMPROBANTE.imprimir_titulos_campo_detalle = imprimir_titulos_campo
        CLASE_FORMATO_COMPROBANTE.totales_altura = altura_totales
        CLASE_FORMATO_COMPROBANTE.NombreFuenteTotales = nombre_fuente_totales
        CLASE_FORMATO_COMPROBANTE.TamanoFuenteTotales = tamano_fuente_totales
        CLASE_FORMATO_COMPROBANTE.totales_imprimir_negrita = totales_imprimir_negrita
        CLASE_FORMATO_COMPROBANTE.lugar_titulo_total = lugar_titulo_campo_total
        CLASE_FORMATO_COMPROBANTE.posicion_x_campo_total = posicion_x_campo_total
        CLASE_FORMATO_COMPROBANTE.posicion_y_campo_total = posicion_y_campo_total
        CLASE_FORMATO_COMPROBANTE.alineado_campo_total = alineado_campo_total
        CLASE_FORMATO_COMPROBANTE.totales2_altura = totales2_altura

        ' Clearing first makes the list hold exactly the table's rows.
        CLASE_FORMATO_COMPROBANTE.NodosEncabezadoList.Clear()
        ' Iterates the table's Rows rather than the sorted BindingSource, so nodes follow row
        ' insertion order. After a load that is the order the nodes came from the XML, not the
        ' Y-then-X order the grid shows. Any TIPO other than FORMULA is written as a text node
        ' carrying only title and position.
        For Each rowEncabezado As DataSetArchivos_parametros_disenio_factura.CAMPOS_ENCABEZADORow In Me.dtCampos_encabezado.Rows
            If rowEncabezado.TIPO = "FORMULA" Then
                CLASE_FORMATO_COMPROBANTE.NodosEncabezadoList.Add(New ClassNodoEncabezadoXML(rowEncabezado.TITULO, rowEncabezado.FORMULA, rowEncabezado.FORMATO, rowEncabezado.LONGITUD, rowEncabezado.ALINEADO, rowEncabezado.POSICION_X, rowEncabezado.POSICION_Y, rowEncabezado.IMPRIMIR_TITULO_CAMPO))
            Else
                CLASE_FORMATO_COMPROBANTE.NodosEncabezadoList.Add(New ClassNodoTexto(rowEncabezado.TITULO, rowEncabezado.POSICION_X, rowEncabezado.POSICION_Y))
            End If
        Next


        CLASE_FORMATO_COMPROBANTE.NodosDetalleList.Clear()
        ' Every detail row becomes a ClassNodoDetalleXML built from title, formula, format,
        ' length, alignment and X; no text nodes exist in this band.
        For Each rowDetalle As DataSetArchivos_parametros_disenio_factura.CAMPOS_DETALLERow In Me.dtCampos_detalle.Rows
            Dim nodo As New ClassNodoDetalleXML(rowDetalle.TITULO, rowDetalle.FORMULA, rowDetalle.FORMATO, rowDetalle.LONGITUD, rowDetalle.ALINEADO, rowDetalle.POSICION_X)
            CLASE_FORMATO_COMPROBANTE.NodosDetalleList.Add(nodo)
        Next

        CLASE_FORMATO_COMPROBANTE.NodosTotalesList2.Clear()
        ' Totals 2 is filled before totals 1, the same order in which InicializaDataGrid reads
        ' them back. Formula and text rows are split by TIPO as in the header loop.
        For Each rowTotales2 As DataSetArchivos_parametros_disenio_factura.CAMPOS_TOTALRow In Me.dtCampos_totales2.Rows
            If rowTotales2.TIPO = "FORMULA" Then
                CLASE_FORMATO_COMPROBANTE.NodosTotalesList2.Add(New ClassNodoTotalesXML(rowTotales2.TITULO, rowTotales2.LUGAR_TITULO, rowTotales2.FORMULA, rowTotales2.FORMATO, rowTotales2.LONGITUD, rowTotales2.ALINEADO, rowTotales2.POSICION_X, rowTotales2.POSICION_Y))
            Else
                CLASE_FORMATO_COMPROBANTE.NodosTotalesList2.Add(New ClassNodoTexto(rowTotales2.TITULO, rowTotales2.POSICION_X, rowTotales2.POSICION_Y))
            End If
        Next

        CLASE_FORMATO_COMPROBANTE.NodosTotalesList1.Clear()
        For Each rowTotales As DataSetArchivos_parametros_disenio_factura.CAMPOS_TOTALRow In Me.dtCampos_totales1.Rows
            If rowTotales.TIPO = "FORMULA" Then
                Dim nodo As New ClassNodoTotalesXML(rowTotales.TITULO, rowTotales.LUGAR_TITULO, rowTotales.FORMULA, rowTotales.FORMATO, rowTotales.LONGITUD, rowTotales.ALINEADO, rowTotales.POSICION_X, rowTotales.POSICION_Y)
                CLASE_FORMATO_COMPROBANTE.NodosTotalesList1.Add(nodo)
            Else
                Dim nodo As New ClassNodoTexto(rowTotales.TITULO, rowTotales.POSICION_X, rowTotales.POSICION_Y)
                CLASE_FORMATO_COMPROBANTE.NodosTotalesList1.Add(nodo)
            End If
        Next

        ' Only the string form is returned. Saving stores it as is, and export reparses it before
        ' writing to disk.
        Return CLASE_FORMATO_COMPROBANTE.CodificarXML.OuterXml
    End Function

    ''' <summary>
    ''' Writes the same XML the save button would store, but to a file the user chooses. It does not
    ''' touch flag_modificado, so a design that is exported but not saved still prompts on close.
    ''' </summary>
    Private Sub ExportarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExportarToolStripMenuItem.Click
        Dim Config As String = Me.CodificarXML
        Dim SaveFileDialog1 As New SaveFileDialog()
        SaveFileDialog1.Filter = "Archivo XML|*.xml"
        ' Any dialog result other than Cancel continues to the write.
        If SaveFileDialog1.ShowDialog <> System.Windows.Forms.DialogResult.Cancel Then
            Try
                If SaveFileDialog1.FileName <> "" Then
                    ' The string is reparsed into an XmlDocument before Save, so output that is
                    ' not well-formed fails here and reaches the same error dialog as a write
                    ' failure.
                    Dim Archivo = New System.Xml.XmlDocument
                    Archivo.LoadXml(Config)
                    Archivo.Save(SaveFileDialog1.FileName)
                End If
            Catch ex As Exception
                ' Exit Sub skips the success message, so the user sees only the error.
                oMessageBox.MostrarExepcion("Error al grabar el archivo.", "Editor de formatos de comprobante de GT.", ex, "Verifique errores en el nombre buscando signos especiales u otro que pudiera no estar soportado en Windows, también asegúrese de contar con los permisos suficientes en la carpeta destino.")
                Exit Sub
            End Try
            MessageBox.Show("El registro fue grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    ''' <summary>
    ''' Replaces the whole in-memory design with the content of a chosen XML file. Nothing reaches
    ''' the database until Grabar, and flag_modificado is set so that closing prompts.
    ''' </summary>
    Private Sub ImportarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImportarToolStripMenuItem.Click
        Dim OpenFileDialog As New System.Windows.Forms.OpenFileDialog()
        OpenFileDialog.Filter = "Archivo XML|*.xml"
        If OpenFileDialog.ShowDialog <> System.Windows.Forms.DialogResult.Cancel Then
            Dim Archivo = New System.Xml.XmlDocument
            ' With XmlResolver set to Nothing, the document does not fetch external resources,
            ' such as DTDs or entities the file refers to, while loading.
            Archivo.XmlResolver = Nothing
            Try
                ' Only reading and parsing the file are guarded. Exceptions raised later, while
                ' InicializaDataGrid interprets the content, are not caught in this handler.
                Archivo.Load(OpenFileDialog.FileName)
            Catch ex As Exception
                oMessageBox.MostrarExepcion("Error al leer el archivo.", "Editor de formatos de comprobante de GT.", ex, "Verifique que el archivo sea un XML válido y que cuente con permisos de lectura sobre el mismo.")
                Exit Sub
            End Try
            Dim Config As String = Archivo.OuterXml
            If Config <> "" Then
                ' InicializaDataGrid clears and refills all four tables and the settings fields,
                ' so the imported file fully replaces the current design rather than merging with
                ' it.
                Call InicializaDataGrid(Config)
                Me.flag_modificado = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Loads a layout XML string into the form. The settings fields are copied from a
    ''' ClassFormatoComprobanteXML fed the string, then each of the four tables is cleared and
    ''' refilled from its node list. Load and the import handler call it, and the bound grids pick
    ''' up the new rows without rebinding.
    ''' </summary>
    Private Sub InicializaDataGrid(ByVal CadenaXML As String)
        '************************************************************************************************
        'Inicializo el objeto configuracion con los datos del XML por la clase PROPIEDADES
        Dim CLASE_FORMATO_COMPROBANTE As New ClassFormatoComprobanteXML
        ' The settings below are read right after CadenaXML is assigned, so that assignment is
        ' expected to fill the object's properties from the string.
        CLASE_FORMATO_COMPROBANTE.CadenaXML = CadenaXML
        altura_pagina = CLASE_FORMATO_COMPROBANTE.pagina_altura
        nombre_fuente_encabezado = CLASE_FORMATO_COMPROBANTE.NombreFuenteEncabezado
        tamano_fuente_encabezado = CLASE_FORMATO_COMPROBANTE.TamanoFuenteEncabezado
        encabezado_imprimir_negrita = CLASE_FORMATO_COMPROBANTE.encabezado_imprimir_negrita
        altura_encabezado = CLASE_FORMATO_COMPROBANTE.altura_encabezado
        nombre_fuente_detalle = CLASE_FORMATO_COMPROBANTE.NombreFuenteDetalle
        tamano_fuente_detalle = CLASE_FORMATO_COMPROBANTE.TamanoFuenteDetalle
        detalle_imprimir_negrita = CLASE_FORMATO_COMPROBANTE.detalle_imprimir_negrita
        interlineado_detalle = CLASE_FORMATO_COMPROBANTE.interlineado_detalle
        imprimir_titulos_campo = CLASE_FORMATO_COMPROBANTE.imprimir_titulos_campo_detalle
        nombre_fuente_totales = CLASE_FORMATO_COMPROBANTE.NombreFuenteTotales
        totales_imprimir_negrita = CLASE_FORMATO_COMPROBANTE.totales_imprimir_negrita
        tamano_fuente_totales = CLASE_FORMATO_COMPROBANTE.TamanoFuenteTotales
        lugar_titulo_campo_total = CLASE_FORMATO_COMPROBANTE.lugar_titulo_total
        alineado_campo_total = CLASE_FORMATO_COMPROBANTE.alineado_campo_total
        posicion_x_campo_total = CLASE_FORMATO_COMPROBANTE.posicion_x_campo_total
        posicion_y_campo_total = CLASE_FORMATO_COMPROBANTE.posicion_y_campo_total
        totales2_altura = CLASE_FORMATO_COMPROBANTE.totales2_altura


        '************************************************************************************************
        'BUCLE para completar la grilla del ENCABEZADO
        Me.dtCampos_encabezado.Rows.Clear()
        ' Nodes are read through the common ClassNodoDocumentoXML type, so formula and text nodes
        ' land in one table. Their tipo later decides which editor the row opens and which node
        ' class CodificarXML writes.
        For Each NodoEncabezado As ClassNodoDocumentoXML In CLASE_FORMATO_COMPROBANTE.NodosEncabezadoList
            ' id_campo is never reset, so IDs keep rising across loads. Loading 3 header, 2
            ' detail, 0 totals 2 and 4 totals 1 nodes into a fresh form numbers them 1 to 3, 4 and
            ' 5, and 6 to 9. The next added field then gets 10.
            id_campo += 1
            Dim rowCampos As DataSetArchivos_parametros_disenio_factura.CAMPOS_ENCABEZADORow
            rowCampos = dtCampos_encabezado.NewCAMPOS_ENCABEZADORow
            rowCampos.ID = id_campo
            rowCampos.TIPO = NodoEncabezado.tipo
            rowCampos.TITULO = NodoEncabezado.Titulo
            rowCampos.FORMULA = NodoEncabezado.Formula
            rowCampos.FORMATO = NodoEncabezado.Formato
            rowCampos.LONGITUD = NodoEncabezado.Longitud
            rowCampos.ALINEADO = NodoEncabezado.Alineado
            rowCampos.POSICION_X = NodoEncabezado.x
            rowCampos.POSICION_Y = NodoEncabezado.y
            rowCampos.IMPRIMIR_TITULO_CAMPO = NodoEncabezado.imprimir_titulo_campo
            dtCampos_encabezado.Rows.Add(rowCampos)
        Next

        'BUCLE para completar la grilla del DETALLE
        Me.dtCampos_detalle.Rows.Clear()
        ' Only title, formula, format, length, alignment and X are taken from detail nodes,
        ' matching the columns CodificarXML writes for this band.
        For Each NodoDetalle As ClassNodoDocumentoXML In CLASE_FORMATO_COMPROBANTE.NodosDetalleList
            id_campo += 1
            Dim rowCampos As DataSetArchivos_parametros_disenio_factura.CAMPOS_DETALLERow
            rowCampos = dtCampos_detalle.NewCAMPOS_DETALLERow
            rowCampos.ID = id_campo
            rowCampos.TITULO = NodoDetalle.Titulo
            rowCampos.FORMULA = NodoDetalle.Formula
            rowCampos.FORMATO = NodoDetalle.Formato
            rowCampos.LONGITUD = NodoDetalle.Longitud
            rowCampos.ALINEADO = NodoDetalle.Alineado
            rowCampos.POSICION_X = NodoDetalle.x
            dtCampos_detalle.Rows.Add(rowCampos)
        Next


        '************************************************************************************************
        'BUCLE para completar la grilla de TOTALES 2
        Me.dtCampos_totales2.Rows.Clear()
        ' Totals nodes also carry lugar_titulo, which the totals editors later map back to the
        ' combo box index.
        For Each NodoTOTALES2 As ClassNodoDocumentoXML In CLASE_FORMATO_COMPROBANTE.NodosTotalesList2
            id_campo += 1
            Dim rowCampos As DataSetArchivos_parametros_disenio_factura.CAMPOS_TOTALRow
            rowCampos = dtCampos_totales2.NewCAMPOS_TOTALRow
            rowCampos.ID = id_campo
            rowCampos.TIPO = NodoTOTALES2.tipo
            rowCampos.TITULO = NodoTOTALES2.Titulo
            rowCampos.LUGAR_TITULO = NodoTOTALES2.lugar_titulo
            rowCampos.FORMULA = NodoTOTALES2.Formula
            rowCampos.FORMATO = NodoTOTALES2.Formato
            rowCampos.LONGITUD = NodoTOTALES2.Longitud
            rowCampos.ALINEADO = NodoTOTALES2.Alineado
            rowCampos.POSICION_X = NodoTOTALES2.x
            rowCampos.POSICION_Y = NodoTOTALES2.y
            dtCampos_totales2.Rows.Add(rowCampos)
        Next
 
        '************************************************************************************************
        'BUCLE para completar la grilla de TOTALES 1
        Me.dtCampos_totales1.Rows.Clear()
        For Each NodoTOTALES1 As ClassNodoDocumentoXML In CLASE_FORMATO_COMPROBANTE.NodosTotalesList1
            id_campo += 1
            Dim rowCampos As DataSetArchivos_parametros_disenio_factura.CAMPOS_TOTALRow
            rowCampos = dtCampos_totales1.NewCAMPOS_TOTALRow
            rowCampos.ID = id_campo
            rowCampos.TIPO = NodoTOTALES1.tipo
            rowCampos.TITULO = NodoTOTALES1.Titulo
            rowCampos.LUGAR_TITULO = NodoTOTALES1.lugar_titulo
            rowCampos.FORMULA = NodoTOTALES1.Formula
            rowCampos.FORMATO = NodoTOTALES1.Formato
            rowCampos.LONGITUD = NodoTOTALES1.Longitud
            rowCampos.ALINEADO = NodoTOTALES1.Alineado
            rowCampos.POSICION_X = NodoTOTALES1.x
            rowCampos.POSICION_Y = NodoTOTALES1.y
            dtCampos_totales1.Rows.Add(rowCampos)
        Next

        CLASE_FORMATO_COMPROBANTE = Nothing
    End Sub

    ''' <summary>
    ''' Adds a FORMULA row to the second totals band, following the same steps as
    ''' NuevaFormulaTotal1ToolStripButton3_Click but with dtCampos_totales2 and bsCampos_total2.
    ''' </summary>
    Private Sub NuevaFormula2ToolStripButton2_Click(sender As Object, e As EventArgs) Handles NuevaFormulaTotal2ToolStripButton2.Click

        Dim frmEdit As frmArchivos_formato_factura_formula_total = frmArchivos_formato_factura_formula_total
        frmEdit.ShowDialog()
        If frmEdit.cancelado = False Then
            Me.flag_modificado = True
            Dim rowCampos As DataSetArchivos_parametros_disenio_factura.CAMPOS_TOTALRow
            id_campo += 1
            rowCampos = dtCampos_totales2.NewCAMPOS_TOTALRow
            rowCampos.ID = id_campo
            rowCampos.TIPO = "FORMULA"
            rowCampos.TITULO = frmEdit.txtTitulo.Text
            rowCampos.LUGAR_TITULO = frmEdit.txtLugar_titulo.SelectedIndex
            rowCampos.FORMULA = frmEdit.txtFormula.Text
            rowCampos.FORMATO = frmEdit.txtFormato.Text
            rowCampos.LONGITUD = Short.Parse(frmEdit.txtLongitud.Text)
            rowCampos.ALINEADO = frmEdit.txtAlin.Text
            rowCampos.POSICION_X = Single.Parse(frmEdit.txtPosicion_X.Text)
            rowCampos.POSICION_Y = Single.Parse(frmEdit.txtPosicion_Y.Text)
            Me.dtCampos_totales2.Rows.Add(rowCampos)
            'Seteo la actual posición
            bsCampos_total2.Position = bsCampos_total2.Find("ID", id_campo)
        End If
        frmEdit.Dispose()
        frmEdit = Nothing
    End Sub

    ''' <summary>
    ''' Same as NuevoTextoToolStripButton3_Click, but the text row goes into the second totals band.
    ''' </summary>
    Private Sub NuevoTexto2ToolStripButton3_Click(sender As Object, e As EventArgs) Handles NuevoTextoTotal2ToolStripButton3.Click
        Dim frmEdit As frmArchivos_formato_factura_texto = frmArchivos_formato_factura_texto
        frmEdit.ShowDialog()
        If frmEdit.cancelado = False Then
            Me.flag_modificado = True
            Dim rowCampos As DataSetArchivos_parametros_disenio_factura.CAMPOS_TOTALRow
            id_campo += 1
            rowCampos = dtCampos_totales2.NewCAMPOS_TOTALRow
            rowCampos.ID = id_campo
            rowCampos.TIPO = "TEXTO"
            rowCampos.TITULO = frmEdit.txtTitulo.Text
            rowCampos.POSICION_X = Single.Parse(frmEdit.txtPosicion_X.Text)
            rowCampos.POSICION_Y = Single.Parse(frmEdit.txtPosicion_Y.Text)
            Me.dtCampos_totales2.Rows.Add(rowCampos)
            'Seteo la actual posición
            bsCampos_total2.Position = bsCampos_total2.Find("ID", id_campo)
        End If
        frmEdit.Dispose()
        frmEdit = Nothing
    End Sub

    ''' <summary>
    ''' Same TIPO split as the totals 1 editor, reading the ID from the dgcID32 column and looking
    ''' the row up in dtCampos_totales2.
    ''' </summary>
    Private Sub EditarTotal2ToolStripButton4_Click(sender As Object, e As EventArgs) Handles EditarTotal2ToolStripButton4.Click
        If Me.dgTotales2.CurrentRow Is Nothing Then Exit Sub
        Dim rowCampos As DataSetArchivos_parametros_disenio_factura.CAMPOS_TOTALRow
        rowCampos = Me.dtCampos_totales2.FindByID(CInt(Me.dgTotales2.CurrentRow.Cells("dgcID32").Value))
        If rowCampos.TIPO = "FORMULA" Then
            Dim frmEdit As frmArchivos_formato_factura_formula_total = frmArchivos_formato_factura_formula_total
            frmEdit.txtTitulo.Text = rowCampos.TITULO
            frmEdit.txtLugar_titulo.SelectedIndex = rowCampos.LUGAR_TITULO
            frmEdit.txtFormula.Text = rowCampos.FORMULA
            frmEdit.txtFormato.Text = rowCampos.FORMATO
            frmEdit.txtLongitud.Text = rowCampos.LONGITUD.ToString
            frmEdit.txtAlin.Text = rowCampos.ALINEADO
            frmEdit.txtPosicion_X.Text = rowCampos.POSICION_X.ToString
            frmEdit.txtPosicion_Y.Text = rowCampos.POSICION_Y.ToString
            frmEdit.ShowDialog()
            If frmEdit.cancelado = False Then
                Me.flag_modificado = True
                rowCampos.TITULO = frmEdit.txtTitulo.Text
                rowCampos.LUGAR_TITULO = frmEdit.txtLugar_titulo.SelectedIndex
                rowCampos.FORMULA = frmEdit.txtFormula.Text
                rowCampos.FORMATO = frmEdit.txtFormato.Text
                rowCampos.LONGITUD = Short.Parse(frmEdit.txtLongitud.Text)
                rowCampos.ALINEADO = frmEdit.txtAlin.Text
                rowCampos.POSICION_X = Single.Parse(frmEdit.txtPosicion_X.Text)
                rowCampos.POSICION_Y = Single.Parse(frmEdit.txtPosicion_Y.Text)
                'Seteo la actual posición
                bsCampos_total2.Position = bsCampos_total2.Find("ID", rowCampos.ID)
            End If
            frmEdit.Dispose()
            frmEdit = Nothing
        Else
            Dim frmEdit As frmArchivos_formato_factura_texto = frmArchivos_formato_factura_texto
            frmEdit.txtTitulo.Text = rowCampos.TITULO
            frmEdit.txtPosicion_X.Text = rowCampos.POSICION_X.ToString
            frmEdit.txtPosicion_Y.Text = rowCampos.POSICION_Y.ToString
            frmEdit.ShowDialog()
            If frmEdit.cancelado = False Then
                Me.flag_modificado = True
                id_campo += 1
                rowCampos.ID = id_campo
                rowCampos.TIPO = "TEXTO"
                rowCampos.TITULO = frmEdit.txtTitulo.Text
                rowCampos.POSICION_X = Single.Parse(frmEdit.txtPosicion_X.Text)
                rowCampos.POSICION_Y = Single.Parse(frmEdit.txtPosicion_Y.Text)
                'Seteo la actual posición
                bsCampos_total2.Position = bsCampos_total2.Find("ID", id_campo)
            End If
            frmEdit.Dispose()
            frmEdit = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Column 0 of dgTotales2 must hold the ID. The row is removed from the second totals band
    ''' without confirmation.
    ''' </summary>
    Private Sub Borrar2ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles BorrarTotal2ToolStripMenuItem1.Click
        If Me.dgTotales2.CurrentRow IsNot Nothing Then
            Dim ID As Integer
            ID = CInt(Me.dgTotales2.CurrentRow.Cells(0).Value)
            Me.dtCampos_totales2.Rows.Remove(Me.dtCampos_totales2.FindByID(ID))
            Me.flag_modificado = True
        End If
    End Sub

    ''' <summary>
    ''' Offers the same totals catalog as the first band. The chosen entry becomes a FORMULA row in
    ''' dtCampos_totales2.
    ''' </summary>
    Private Sub ListaCamposTotal2ToolStripButton5_Click(sender As Object, e As EventArgs) Handles ListaCamposTotal2ToolStripButton5.Click
        Dim dtCampos As DataSetArchivos_parametros_disenio_factura.LISTADataTable = Nothing
        Select Case PARAMETRO_TIPO
            Case "FACTURA_A", "FACTURA_B", "FACTURA_C"
                dtCampos = ListaCamposTotalesFactura.LISTA
            Case "REMITO_R", "REMITO_X"
                dtCampos = ListaCamposTotalesRemito.LISTA

        End Select

        Dim frmlista As frmArchivos_formato_factura_lista_campos = frmArchivos_formato_factura_lista_campos
        frmlista.dg.AutoGenerateColumns = False
        frmlista.dg.DataSource = dtCampos
        frmlista.ShowDialog()
        If frmlista.cancelado = False Then
            Dim rowCampos As DataSetArchivos_parametros_disenio_factura.LISTARow

            rowCampos = dtCampos.FindByNOMBRE(frmlista.nombre)
            Dim frmEdit As frmArchivos_formato_factura_formula_total = frmArchivos_formato_factura_formula_total
            frmEdit.txtTitulo.Text = rowCampos.TITULO
            ' As in the first totals band, title placement starts at index 1 because catalog
            ' entries carry no placement value.
            frmEdit.txtLugar_titulo.SelectedIndex = 1
            frmEdit.txtFormula.Text = rowCampos.FORMULA
            frmEdit.txtFormato.Text = rowCampos.FORMATO
            frmEdit.txtLongitud.Text = rowCampos.LONGITUD.ToString
            frmEdit.txtAlin.Text = rowCampos.ALINEADO
            frmEdit.ShowDialog()
            If frmEdit.cancelado = False Then
                Me.flag_modificado = True
                Dim rowCampos2 As DataSetArchivos_parametros_disenio_factura.CAMPOS_TOTALRow
                id_campo += 1
                rowCampos2 = dtCampos_totales2.NewCAMPOS_TOTALRow
                rowCampos2.ID = id_campo
                rowCampos2.TIPO = "FORMULA"
                rowCampos2.TITULO = frmEdit.txtTitulo.Text
                rowCampos2.LUGAR_TITULO = frmEdit.txtLugar_titulo.SelectedIndex
                rowCampos2.FORMULA = frmEdit.txtFormula.Text
                rowCampos2.FORMATO = frmEdit.txtFormato.Text
                rowCampos2.LONGITUD = Short.Parse(frmEdit.txtLongitud.Text)
                rowCampos2.ALINEADO = frmEdit.txtAlin.Text
                rowCampos2.POSICION_X = Single.Parse(frmEdit.txtPosicion_X.Text)
                rowCampos2.POSICION_Y = Single.Parse(frmEdit.txtPosicion_Y.Text)
                Me.dtCampos_totales2.Rows.Add(rowCampos2)
                'Seteo la actual posición
                bsCampos_total2.Position = bsCampos_total2.Find("ID", id_campo)
            End If
            frmEdit.Dispose()
            frmEdit = Nothing

        End If
        frmlista.Dispose()
        frmlista = Nothing
    End Sub
End Class
