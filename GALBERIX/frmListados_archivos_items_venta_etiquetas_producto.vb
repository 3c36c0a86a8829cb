' Builds a list of sale items for printing product labels, kept in the shared table
' oListados_archivos_items_venta_etiquetas_producto.ds.TABLA_ITEMS_VENTA and shown in the grid dg
' through a sorted BindingSource. The constructor loads the price lists and label formats and
' empties the shared table. Items enter the list in two ways: through a filter dialog followed by
' a selection dialog, or by scanning a barcode. Both ways skip codes already in the list. The list
' can then be trimmed, have its gondola code written back to the database in one transaction, be
' printed in the chosen label format, or be shown as a report by department.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports ZenlaNix
Imports Fenix_Mensajes_Pantalla
Public Class frmListados_archivos_items_venta_etiquetas_producto

#Region "PROPIEDADES"

    ''' <summary>
    ''' Sits between the shared table and the grid. Its Sort on DESCRIPCION means the grid shows
    ''' rows alphabetically, not in the order they were added.
    ''' </summary>
    Private bs As New BindingSource

#End Region

#Region "METODOS"

    Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        If oConfiguracionLocal.INTERFAZ_MDI Then
            Me.Top = 0
            Me.Left = 0
            If oConfiguracionLocal.FORMS_MAXIMIZED Then
                Me.WindowState = FormWindowState.Maximized
            End If
        Else
            Me.Height = _HEIGHT_VENTANA
            Me.Width = _WIDTH_VENTANA
            Me.Top = frmMenu.Top + 110
            Me.Left = frmMenu.Left
        End If


        ' Each price list is shown as "CODIGO - DESCRIPCION". Later code reads the code back by
        ' cutting the text at the first hyphen, so this format must be kept.
        Using _da As New SqlDataAdapter("SELECT CODIGO, DESCRIPCION FROM TABLA_LISTAS_PRECIOS WHERE REGISTRO_CUIT = " & _
                                        mDB.REGISTRO_CUIT, CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            Dim _dt As New DataTable
            _da.Fill(_dt)

            For _i As Integer = 0 To _dt.Rows.Count - 1
                txtCodigo_lista_precios.Items.Add(_dt.Rows(_i).Item("CODIGO").ToString & " - " & _dt.Rows(_i).Item("DESCRIPCION").ToString)

                ' Preselects the list whose code matches the tiques price list of the current
                ' CUIT. If several rows matched, the last one would win, because SelectedIndex is
                ' overwritten on each match.
                If _dt.Rows(_i).Item("CODIGO").ToString = _
                    oTABLA_CUITS.SELECT_CODIGO_LISTA_PRECIOS_TIQUES(mDB.REGISTRO_CUIT).ToString Then

                    txtCodigo_lista_precios.SelectedIndex = txtCodigo_lista_precios.Items.Count - 1

                End If

            Next

        End Using


        ' Falls back to the first list when none matched the tiques list.
        If txtCodigo_lista_precios.SelectedIndex = -1 Then
            txtCodigo_lista_precios.SelectedIndex = 0
        End If


        ' The order of these entries matters. Printing casts SelectedIndex + 1 to
        ' TiposFormatoImpresionEtiquetasENUM. For example, "3 - 2 COLUMNAS" sits at index 2 and
        ' becomes format 3.
        txtFormato_etiqueta.Items.Add("1 - 4 COLUMNAS X RENGLON")
        txtFormato_etiqueta.Items.Add("2 - 3 COLUMNAS x RENGLON")
        txtFormato_etiqueta.Items.Add("3 - 2 COLUMNAS x RENGLON")
        txtFormato_etiqueta.Items.Add("4 - 4 COLUMNAS x RENGLON SOLO IVA 0%")

        txtFormato_etiqueta.SelectedIndex = 0

        ' The table is shared, so it is emptied here to start each opening of the form with no
        ' items.
        oListados_archivos_items_venta_etiquetas_producto.ds.TABLA_ITEMS_VENTA.Clear()

        ' The condition 1 = 0 makes the query return no rows. Fill therefore only aligns the table
        ' with the query's columns and adds no items.
        Dim sSQL As String = oTABLA_ITEMS_VENTA_PRECIOS.get_SQL(0, 0) & " WHERE 1 = 0"

        Using _da As New SqlDataAdapter(sSQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            _da.Fill(oListados_archivos_items_venta_etiquetas_producto.ds.TABLA_ITEMS_VENTA)

        End Using

        bs.DataSource = oListados_archivos_items_venta_etiquetas_producto.ds.TABLA_ITEMS_VENTA
        bs.Sort = "DESCRIPCION"

        ' With AutoGenerateColumns off, only the columns defined on the grid are shown, even if
        ' the table carries more.
        dg.AutoGenerateColumns = False
        dg.DataSource = bs

    End Sub

    Private Sub BuscarToolStripButton1_Click(sender As System.Object, e As System.EventArgs) Handles BuscarToolStripButton1.Click


        If txtCodigo_lista_precios.SelectedIndex = -1 Then
            oMessageBox.MostrarError("Seleccione una lista de precios.", "LISTADOS > ARCHIVOS > Etiquetas de góndola", "", Nothing)
            Exit Sub
        End If

        ' Parses the list code from the combo text. With "12 - LISTA", IndexOf("-") is 3, so
        ' Substring(0, 2) gives "12", which parses to 12.
        Dim iCODIGO_LISTA_PRECIOS As Short = Short.Parse(txtCodigo_lista_precios.Text.Substring(0, txtCodigo_lista_precios.Text.IndexOf("-") - 1).Trim)

       
        ' The filter dialog is shown modally. CANCELADO tells whether the user confirmed the
        ' filters.
        With frmListados_archivos_items_venta_etiquetas_producto1
            .ShowDialog()

            If Not .CANCELADO Then

                ' Each optional filter adds an AND clause only when its field has a value. A
                ' parameter is added in the adapter block below under exactly the same condition.
                ' Both places must change together, or the query will reference an undeclared
                ' parameter or leave one unused.
                Dim sWHERE As String = " ACTIVO = 1"

                If .txtCodigo_familia.Text <> "" Then sWHERE &= " AND TABLA_ITEMS_VENTA.CODIGO_FAMILIA = @CODIGO_FAMILIA"
                If .txtCodigo_departamento.Text <> "" Then sWHERE &= " AND TABLA_ITEMS_VENTA.CODIGO_DEPARTAMENTO = @CODIGO_DEPARTAMENTO"

                If Not .txtTipo_codigo_barra.SelectedValue Is DBNull.Value Then

                    sWHERE &= " AND TABLA_ITEMS_VENTA.TIPO_CODIGO_BARRA =  @TIPO_CODIGO_BARRA"

                End If

                If .txtCodigo_desde.Text <> "" Then sWHERE &= " AND TABLA_ITEMS_VENTA.CODIGO >= @CODIGO_DESDE"
                If .txtCodigo_hasta.Text <> "" Then sWHERE &= " AND TABLA_ITEMS_VENTA.CODIGO <= @CODIGO_HASTA"

                ' The date field is compared against its empty mask text. Characters 11 to 13 hold
                ' the hour part of the mask. When the hour is left blank, only the day part is
                ' parsed and 00:00 is appended, so the range starts at the beginning of that day.
                If .txtFecha_desde.Text <> "  /  /       :" Then

                    Dim dtFECHA_DESDE As DateTime

                    Dim bFECHA_DESDE_OK As Boolean
                    If .txtFecha_desde.Text.Substring(11, 3) <> "  :" Then
                        bFECHA_DESDE_OK = DateTime.TryParse(.txtFecha_desde.Text, dtFECHA_DESDE)
                    Else
                        bFECHA_DESDE_OK = DateTime.TryParse(.txtFecha_desde.Text.Substring(0, 10) & " 00:00", dtFECHA_DESDE)
                    End If

                    If Not bFECHA_DESDE_OK Then
                        oMessageBox.MostrarError("Fecha desde inválida.", "LISTADOS > ARCHIVOS > Etiquetas de góndola", "", Nothing)
                        .Dispose()
                        Exit Sub
                    End If

                    ' The parsed date is embedded as a yyyyMMdd HH:mm literal, not passed as a
                    ' parameter.
                    sWHERE &= " AND TABLA_ITEMS_VENTA_PRECIOS.FECHA >= '" & Format(dtFECHA_DESDE, "yyyyMMdd HH:mm") & "'"

                End If

                If .txtFecha_hasta.Text <> "  /  /       :" Then

                    Dim dtFECHA_HASTA As DateTime

                    Dim bFECHA_HASTA_OK As Boolean
                    If .txtFecha_hasta.Text.Substring(11, 3) <> "  :" Then
                        bFECHA_HASTA_OK = DateTime.TryParse(.txtFecha_hasta.Text, dtFECHA_HASTA)
                    Else
                        ' A blank hour on the upper bound becomes 23:59, so the chosen day is
                        ' included up to that minute.
                        bFECHA_HASTA_OK = DateTime.TryParse(.txtFecha_hasta.Text.Substring(0, 10) & " 23:59", dtFECHA_HASTA)
                    End If

                    If Not bFECHA_HASTA_OK Then
                        oMessageBox.MostrarError("Fecha hasta inválida.", "LISTADOS > ARCHIVOS > Etiquetas de góndola", "", Nothing)
                        .Dispose()
                        Exit Sub
                    End If
                    sWHERE &= " AND TABLA_ITEMS_VENTA_PRECIOS.FECHA <= '" & Format(dtFECHA_HASTA, "yyyyMMdd HH:mm") & "'"

                End If

                If .txtCodigo_gondola.Text <> "" Then
                    sWHERE &= " AND TABLA_ITEMS_VENTA.CODIGO_GONDOLA = @CODIGO_GONDOLA"
                End If

                ' No clause is added when both boxes are checked. Otherwise each box turns its
                ' branch into 1 = 1 or 1 = 0. For example, with only chkIvaCeroAlcanzado checked,
                ' the clause reads "(TIPO = 4 AND 1 = 1 OR TIPO <> 4 AND 1 = 0)", and only type 4
                ' rows survive. With neither box checked, both branches are false and nothing is
                ' returned. AND binds tighter than OR, so no extra parentheses are needed.
                If (Not .chkIvaCeroAlcanzado.Checked) Or (Not .chkIvaCeroNoAlcanzado.Checked) Then


                    sWHERE &= " AND (TABLA_ITEMS_VENTA.TIPO_PORCENTAJE_IVA_CF = " & 4 & " AND 1 = " & IIf(.chkIvaCeroAlcanzado.Checked, "1", "0").ToString & _
                              " OR TABLA_ITEMS_VENTA.TIPO_PORCENTAJE_IVA_CF <> " & 4 & " AND 1 = " & IIf(.chkIvaCeroNoAlcanzado.Checked, "1", "0").ToString & ")"
                End If

                ' Results go into a separate typed table, so the shared list changes only after
                ' the user picks rows in the second dialog.
                Dim _TABLA_ITEMS_VENTA As New DataSetListados_archivos_ventas_items_etiquetas.TABLA_ITEMS_VENTADataTable

                ' Beyond the optional filters, rows must belong to the current CUIT, be marked as
                ' sale items, and have a price in the chosen list.
                Dim sSQL As String = oTABLA_ITEMS_VENTA_PRECIOS.get_SQL(0, 0) & " WHERE TABLA_ITEMS_VENTA.REGISTRO_CUIT = @REGISTRO_CUIT AND TABLA_ITEMS_VENTA.ITEM_VENTA = 1 AND TABLA_ITEMS_VENTA_PRECIOS.CODIGO_LISTA_PRECIOS = @CODIGO_LISTA_PRECIOS AND " & sWHERE

                Using _da As New SqlClient.SqlDataAdapter(sSQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))

                    _da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    _da.SelectCommand.Parameters.AddWithValue("@CODIGO_LISTA_PRECIOS", iCODIGO_LISTA_PRECIOS)

                    If .txtCodigo_familia.Text <> "" Then _da.SelectCommand.Parameters.AddWithValue("@CODIGO_FAMILIA", .txtCodigo_familia.Text)
                    If .txtCodigo_departamento.Text <> "" Then _da.SelectCommand.Parameters.AddWithValue("@CODIGO_DEPARTAMENTO", .txtCodigo_departamento.Text)
                    If Not .txtTipo_codigo_barra.SelectedValue Is DBNull.Value Then _da.SelectCommand.Parameters.AddWithValue("@TIPO_CODIGO_BARRA", .txtTipo_codigo_barra.SelectedValue.ToString)
                    If .txtCodigo_desde.Text <> "" Then _da.SelectCommand.Parameters.AddWithValue("@CODIGO_DESDE", .txtCodigo_desde.Text)
                    If .txtCodigo_hasta.Text <> "" Then _da.SelectCommand.Parameters.AddWithValue("@CODIGO_HASTA", .txtCodigo_hasta.Text)
                    If .txtCodigo_gondola.Text <> "" Then _da.SelectCommand.Parameters.AddWithValue("@CODIGO_GONDOLA", .txtCodigo_gondola.Text)

                    _da.Fill(_TABLA_ITEMS_VENTA)

                End Using

                If _TABLA_ITEMS_VENTA.Rows.Count <> 0 Then

                    With frmListados_archivos_items_venta_etiquetas_producto2

                        ' The selection dialog receives the results and marks the chosen rows
                        ' through the CHECKED column of the same table.
                        .PARAMETRO_ITEMS_VENTA = _TABLA_ITEMS_VENTA
                        .ShowDialog()

                        If Not .CANCELADO Then

                            ' Layout is suspended while rows are imported and resumed afterwards.
                            dg.SuspendLayout()

                            For Each oRow As DataSetListados_archivos_ventas_items_etiquetas.TABLA_ITEMS_VENTARow In .PARAMETRO_ITEMS_VENTA

                                ' The lookup uses the key (REGISTRO_CUIT, CODIGO), so repeating a
                                ' search never duplicates an item. ImportRow copies the checked
                                ' row into the shared table.
                                If oRow.CHECKED AndAlso oListados_archivos_items_venta_etiquetas_producto.ds.TABLA_ITEMS_VENTA.FindByREGISTRO_CUITCODIGO(mDB.REGISTRO_CUIT, oRow.CODIGO) Is Nothing Then
                                    oListados_archivos_items_venta_etiquetas_producto.ds.TABLA_ITEMS_VENTA.ImportRow(oRow)
                                End If

                            Next

                            dg.ResumeLayout()

                        End If

                        .Dispose()

                    End With

                Else

                    MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

                End If


            End If

            .Dispose()

        End With

        ' Moves to the first row and refreshes the count label. This runs even when a dialog was
        ' cancelled.
        If oListados_archivos_items_venta_etiquetas_producto.ds.TABLA_ITEMS_VENTA.Count > 0 Then
            bs.Position = 0
        End If

        RegistrosToolStripStatusLabel.Text = oListados_archivos_items_venta_etiquetas_producto.ds.TABLA_ITEMS_VENTA.Count.ToString

    End Sub

    Private Sub QuitarToolStripButton2_Click(sender As System.Object, e As System.EventArgs) Handles QuitarToolStripButton2.Click

        ' When nothing is selected, the current row is selected so the delete still acts on it.
        ' With no current row, the method leaves.
        dg.SuspendLayout()

        If dg.SelectedRows.Count = 0 Then
            If dg.CurrentRow Is Nothing Then
                Exit Sub
            Else
                dg.CurrentRow.Selected = True
            End If
        End If


        ' Removing grid rows deletes the bound rows in the shared table.
        For Each _row As DataGridViewRow In dg.SelectedRows
            dg.Rows.Remove(_row)
        Next

        ' AcceptChanges commits the deletions, so removed rows leave the table instead of staying
        ' in Deleted state. Later key lookups and counts then see only visible items.
        oListados_archivos_items_venta_etiquetas_producto.ds.TABLA_ITEMS_VENTA.AcceptChanges()

        dg.ResumeLayout()

    End Sub

    Private Sub SalirToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles SalirToolStripButton.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Escape takes the same path as the exit button.
    ''' </summary>
    Private Sub frmListados_archivos_items_venta_etiquetas_producto_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            SalirToolStripButton_Click(sender, e)
        End If
    End Sub


    Private Sub GrabarCodigoGondolaToolStripButton1_Click(sender As System.Object, e As System.EventArgs) Handles GrabarCodigoGondolaToolStripButton1.Click

        Dim iCODIGO_GONDOLA As Short

        ' The gondola code must fit in a Short. Otherwise the user is sent back to the text box.
        If Not Short.TryParse(txtCodigo_gondolaToolStripTextBox1.Text, iCODIGO_GONDOLA) Then
            oMessageBox.MostrarError("Código inválido.", "LISTADOS > ITEMS DE VENTA > Actualizar código de góndola.", "", Nothing)
            txtCodigo_gondolaToolStripTextBox1.Focus()
            Exit Sub
        End If

        ' The dialog defaults to No. Any answer other than No goes ahead.
        If MessageBox.Show("Está seguro que desea cambiar el código de góndia a los productos de la lista?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> Windows.Forms.DialogResult.No Then


            Using _cn As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                _cn.Open()

                ' All updates share one transaction and are committed only after every grid row is
                ' processed. If an update throws, the commit is never reached and nothing is
                ' committed.
                Dim _tr As SqlTransaction = _cn.BeginTransaction

                For Each oRow As DataGridViewRow In dg.Rows

                    Dim sCODIGO As String

                    ' The item code is read from the grid's code column, so exactly the rows
                    ' currently in the grid are updated.
                    sCODIGO = oRow.Cells(dgcCodigo.Name).Value.ToString

                    oTABLA_ITEMS_VENTA.UPDATE_CODIGO_GONDOLA(_tr, sCODIGO, iCODIGO_GONDOLA)

                Next

                _tr.Commit()


            End Using

            MessageBox.Show("Actualización concluída.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)

        End If

    End Sub

    Private Sub ImprimirToolStripButton3_Click(sender As System.Object, e As System.EventArgs) Handles ImprimirToolStripButton3.Click
        ' The format index is shifted by one to match the enumeration, as noted where the formats
        ' are added.
        oListados_archivos_items_venta_etiquetas_producto.Imprimir(CType(txtFormato_etiqueta.SelectedIndex + 1, TiposFormatoImpresionEtiquetasENUM))
    End Sub

    Private Sub txtCodigo_barras_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtCodigo_barras.KeyDown

        ' The barcode path adds one item per Enter press. It uses the same list-code parsing as
        ' the search button.
        If e.KeyCode = Keys.Enter Then


            If txtCodigo_lista_precios.SelectedIndex < 0 Then
                oMessageBox.MostrarError("Indique la lista de precios.", "LISTADOS > ARCHIVOS > ETIQUETAS DE PRODUCTOS", "", Nothing)

                Exit Sub
            End If

            Dim iCODIGO_LISTA_PRECIOS As Short = Short.Parse(txtCodigo_lista_precios.Text.Substring(0, txtCodigo_lista_precios.Text.IndexOf("-") - 1).Trim)

            Dim sCODIGO As String

            ' An empty string from the barcode lookup means no item has that barcode.
            sCODIGO = oTABLA_ITEMS_VENTA.SELECT_CODIGO_POR_CODIGO_BARRAS(txtCodigo_barras.Text)

            If sCODIGO = "" Then

                oMessageBox.MostrarError("Código inexistente.", "LISTADOS > ARCHIVOS > Códigos de barra", "", Nothing)
                txtCodigo_barras.Focus()
                Exit Sub

            End If

            ' Rejects an item already in the list, using the same key as the search path.
            If oListados_archivos_items_venta_etiquetas_producto.ds.TABLA_ITEMS_VENTA.FindByREGISTRO_CUITCODIGO(mDB.REGISTRO_CUIT, sCODIGO) IsNot Nothing Then
                oMessageBox.MostrarError("El codigo ya está incluido.", "LISTADOS > ARCHIVOS > Códigos de barra", "", Nothing)
                txtCodigo_barras.Focus()
                Exit Sub
            End If

            Dim sSQL As String

            ' The price list code is embedded as a number, while the barcode is passed as a
            ' parameter. The query returns the item only if it has a price in the selected list.
            sSQL = oTABLA_ITEMS_VENTA_PRECIOS.get_SQL(0, 0) & " WHERE TABLA_ITEMS_VENTA.REGISTRO_CUIT = " & _
                   mDB.REGISTRO_CUIT & " AND TABLA_ITEMS_VENTA.CODIGO_BARRAS = @CODIGO_BARRAS" & _
                   " AND TABLA_ITEMS_VENTA_PRECIOS.CODIGO_LISTA_PRECIOS = " & CInt(iCODIGO_LISTA_PRECIOS)


            Using _da As New SqlDataAdapter(sSQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))

                _da.SelectCommand.Parameters.AddWithValue("@CODIGO_BARRAS", txtCodigo_barras.Text)

                Dim _dt As New DataTable

                _da.Fill(_dt)

                ' If the item has no price in that list, no row comes back and nothing is added,
                ' without a message.
                If _dt.Rows.Count > 0 Then

                    oListados_archivos_items_venta_etiquetas_producto.ds.TABLA_ITEMS_VENTA.ImportRow(_dt.Rows(0))
                    ' The box is cleared and refocused so the next barcode can be scanned at once.
                    txtCodigo_barras.Text = ""
                    txtCodigo_barras.Focus()

                End If


            End Using

        End If

    End Sub

    Private Sub txtCodigo_barras_GotFocus(sender As Object, e As System.EventArgs) Handles txtCodigo_barras.GotFocus
        ' Selecting the text on focus lets a new scan overwrite the previous barcode.
        txtCodigo_barras.SelectAll()
    End Sub

    Private Sub ToolStripButton1_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton1.Click

        ' Builds the report by department from the shared table, not from a new query, so it shows
        ' exactly the current list.
        Dim oReporte As New crListados_archivos_etiquetas_items_por_departamento

        ' Connection and logon values come from mDB before the data source is set and
        ' VerifyDatabase checks the table layout.
        oReporte.DataSourceConnections.Item(1).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        oReporte.DataSourceConnections.Item(1).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)

        oReporte.Database.Tables("TABLA_ITEMS_VENTA").SetDataSource(oListados_archivos_items_venta_etiquetas_producto.ds.TABLA_ITEMS_VENTA)

        oReporte.VerifyDatabase()

        ' DECIMALES_PRECIO controls the number of decimals used for prices in the report.
        oReporte.SetParameterValue("DECIMALES_PRECIO", mVariablesGlobales.DECIMALES_PRECIO)
        oReporte.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        frmReportesViewer.crv.ReportSource = oReporte
        frmReportesViewer.Text = Me.Text
        ' The viewer is modal, so the report is closed and disposed only after the user leaves it.
        frmReportesViewer.ShowDialog()
        frmReportesViewer.Dispose()
        oReporte.Close()
        oReporte.Dispose()

    End Sub

#End Region

End Class
