' Lists the sales profiles of the current REGISTRO_CUIT in grid dg, through a DataTable and a
' BindingSource sorted by REGISTRO. The add and modify buttons first check the user's permission,
' then open frmArchivos_parametros_perfiles_ventas2 as a dialog. If the dialog was not cancelled,
' they re-read the saved row from the database by its REGISTRO, merge it into the local table,
' select it and refresh the count. Deleting is refused while vendors reference the profile, and
' otherwise needs confirmation. Closing only hides the form, so the cancelado flag is still
' readable afterwards.
Imports Fenix_Seguridad_SQLServer_GT.oSeguridad
Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT.oTABLA_PERFILES_VENTA
Imports System.Data.SqlClient

Public Class frmArchivos_parametros_perfiles_ventas1

    ''' <summary>
    ''' Starts True and becomes False after any successful add, modify or delete, so it reports
    ''' whether anything changed while the form was open; nothing shown here sets it back to True.
    ''' </summary>
    Public cancelado As Boolean = True
    Dim dtPerfiles_ventas As DataTable
    Dim bsPerfiles_ventas As BindingSource

    Public Sub New()

        InitializeComponent()

        dtPerfiles_ventas = New DataTable

        Using sqlCon As New SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            sqlCon.Open()
            ' The shared SQL select is narrowed with a parameterized WHERE clause, so only rows of
            ' the current REGISTRO_CUIT are loaded.
            Dim sSQL As String = SQL & " WHERE TABLA_PERFILES_VENTAS.REGISTRO_CUIT = @REGISTRO_CUIT"
            Using sqlDat As New SqlDataAdapter(sSQL, sqlCon)
                sqlDat.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                sqlDat.Fill(dtPerfiles_ventas)
            End Using
        End Using

        bsPerfiles_ventas = New BindingSource
        bsPerfiles_ventas.DataSource = dtPerfiles_ventas
        ' Sorting by REGISTRO keeps the view ordered as rows are imported later, and it is the
        ' column that Find searches when a saved row is selected.
        bsPerfiles_ventas.Sort = "REGISTRO"

        ' With generated columns off, the grid shows only the columns built in the designer, such
        ' as dgcRegistro.
        dg.AutoGenerateColumns = False
        dg.DataSource = bsPerfiles_ventas

    End Sub

    Private Sub NuevoToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles NuevoToolStripButton.Click

        If AGREGAR(USUARIO, "GESTION", "ARCHIVOS", "PERFILES DE VENTAS") = False Then Exit Sub

        ' This uses the default form instance; the Dispose below means the next click works with a
        ' freshly created instance.
        With frmArchivos_parametros_perfiles_ventas2
            .ShowDialog()
            If .CANCELADO = False Then
                Using sqlCon As New SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    sqlCon.Open()
                    ' The saved row is fetched again by key so the grid shows database values.
                    ' Rows(0) expects the dialog to have saved a row under PARAMETRO_REGISTRO.
                    Dim sSQL As String = SQL & " WHERE TABLA_PERFILES_VENTAS.REGISTRO_CUIT = @REGISTRO_CUIT AND TABLA_PERFILES_VENTAS.REGISTRO = @REGISTRO"
                    Using sqlDat As New SqlDataAdapter(sSQL, sqlCon)
                        sqlDat.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                        sqlDat.SelectCommand.Parameters.AddWithValue("@REGISTRO", .PARAMETRO_REGISTRO)
                        Dim dtTEMP As New DataTable
                        sqlDat.Fill(dtTEMP)
                        dtPerfiles_ventas.ImportRow(dtTEMP.Rows(0))
                    End Using
                End Using
                ' Find returns the row's index in the sorted view, and setting Position moves the
                ' grid's current row to the record just imported.
                bsPerfiles_ventas.Position = bsPerfiles_ventas.Find("REGISTRO", .PARAMETRO_REGISTRO)
                Totaliza()
                cancelado = False
            End If
            .Dispose()
        End With
    End Sub

    Private Sub Totaliza()
        RegistrosToolStripStatusLabel.Text = "REGISTROS: " & dg.Rows.Count.ToString()
    End Sub

    Private Sub ModificarToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles ModificarToolStripButton.Click

        If MODIFICAR(USUARIO, "GESTION", "ARCHIVOS", "PERFILES DE VENTAS") = False Then Exit Sub

        If IsNothing(dg.CurrentRow) = True Then
            MessageBox.Show("Seleccione un registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        With frmArchivos_parametros_perfiles_ventas2
            ' The key is handed over before ShowDialog so the dialog opens on the selected record.
            .PARAMETRO_REGISTRO = CInt(dg.CurrentRow.Cells(dgcRegistro.Name).Value)
            .ShowDialog()
            If .CANCELADO = False Then
                ' Removing the bound grid row marks its DataRow as Deleted. AcceptChanges then
                ' drops it from the table, so the fresh copy imported below is the only row with
                ' that REGISTRO.
                dg.Rows.Remove(dg.CurrentRow)
                dtPerfiles_ventas.AcceptChanges()
                Using sqlCon As New SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    sqlCon.Open()
                    Dim sSQL As String = SQL & " WHERE TABLA_PERFILES_VENTAS.REGISTRO_CUIT = @REGISTRO_CUIT AND TABLA_PERFILES_VENTAS.REGISTRO = @REGISTRO"
                    Using sqlDat As New SqlDataAdapter(sSQL, sqlCon)
                        sqlDat.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                        sqlDat.SelectCommand.Parameters.AddWithValue("@REGISTRO", .PARAMETRO_REGISTRO)
                        Dim dtTEMP As New DataTable
                        sqlDat.Fill(dtTEMP)
                        dtPerfiles_ventas.ImportRow(dtTEMP.Rows(0))
                    End Using
                End Using
                bsPerfiles_ventas.Position = bsPerfiles_ventas.Find("REGISTRO", .PARAMETRO_REGISTRO)
                Totaliza()
                cancelado = False
            End If
            .Dispose()
        End With
    End Sub

    Private Sub BorrarToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles BorrarToolStripButton.Click
        Dim iREGISTRO As Integer

        If BORRAR(USUARIO, "GESTION", "ARCHIVOS", "PERFILES DE VENTAS") = False Then Exit Sub

        If IsNothing(dg.CurrentRow) = True Then
            MessageBox.Show("No seleccionó el registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' The key is read before any dialog, so the same value feeds the link check and the
        ' DELETE.
        iREGISTRO = CInt(dg.CurrentRow.Cells(dgcRegistro.Name).Value)

        Using sqlCon As New SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            sqlCon.Open()
            Using sqlCmd As New SqlCommand("SELECT COUNT(*) FROM TABLA_VENDEDORES WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO_PERFIL_VENTAS = @REGISTRO_PERFIL_VENTAS", sqlCon)
                sqlCmd.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                sqlCmd.Parameters.AddWithValue("@REGISTRO_PERFIL_VENTAS", iREGISTRO)
                ' Any vendor of the same REGISTRO_CUIT that points at this profile blocks the
                ' delete, whether there is one such vendor or many.
                If CInt(sqlCmd.ExecuteScalar()) > 0 Then
                    MessageBox.Show("No puede borrar el registro porque se encontraron registros vinculados en la tabla de Vendedores.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            End Using
        End Using

        ' Button2 makes No the default answer, so pressing Enter does not delete.
        If MessageBox.Show("Ha seleccionado Borrar el registro. Está seguro?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then Exit Sub

        ' The row is deleted in the database first and then removed from the grid; the table is
        ' not reloaded.
        DELETE(iREGISTRO)
        dg.Rows.Remove(dg.CurrentRow)

        Totaliza()

        cancelado = False

        MessageBox.Show("El registro se ha borrado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    Private Sub SalirToolStripButton1_Click(sender As System.Object, e As System.EventArgs) Handles SalirToolStripButton1.Click
        ' Both exit buttons share one handler, which only hides the form.
        cmdSalir_Click(sender, e)
    End Sub

    Private Sub cmdSalir_Click(sender As System.Object, e As System.EventArgs) Handles cmdSalir.Click
        Me.Hide()
    End Sub

End Class
