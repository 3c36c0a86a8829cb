' Windows form that lists the sales invoice states for the current REGISTRO_CUIT in a grid and
' lets the user add, edit and delete them. On load, a parameterized query fills a DataTable that
' is bound to the grid through a BindingSource sorted by CODIGO. Add and edit open the grabar
' dialog. If it was not cancelled, they re-read the one saved row by CODIGO, import it into that
' same table and move the selection to it. Delete runs inside a transaction and only then removes
' the grid row. Each action first passes a permission check on oSeguridad, and TOTALIZA shows the
' grid's row count.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla
Imports ZenlaNix
Imports Fenix_Seguridad_SQLServer_GT
Imports Fenix_Logger_GT
Imports System.Linq

Public Class frmArchivos_tabla_estados_ventas_facturas
    ''' <summary>
    ''' Loaded once on open; later changes import or remove single rows here instead of reloading
    ''' the whole table.
    ''' </summary>
    Dim dtTABLA As New DataTable
    Dim bsTABLA As New BindingSource
    Dim Where As String = "1 = 1"

    ''' <summary>
    ''' In MDI mode the form sits at the origin and may be maximized. Otherwise it takes the fixed
    ''' window size and opens 110 pixels below the menu form's top.
    ''' </summary>
    Private Sub frmArchivosItemsVentaM1_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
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

        Using SQLConn As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            SQLConn.Open()

            Dim SQL = oTABLA_ESTADOS_VENTAS_FACTURAS.SQL & " WHERE REGISTRO_CUIT = @REGISTRO_CUIT ORDER BY CODIGO"

            Using adapter As New SqlDataAdapter(SQL, SQLConn)
                adapter.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                adapter.Fill(dtTABLA)
                bsTABLA.DataSource = dtTABLA
                ' Sorting on CODIGO keeps imported rows in code order, and the Find calls in add
                ' and edit search this sorted view.
                bsTABLA.Sort = "CODIGO"
                ' Only the designer's columns, such as dgcCodigo, are shown; other columns from
                ' the query stay hidden.
                Me.dg.AutoGenerateColumns = False
                Me.dg.DataSource = bsTABLA
            End Using
        End Using
        TOTALIZA()

    End Sub

    Private Sub NuevoToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles NuevoToolStripButton.Click
        ' A False result ends the click without opening the dialog.
        If oSeguridad.AGREGAR(USUARIO, "GESTION", "ARCHIVOS", "TABLA DE ESTADOS DE COMPROBANTE DE VENTA") = False Then Exit Sub

        ' Uses the dialog's default instance, which is disposed at the end so the next click gets
        ' a fresh one.
        With frmArchivos_tabla_estados_ventas_facturas_grabar
            .ShowDialog()

            ' CANCELADO False means the dialog saved a record and left its code in
            ' PARAMETRO_CODIGO.
            If .CANCELADO = False Then
                Using SQLConn As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    SQLConn.Open()
                    Dim SQL = oTABLA_ESTADOS_VENTAS_FACTURAS.SQL & " WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO"
                    Using adapter As New SqlDataAdapter(SQL, SQLConn)
                        adapter.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                        adapter.SelectCommand.Parameters.AddWithValue("@CODIGO", .PARAMETRO_CODIGO)
                        Dim ds = New DataTable
                        adapter.Fill(ds)
                        ' Rows(0) requires the saved code to be found; an empty result raises an
                        ' exception here.
                        dtTABLA.ImportRow(ds.Rows(0))
                        ' Find returns the row's index in the sorted view. For example, a new code
                        ' 5 between existing codes 4 and 6 gets the index after 4, and the grid
                        ' selection moves there.
                        bsTABLA.Position = bsTABLA.Find("CODIGO", .PARAMETRO_CODIGO)
                        TOTALIZA()
                    End Using
                End Using
                MessageBox.Show("El registro ha sido grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            .Dispose()
        End With
    End Sub

    Private Sub ModificarToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles ModificarToolStripButton.Click
        If oSeguridad.MODIFICAR(USUARIO, "GESTION", "ARCHIVOS", "TABLA DE ESTADOS DE COMPROBANTE DE VENTA") = False Then Exit Sub

        If dg.CurrentRow Is Nothing Then
            MessageBox.Show("Seleccione un registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        With frmArchivos_tabla_estados_ventas_facturas_grabar
            ' The selected row's code tells the dialog which record to load.
            .PARAMETRO_CODIGO = CShort(dg.CurrentRow.Cells(dgcCodigo.Name).Value)
            .ShowDialog()

            If .CANCELADO = False Then
                ' Removing the bound grid row deletes its DataRow, and AcceptChanges drops it from
                ' the table. The freshly read copy imported below then replaces it instead of
                ' sitting beside a Deleted row.
                dg.Rows.Remove(dg.CurrentRow)
                dtTABLA.AcceptChanges()
                Using SQLConn As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    SQLConn.Open()
                    Dim SQL = oTABLA_ESTADOS_VENTAS_FACTURAS.SQL & " WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO"
                    Using adapter As New SqlDataAdapter(SQL, SQLConn)
                        adapter.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                        adapter.SelectCommand.Parameters.AddWithValue("@CODIGO", .PARAMETRO_CODIGO)
                        Dim ds = New DataTable
                        adapter.Fill(ds)
                        dtTABLA.ImportRow(ds.Rows(0))
                        bsTABLA.Position = bsTABLA.Find("CODIGO", .PARAMETRO_CODIGO)
                    End Using
                End Using
                MessageBox.Show("El registro ha sido grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            .Dispose()
        End With
    End Sub

    Private Sub BorrarToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles BorrarToolStripButton.Click
        If oSeguridad.BORRAR(USUARIO, "GESTION", "ARCHIVOS", "TABLA DE ESTADOS DE COMPROBANTE DE VENTA") = False Then Exit Sub

        If IsNothing(dg.CurrentRow) Then
            MessageBox.Show("No seleccionó el registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        If MessageBox.Show("Está seguro que desea borrar el registro ?.", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        Using SQLConn As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            SQLConn.Open()
            ' The code is read from the current row inside the transaction. The grid is changed
            ' only after Commit returns, so a failed delete leaves the list as it was.
            Dim tr = SQLConn.BeginTransaction()
            oTABLA_ESTADOS_VENTAS_FACTURAS.DELETE(tr, CShort(dg.CurrentRow.Cells(dgcCodigo.Name).Value))
            tr.Commit()
        End Using
        dg.Rows.Remove(dg.CurrentRow)
        dtTABLA.AcceptChanges()
        TOTALIZA()
        MessageBox.Show("El registro se ha borrado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub SalirToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles SalirToolStripButton.Click
        cmdSalir_Click(sender, e)
    End Sub

    Private Sub cmdSalir_Click(sender As System.Object, e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    Private Sub TOTALIZA()
        ' Grid rows mirror the bound table, so this count follows every import and removal.
        Me.RegistrosToolStripStatusLabel.Text = "REGISTROS: " & dg.Rows.Count
    End Sub

    Private Sub ListasPrecioConsFinalToolStripButton1_Click(sender As System.Object, e As System.EventArgs)
        If dg.CurrentRow Is Nothing Then
            oMessageBox.MostrarError("Seleccione un registro.", "ARCHIVOS > CAJAS > Medios de pago.", "", Nothing)
            Exit Sub
        End If

        With frmArchivos_cajas_listas_consumidores_finales
            .ShowDialog()
            .Dispose()
        End With
    End Sub
End Class
