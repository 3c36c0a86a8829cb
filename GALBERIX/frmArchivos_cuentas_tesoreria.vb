' Lists the treasury accounts of the current REGISTRO_CUIT in a grid and lets the user add, edit,
' delete and search them. The load handler fills dtCuentas once with a joined query and binds it
' through bsCuentas sorted by CODIGO. After the edit dialog saves, the add and modify handlers
' re-query only the saved code and import that single row into dtCuentas instead of reloading the
' table, then select it. Each handler that changes the rows ends by calling TotalizaRegistros, so
' the status label follows the grid. Searching filters bsCuentas on the computed TEXTO_BUSCAR
' column.
Imports System.Data.SqlClient

Public Class frmArchivos_cuentas_tesoreria

    ''' <summary>
    ''' Shared by the grid and the search filter through bsCuentas; rows are added or removed here
    ''' one at a time after each change.
    ''' </summary>
    Private dtCuentas As New DataTable
    Private bsCuentas As New BindingSource

    Private Sub frmArchivosCuentasTesoreria_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' In the MDI interface the form sits at the parent's origin; otherwise it takes a fixed
        ' size and is placed 110 pixels below the menu window.
        If oConfiguracionLocal.INTERFAZ_MDI = True Then
            Me.Top = 0
            Me.Left = 0
            If oConfiguracionLocal.FORMS_MAXIMIZED = True Then Me.WindowState = FormWindowState.Maximized
        Else
            Me.Height = _HEIGHT_VENTANA
            Me.Width = _WIDTH_VENTANA
            Me.Top = frmMenu.Top + 110
            Me.Left = frmMenu.Left
        End If

        Using cn As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            ' Left joins keep accounts that have no matching type, currency or accounting account,
            ' leaving those descriptions null. TEXTO_BUSCAR joins the code and description, so
            ' code 12 with description CAJA gives "12 CAJA", which is the text txtBuscar searches.
            ' The accounting-account join matches both REGISTRO_CUIT and CODIGO_IMPUTACION.
            Using da As New SqlDataAdapter("SELECT TABLA_CUENTAS_TESORERIA.*, TIPOS_CUENTA_TESORERIA.DESCRIPCION AS DESCRIPCION_TIPO, LTRIM(STR(TABLA_CUENTAS_TESORERIA.CODIGO)) + ' ' + TABLA_CUENTAS_TESORERIA.DESCRIPCION AS TEXTO_BUSCAR, TIPOS_MONEDA.DESCRIPCION AS DESCRIPCION_TIPO_MONEDA, TABLA_CUENTAS_CONTABLES.DESCRIPCION AS DESCRIPCION_IMPUTACION FROM TABLA_CUENTAS_TESORERIA LEFT JOIN TIPOS_CUENTA_TESORERIA ON TIPOS_CUENTA_TESORERIA.TIPO = TABLA_CUENTAS_TESORERIA.TIPO LEFT JOIN TABLA_CUENTAS_CONTABLES ON TABLA_CUENTAS_CONTABLES.REGISTRO_CUIT = TABLA_CUENTAS_TESORERIA.REGISTRO_CUIT AND TABLA_CUENTAS_CONTABLES.CODIGO = TABLA_CUENTAS_TESORERIA.CODIGO_IMPUTACION LEFT JOIN TIPOS_MONEDA ON TIPOS_MONEDA.TIPO = TABLA_CUENTAS_TESORERIA.TIPO_MONEDA WHERE TABLA_CUENTAS_TESORERIA.REGISTRO_CUIT = " & REGISTRO_CUIT, cn)
                da.Fill(dtCuentas)
                bsCuentas.DataSource = dtCuentas
                ' Sorting by CODIGO places later imported rows in code order and is the column
                ' Find searches.
                bsCuentas.Sort = "CODIGO"
                With dg
                    ' Only the columns defined on the grid are shown; the extra query columns stay
                    ' in the table for filtering.
                    .AutoGenerateColumns = False
                    .DataSource = bsCuentas
                End With
                TotalizaRegistros()
            End Using
        End Using

    End Sub

    Private Sub NuevoToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NuevoToolStripButton.Click
        If oSeguridad.AGREGAR(USUARIO, "GESTION", "ARCHIVOS", "CUENTAS DE TESORERIA") = False Then Exit Sub

        ' Unlike the modify handler, codigo is not set before showing the dialog; afterwards it is
        ' read back to fetch the saved account.
        Dim objFormGrabar As frmArchivos_cuentas_tesoreria_grabar = frmArchivos_cuentas_tesoreria_grabar
        objFormGrabar.ShowDialog()
        If objFormGrabar.CANCELADO = False Then

            Using cn As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                ' This is the load query narrowed to the one saved code, so the imported row has
                ' the same columns as dtCuentas.
                Using da As New SqlDataAdapter("SELECT TABLA_CUENTAS_TESORERIA.*, TIPOS_CUENTA_TESORERIA.DESCRIPCION AS DESCRIPCION_TIPO, LTRIM(STR(TABLA_CUENTAS_TESORERIA.CODIGO)) + ' ' + TABLA_CUENTAS_TESORERIA.DESCRIPCION AS TEXTO_BUSCAR, TIPOS_MONEDA.DESCRIPCION AS DESCRIPCION_TIPO_MONEDA, TABLA_CUENTAS_CONTABLES.DESCRIPCION AS DESCRIPCION_IMPUTACION FROM TABLA_CUENTAS_TESORERIA LEFT JOIN TIPOS_CUENTA_TESORERIA ON TIPOS_CUENTA_TESORERIA.TIPO = TABLA_CUENTAS_TESORERIA.TIPO LEFT JOIN TABLA_CUENTAS_CONTABLES ON TABLA_CUENTAS_CONTABLES.REGISTRO_CUIT = TABLA_CUENTAS_TESORERIA.REGISTRO_CUIT AND TABLA_CUENTAS_CONTABLES.CODIGO = TABLA_CUENTAS_TESORERIA.CODIGO_IMPUTACION LEFT JOIN TIPOS_MONEDA ON TIPOS_MONEDA.TIPO = TABLA_CUENTAS_TESORERIA.TIPO_MONEDA WHERE TABLA_CUENTAS_TESORERIA.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND TABLA_CUENTAS_TESORERIA.CODIGO = " & objFormGrabar.codigo, cn)
                    Dim dt As New DataTable
                    da.Fill(dt)
                    ' Rows.Item(0) requires the query to return the saved row; with no row it
                    ' throws. ImportRow copies the row into dtCuentas.
                    dtCuentas.ImportRow(dt.Rows.Item(0))

                    ' Selects the newly added account in the sorted view.
                    bsCuentas.Position = bsCuentas.Find("CODIGO", objFormGrabar.codigo)
                    TotalizaRegistros()

                    MessageBox.Show("El registro ha sido grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End Using
            End Using

        End If
        objFormGrabar.Dispose()
        objFormGrabar = Nothing
    End Sub

    Private Sub ModificarToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModificarToolStripButton.Click
        If oSeguridad.MODIFICAR(USUARIO, "GESTION", "ARCHIVOS", "CUENTAS DE TESORERIA") = False Then Exit Sub

        If IsNothing(dg.CurrentRow) Then
            MessageBox.Show("Seleccione un cliente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim objFormGrabar As frmArchivos_cuentas_tesoreria_grabar = frmArchivos_cuentas_tesoreria_grabar
        ' The selected code tells the dialog which account to edit.
        objFormGrabar.codigo = dg.CurrentRow.Cells(dgcCodigo.Name).Value
        objFormGrabar.ShowDialog()
        If objFormGrabar.CANCELADO = False Then

            ' The old row is removed from the bound grid before the refreshed row is imported, so
            ' the account does not appear twice.
            dg.Rows.Remove(dg.CurrentRow)

            Using cn As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                Using da As New SqlDataAdapter("SELECT TABLA_CUENTAS_TESORERIA.*, TIPOS_CUENTA_TESORERIA.DESCRIPCION AS DESCRIPCION_TIPO, LTRIM(STR(TABLA_CUENTAS_TESORERIA.CODIGO)) + ' ' + TABLA_CUENTAS_TESORERIA.DESCRIPCION AS TEXTO_BUSCAR, TIPOS_MONEDA.DESCRIPCION AS DESCRIPCION_TIPO_MONEDA, TABLA_CUENTAS_CONTABLES.DESCRIPCION AS DESCRIPCION_IMPUTACION FROM TABLA_CUENTAS_TESORERIA LEFT JOIN TIPOS_CUENTA_TESORERIA ON TIPOS_CUENTA_TESORERIA.TIPO = TABLA_CUENTAS_TESORERIA.TIPO LEFT JOIN TABLA_CUENTAS_CONTABLES ON TABLA_CUENTAS_CONTABLES.REGISTRO_CUIT = TABLA_CUENTAS_TESORERIA.REGISTRO_CUIT AND TABLA_CUENTAS_CONTABLES.CODIGO = TABLA_CUENTAS_TESORERIA.CODIGO_IMPUTACION LEFT JOIN TIPOS_MONEDA ON TIPOS_MONEDA.TIPO = TABLA_CUENTAS_TESORERIA.TIPO_MONEDA WHERE TABLA_CUENTAS_TESORERIA.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND TABLA_CUENTAS_TESORERIA.CODIGO = " & objFormGrabar.codigo, cn)
                    Dim dt As New DataTable
                    da.Fill(dt)
                    dtCuentas.ImportRow(dt.Rows.Item(0))

                    bsCuentas.Position = bsCuentas.Find("CODIGO", objFormGrabar.codigo)

                    TotalizaRegistros()

                    MessageBox.Show("El registro ha sido grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End Using
            End Using

        End If
        objFormGrabar.Dispose()
        objFormGrabar = Nothing
    End Sub

    Private Sub BorrarToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BorrarToolStripButton.Click
        If oSeguridad.BORRAR(USUARIO, "GESTION", "ARCHIVOS", "CUENTAS DE TESORERIA") = False Then Exit Sub

        If IsNothing(dg.CurrentRow) Then
            MessageBox.Show("No seleccionó el registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' The cell value is narrowed to Short; this uses the column Index while the modify handler
        ' uses its Name, both addressing the same code column.
        Dim cod As Short = dg.CurrentRow.Cells(dgcCodigo.Index).Value
        ' Deletion is refused while payment means or treasury entry imputations still reference
        ' the account.
        If oTABLA_MEDIOS_PAGO.SELECT_COUNT_CODIGO_CUENTA(cod) > 0 Then
            MessageBox.Show("No puede borrar la cuenta porque está referenciada por uno o más registros en Medios de pago.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        If oASIENTOS_TESORERIA_IMPUTACIONES.SELECT_IMPUTACIONES_COUNT_CODIGO_CUENTA(cod) > 0 Then
            MessageBox.Show("No puede borrar la cuenta porque está referenciada por uno o más asientos de tesorería.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' The second button, No, is the default so pressing Enter does not delete.
        If MessageBox.Show("Ha seleccionado Borrar el registro. Está seguro?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then Exit Sub

        ' The database row is deleted before the grid row, so the grid only drops the account once
        ' the delete call returns.
        oTABLA_CUENTAS_TESORERIA.DELETE(cod)

        dg.Rows.Remove(dg.CurrentRow)
        TotalizaRegistros()

        MessageBox.Show("El registro se ha borrado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub TotalizaRegistros()
        ' Counts the grid rows, which under an active search are only the matching ones.
        RegistrosToolStripStatusLabel.Text = "REGISTROS: " & dg.Rows.Count.ToString
    End Sub

    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    Private Sub SalirToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripButton.Click
        ' The toolbar exit reuses the button handler so both close the form the same way.
        cmdSalir_Click(sender, e)
    End Sub

    Private Sub txtBuscar_TextChanged(sender As Object, e As EventArgs) Handles txtBuscar.TextChanged
        ' Single quotes are doubled for the filter expression, and [, * and % are wrapped in
        ' brackets so they match literally in LIKE. Typing 50% gives TEXTO_BUSCAR LIKE '%50[%]%'.
        Dim fila As String = "TEXTO_BUSCAR LIKE '%" & txtBuscar.Text.Replace("'", "''").Replace("[", "[[]").Replace("*", "[*]").Replace("%", "[%]") & "%'"
        bsCuentas.Filter = fila
    End Sub

    Private Sub txtBuscar_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtBuscar.KeyPress
        KeyPressed(e, KeyPressedENUM.SaltaMayuscula)
    End Sub

End Class
