' Shows the sales receipt types (tipo plus punto de venta) from the local company configuration in
' a grid, and lets the user add one through a dialog or remove the selected one. The grid is bound
' through a BindingSource to a private table that is filled on Load. After each change, the whole
' configuration list is rebuilt from the table rows and saved. If saving throws, the previous list
' is restored and the table change is undone, so the grid and the configuration stay in step.
Imports ZenlaNix
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmArchivos_parametros_local_comprobantes

    ''' <summary>
    ''' Stays True until a removal has been saved. Adding never clears it. Callers can read it after
    ''' Salir hides the form.
    ''' </summary>
    Public cancelado As Boolean = True
    Dim dtTIPOS_COMPROBANTE As New DataSetArchivos_parametros_locales_comprobantes.COMPROBANTESDataTable
    Dim bsTipos_comprobante As New BindingSource

    ''' <summary>
    ''' The binding chain is table, then BindingSource, then grid. AutoGenerateColumns is False, so
    ''' only the designer's columns are shown.
    ''' </summary>
    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        bsTipos_comprobante.DataSource = dtTIPOS_COMPROBANTE

        dg.AutoGenerateColumns = False
        ' Establecemos el DataSource del DataGridView
        dg.DataSource = bsTipos_comprobante

    End Sub

    Private Sub frmArchivos_parametros_puntos_venta_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        For Each oComprobante In oConfiguracionLocalEmpresa.TIPOS_COMPROBANTES_VENTA
            ' Entries whose punto de venta is not found in the points-of-sale table are not shown.
            ' Because each save rebuilds the list from table rows only, those entries are dropped
            ' from the configuration on the next add or remove.
            If oTABLA_PUNTOS_VENTA.EXISTE(oComprobante.punto_venta) Then
                Dim row As DataSetArchivos_parametros_locales_comprobantes.COMPROBANTESRow = dtTIPOS_COMPROBANTE.NewCOMPROBANTESRow

                row.TIPO = oComprobante.tipo
                row.DESCRIPCION = oTIPOS_COMPROBANTE.SELECT_DESCRIPCION(oComprobante.tipo)
                row.PUNTO_VENTA = oComprobante.punto_venta
                ' The description is reached in two steps: the punto de venta gives its emission
                ' form type, and that type gives the text shown.
                row.DESCRIPCION_TIPO_FORMA_EMISION_FACTURA = oTIPOS_FORMA_EMISION_FACTURAS.SELECT_DESCRIPCION(oTABLA_PUNTOS_VENTA.SELECT_TIPO_FORMA_EMISION_FACTURA(oComprobante.punto_venta))

                dtTIPOS_COMPROBANTE.Rows.Add(row)
            End If

        Next
    End Sub

    Private Sub AgregarToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AgregarToolStripButton.Click
        ' The dialog receives the current table, and a row is added only when it reports cancelado
        ' = False. Its combo SelectedValues are converted with CShort.
        With frmArchivos_parametros_local_comprobantes_grabar
            .PARAMETRO_TIPOS_COMPROBANTE = dtTIPOS_COMPROBANTE
            .ShowDialog()

            If .cancelado = False Then

                Dim row As DataSetArchivos_parametros_locales_comprobantes.COMPROBANTESRow = dtTIPOS_COMPROBANTE.NewCOMPROBANTESRow

                row.TIPO = CShort(.txtTipo_comprobante.SelectedValue)
                row.DESCRIPCION = Fenix_Datos_GT.oTIPOS_COMPROBANTE.SELECT_DESCRIPCION(CShort(.txtTipo_comprobante.SelectedValue))
                row.PUNTO_VENTA = CShort(.txtPunto_venta.SelectedValue)
                row.DESCRIPCION_TIPO_FORMA_EMISION_FACTURA = oTIPOS_FORMA_EMISION_FACTURAS.SELECT_DESCRIPCION(oTABLA_PUNTOS_VENTA.SELECT_TIPO_FORMA_EMISION_FACTURA(CShort(.txtPunto_venta.SelectedValue)))

                dtTIPOS_COMPROBANTE.Rows.Add(row)

                ' The list is built from every table row, including the one just added, and
                ' replaces the configured list as a whole.
                Dim listTipos_comprobante As New List(Of ClassComprobante)
                For Each rowTipos_comprobante As DataSetArchivos_parametros_locales_comprobantes.COMPROBANTESRow In dtTIPOS_COMPROBANTE.Rows
                    Dim oComprobante As New ClassComprobante

                    oComprobante.tipo = rowTipos_comprobante.TIPO
                    oComprobante.punto_venta = rowTipos_comprobante.PUNTO_VENTA

                    listTipos_comprobante.Add(oComprobante)
                Next

                ' The old list reference is kept so a failed Grabar can put it back.
                Dim listAnterior As List(Of ClassComprobante) = oConfiguracionLocalEmpresa.TIPOS_COMPROBANTES_VENTA
                oConfiguracionLocalEmpresa.TIPOS_COMPROBANTES_VENTA = listTipos_comprobante

                Try
                    oConfiguracionLocalEmpresa.Grabar()

                Catch ex As Exception
                    ' On failure, the new row is removed and the old list restored before the
                    ' error is shown. The early exit disposes the dialog here because the Dispose
                    ' below is skipped.
                    dtTIPOS_COMPROBANTE.Rows.Remove(row)
                    oConfiguracionLocalEmpresa.TIPOS_COMPROBANTES_VENTA = listAnterior
                    oMessageBox.MostrarError(ex.Message, "ARCHIVOS > PARAMETROS > PUNTO DE VENTA > RECIBOS > Aplicar", "", Nothing)
                    .Dispose()
                    Exit Sub
                End Try

                ' Find returns the first row whose TIPO matches. If rows (1,3) and (1,5) exist,
                ' selecting after adding (1,5) lands on (1,3).
                bsTipos_comprobante.Position = bsTipos_comprobante.Find("TIPO", row.TIPO)

            End If

            .Dispose()
        End With

    End Sub

    Private Sub QuitarToolStripButton_Click(sender As Object, e As EventArgs) Handles QuitarToolStripButton.Click

        If dg.CurrentRow Is Nothing Then
            MessageBox.Show("Debe seleccionar un registro.",
                            "ATENCION",
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Error)
        Else
            ' Only an explicit No cancels. With YesNo buttons, Yes is the only other result.
            If MessageBox.Show("El comprobante dejará de estar disponible. Está seguro que dese quitarlo?",
                               "ATENCION",
                               MessageBoxButtons.YesNo,
                               MessageBoxIcon.Question,
                               MessageBoxDefaultButton.Button2) <> System.Windows.Forms.DialogResult.No Then

                ' The grid row is unwrapped through its DataRowView to the typed table row.
                Dim rowQuitado As DataSetArchivos_parametros_locales_comprobantes.COMPROBANTESRow = CType(CType(dg.CurrentRow.DataBoundItem, System.Data.DataRowView).Row, DataSetArchivos_parametros_locales_comprobantes.COMPROBANTESRow)
                Dim indiceQuitado As Integer = dtTIPOS_COMPROBANTE.Rows.IndexOf(rowQuitado)
                ' The copy and its index are taken before removal so that a failed save can
                ' reinsert an equal row at the same position.
                Dim rowCopia As DataSetArchivos_parametros_locales_comprobantes.COMPROBANTESRow = dtTIPOS_COMPROBANTE.NewCOMPROBANTESRow
                rowCopia.ItemArray = rowQuitado.ItemArray

                ' Removing from the bound grid deletes the underlying table row. Every row here
                ' was added and never accepted, so it leaves Rows and the loop below no longer
                ' sees it.
                dg.Rows.Remove(dg.CurrentRow)

                Dim listTipos_comprobante As New List(Of ClassComprobante)
                For Each rowTipos_comprobante As DataSetArchivos_parametros_locales_comprobantes.COMPROBANTESRow In dtTIPOS_COMPROBANTE.Rows
                    Dim oComprobante As New ClassComprobante

                    oComprobante.tipo = rowTipos_comprobante.TIPO
                    oComprobante.punto_venta = rowTipos_comprobante.PUNTO_VENTA

                    listTipos_comprobante.Add(oComprobante)
                Next

                Dim listAnterior As List(Of ClassComprobante) = oConfiguracionLocalEmpresa.TIPOS_COMPROBANTES_VENTA
                oConfiguracionLocalEmpresa.TIPOS_COMPROBANTES_VENTA = listTipos_comprobante

                Try
                    oConfiguracionLocalEmpresa.Grabar()
                Catch ex As Exception
                    dtTIPOS_COMPROBANTE.Rows.InsertAt(rowCopia, indiceQuitado)
                    oConfiguracionLocalEmpresa.TIPOS_COMPROBANTES_VENTA = listAnterior
                    oMessageBox.MostrarError(ex.Message, "ARCHIVOS > PARAMETROS > PUNTO DE VENTA > RECIBOS > Quitar", "", Nothing)
                    Exit Sub
                End Try

                ' This is set only after Grabar succeeds.
                cancelado = False

                MessageBox.Show("El registro ha sido borrado.",
                                "ATENCION",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Information)

            End If
        End If

    End Sub

    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        ' The form is hidden, not closed, so its table and the cancelado flag remain readable.
        Hide()
    End Sub

    ''' <summary>
    ''' This button reuses the Salir handler, so both exits behave identically.
    ''' </summary>
    Private Sub SalirToolStripButton1_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton1.Click
        cmdSalir_Click(sender, e)
    End Sub

End Class
