' Shows the expense concepts of the current REGISTRO_CUIT in a grid and lets the user add, edit,
' delete and search them. Load fills dtREGISTROS through a query that joins each concept to its
' cost account and VAT type, and the grid reads that table through bsREGISTROS, which adds code
' sorting, the text filter and the current position. Add and edit open an editing dialog and, once
' it saves, re-read just that concept by code and merge it into the same table instead of
' reloading everything. Delete first refuses codes still used by purchase invoice items. TOTALIZA
' refreshes the row count label after the list changes.
Imports System.Data.SqlClient
Imports System.Text.RegularExpressions
Imports ZenlaNix
Imports Fenix_Datos_GT
Imports Fenix_Seguridad_SQLServer_GT

Public Class frmArchivos_compras_conceptos_gastos
    ''' <summary>
    ''' Holds every concept row loaded for REGISTRO_CUIT; the add, edit and search handlers all
    ''' write into this one table, so its columns must stay those of the shared SELECT.
    ''' </summary>
    Dim dtREGISTROS As New DataTable
    ''' <summary>
    ''' Sits between dtREGISTROS and the grid and carries the sort by CODIGO, the txtBuscar filter
    ''' and the selected position.
    ''' </summary>
    Dim bsREGISTROS As New BindingSource

    Private Sub frmArchivos_compras_conceptos_gastos_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' F3 opens the same search dialog as the toolbar button.
        If e.KeyCode = Keys.F3 Then
            '
            ' BUSQUEDA
            '
            Call BuscarToolStripButton_Click(sender, e)
        End If
    End Sub

    Private Sub frmArchivosItemsGastoI1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' In MDI mode the form is pinned to the parent's top-left corner; otherwise it takes the
        ' standard window size and is placed 110 pixels below the main menu.
        If oConfiguracionLocal.INTERFAZ_MDI Then
            Me.Top = 0
            Me.Left = 0

            '
            ' PANTALLA MAXIMIZADA
            '
            If oConfiguracionLocal.FORMS_MAXIMIZED Then
                Me.WindowState = FormWindowState.Maximized
            End If
        Else
            Me.Height = _HEIGHT_VENTANA
            Me.Width = _WIDTH_VENTANA
            Me.Top = frmMenu.Top + 110
            Me.Left = frmMenu.Left
        End If
        '
        ' CONEXION
        '
        Using oConexion As SqlClient.SqlConnection = New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            oConexion.Open()
            '
            ' SQL
            '
            Dim TABLA_CONCEPTOS_GASTOS As String
            ' The LEFT JOINs keep concepts that have no cost account or VAT type, with null
            ' descriptions. TEXTO_BUSCAR is built for the text filter: STR right-pads the code to
            ' ten characters and LTRIM strips the padding, so code 15 gives "15 " followed by the
            ' description.
            TABLA_CONCEPTOS_GASTOS = "SELECT TABLA_CONCEPTOS_GASTOS.*, LTRIM(STR(TABLA_CONCEPTOS_GASTOS.CODIGO)) + ' ' + TABLA_CONCEPTOS_GASTOS.DESCRIPCION AS TEXTO_BUSCAR, TABLA_CUENTAS_COSTOS.CODIGO AS CODIGO_CUENTAS_COSTOS, TABLA_CUENTAS_COSTOS.DESCRIPCION AS DESCRIPCION_CUENTA_COSTO, TIPOS_PORCENTAJE_IVA.DESCRIPCION AS DESCRIPCION_TIPO_PORCENTAJE_IVA FROM TABLA_CONCEPTOS_GASTOS LEFT JOIN TIPOS_PORCENTAJE_IVA ON TIPOS_PORCENTAJE_IVA.TIPO = TABLA_CONCEPTOS_GASTOS.TIPO_PORCENTAJE_IVA LEFT JOIN TABLA_CUENTAS_COSTOS ON TABLA_CUENTAS_COSTOS.REGISTRO_CUIT = TABLA_CONCEPTOS_GASTOS.REGISTRO_CUIT AND TABLA_CUENTAS_COSTOS.REGISTRO = TABLA_CONCEPTOS_GASTOS.REGISTRO_CUENTA_COSTO WHERE TABLA_CONCEPTOS_GASTOS.REGISTRO_CUIT = @REGISTRO_CUIT ORDER BY TABLA_CONCEPTOS_GASTOS.CODIGO"
            '
            Using oDA As SqlDataAdapter = New SqlDataAdapter(TABLA_CONCEPTOS_GASTOS, oConexion)
                oDA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                oDA.Fill(dtREGISTROS)
                bsREGISTROS.DataSource = dtREGISTROS
                ' Sorting on CODIGO also places rows merged in later by add or edit in code order.
                bsREGISTROS.Sort = "CODIGO"
                ' Only the columns defined on the grid are shown; the extra joined columns stay in
                ' the table without columns of their own.
                dg.AutoGenerateColumns = False
                dg.DataSource = bsREGISTROS
            End Using
        End Using
        '
        ' TOTALIZA
        '
        TOTALIZA()
    End Sub

    Private Sub NuevoToolStripButton_Click(sender As Object, e As EventArgs) Handles NuevoToolStripButton.Click
        '
        ' SEGURIDAD
        '
        If oSeguridad.AGREGAR(USUARIO, "GESTION", "ARCHIVOS", "CONCEPTOS DE GASTO") Then
            ' The editing dialog is left without a code, so it opens for a new record; after
            ' Dispose the next access gets a fresh instance.
            With frmArchivos_compras_conceptos_gastos_grabar
                .ShowDialog()
                If Not .cancelado Then

                    Using oConexion As SqlClient.SqlConnection = New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                        oConexion.Open()
                        '
                        ' SQL
                        '
                        Dim TABLA_CONCEPTOS_GASTOS As String
                        ' Same SELECT as the load, narrowed to the code just saved, so the new row
                        ' has the same columns as dtREGISTROS and can be merged with ImportRow.
                        TABLA_CONCEPTOS_GASTOS = "SELECT TABLA_CONCEPTOS_GASTOS.*, LTRIM(STR(TABLA_CONCEPTOS_GASTOS.CODIGO)) + ' ' + TABLA_CONCEPTOS_GASTOS.DESCRIPCION AS TEXTO_BUSCAR, TABLA_CUENTAS_COSTOS.CODIGO AS CODIGO_CUENTAS_COSTOS, TABLA_CUENTAS_COSTOS.DESCRIPCION AS DESCRIPCION_CUENTA_COSTO, TIPOS_PORCENTAJE_IVA.DESCRIPCION AS DESCRIPCION_TIPO_PORCENTAJE_IVA FROM TABLA_CONCEPTOS_GASTOS LEFT JOIN TIPOS_PORCENTAJE_IVA ON TIPOS_PORCENTAJE_IVA.TIPO = TABLA_CONCEPTOS_GASTOS.TIPO_PORCENTAJE_IVA LEFT JOIN TABLA_CUENTAS_COSTOS ON TABLA_CUENTAS_COSTOS.REGISTRO_CUIT = TABLA_CONCEPTOS_GASTOS.REGISTRO_CUIT AND TABLA_CUENTAS_COSTOS.REGISTRO = TABLA_CONCEPTOS_GASTOS.REGISTRO_CUENTA_COSTO WHERE TABLA_CONCEPTOS_GASTOS.REGISTRO_CUIT = @REGISTRO_CUIT AND TABLA_CONCEPTOS_GASTOS.CODIGO = @CODIGO"
                        '
                        Using oDA As SqlDataAdapter = New SqlDataAdapter(TABLA_CONCEPTOS_GASTOS, oConexion)
                            oDA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                            oDA.SelectCommand.Parameters.AddWithValue("@CODIGO", .txtCodigo.Text)
                            Dim dt As New DataTable
                            oDA.Fill(dt)
                            dtREGISTROS.ImportRow(dt.Rows(0))
                            ' Moves the grid selection to the new row; Find looks up the value in
                            ' the CODIGO column of the bound list.
                            bsREGISTROS.Position = bsREGISTROS.Find("CODIGO", .txtCodigo.Text)
                        End Using
                    End Using
                    '
                    ' TOTALIZA
                    '
                    TOTALIZA()

                    MessageBox.Show("El registro ha sido grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
                .Dispose()
            End With
        End If
    End Sub

    Private Sub ModificarToolStripButton_Click(sender As Object, e As EventArgs) Handles ModificarToolStripButton.Click
        '
        ' SEGURIDAD
        '
        If oSeguridad.MODIFICAR(USUARIO, "GESTION", "ARCHIVOS", "CONCEPTOS DE GASTO") Then
            '
            ' NO SELECCIONO
            '
            If dg.CurrentRow Is Nothing Then
                MessageBox.Show("Seleccione un registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            '
            ' MODIFICACION
            '
            With frmArchivos_compras_conceptos_gastos_grabar
                ' Passing the selected code makes the dialog open that existing concept for
                ' editing.
                .codigo = dg.CurrentRow.Cells(dgcCodigo.Name).Value.ToString
                .ShowDialog()
                If Not .cancelado Then

                    ' The old row is removed from the bound list before the saved version is
                    ' re-read, so the concept appears once, with its updated joined descriptions.
                    dg.Rows.Remove(dg.CurrentRow)

                    Using oConexion As SqlClient.SqlConnection = New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                        oConexion.Open()
                        '
                        ' SQL
                        '
                        Dim TABLA_CONCEPTOS_GASTOS As String
                        TABLA_CONCEPTOS_GASTOS = "SELECT TABLA_CONCEPTOS_GASTOS.*, LTRIM(STR(TABLA_CONCEPTOS_GASTOS.CODIGO)) + ' ' + TABLA_CONCEPTOS_GASTOS.DESCRIPCION AS TEXTO_BUSCAR, TABLA_CUENTAS_COSTOS.CODIGO AS CODIGO_CUENTAS_COSTOS, TABLA_CUENTAS_COSTOS.DESCRIPCION AS DESCRIPCION_CUENTA_COSTO, TIPOS_PORCENTAJE_IVA.DESCRIPCION AS DESCRIPCION_TIPO_PORCENTAJE_IVA FROM TABLA_CONCEPTOS_GASTOS LEFT JOIN TIPOS_PORCENTAJE_IVA ON TIPOS_PORCENTAJE_IVA.TIPO = TABLA_CONCEPTOS_GASTOS.TIPO_PORCENTAJE_IVA LEFT JOIN TABLA_CUENTAS_COSTOS ON TABLA_CUENTAS_COSTOS.REGISTRO_CUIT = TABLA_CONCEPTOS_GASTOS.REGISTRO_CUIT AND TABLA_CUENTAS_COSTOS.REGISTRO = TABLA_CONCEPTOS_GASTOS.REGISTRO_CUENTA_COSTO WHERE TABLA_CONCEPTOS_GASTOS.REGISTRO_CUIT = @REGISTRO_CUIT AND TABLA_CONCEPTOS_GASTOS.CODIGO = @CODIGO"
                        '
                        Using oDA As SqlDataAdapter = New SqlDataAdapter(TABLA_CONCEPTOS_GASTOS, oConexion)
                            oDA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                            oDA.SelectCommand.Parameters.AddWithValue("@CODIGO", .txtCodigo.Text)
                            Dim dt As New DataTable
                            oDA.Fill(dt)
                            dtREGISTROS.ImportRow(dt.Rows(0))
                            ' Selects the re-read row so the user sees the edited record.
                            bsREGISTROS.Position = bsREGISTROS.Find("CODIGO", .txtCodigo.Text)
                        End Using
                    End Using
                    MessageBox.Show("El registro ha sido grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
                .Dispose()
            End With
        End If
    End Sub

    Private Sub BorrarToolStripButton_Click(sender As Object, e As EventArgs) Handles BorrarToolStripButton.Click
        '
        ' SEGURIDAD
        '
        If oSeguridad.BORRAR(USUARIO, "GESTION", "ARCHIVOS", "CONCEPTOS DE GASTO") Then
            '
            ' NO SELECCIONO REGISTRO
            '
            If IsNothing(dg.CurrentRow) Then
                MessageBox.Show("No seleccionó el registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            '
            ' CONEXION
            '
            Using oConexion As SqlClient.SqlConnection = New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                oConexion.Open()
                '
                ' COMPRAS_FACTURAS_ITEMS, SI SE UTILIZA TIPO_CONCEPTO = 2
                '
                Using oCmm As SqlClient.SqlCommand = New SqlClient.SqlCommand("SELECT COUNT(*) FROM COMPRAS_FACTURAS_ITEMS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND TIPO_CONCEPTO = " & TIPO_CONCEPTO.GASTOS & " AND CODIGO = @CODIGO", oConexion)
                    oCmm.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    oCmm.Parameters.AddWithValue("@CODIGO", dg.CurrentRow.Cells(dgcCodigo.Name).Value.ToString)
                    If Convert.ToInt64(oCmm.ExecuteScalar) > 0 Then
                        MessageBox.Show("No se puede borrar el registro porque hay registros en Comprobantes de compras que referencian el código.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
                End Using
            End Using
            '
            ' BORRADO
            '
            If MessageBox.Show("Ha seleccionado Borrar el registro. Está seguro?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
            '
            ' BORRA REGISTRO
            '
            oTABLA_CONCEPTOS_GASTOS.DELETE(dg.CurrentRow.Cells(dgcCodigo.Name).Value.ToString)
            '
            ' BORRA DE LA GRILLA
            '
            dg.Rows.Remove(dg.CurrentRow)
            '
            ' TOTALIZA
            '
            TOTALIZA()
            '
            ' MENSAJE
            '
            MessageBox.Show("El registro se ha borrado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub BuscarToolStripButton_Click(sender As Object, e As EventArgs) Handles BuscarToolStripButton.Click
        ' The search dialog supplies SQL_WHERE, which is appended after AND to the common SELECT.
        With frmBuscar_items_gastos1
            .ShowDialog()
            If Not .CANCELADO Then
                ' Clearing the box fires txtBuscar_TextChanged, which resets the text filter
                ' before the table is refilled with the search result.
                txtBuscar.Text = ""
                dtREGISTROS.Rows.Clear()
                Using oConexion As SqlClient.SqlConnection = New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    Dim TABLA_CONCEPTOS_GASTOS As String
                    TABLA_CONCEPTOS_GASTOS = "SELECT TABLA_CONCEPTOS_GASTOS.*, LTRIM(STR(TABLA_CONCEPTOS_GASTOS.CODIGO)) + ' ' + TABLA_CONCEPTOS_GASTOS.DESCRIPCION AS TEXTO_BUSCAR, TABLA_CUENTAS_COSTOS.CODIGO AS CODIGO_CUENTAS_COSTOS, TABLA_CUENTAS_COSTOS.DESCRIPCION AS DESCRIPCION_CUENTA_COSTO, TIPOS_PORCENTAJE_IVA.DESCRIPCION AS DESCRIPCION_TIPO_PORCENTAJE_IVA FROM TABLA_CONCEPTOS_GASTOS LEFT JOIN TIPOS_PORCENTAJE_IVA ON TIPOS_PORCENTAJE_IVA.TIPO = TABLA_CONCEPTOS_GASTOS.TIPO_PORCENTAJE_IVA LEFT JOIN TABLA_CUENTAS_COSTOS ON TABLA_CUENTAS_COSTOS.REGISTRO_CUIT = TABLA_CONCEPTOS_GASTOS.REGISTRO_CUIT AND TABLA_CUENTAS_COSTOS.REGISTRO = TABLA_CONCEPTOS_GASTOS.REGISTRO_CUENTA_COSTO WHERE TABLA_CONCEPTOS_GASTOS.REGISTRO_CUIT = @REGISTRO_CUIT AND " & .SQL_WHERE
                    '
                    Using oDA As SqlDataAdapter = New SqlDataAdapter(TABLA_CONCEPTOS_GASTOS, oConexion)
                        oDA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                        ' No explicit Open is needed here: Fill opens the closed connection itself
                        ' and closes it when done.
                        oDA.Fill(dtREGISTROS)
                        TOTALIZA()
                    End Using
                End Using
            End If
            .Dispose()
        End With
    End Sub

    Private Sub SalirToolStripButton_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton.Click
        ' Both exit buttons close the form through the same handler.
        Call cmdSalir_Click(sender, e)
    End Sub

    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' dg.Rows only holds the rows that pass the current filter, so the label shows visible rows:
    ''' with 40 loaded and a filter matching 3, it shows 3.
    ''' </summary>
    Private Sub TOTALIZA()
        '
        ' TOTALIZA
        '
        RegistrosToolStripStatusLabel.Text = dg.Rows.Count.ToString
    End Sub

    Private Sub txtBuscar_TextChanged(sender As Object, e As EventArgs) Handles txtBuscar.TextChanged
        Dim sFiltro As String
        ' The typed text becomes a DataView LIKE filter. Quotes are doubled and [, ], * and % are
        ' wrapped in brackets so they match literally. Example: typing 50% gives TEXTO_BUSCAR LIKE
        ' '%50[%]%'.
        sFiltro = "TEXTO_BUSCAR LIKE '%" & Regex.Replace(txtBuscar.Text.Replace("'", "''"), "[\[\]\*%]", "[$0]") & "%'"
        bsREGISTROS.Filter = sFiltro
        TOTALIZA()
    End Sub

    Private Sub txtBuscar_KeyPress(sender As Object, e As Windows.Forms.KeyPressEventArgs) Handles txtBuscar.KeyPress
        ' Each key typed in the search box goes through the shared KeyPressed helper in MAYUSCULAS
        ' mode.
        KeyPressed(e, KeyPressedENUM.MAYUSCULAS)
    End Sub
End Class
