' Shows the event rows of one sales-order record in a grid and lets the user add, edit and delete
' them. Load fills the shared DataTable dt, which the grid reads through the BindingSource bs.
' Each edit handler checks oSeguridad.MODIFICAR and writes through the oVENTAS_PEDIDOS_EVENTOS
' routines inside its own committed transaction. It then updates dt in place rather than
' rebuilding it. The add and edit handlers reuse the query text that Load stores in SQL.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT.oVENTAS_PEDIDOS_EVENTOS
Imports Fenix_Seguridad_SQLServer_GT
Public Class frmMovimientos_ventas_pedidos_eventos1
    ''' <summary>
    ''' The caller must assign this field and PARAMETRO_REGISTRO before the form loads, since Load
    ''' and every write read them.
    ''' </summary>
    Public PARAMETRO_NUMERO_LOCAL As Byte
    Public PARAMETRO_REGISTRO As Integer

    ''' <summary>
    ''' Built once in Load and reused by the add and edit handlers to reload the rows.
    ''' </summary>
    Dim SQL As String
    Dim dt As New DataTable
    Dim bs As New BindingSource

    Private Sub frmMovimientos_ventas_pedidos_eventos1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        SQL = "SELECT * " & _
        " FROM VENTAS_PEDIDOS_EVENTOS" & _
        " WHERE REGISTRO_CUIT = @REGISTRO_CUIT" & _
        " AND REGISTRO = @REGISTRO" & _
        " ORDER BY FECHA DESC"
        Using oConexion As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            oConexion.Open()

            Using AD As New SqlClient.SqlDataAdapter(SQL, oConexion)
                AD.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                AD.SelectCommand.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO)
                AD.Fill(dt)
                ' The key is set after the first Fill. Later Fill calls into the same dt then
                ' refresh rows whose RENGLON already exists instead of appending duplicates, and
                ' the delete handler's Rows.Find depends on this key.
                dt.PrimaryKey = New DataColumn() {dt.Columns("RENGLON")}
                bs.DataSource = dt
                ' With autogeneration off, only the columns defined on dgEventos in the designer
                ' are shown, such as dgcRenglon, dgcFecha and dgcDescripcion.
                dgEventos.AutoGenerateColumns = False
                dgEventos.DataSource = bs
            End Using
        End Using
    End Sub

    Private Sub NuevoToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NuevoToolStripButton1.Click

        If oSeguridad.MODIFICAR(USUARIO, _
        "GESTION", _
        "MOVIMIENTOS", "PEDIDOS DE VENTA") Then
            ' The dialog's default instance is used, and its cancelado flag is read once the modal
            ' dialog returns.
            With frmMovimientos_ventas_pedidos_eventos2
                .ShowDialog()
                If .cancelado = False Then
                    Dim RENGLON As Short
                    Using CONEXION As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                        CONEXION.Open()
                        Dim TRANSACCION As SqlClient.SqlTransaction
                        TRANSACCION = CONEXION.BeginTransaction

                        ' Date.Parse uses the current culture and throws on unreadable text before
                        ' Commit runs. Disposing the connection then drops the open transaction.
                        ' INSERT returns the new row's RENGLON, which is used below to select that
                        ' row.
                        RENGLON = INSERT(TRANSACCION, PARAMETRO_NUMERO_LOCAL, PARAMETRO_REGISTRO, Date.Parse(.txtFecha.Text), .txtDetalle.Text)
                        TRANSACCION.Commit()

                        Using AD As New SqlClient.SqlDataAdapter(SQL, CONEXION)
                            AD.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                            AD.SelectCommand.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO)
                            ' Because dt has a primary key, this Fill refreshes the rows already
                            ' loaded and appends the new one rather than duplicating the whole
                            ' list.
                            AD.Fill(dt)
                            bs.DataSource = dt
                            dgEventos.AutoGenerateColumns = False
                            dgEventos.DataSource = bs
                            ' Moves the grid cursor to the row just inserted, found by its
                            ' RENGLON.
                            bs.Position = bs.Find("RENGLON", RENGLON)
                        End Using
                    End Using
                    MessageBox.Show("El registro ha sido grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

                ' Closing a form shown with ShowDialog hides it without disposing it. The same
                ' instance, including its text boxes, is therefore reused the next time the dialog
                ' opens.
                .Close()
            End With
        End If
    End Sub

    Private Sub BorrarToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BorrarToolStripButton1.Click
        If oSeguridad.MODIFICAR(USUARIO, _
        "GESTION", _
        "MOVIMIENTOS", "PEDIDOS DE VENTA") = False Then Exit Sub
        If IsNothing(dgEventos.CurrentRow) Then Exit Sub

        If MessageBox.Show("Está seguro que desea borrar el registro?", "ATENCION", _
        MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub

        Dim RENGLON As Short
        ' The cell value arrives as Object and is narrowed to Short by implicit conversion.
        RENGLON = dgEventos.CurrentRow.Cells(dgcRenglon.Name).Value

        Using CONEXION As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            CONEXION.Open()
            Dim TRANSACCION As SqlClient.SqlTransaction
            TRANSACCION = CONEXION.BeginTransaction

            DELETE(TRANSACCION, PARAMETRO_NUMERO_LOCAL, PARAMETRO_REGISTRO, RENGLON)
            TRANSACCION.Commit()

            ' Removes only the deleted row locally instead of reloading, which relies on the
            ' RENGLON primary key set in Load.
            dt.Rows.Remove(dt.Rows.Find(RENGLON))
        End Using
    End Sub

    Private Sub ModificarToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModificarToolStripButton1.Click
        If oSeguridad.MODIFICAR(USUARIO, _
        "GESTION", _
        "MOVIMIENTOS", "PEDIDOS DE VENTA") = False Then Exit Sub
        If IsNothing(dgEventos.CurrentRow) Then Exit Sub

        Dim RENGLON As Short
        RENGLON = dgEventos.CurrentRow.Cells(dgcRenglon.Name).Value

        With frmMovimientos_ventas_pedidos_eventos2
            ' The date is written as dd/MM/yyyy so that Date.Parse can read it back after editing.
            ' That parse follows the current culture, so a culture with a different date order
            ' could misread it.
            .txtFecha.Text = Format(dgEventos.CurrentRow.Cells("dgcFecha").Value, "dd/MM/yyyy")
            .txtDetalle.Text = dgEventos.CurrentRow.Cells(dgcDescripcion.Name).Value.ToString

            .ShowDialog()
            If .cancelado = False Then
                Using CONEXION As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    CONEXION.Open()
                    Dim TRANSACCION As SqlClient.SqlTransaction
                    TRANSACCION = CONEXION.BeginTransaction

                    oVENTAS_PEDIDOS_EVENTOS.UPDATE(TRANSACCION, PARAMETRO_NUMERO_LOCAL, PARAMETRO_REGISTRO, RENGLON, Date.Parse(.txtFecha.Text), .txtDetalle.Text)
                    TRANSACCION.Commit()

                    Using AD As New SqlClient.SqlDataAdapter(SQL, CONEXION)
                        AD.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                        AD.SelectCommand.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO)
                        ' Merges the updated date and detail into the existing row by RENGLON
                        ' rather than adding a second copy.
                        AD.Fill(dt)
                        bs.DataSource = dt
                        dgEventos.AutoGenerateColumns = False
                        dgEventos.DataSource = bs
                        bs.Position = bs.Find("RENGLON", RENGLON)
                    End Using
                End Using

                MessageBox.Show("El registro ha sido grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            ' Disposing the dialog makes the next reference to the default instance create a fresh
            ' form, so no edited values carry over.
            .Dispose()
        End With
    End Sub

    Private Sub SalirToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripButton.Click
        Me.Close()
    End Sub
End Class
