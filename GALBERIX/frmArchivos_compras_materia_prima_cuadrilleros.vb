' Lists, for one item code passed in by the caller, the rows of TABLA_ITEMS_VENTA_CUADRILLEROS
' that pair a supplier with a cuadrillero, and lets the user add, edit and delete them. Load fills
' one DataTable, and a sorted BindingSource feeds that table to dg. Every later action changes
' that same table in place instead of rebuilding it. Adding and editing both open a separate save
' dialog, then fetch only the saved row, import it, reselect it and refresh the count label.
' Leaving the supplier box reloads the table filtered by that supplier, and the supplier search
' button triggers that reload by tabbing out of the box.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports System.Data.SqlClient
Imports Fenix_Mensajes_Pantalla

Imports Fenix_Seguridad_SQLServer_GT


Public Class frmArchivos_compras_materia_prima_cuadrilleros
    Public CANCELADO As Boolean = True
    ''' <summary>
    ''' The single table that every action fills, clears, imports into or removes from. bsREGISTROS
    ''' and dg are bound to it, so rows added here appear in dg without rebinding.
    ''' </summary>
    Dim dtRERGISTROS As DataTable = New DataTable
    Dim bsREGISTROS As BindingSource = New BindingSource
    Public PARAMETRO_CODIGO_MATERIA_PRIMA As String

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        If oSEGURIDAD_USUARIOS_GRUPOS.EXISTE(mDB.USUARIO, "SUPERVISORES") Then
            Me.dgcF_alta.Visible = True
            Me.dgcf_modi.Visible = True
            Me.dgcusuario.Visible = True
        Else
            Me.dgcF_alta.Visible = False
            Me.dgcf_modi.Visible = False
            Me.dgcusuario.Visible = False
        End If

    End Sub

    Private Sub frmArchivos_compras_materia_prima_proveedores_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' Shows the code and its description joined by " - ", so code A1 with description X shows
        ' "A1 - X".
        Me.txtDescripcion_materia_prima.Text = Me.PARAMETRO_CODIGO_MATERIA_PRIMA & " - " & oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION(Me.PARAMETRO_CODIGO_MATERIA_PRIMA, Nothing)

        Using cnn As SqlConnection = New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            cnn.Open()

            Dim sql As String

            ' Restricts rows to the current REGISTRO_CUIT and the item code only, so rows for
            ' every supplier of that code are loaded.
            sql = oTABLA_ITEMS_VENTA_CUADRILLEROS.SQL() &
                " WHERE TABLA_ITEMS_VENTA_CUADRILLEROS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT &
                " AND TABLA_ITEMS_VENTA_CUADRILLEROS.CODIGO = @CODIGO"


            Using oDataAdapter As SqlDataAdapter = New SqlDataAdapter(sql, cnn)

                oDataAdapter.SelectCommand.Parameters.AddWithValue("@CODIGO", If(Me.PARAMETRO_CODIGO_MATERIA_PRIMA, ""))
                oDataAdapter.Fill(Me.dtRERGISTROS)
                Me.bsREGISTROS.DataSource = Me.dtRERGISTROS
                ' Sorting by names means a row's position in bsREGISTROS differs from its index in
                ' dtRERGISTROS. That is why SELECCIONAR_FILA searches the binding source rather
                ' than the table.
                Me.bsREGISTROS.Sort = "NOMBRE_PROVEEDOR, NOMBRE_CUADRILLERO"

                ' With automatic generation off, dg shows only the columns defined on the form,
                ' and later code reads cells by those names, such as dgcNumero_proveedor.
                dg.AutoGenerateColumns = False
                dg.DataSource = Me.bsREGISTROS

            End Using

        End Using

    End Sub

    Private Sub NuevoToolStripButton_Click(sender As Object, e As EventArgs) Handles NuevoToolStripButton.Click

        ' The Then branch is empty, so the method continues only when AGREGAR is granted on
        ' GESTION/ARCHIVOS/ITEMS DE VENTA.
        If (oSeguridad.AGREGAR(mDB.USUARIO, "GESTION", "ARCHIVOS", "ITEMS DE VENTA")) Then
        Else
            Exit Sub
        End If

        Dim numero_proveedor As Integer

        ' This check guards the later Integer.Parse calls on the same text. For example, "12a"
        ' stops here and returns focus to the box.
        If (Not Integer.TryParse(Me.txtNumero_proveedor.Text, numero_proveedor)) Then
            oMessageBox.MostrarError("Número de proveedor inválido.", "ARCHIVOS > MATERIA PRIMA > Nuevo", "", Nothing)
            Me.txtNumero_proveedor.Focus()
            Exit Sub
        End If

        If Not oTABLA_PROVEEDORES.EXISTE(numero_proveedor) Then
            oMessageBox.MostrarError("Proveedor inexistente.", "ARCHIVOS > MATERIA PRIMA > Nuevo", "", Nothing)
            Me.txtNumero_proveedor.Focus()
            Exit Sub
        End If

        ' Uses the dialog's default instance. The Dispose call at the end makes the next use
        ' create a fresh instance. A new entry passes cuadrillero 0, whereas editing passes the
        ' selected row's number.
        With frmArchivos_compras_materia_prima_cuadrilleros_grabar

            .PARAMETRO_CODIGO_MATERIA_PRIMA = Me.PARAMETRO_CODIGO_MATERIA_PRIMA
            .PARAMETRO_NUMERO_PROVEEDOR = Integer.Parse(Me.txtNumero_proveedor.Text)
            .PARAMETRO_NUMERO_CUADRILLERO = 0
            .ShowDialog()

            If Not .CANCELADO Then

                ' Read from the dialog after it closes, so its text must parse as an integer.
                Dim numero_cuadrillero As Integer = Integer.Parse(.txtNumero_cuadrillero.Text)

                Dim sql As String

                ' Fetches only the saved row by code, supplier and cuadrillero, so the rows
                ' already in dtRERGISTROS stay as they are.
                sql = oTABLA_ITEMS_VENTA_CUADRILLEROS.SQL() & _
                    " WHERE TABLA_ITEMS_VENTA_CUADRILLEROS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & _
                    " AND TABLA_ITEMS_VENTA_CUADRILLEROS.CODIGO = @CODIGO" & _
                    " AND TABLA_ITEMS_VENTA_CUADRILLEROS.NUMERO_PROVEEDOR = " & Integer.Parse(Me.txtNumero_proveedor.Text) & _
                    " AND TABLA_ITEMS_VENTA_CUADRILLEROS.NUMERO_CUADRILLERO = " & Integer.Parse(.txtNumero_cuadrillero.Text)

                Using oDataAdapter As SqlDataAdapter = New SqlDataAdapter(sql, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

                    oDataAdapter.SelectCommand.Parameters.AddWithValue("@CODIGO", If(Me.PARAMETRO_CODIGO_MATERIA_PRIMA, ""))

                    Dim dt As DataTable = New DataTable

                    oDataAdapter.Fill(dt)

                    ' Expects the query to return the saved row. ImportRow copies it into the
                    ' shared table, and the BindingSource sort places it among the existing rows.
                    Me.dtRERGISTROS.ImportRow(dt.Rows(0))
                    ' Moves the bsREGISTROS position to the imported row so it becomes current;
                    ' TOTALIZA then recounts.
                    SELECCIONAR_FILA(numero_proveedor, numero_cuadrillero)
                    TOTALIZA()

                End Using

                MessageBox.Show("El registro ha sido grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If

            .Dispose()

        End With

    End Sub

    Private Sub ModificarToolStripButton_Click(sender As Object, e As EventArgs) Handles ModificarToolStripButton.Click

        If (oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "ARCHIVOS", "ITEMS DE VENTA")) Then
        Else
            Exit Sub
        End If

        If dg.CurrentRow Is Nothing Then
            MessageBox.Show("Seleccione un registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim numero_proveedor As Integer = CType(dg.CurrentRow.Cells("dgcNumero_proveedor").Value, Integer)
        Dim numero_cuadrillero As Integer = CType(dg.CurrentRow.Cells("dgcNumero_cuadrillero").Value, Integer)

        With frmArchivos_compras_materia_prima_cuadrilleros_grabar
            .PARAMETRO_CODIGO_MATERIA_PRIMA = Me.PARAMETRO_CODIGO_MATERIA_PRIMA
            .PARAMETRO_NUMERO_PROVEEDOR = numero_proveedor
            .PARAMETRO_NUMERO_CUADRILLERO = numero_cuadrillero
            .ShowDialog()

            If Not .CANCELADO Then

                ' Removing the bound row deletes its DataRow. AcceptChanges then drops the deleted
                ' row from dtRERGISTROS, so the re-fetched version does not sit beside it.
                dg.Rows.Remove(dg.CurrentRow)
                Me.dtRERGISTROS.AcceptChanges()

                Dim sql As String

                ' The supplier number comes from the old row, while the cuadrillero number comes
                ' from the dialog's text.
                sql = oTABLA_ITEMS_VENTA_CUADRILLEROS.SQL() & _
                    " WHERE TABLA_ITEMS_VENTA_CUADRILLEROS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & _
                    " AND TABLA_ITEMS_VENTA_CUADRILLEROS.CODIGO = @CODIGO" & _
                    " AND TABLA_ITEMS_VENTA_CUADRILLEROS.NUMERO_PROVEEDOR = " & numero_proveedor & _
                    " AND TABLA_ITEMS_VENTA_CUADRILLEROS.NUMERO_CUADRILLERO = " & Integer.Parse(.txtNumero_cuadrillero.Text)

                Using oDataAdapter As SqlDataAdapter = New SqlDataAdapter(sql, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

                    oDataAdapter.SelectCommand.Parameters.AddWithValue("@CODIGO", If(Me.PARAMETRO_CODIGO_MATERIA_PRIMA, ""))

                    Dim dt As DataTable = New DataTable

                    oDataAdapter.Fill(dt)

                    Me.dtRERGISTROS.ImportRow(dt.Rows(0))
                    SELECCIONAR_FILA(numero_proveedor, numero_cuadrillero)
                    TOTALIZA()

                End Using

                MessageBox.Show("El registro ha sido grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If

            .Dispose()

        End With

    End Sub

    Private Sub BorrarToolStripButton_Click(sender As Object, e As EventArgs) Handles BorrarToolStripButton.Click

        If (oSeguridad.BORRAR(mDB.USUARIO, "GESTION", "ARCHIVOS", "ITEMS DE VENTA")) Then
        Else
            Exit Sub
        End If

        If (IsNothing(Me.dg.CurrentRow)) Then
            MessageBox.Show("No seleccionó el registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim numero_proveedor As Integer = CType(Me.dg.CurrentRow.Cells("dgcNumero_proveedor").Value, Integer)

        ' A supplier number taken from the row that no longer exists in oTABLA_PROVEEDORES stops
        ' the delete before confirmation.
        If Not oTABLA_PROVEEDORES.EXISTE(numero_proveedor) Then
            oMessageBox.MostrarError("Proveedor inexistente.", "ARCHIVOS > MATERIA PRIMA", "", Nothing)
            Me.txtNumero_proveedor.Focus()
            Exit Sub
        End If

        Dim numero_cuadrillero As Integer = CType(Me.dg.CurrentRow.Cells("dgcNumero_cuadrillero").Value, Integer)

        ' The default button is Button2 (No), so pressing Enter does not delete.
        If (MessageBox.Show("Ha seleccionado Borrar el registro. Está seguro?", "ATENCION",
                MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No) Then
            Exit Sub
        End If

        Using cnn As SqlConnection = New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            cnn.Open()

            ' If DELETE throws, Commit is skipped and disposing the connection rolls back the open
            ' transaction, and the row stays in dg.
            Dim tr As SqlTransaction = cnn.BeginTransaction

            oTABLA_ITEMS_VENTA_CUADRILLEROS.DELETE(tr, PARAMETRO_CODIGO_MATERIA_PRIMA, numero_proveedor, numero_cuadrillero)

            tr.Commit()

        End Using

        ' The row leaves dg only after the commit. AcceptChanges purges the deleted row so
        ' TOTALIZA counts what remains, for example 5 rows become 4.
        dg.Rows.Remove(dg.CurrentRow)
        Me.dtRERGISTROS.AcceptChanges()
        Me.TOTALIZA()

        MessageBox.Show("El registro se ha borrado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    ''' <summary>
    ''' Has no Handles clause, so it is attached to no event in this class. It replaces the contents
    ''' of dtRERGISTROS with TABLA_ITEMS_VENTA_PROVEEDORES rows for the code, appending the search
    ''' dialog's SQL_WHERE after AND as raw text.
    ''' </summary>
    Private Sub BuscarToolStripButton_Click(sender As Object, e As EventArgs)

        With frmBuscar_items_gastos1

            .ShowDialog()

            If Not .CANCELADO Then

                Me.dtRERGISTROS.Rows.Clear()

                ' cnn is never opened here; Fill opens the closed connection itself and closes it
                ' afterwards.
                Using cnn As SqlConnection = New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

                    Dim sql As String

                    sql = oTABLA_ITEMS_VENTA_PROVEEDORES.SQL() &
                        " WHERE TABLA_ITEMS_VENTA_PROVEEDORES.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT &
                        " AND TABLA_ITEMS_VENTA_PROVEEDORES.CODIGO = @CODIGO" &
                        " AND " & .SQL_WHERE

                    Using oDataAdapter As SqlDataAdapter = New SqlDataAdapter(sql, cnn)

                        oDataAdapter.SelectCommand.Parameters.AddWithValue("@CODIGO", If(Me.PARAMETRO_CODIGO_MATERIA_PRIMA, ""))
                        oDataAdapter.Fill(Me.dtRERGISTROS)
                        Me.TOTALIZA()

                    End Using

                End Using

            End If

            .Dispose()

        End With

    End Sub

    Private Sub SalirToolStripButton_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton.Click
        Me.cmdSalir_Click(sender, e)
    End Sub

    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Selects the row that matches both this supplier and this crew number.
    ''' </summary>
    Private Sub SELECCIONAR_FILA(ByVal numero_proveedor As Integer, ByVal numero_cuadrillero As Integer)
        ' A linear scan over the sorted view. If no row matches both numbers, the position stays
        ' where it was.
        For i As Integer = 0 To Me.bsREGISTROS.Count - 1
            Dim drv As DataRowView = CType(Me.bsREGISTROS(i), DataRowView)
            If CInt(drv("NUMERO_PROVEEDOR")) = numero_proveedor AndAlso CInt(drv("NUMERO_CUADRILLERO")) = numero_cuadrillero Then
                Me.bsREGISTROS.Position = i
                Exit For
            End If
        Next
    End Sub

    Private Sub TOTALIZA()
        ' Counts the rows in dg, so the label follows whatever dg shows after a reload, import or
        ' removal. For example, 3 rows give "REGISTROS: 3".
        Me.RegistrosToolStripStatusLabel.Text = "REGISTROS: " & Me.dg.Rows.Count
    End Sub

    Private Sub cmdBuscarProveedor_Click(sender As Object, e As EventArgs) Handles cmdBuscarProveedor.Click

        Dim numero_proveedor As Integer = oBuscar_proveedor.Buscar()

        ' Buscar returns 0 when nothing is picked, and in that case the box is left untouched.
        If numero_proveedor <> 0 Then
            Me.txtNumero_proveedor.Text = numero_proveedor.ToString
            Me.txtNombre.Text = oTABLA_PROVEEDORES.SELECT_NOMBRE(numero_proveedor)
            Me.txtNumero_proveedor.Focus()
            ' Focusing the box and then sending TAB moves focus out of txtNumero_proveedor. That
            ' raises LostFocus, which reloads the table for the chosen supplier.
            SendKeys.Send("{TAB}")
        End If

    End Sub

    Private Sub txtNumero_proveedor_GotFocus(sender As Object, e As EventArgs) Handles txtNumero_proveedor.GotFocus
        Me.txtNumero_proveedor.SelectAll()
    End Sub

    Private Sub txtNumero_proveedor_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNumero_proveedor.KeyPress
        ' Delegates key filtering to the shared KeyPressed helper with the mode
        ' SoloTeclado_sin_doblecomillas.
        KeyPressed(e, KeyPressedENUM.SoloTeclado_sin_doblecomillas)
    End Sub

    Private Sub txtNumero_proveedor_LostFocus(sender As Object, e As EventArgs) Handles txtNumero_proveedor.LostFocus

        ' The table is cleared first on every exit from the box, so each branch refills it from
        ' scratch.
        Me.dtRERGISTROS.Rows.Clear()

        ' An empty box means no supplier filter, so all rows for the code are loaded, as at form
        ' load.
        If Me.txtNumero_proveedor.Text = "" Then

            Me.txtNombre.Text = ""

            Dim sql As String

            sql = oTABLA_ITEMS_VENTA_CUADRILLEROS.SQL() &
                " WHERE TABLA_ITEMS_VENTA_CUADRILLEROS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT &
                " AND TABLA_ITEMS_VENTA_CUADRILLEROS.CODIGO = @CODIGO"

            Using oDataAdapter As SqlDataAdapter = New SqlDataAdapter(sql, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

                oDataAdapter.SelectCommand.Parameters.AddWithValue("@CODIGO", If(Me.PARAMETRO_CODIGO_MATERIA_PRIMA, ""))
                oDataAdapter.Fill(Me.dtRERGISTROS)

            End Using

        Else

            Dim numero_proveedor As Integer

            ' Non-numeric text such as "12a" clears the name and leaves the table empty before
            ' recounting.
            If Not Integer.TryParse(Me.txtNumero_proveedor.Text, numero_proveedor) Then
                Me.txtNombre.Text = ""
                Me.TOTALIZA()
                Exit Sub
            End If

            Me.txtNombre.Text = oTABLA_PROVEEDORES.SELECT_NOMBRE(numero_proveedor)

            Using cnn As SqlConnection = New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

                cnn.Open()

                Dim sql As String

                ' The same query as at load, plus a NUMERO_PROVEEDOR filter for the parsed number.
                sql = oTABLA_ITEMS_VENTA_CUADRILLEROS.SQL() &
                      " WHERE TABLA_ITEMS_VENTA_CUADRILLEROS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT &
                      " AND TABLA_ITEMS_VENTA_CUADRILLEROS.CODIGO = @CODIGO" &
                      " AND TABLA_ITEMS_VENTA_CUADRILLEROS.NUMERO_PROVEEDOR = " & numero_proveedor.ToString()

                Using oDataAdapter As SqlDataAdapter = New SqlDataAdapter(sql, cnn)

                    oDataAdapter.SelectCommand.Parameters.AddWithValue("@CODIGO", If(Me.PARAMETRO_CODIGO_MATERIA_PRIMA, ""))
                    oDataAdapter.Fill(Me.dtRERGISTROS)

                End Using

            End Using

        End If

        ' Recounts after either branch, so the label matches the reloaded table.
        Me.TOTALIZA()

    End Sub

End Class
