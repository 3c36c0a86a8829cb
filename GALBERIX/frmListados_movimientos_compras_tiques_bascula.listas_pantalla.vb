' Lets the user pick a date range and a grouping tab, then opens a report form for that grouping
' with the values the user checked. Each list is filled with distinct values from the query text
' returned by SQL_TIQUES_BASCULA(), used as a derived table, and every item starts checked. The
' report button copies the checked items of the active tab into a new typed dataset and hands it,
' with that same query text, to a modal report form. The search button stores the chosen filter in
' SQL_PARAMETROS_BUSCAR and then re-runs the tab-change handler, which calls
' ActualizarToolStripButton1_Click.
Imports System.Data.SqlClient
Imports ZenlaNix
Imports Fenix_Datos_GT
Imports Fenix_Seguridad_SQLServer_GT
Imports Fenix_Mensajes_Pantalla

Partial Public Class frmListados_movimientos_compras_tiques_bascula
    Inherits System.Windows.Forms.Form

    Private Sub frmListados_movimientos_compras_tiques_bascula_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' In MDI mode the form is pinned to the parent's top-left corner and can be maximized;
        ' otherwise it gets a fixed size and sits 110 pixels below the menu form, aligned with its
        ' left edge.
        If oConfiguracionLocal.INTERFAZ_MDI Then
            Me.Top = 0
            Me.Left = 0
            If oConfiguracionLocal.FORMS_MAXIMIZED Then Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Else
            Me.Height = _HEIGHT_VENTANA
            Me.Width = _WIDTH_VENTANA
            Me.Top = frmMenu.Top + 110
            Me.Left = frmMenu.Left
        End If

        ' Defaults cover the whole current calendar year: for year Y the boxes read 01/01/Y and
        ' 31/12/Y, in the same dd/MM/yyyy format the pickers write.
        txtFecha_desde.Text = Format(DateSerial(Date.Today.Year, 1, 1), "dd/MM/yyyy")
        txtFecha_hasta.Text = Format(DateSerial(Date.Today.Year, 12, 31), "dd/MM/yyyy")

        ' Only the supplier list is filled here; the other lists are not filled during Load.
        PoblarLiProveedores()
        txtFecha_desde.Focus()
    End Sub

    ''' <summary>
    ''' Empties six of the lists; lvBascula is not among them.
    ''' </summary>
    Private Sub CLEAR_LISTVIEWS()
        lvProveedores.Items.Clear()
        lvGrupo1.Items.Clear()
        lvMateriaPrima.Items.Clear()
        lvCuadrilleros.Items.Clear()
        lvChacra.Items.Clear()
        lvMeses.Items.Clear()
    End Sub

    ''' <summary>
    ''' Changing tabs hands the same sender and arguments to the update button's click handler.
    ''' </summary>
    Private Sub tc_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tc.SelectedIndexChanged
        ActualizarToolStripButton1_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Distinct supplier number and name pairs of supplier-type tickets, sorted by name. Column 0
    ''' is left empty and SubItems(1) and SubItems(2) hold number and name, the positions the report
    ''' button reads back.
    ''' </summary>
    Private Sub PoblarLiProveedores()
        lvProveedores.Items.Clear()

        Dim SQL As String
        SQL = "SELECT TIQUES_BASCULA.NUMERO_PROVEEDOR, TIQUES_BASCULA.NOMBRE_PROVEEDOR " & _
              "FROM (" & SQL_TIQUES_BASCULA() & ") AS TIQUES_BASCULA " & _
              "WHERE TIQUES_BASCULA.TIPO_PRODUCTOR = " & Fenix_Datos_GT.eTIQUES_BASCULA.PROVEEDOR & " " & _
              "GROUP BY TIQUES_BASCULA.NUMERO_PROVEEDOR, TIQUES_BASCULA.NOMBRE_PROVEEDOR " & _
              "ORDER BY TIQUES_BASCULA.NOMBRE_PROVEEDOR"

        ' The adapter opens and closes its own connection during Fill, and Using disposes it even
        ' when the query throws.
        Using DA As New SqlDataAdapter(SQL, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim DT As New DataTable
            DA.Fill(DT)

            ' With no rows the list stays empty, and the report button then refuses this tab until
            ' something is checked.
            For i As Integer = 0 To DT.Rows.Count - 1
                Dim LV As ListViewItem = lvProveedores.Items.Add("")
                LV.SubItems.Add(DT.Rows(i)("NUMERO_PROVEEDOR").ToString)
                LV.SubItems.Add(DT.Rows(i)("NOMBRE_PROVEEDOR").ToString)

                ' Everything starts checked, so by default the report covers every value found.
                LV.Checked = True
            Next
        End Using
    End Sub

    ''' <summary>
    ''' Grouping only by NOMBRE_GRUPO1 gives one row per group name, still restricted to
    ''' supplier-type producers; SubItems(1) carries the name.
    ''' </summary>
    Private Sub PoblarGrupo1()
        lvGrupo1.Items.Clear()

        Dim SQL As String
        SQL = "SELECT TIQUES_BASCULA.NOMBRE_GRUPO1 " & _
              "FROM (" & SQL_TIQUES_BASCULA() & ") AS TIQUES_BASCULA " & _
              "WHERE TIQUES_BASCULA.TIPO_PRODUCTOR = " & Fenix_Datos_GT.eTIQUES_BASCULA.PROVEEDOR & " " & _
              "GROUP BY TIQUES_BASCULA.NOMBRE_GRUPO1 " & _
              "ORDER BY TIQUES_BASCULA.NOMBRE_GRUPO1"

        Using DA As New SqlDataAdapter(SQL, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim DT As New DataTable
            DA.Fill(DT)

            For i As Integer = 0 To DT.Rows.Count - 1
                Dim LV As ListViewItem = lvGrupo1.Items.Add("")
                LV.SubItems.Add(DT.Rows(i)("NOMBRE_GRUPO1").ToString)

                LV.Checked = True
            Next
        End Using
    End Sub

    ''' <summary>
    ''' Material pairs are ordered by code, not by description; SubItems(1) is the code and
    ''' SubItems(2) the description.
    ''' </summary>
    Private Sub PoblarLvMateriaPrima()
        lvMateriaPrima.Items.Clear()

        Dim SQL As String
        SQL = "SELECT TIQUES_BASCULA.CODIGO_MATERIA_PRIMA, TIQUES_BASCULA.DESCRIPCION_MATERIA_PRIMA " & _
              "FROM (" & SQL_TIQUES_BASCULA() & ") AS TIQUES_BASCULA " & _
              "WHERE TIQUES_BASCULA.TIPO_PRODUCTOR = " & Fenix_Datos_GT.eTIQUES_BASCULA.PROVEEDOR & " " & _
              "GROUP BY TIQUES_BASCULA.CODIGO_MATERIA_PRIMA, TIQUES_BASCULA.DESCRIPCION_MATERIA_PRIMA " & _
              "ORDER BY TIQUES_BASCULA.CODIGO_MATERIA_PRIMA"

        Using DA As New SqlDataAdapter(SQL, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim DT As New DataTable
            DA.Fill(DT)

            For i As Integer = 0 To DT.Rows.Count - 1
                Dim LV As ListViewItem = lvMateriaPrima.Items.Add("")
                LV.SubItems.Add(DT.Rows(i)("CODIGO_MATERIA_PRIMA").ToString)
                LV.SubItems.Add(DT.Rows(i)("DESCRIPCION_MATERIA_PRIMA").ToString)

                LV.Checked = True
            Next
        End Using
    End Sub

    ''' <summary>
    ''' This filter tests TIPO_COSECHADOR, not TIPO_PRODUCTOR, against the same PROVEEDOR value, and
    ''' sorts by NOMBRE_CUADRILLERO2.
    ''' </summary>
    Private Sub PoblarLvCuadrillero()
        lvCuadrilleros.Items.Clear()

        Dim SQL As String
        SQL = "SELECT TIQUES_BASCULA.NUMERO_CUADRILLERO, TIQUES_BASCULA.NOMBRE_CUADRILLERO2 " & _
              "FROM (" & SQL_TIQUES_BASCULA() & ") AS TIQUES_BASCULA " & _
              "WHERE TIQUES_BASCULA.TIPO_COSECHADOR = " & Fenix_Datos_GT.eTIQUES_BASCULA.PROVEEDOR & " " & _
              "GROUP BY TIQUES_BASCULA.NUMERO_CUADRILLERO, TIQUES_BASCULA.NOMBRE_CUADRILLERO2 " & _
              "ORDER BY TIQUES_BASCULA.NOMBRE_CUADRILLERO2"

        Using DA As New SqlDataAdapter(SQL, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim DT As New DataTable
            DA.Fill(DT)

            For i As Integer = 0 To DT.Rows.Count - 1
                Dim LV As ListViewItem = lvCuadrilleros.Items.Add("")
                LV.SubItems.Add(DT.Rows(i)("NUMERO_CUADRILLERO").ToString)
                LV.SubItems.Add(DT.Rows(i)("NOMBRE_CUADRILLERO2").ToString)

                LV.Checked = True
            Next
        End Using
    End Sub

    ''' <summary>
    ''' Selects rows whose producer type is the CHACRAS value. NUMERO_PROVEEDOR serves as the chacra
    ''' number, which the report button later parses as an Integer.
    ''' </summary>
    Private Sub PoblarLvChacra()
        lvChacra.Items.Clear()

        Dim SQL As String
        SQL = "SELECT TIQUES_BASCULA.NUMERO_PROVEEDOR, TIQUES_BASCULA.NOMBRE_TABLA_CHACRAS " & _
              "FROM (" & SQL_TIQUES_BASCULA() & ") AS TIQUES_BASCULA " & _
              "WHERE TIQUES_BASCULA.TIPO_PRODUCTOR = " & Fenix_Datos_GT.eTIQUES_BASCULA.CHACRAS & " " & _
              "GROUP BY TIQUES_BASCULA.NUMERO_PROVEEDOR, TIQUES_BASCULA.NOMBRE_TABLA_CHACRAS " & _
              "ORDER BY TIQUES_BASCULA.NOMBRE_TABLA_CHACRAS"

        Using DA As New SqlDataAdapter(SQL, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim DT As New DataTable
            DA.Fill(DT)

            For i As Integer = 0 To DT.Rows.Count - 1
                Dim LV As ListViewItem = lvChacra.Items.Add("")
                LV.SubItems.Add(DT.Rows(i)("NUMERO_PROVEEDOR").ToString)
                LV.SubItems.Add(DT.Rows(i)("NOMBRE_TABLA_CHACRAS").ToString)

                LV.Checked = True
            Next
        End Using
    End Sub

    ''' <summary>
    ''' No type filter here, so every scale number appearing in the base query is listed, ordered by
    ''' number.
    ''' </summary>
    Private Sub PoblarLvBascula()
        lvBascula.Items.Clear()

        Dim SQL As String
        SQL = "SELECT NUMERO_BASCULA, DESCRIPCION_BASCULA " & _
              "FROM (" & SQL_TIQUES_BASCULA() & ") AS TIQUES_BASCULA " & _
              "GROUP BY NUMERO_BASCULA, DESCRIPCION_BASCULA " & _
              "ORDER BY NUMERO_BASCULA"

        Using DA As New SqlDataAdapter(SQL, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim DT As New DataTable
            DA.Fill(DT)

            For i As Integer = 0 To DT.Rows.Count - 1
                Dim LV As ListViewItem = lvBascula.Items.Add("")
                LV.SubItems.Add(DT.Rows(i)("NUMERO_BASCULA").ToString)
                LV.SubItems.Add(DT.Rows(i)("DESCRIPCION_BASCULA").ToString)

                LV.Checked = True
            Next
        End Using
    End Sub


    ''' <summary>
    ''' Picking a date only copies it into the text box; the text boxes, not the pickers, are what
    ''' the report button parses, so hand-typed dates work too.
    ''' </summary>
    Private Sub dtpHasta_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpHasta.CloseUp
        txtFecha_hasta.Text = Format(dtpHasta.Value, "dd/MM/yyyy")
    End Sub

    Private Sub dtpDesde_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpDesde.CloseUp
        txtFecha_desde.Text = Format(dtpDesde.Value, "dd/MM/yyyy")
    End Sub

    ''' <summary>
    ''' One item per month present in the tickets, labelled MM/yyyy. SubItems(1) holds the label,
    ''' which is passed on as text.
    ''' </summary>
    Private Sub PoblarLvLMes()
        lvMeses.Items.Clear()

        Dim SQL As String
        ' STR pads with leading spaces, hence LTRIM; RIGHT('00' + ..., 2) zero-pads, so month 3
        ' becomes '03' and month 11 stays '11'. The identical expression must appear in GROUP BY
        ' for the grouping to be valid.
        SQL = "SELECT RIGHT('00' + LTRIM(STR(MONTH(TIQUES_BASCULA.FECHA))), 2) + '/' + LTRIM(STR(YEAR(TIQUES_BASCULA.FECHA))) AS MES " & _
              "FROM (" & SQL_TIQUES_BASCULA() & ") AS TIQUES_BASCULA " & _
              "GROUP BY RIGHT('00' + LTRIM(STR(MONTH(TIQUES_BASCULA.FECHA))), 2) + '/' + LTRIM(STR(YEAR(TIQUES_BASCULA.FECHA))) " & _
              "ORDER BY MIN(TIQUES_BASCULA.FECHA)"

        Using DA As New SqlDataAdapter(SQL, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim DT As New DataTable
            DA.Fill(DT)

            For i As Integer = 0 To DT.Rows.Count - 1
                Dim LV As ListViewItem = lvMeses.Items.Add("")
                LV.SubItems.Add(DT.Rows(i)("MES").ToString)

                LV.Checked = True
            Next
        End Using
    End Sub

    ''' <summary>
    ''' When the security check for this listing denies printing, the click does nothing and shows
    ''' no message.
    ''' </summary>
    Private Sub PantallaToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PantallaToolStripButton.Click
        If oSeguridad.IMPRIMIR(mDB.USUARIO, "GESTION", "LISTADOS", "LISTADO DE TIQUES DE BASCULA AGRUPADOS") Then
            Dim FECHA_DESDE As Date
            Dim FECHA_HASTA As Date

            ' Both boxes must parse with the current culture's date rules, or the report is
            ' abandoned with an error box.
            If Date.TryParse(txtFecha_desde.Text, FECHA_DESDE) = False Then
                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            If Date.TryParse(txtFecha_hasta.Text, FECHA_HASTA) = False Then
                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Dim PAGE_NAME As String
            ' The active grouping is found by comparing the selected page's Name with each tab
            ' page's Name.
            PAGE_NAME = tc.TabPages(tc.SelectedIndex).Name

            Select Case PAGE_NAME
                Case TabPageProveedor.Name
                    ' Each grouped tab needs at least one checked item; otherwise an error is
                    ' shown and no report form opens.
                    If lvProveedores.CheckedItems.Count = 0 Then
                        oMessageBox.MostrarError("Seleccione al menos un grupo.", "LISTADOS > TIQUES DE BASCUAL > POR PANTALLA", "", Nothing)
                        Exit Sub
                    End If

                    ' The report form is reached through its VB default instance. After Dispose at
                    ' the end, the next access creates a fresh instance.
                    With frmListados_movimientos_compras_tiques_bascula_proveedores
                        ' A new dataset is built on every click, so rows from an earlier report
                        ' never carry over.
                        Dim _DataSet As New DataSetListados_movimientos_compras_tiques_bascula
                        For Each LY As ListViewItem In lvProveedores.CheckedItems
                            Dim OBJRow As DataSetListados_movimientos_compras_tiques_bascula.PROVEEDORESRow
                            OBJRow = _DataSet.PROVEEDORES.NewPROVEEDORESRow
                            ' DBNull becomes an empty string through ToString, and Integer.Parse
                            ' throws on empty or non-numeric text, so supplier numbers must be
                            ' numeric.
                            OBJRow.NUMERO = Integer.Parse(LY.SubItems(1).Text)
                            OBJRow.NOMBRE = LY.SubItems(2).Text

                            ' One document-number lookup runs per checked supplier, so ten checked
                            ' suppliers mean ten calls before the form opens.
                            OBJRow.NUMERO_DOCUMENTO = oTABLA_PROVEEDORES.SELECT_NUMERO_DOCUMENTO(OBJRow.NUMERO)

                            _DataSet.PROVEEDORES.AddPROVEEDORESRow(OBJRow)
                        Next
                        ' The report receives the chosen values through ds and the base query text
                        ' through SQL_TIQUES_BASCULA, re-evaluated at this moment.
                        .ds = _DataSet

                        .SQL_TIQUES_BASCULA = SQL_TIQUES_BASCULA()

                        ' ShowDialog blocks until the report closes, and Dispose then releases it
                        ' before this handler returns.
                        .ShowDialog()
                        .Dispose()
                    End With
                Case TabPageGrupo1.Name
                    If lvGrupo1.CheckedItems.Count = 0 Then
                        oMessageBox.MostrarError("Seleccione al menos un grupo.", "LISTADOS > TIQUES DE BASCUAL > POR PANTALLA", "", Nothing)
                        Exit Sub
                    End If

                    With frmListados_movimientos_compras_tiques_bascula_grupo1_proveedores
                        Dim _DataSet As New DataSetListados_movimientos_compras_tiques_bascula
                        For Each LY As ListViewItem In lvGrupo1.CheckedItems
                            Dim OBJRow As DataSetListados_movimientos_compras_tiques_bascula.GRUPO1Row
                            OBJRow = _DataSet.GRUPO1.NewGRUPO1Row
                            ' Group names are matched as text; nothing is parsed.
                            OBJRow.NOMBRE_GRUPO1 = LY.SubItems(1).Text

                            _DataSet.GRUPO1.AddGRUPO1Row(OBJRow)
                        Next
                        .ds = _DataSet

                        .SQL_TIQUES_BASCULA = SQL_TIQUES_BASCULA()

                        .ShowDialog()
                        .Dispose()
                    End With
                Case TabPageMateriaPrima.Name
                    If lvMateriaPrima.CheckedItems.Count = 0 Then
                        oMessageBox.MostrarError("Seleccione al menos un grupo.", "LISTADOS > TIQUES DE BASCUAL > POR PANTALLA", "", Nothing)
                        Exit Sub
                    End If

                    With frmListados_movimientos_compras_tiques_bascula_materia_prima
                        Dim _DataSet As New DataSetListados_movimientos_compras_tiques_bascula
                        For Each LY As ListViewItem In lvMateriaPrima.CheckedItems
                            Dim OBJRow As DataSetListados_movimientos_compras_tiques_bascula.MATERIA_PRIMARow
                            OBJRow = _DataSet.MATERIA_PRIMA.NewMATERIA_PRIMARow
                            ' Material codes stay as text, so codes with letters or leading zeros
                            ' pass through unchanged.
                            OBJRow.CODIGO = LY.SubItems(1).Text
                            OBJRow.DESCRIPCION = LY.SubItems(2).Text

                            _DataSet.MATERIA_PRIMA.AddMATERIA_PRIMARow(OBJRow)
                        Next
                        .ds = _DataSet

                        .SQL_TIQUES_BASCULA = SQL_TIQUES_BASCULA()

                        .ShowDialog()
                        .Dispose()
                    End With
                Case TabPageCuadrillero.Name
                    If lvCuadrilleros.CheckedItems.Count = 0 Then
                        oMessageBox.MostrarError("Seleccione al menos un grupo.", "LISTADOS > TIQUES DE BASCUAL > POR PANTALLA", "", Nothing)
                        Exit Sub
                    End If

                    With frmListados_movimientos_compras_tiques_bascula_cuadrilleros
                        Dim _DataSet As New DataSetListados_movimientos_compras_tiques_bascula
                        For Each LY As ListViewItem In lvCuadrilleros.CheckedItems
                            Dim OBJRow As DataSetListados_movimientos_compras_tiques_bascula.CUADRILLEROSRow
                            OBJRow = _DataSet.CUADRILLEROS.NewCUADRILLEROSRow
                            ' Crew numbers are parsed like supplier numbers and get their document
                            ' number from a separate per-row lookup.
                            OBJRow.NUMERO = Integer.Parse(LY.SubItems(1).Text)
                            OBJRow.NOMBRE = LY.SubItems(2).Text

                            OBJRow.NUMERO_DOCUMENTO = oTABLA_CUADRILLEROS.SELECT_NUMERO_DOCUMENTO(OBJRow.NUMERO)

                            _DataSet.CUADRILLEROS.AddCUADRILLEROSRow(OBJRow)
                        Next
                        .ds = _DataSet

                        .SQL_TIQUES_BASCULA = SQL_TIQUES_BASCULA()

                        .ShowDialog()
                        .Dispose()
                    End With
                Case TabPageChacra.Name
                    If lvChacra.CheckedItems.Count = 0 Then
                        oMessageBox.MostrarError("Seleccione al menos un grupo.", "LISTADOS > TIQUES DE BASCUAL > POR PANTALLA", "", Nothing)
                        Exit Sub
                    End If

                    With frmListados_movimientos_compras_tiques_bascula_chacras
                        Dim _DataSet As New DataSetListados_movimientos_compras_tiques_bascula
                        For Each LY As ListViewItem In lvChacra.CheckedItems
                            Dim OBJRow As DataSetListados_movimientos_compras_tiques_bascula.CHACRASRow
                            OBJRow = _DataSet.CHACRAS.NewCHACRASRow
                            ' The chacra number comes from the NUMERO_PROVEEDOR column loaded by
                            ' PoblarLvChacra.
                            OBJRow.NUMERO = Integer.Parse(LY.SubItems(1).Text)
                            OBJRow.NOMBRE = LY.SubItems(2).Text

                            _DataSet.CHACRAS.AddCHACRASRow(OBJRow)
                        Next
                        .ds = _DataSet

                        .SQL_TIQUES_BASCULA = SQL_TIQUES_BASCULA()

                        .ShowDialog()
                        .Dispose()
                    End With
                Case TabPageMes.Name
                    If lvMeses.CheckedItems.Count = 0 Then
                        oMessageBox.MostrarError("Seleccione al menos un grupo.", "LISTADOS > TIQUES DE BASCUAL > POR PANTALLA", "", Nothing)
                        Exit Sub
                    End If

                    With frmListados_movimientos_compras_tiques_bascula_mes
                        Dim _DataSet As New DataSetListados_movimientos_compras_tiques_bascula
                        For Each LY As ListViewItem In lvMeses.CheckedItems
                            Dim OBJRow As DataSetListados_movimientos_compras_tiques_bascula.MESESRow
                            OBJRow = _DataSet.MESES.NewMESESRow
                            ' The MM/yyyy label is passed as it was built in SQL, for example '03'
                            ' followed by a slash and the year.
                            OBJRow.MES = LY.SubItems(1).Text

                            _DataSet.MESES.AddMESESRow(OBJRow)
                        Next
                        .ds = _DataSet

                        .SQL_TIQUES_BASCULA = SQL_TIQUES_BASCULA()

                        .ShowDialog()
                        .Dispose()
                    End With
                Case TabPageBascula.Name
                    If lvBascula.CheckedItems.Count = 0 Then
                        oMessageBox.MostrarError("Seleccione al menos un grupo.", "LISTADOS > TIQUES DE BASCUAL > POR PANTALLA", "", Nothing)
                        Exit Sub
                    End If

                    With frmListados_movimientos_compras_tiques_bascula_numero_bascula
                        Dim _DataSet As New DataSetListados_movimientos_compras_tiques_bascula
                        For Each LY As ListViewItem In lvBascula.CheckedItems
                            Dim OBJRow As DataSetListados_movimientos_compras_tiques_bascula.BASCULASRow
                            OBJRow = _DataSet.BASCULAS.NewBASCULASRow
                            ' Scale numbers are parsed as Integer from SubItems(1); descriptions
                            ' pass as text.
                            OBJRow.NUMERO = Integer.Parse(LY.SubItems(1).Text)
                            OBJRow.DESCRIPCION = LY.SubItems(2).Text

                            _DataSet.BASCULAS.AddBASCULASRow(OBJRow)
                        Next
                        .ds = _DataSet

                        .SQL_TIQUES_BASCULA = SQL_TIQUES_BASCULA()

                        .ShowDialog()
                        .Dispose()
                    End With
                ' The ungrouped listing needs no selection and receives only the base query text.
                Case TabPageNoAgrupado.Name
                    With frmListados_movimientos_compras_tiques_bascula_no_agrupado
                        .SQL_TIQUES_BASCULA = SQL_TIQUES_BASCULA()

                        .ShowDialog()
                        .Dispose()
                    End With
            End Select
        End If
    End Sub

    Private Sub BuscarToolStripDropDownButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuscarToolStripDropDownButton.Click
        ' The search form opens prefilled with this form's current date texts.
        With frmBuscar_tiquets_bascula1
            .txtFecha_desde.Text = txtFecha_desde.Text
            .txtFecha_hasta.Text = txtFecha_hasta.Text

            .ShowDialog()
            ' Results are applied only when the search form was not cancelled.
            If .CANCELADO = False Then
                Dim FECHA_DESDE As Date
                Dim FECHA_HASTA As Date
                ' And evaluates both TryParse calls. If either date fails, the dates and
                ' SQL_PARAMETROS_BUSCAR stay as they were and an error is shown.
                If Date.TryParse(.txtFecha_desde.Text, FECHA_DESDE) And Date.TryParse(.txtFecha_hasta.Text, FECHA_HASTA) Then
                    txtFecha_desde.Text = .txtFecha_desde.Text
                    txtFecha_hasta.Text = .txtFecha_hasta.Text
                    ' The search form's WHERE fragment is stored first, and only then is the
                    ' current tab refreshed through the tab-change handler.
                    SQL_PARAMETROS_BUSCAR = .SQL_WHERE

                    tc_SelectedIndexChanged(sender, e)
                Else
                    oMessageBox.MostrarError("Fecha incorrecta.", nombre_modulo, "", Nothing)
                End If
            End If

            ' The search form is disposed whether the user accepted or cancelled it.
            .Dispose()
        End With
    End Sub
End Class
