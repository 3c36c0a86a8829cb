' Lists the company's purchase orders in a grid and runs add, edit, delete, annul, restore and
' print on the selected one. The constructor builds an empty table with the query's columns and
' REGISTRO as key, and binds it through a sorted BindingSource. The filter menus replace its rows
' with a date range or with a search dialog's condition. After an add, edit, annul or restore,
' only that order is read back by REGISTRO and imported, so the grid shows the stored state
' without reloading the list. Orders already taken by a purchase invoice cannot be edited, deleted
' or annulled.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT.mCONSTANTES
Imports Fenix_Datos_GT.mSQL
Imports ZenlaNix
Imports Fenix_Generador_Listados
Imports Fenix_Mensajes_Pantalla
Imports Fenix_Mensajes_Pantalla.oMessageBox
Imports System.Security.Permissions

Public Class frmMovimientos_compras_ordenes_compra

    ''' <summary>
    ''' Holds the listed orders; each filter clears and refills it, and the single-order reloads
    ''' import into it.
    ''' </summary>
    Private dtREGISTROS As New DataTable
    Private bsREGISTROS As New BindingSource

    ''' <summary>
    ''' Name under which the grid layout is saved and restored.
    ''' </summary>
    Private NOMBRE_VISTA As String = "Movimientos_compras_ordenes_compra"

    Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Only members of SUPERVISORES see the dgcF_alta, dgcF_modi and dgcUsuario columns.
        If Fenix_Datos_GT.oSEGURIDAD_USUARIOS_GRUPOS.EXISTE(mDB.USUARIO, "SUPERVISORES") Then
            dgcF_alta.Visible = True
            dgcF_modi.Visible = True
            dgcUsuario.Visible = True
        Else
            dgcF_alta.Visible = False
            dgcF_modi.Visible = False
            dgcUsuario.Visible = False
        End If


        ' WHERE (1=0) returns no rows, so Fill only builds the columns of the orders query; the
        ' key on registro is what lets the delete find its row with Rows.Find.
        Dim SQL As String = oCOMPRAS_ORDENES_COMPRA.SQL & " WHERE (1=0)"
        Using DA As New system.Data.SqlClient.SqlDataAdapter(SQL, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            DA.Fill(dtREGISTROS)
            dtREGISTROS.PrimaryKey = New DataColumn() {dtREGISTROS.Columns("registro")}
            bsREGISTROS.DataSource = dtREGISTROS
            ' Rows show by FECHA and then by both number parts, and rows imported later take their
            ' sorted place too.
            bsREGISTROS.Sort = "FECHA, NUMERO1, NUMERO2"
            ' Only the columns laid out in the designer show, so a new field in the query needs
            ' its own grid column.
            dg.AutoGenerateColumns = False
            dg.DataSource = bsREGISTROS
        End Using

    End Sub

    Private Sub frmMovimientos_compras_ordenes_compra_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' In the MDI layout the form sits at the corner and may open maximized; otherwise it takes
        ' the fixed window size and opens 110 pixels below the menu window.
        If (ZenlaNix.oConfiguracionLocal.INTERFAZ_MDI) Then
            Me.Top = 0
            Me.Left = 0

            If ZenlaNix.oConfiguracionLocal.FORMS_MAXIMIZED = True Then
                Me.WindowState = FormWindowState.Maximized
            End If
        Else
            Me.Height = _HEIGHT_VENTANA
            Me.Width = _WIDTH_VENTANA
            Me.Top = frmMenu.Top + 110
            Me.Left = frmMenu.Left
        End If

    End Sub

    Private Sub frmMovimientos_compras_ordenes_compra_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' ESC closes the form just as Salir does.
        If e.KeyCode = Keys.Escape Then
            SalirToolStripButton_Click(sender, e)
        End If
    End Sub

    Private Sub SalirToolStripButton_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton.Click
        Me.Close()
    End Sub
    Private Sub FiltroHoyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FiltroHoyToolStripMenuItem.Click
        Using DB As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            DB.Open()
            ' FECHA is compared as yyyyMMdd text, and every filter also keeps to the current
            ' company's REGISTRO_CUIT.
            Dim SQL As String = oCOMPRAS_ORDENES_COMPRA.SQL & " WHERE COMPRAS_ORDENES_COMPRA.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND COMPRAS_ORDENES_COMPRA.FECHA = '" & Format(Date.Today, "yyyyMMdd") & "'"
            Using DA As New SqlDataAdapter(SQL, DB)

                dtREGISTROS.Rows.Clear()
                DA.Fill(dtREGISTROS)
                TOTALIZA()
                ' The grid is refilled before this check, so an empty result leaves an empty list
                ' rather than the previous one.
                If dg.Rows.Count = 0 Then
                    oMessageBox.MostrarError("No se encontraron registros.",
                                                 "MOVIMIENTOS > ORDENES DE COMPRA > Hoy", "", Nothing)
                End If

            End Using
        End Using
    End Sub

    Private Sub FiltroEstaSemanaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FiltroEstaSemanaToolStripMenuItem.Click
        dtREGISTROS.Rows.Clear()
        Using DB As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            DB.Open()
            ' The week runs Sunday to Saturday, as DayOfWeek counts Sunday as 0: on a Wednesday
            ' the 10th it covers the 7th to the 13th. DateSerial carries a day of 0 or less into
            ' the month before, so on a Tuesday the 2nd the start is the last day of the previous
            ' month, a Sunday.
            Dim SQL As String = oCOMPRAS_ORDENES_COMPRA.SQL & " WHERE COMPRAS_ORDENES_COMPRA.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND COMPRAS_ORDENES_COMPRA.FECHA >= '" & Format(DateSerial(Date.Today.Year, Date.Today.Month, Date.Today.Day - Date.Today.DayOfWeek), "yyyyMMdd") & "' AND COMPRAS_ORDENES_COMPRA.FECHA <= '" & Format(DateSerial(Date.Today.Year, Date.Today.Month, Date.Today.Day - Date.Today.DayOfWeek + 6), "yyyyMMdd") & "'"
            Using DA As New SqlDataAdapter(SQL, DB)

                dtREGISTROS.Rows.Clear()
                DA.Fill(dtREGISTROS)
                TOTALIZA()
                If dg.Rows.Count = 0 Then
                    oMessageBox.MostrarError("No se encontraron registros.",
                                                 "MOVIMIENTOS > ORDENES DE COMPRA > Esta semana.", "", Nothing)
                End If

            End Using
        End Using
    End Sub

    Private Sub FiltroEsteMesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FiltroEsteMesToolStripMenuItem.Click
        dtREGISTROS.Rows.Clear()
        Using DB As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            DB.Open()
            ' Day 0 of the next month is the last day of this one; in December, month 13 rolls
            ' into January of the next year, so the end is the 31st.
            Dim SQL As String = oCOMPRAS_ORDENES_COMPRA.SQL & " WHERE COMPRAS_ORDENES_COMPRA.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND COMPRAS_ORDENES_COMPRA.FECHA >= '" & Format(DateSerial(Date.Today.Year, Date.Today.Month, 1), "yyyyMMdd") & "' AND COMPRAS_ORDENES_COMPRA.FECHA <= '" & Format(DateSerial(Date.Today.Year, Date.Today.Month + 1, 0), "yyyyMMdd") & "'"
            Using DA As New SqlDataAdapter(SQL, DB)

                dtREGISTROS.Rows.Clear()
                DA.Fill(dtREGISTROS)
                TOTALIZA()
                If dg.Rows.Count = 0 Then
                    oMessageBox.MostrarError("No se encontraron registros.",
                                                 "MOVIMIENTOS > ORDENES DE COMPRA > Este mes.", "", Nothing)
                End If

            End Using
        End Using
    End Sub

    Private Sub FiltroEsteAñoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FiltroEsteAñoToolStripMenuItem.Click
        dtREGISTROS.Rows.Clear()
        Using DB As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            DB.Open()
            ' Covers the whole calendar year, from the first of January to the thirty-first of
            ' December.
            Dim SQL As String = oCOMPRAS_ORDENES_COMPRA.SQL & " WHERE COMPRAS_ORDENES_COMPRA.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND COMPRAS_ORDENES_COMPRA.FECHA >= '" & Format(DateSerial(Date.Today.Year, 1, 1), "yyyyMMdd") & "' AND COMPRAS_ORDENES_COMPRA.FECHA <= '" & Format(DateSerial(Date.Today.Year, 12, 31), "yyyyMMdd") & "'"

            Using DA As New SqlDataAdapter(SQL, DB)

                dtREGISTROS.Rows.Clear()
                DA.Fill(dtREGISTROS)
                TOTALIZA()
                If dg.Rows.Count = 0 Then
                    oMessageBox.MostrarError("No se encontraron registros.",
                                                 "MOVIMIENTOS > ORDENES DE COMPRA > Este mes.", "", Nothing)
                End If

            End Using
        End Using
    End Sub

    Private Sub BuscarParametrizadoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BuscarParametrizadoToolStripMenuItem.Click
        ' The search dialog returns its condition in SQL_WHERE, which is joined with AND after the
        ' company filter; the dialog is disposed only after that text has been read.
        With frmBuscar_compras_ordenes_compra1
            .ShowDialog()
            If .CANCELADO = False Then

                dtREGISTROS.Rows.Clear()
                Using DB As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    DB.Open()
                    Dim SQL As String = oCOMPRAS_ORDENES_COMPRA.SQL & " WHERE COMPRAS_ORDENES_COMPRA.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND " & .SQL_WHERE
                    Using DA As New SqlDataAdapter(SQL, DB)

                        dtREGISTROS.Rows.Clear()
                        DA.Fill(dtREGISTROS)
                        TOTALIZA()
                        If dg.Rows.Count = 0 Then
                            oMessageBox.MostrarError("No se encontraron registros.",
                                                         "MOVIMIENTOS > ORDENES DE COMPRA > Este mes.", "", Nothing)
                        End If

                    End Using
                End Using

            End If
            .Dispose()
        End With
    End Sub

    Private Sub NuevoToolStripButton1_Click(sender As Object, e As EventArgs) Handles NuevoToolStripButton1.Click
        Dim REGISTRO As Integer
        ' Integer.MinValue marks the point of sale for orders as not set in the local parameters,
        ' and no order is created without it.
        If ZenlaNix.oConfiguracionLocalEmpresa.PUNTO_VENTA_ORDEN_COMPRA = Integer.MinValue Then
            oMessageBox.MostrarError("No ha definido el punto de venta para órdenes de compra. Ingrese a Parámetros locales para definirlo.", "MOVIMIENTOS > ORDENES DE COMPRA > NUEVO", "", Nothing)
            Exit Sub
        End If
        ' Integer.MinValue also stands for "nothing saved", so a cancelled dialog skips the reload
        ' below.
        With frmMovimientos_ordenes_compra_grabar
            .ShowDialog()
            If .CANCELADO = False Then

                REGISTRO = .PARAMETRO_REGISTRO

            Else

                REGISTRO = Integer.MinValue

            End If
            .Dispose()
        End With

        If REGISTRO <> Integer.MinValue Then

            ' Only the new order is read, by REGISTRO. Fill opens and closes the connection
            ' itself, and Rows(0) expects the saved order to be found under the current
            ' REGISTRO_CUIT.
            Using DB As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                Dim SQL As String = oCOMPRAS_ORDENES_COMPRA.SQL & " WHERE COMPRAS_ORDENES_COMPRA.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND COMPRAS_ORDENES_COMPRA.REGISTRO = " & REGISTRO
                Using DA As New SqlDataAdapter(SQL, DB)
                    Dim dt As New DataTable
                    DA.Fill(dt)

                    dtREGISTROS.ImportRow(dt.Rows(0))
                    ' Find on the sorted BindingSource returns the new row's position, which moves
                    ' the grid selection to it.
                    bsREGISTROS.Position = bsREGISTROS.Find("REGISTRO", REGISTRO)

                    TOTALIZA()

                End Using
            End Using

        End If

    End Sub
    ''' <summary>
    ''' Counts the rows the grid shows through the binding source.
    ''' </summary>
    Private Sub TOTALIZA()
        RegistrosToolStripStatusLabel.Text = "REGISTROS: " & dg.Rows.Count.ToString
    End Sub

    Private Sub ModificarToolStripButton1_Click(sender As Object, e As EventArgs) Handles ModificarToolStripButton1.Click
        Dim REGISTRO As Integer

        Dim SQL As String

        If dg.CurrentRow Is Nothing Then
            oMessageBox.MostrarError("Seleccione el registro.",
                                         "MOVIMIENTOS > ORDENES DE COMPRA > Modificar", "Si aún desea realizar la operación deberá modificar el comprobante de compra.", Nothing)
            Exit Sub
        End If

        ' The REGISTRO cell of the selected row identifies the order for each action.
        REGISTRO = dg.CurrentRow.Cells(dgcRegistro.Name).Value

        ' An order already taken by a purchase invoice is locked until the invoice's link to it is
        ' removed.
        If oCOMPRAS_FACTURAS_ORDENES_COMPRA.EXISTE_REGISTRO_ORDEN_COMPRA(REGISTRO) Then
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("No se puede realizar la operación porque el registro ya fue incluído en la facturación del proveedor.",
                         "MOVIMIENTOS > ORDENES_COMPRA > Modificar", "Si aún quiere realizar la operación se requiere eliminando la imputación del comprobante de compra.", Nothing)
            Exit Sub
        End If

        With frmMovimientos_ordenes_compra_grabar
            .PARAMETRO_REGISTRO = REGISTRO
            .ShowDialog()
            If .CANCELADO = False Then

                REGISTRO = .PARAMETRO_REGISTRO

            Else

                REGISTRO = Integer.MinValue

            End If
            .Dispose()
        End With

        ' On save, the old row leaves the grid and the stored order is read again and imported, so
        ' the edited fields and its sort place are current.
        If REGISTRO <> Integer.MinValue Then

            dg.Rows.Remove(dg.CurrentRow)

            SQL = oCOMPRAS_ORDENES_COMPRA.SQL & " WHERE COMPRAS_ORDENES_COMPRA.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND COMPRAS_ORDENES_COMPRA.REGISTRO = " & REGISTRO
            Using DA As New SqlDataAdapter(SQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                Dim dt As New DataTable
                DA.Fill(dt)

                dtREGISTROS.ImportRow(dt.Rows(0))
                bsREGISTROS.Position = bsREGISTROS.Find("REGISTRO", REGISTRO)

                TOTALIZA()

            End Using

            MessageBox.Show("El registro ha sido grabado.",
                            "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub BorrarToolStripButton1_Click(sender As Object, e As EventArgs) Handles BorrarToolStripButton1.Click
        Dim REGISTRO As Integer
        If IsNothing(dg.CurrentRow) Then
            MessageBox.Show("No seleccionó el registro.",
                      "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        REGISTRO = dg.CurrentRow.Cells(dgcRegistro.Name).Value

        If oCOMPRAS_FACTURAS_ORDENES_COMPRA.EXISTE_REGISTRO_ORDEN_COMPRA(REGISTRO) Then
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("No se puede realizar la operación porque el registro ya fue incluído en la facturación del proveedor.",
                         "MOVIMIENTOS > ORDENES_COMPRA > Modificar", "Si aún quiere realizar la operación se requiere eliminando la imputación del comprobante de compra.", Nothing)
            Exit Sub
        End If

        If MessageBox.Show("Ha seleccionado Borrar el registro. Está seguro?",
                  "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then Exit Sub

        ' The delete runs in its own transaction and is committed at once; the list changes only
        ' after the commit returns.
        Using DB As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            DB.Open()

            Dim TR As SqlTransaction = DB.BeginTransaction
            oCOMPRAS_ORDENES_COMPRA.DELETE(TR, REGISTRO)
            TR.Commit()
        End Using

        ' Rows.Find relies on the primary key set in the constructor, and the grid row goes with
        ' the table row.
        dtREGISTROS.Rows.Remove(dtREGISTROS.Rows.Find(REGISTRO))

        TOTALIZA()

        MessageBox.Show("El registro ha sido borrado.",
            "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    Private Sub AnularToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles AnularToolStripMenuItem1.Click
        Dim REGISTRO As Integer
        Dim SQL As String

        If IsNothing(dg.CurrentRow) Then
            MessageBox.Show("No seleccionó el registro.",
                      "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        REGISTRO = dg.CurrentRow.Cells(dgcRegistro.Name).Value

        ' An order that is already annulled is refused before the invoice check.
        If oCOMPRAS_ORDENES_COMPRA.SELECT_ANULADO(REGISTRO) Then
            oMessageBox.MostrarError("El registro está anulado.",
                                         "MOVIMIENTOS > ORDENES DE COMPRA > Anular", "", Nothing)
            Exit Sub
        End If

        If oCOMPRAS_FACTURAS_ORDENES_COMPRA.EXISTE_REGISTRO_ORDEN_COMPRA(REGISTRO) Then
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("No se puede realizar la operación porque el registro ya fue incluído en la facturación del proveedor.",
                         "MOVIMIENTOS > ORDENES_COMPRA > Modificar", "Si aún quiere realizar la operación se requiere eliminando la imputación del comprobante de compra.", Nothing)
            Exit Sub
        End If

        If MessageBox.Show("Ha seleccionado Anular el registro." & vbNewLine & vbNewLine &
                       "Está seguro?",
                       "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then Exit Sub

        Using DB As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            DB.Open()

            Dim TR As SqlTransaction = DB.BeginTransaction
            oCOMPRAS_ORDENES_COMPRA.UPDATE_ANULAR(TR, REGISTRO)
            TR.Commit()
        End Using

        ' As in editing, the row is replaced by a fresh read so that the annulled state shows in
        ' the grid.
        dg.Rows.Remove(dg.CurrentRow)

        SQL = oCOMPRAS_ORDENES_COMPRA.SQL & " WHERE COMPRAS_ORDENES_COMPRA.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND COMPRAS_ORDENES_COMPRA.REGISTRO = " & REGISTRO
        Using DA As New SqlDataAdapter(SQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim dt As New DataTable
            DA.Fill(dt)

            dtREGISTROS.ImportRow(dt.Rows(0))
            bsREGISTROS.Position = bsREGISTROS.Find("REGISTRO", REGISTRO)
            TOTALIZA()

        End Using

        MessageBox.Show("El registro ha sido anulado.",
            "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    Private Sub RevertirAnulacionToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles RevertirAnulacionToolStripMenuItem1.Click
        Dim REGISTRO As Integer
        Dim SQL As String

        If IsNothing(dg.CurrentRow) Then
            MessageBox.Show("No seleccionó el registro.",
                      "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        REGISTRO = dg.CurrentRow.Cells(dgcRegistro.Name).Value

        ' Only an annulled order can be restored.
        If Not oCOMPRAS_ORDENES_COMPRA.SELECT_ANULADO(REGISTRO) Then
            oMessageBox.MostrarError("El registro no está anulado.",
                                         "MOVIMIENTOS > ORDENES DE COMPRA > Revertir anular", "", Nothing)
            Exit Sub
        End If

        If MessageBox.Show("Ha seleccionado revertir el registro anulado." & vbNewLine & vbNewLine &
                           "Está seguro?",
                           "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then Exit Sub


        Using DB As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            DB.Open()

            Dim TR As SqlTransaction = DB.BeginTransaction
            oCOMPRAS_ORDENES_COMPRA.UPDATE_REVERTIR_ANULAR(TR, REGISTRO)
            TR.Commit()
        End Using

        ' The row is read again after the update, so the restored state and its sort place show.
        dg.Rows.Remove(dg.CurrentRow)

        SQL = oCOMPRAS_ORDENES_COMPRA.SQL & " WHERE COMPRAS_ORDENES_COMPRA.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND COMPRAS_ORDENES_COMPRA.REGISTRO = " & REGISTRO
        Using DA As New SqlDataAdapter(SQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim dt As New DataTable
            DA.Fill(dt)

            dtREGISTROS.ImportRow(dt.Rows(0))
            bsREGISTROS.Position = bsREGISTROS.Find("REGISTRO", REGISTRO)
            TOTALIZA()

        End Using

        MessageBox.Show("El registro ha sido recuperado.",
            "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    Private Sub ImprimirToolStripButton_Click(sender As Object, e As EventArgs) Handles ImprimirToolStripButton.Click
        Dim REGISTRO As Integer

        If IsNothing(dg.CurrentRow) Then
            MessageBox.Show("Seleccione el pedido que desea imprimir.",
                                "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        REGISTRO = dg.CurrentRow.Cells(dgcRegistro.Name).Value
        ' Annulled orders are not printed; ImprimirOrdenCompra receives only the REGISTRO.
        If oCOMPRAS_ORDENES_COMPRA.SELECT_ANULADO(REGISTRO) Then
            MessageBox.Show("El registro está anulado.",
                               "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        mMovimientos_compras_ordnes_compra_imprimir.ImprimirOrdenCompra(REGISTRO)

    End Sub

    Private Sub VerGuardarCuadriculaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VerGuardarCuadriculaToolStripMenuItem.Click
        ' Saves the grid's layout under NOMBRE_VISTA for the current user.
        GuardarVista(dg, NOMBRE_VISTA, USUARIO)
    End Sub

    Private Sub VerCuadricualaUsuarioToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VerCuadricualaUsuarioToolStripMenuItem.Click
        RestablecerVista(dg, NOMBRE_VISTA, USUARIO)
    End Sub

    Private Sub VerCuadriculaPredeterminadaToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles VerCuadriculaPredeterminadaToolStripMenuItem2.Click
        ' Works like the user restore, but passes DEFAULT in place of the user name.
        RestablecerVista(dg, NOMBRE_VISTA, "DEFAULT")
    End Sub


End Class
