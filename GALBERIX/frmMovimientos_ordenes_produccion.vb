' Lists production orders in a grid and lets the user add, edit, delete and filter them. The grid
' is bound through bsREGISTROS to dtREGISTROS, which starts empty but already holds the full
' column schema. Each filter clears that table and refills it from oORDENES_PRODUCCION.SQL,
' limited to mDB.REGISTRO_CUIT plus a date or search condition. Adds and edits go through the
' frmMovimientos_ordenes_produccion_grabar dialog. They compute the order items, write inside a
' transaction, and then re-read only the affected record, so the local table matches the database
' without a full reload. TOTALIZA runs after every change to keep the status-bar count current.
Imports Fenix_Datos_GT
Imports Fenix_Seguridad_SQLServer_GT
Imports ZenlaNix
Imports System.Data.SqlClient
Imports Gma.QrCodeNet.Encoding
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared


Public Class frmMovimientos_ordenes_produccion
    ''' <summary>
    ''' Shared local copy of the listed orders. The filters replace its rows, and add, edit and
    ''' delete patch single rows, so the grid never has to be rebuilt.
    ''' </summary>
    Private dtREGISTROS As New DataTable
    Private bsREGISTROS As New BindingSource
    ''' <summary>
    ''' Key under which GuardarVista and RestablecerVista store and restore this grid's layout.
    ''' </summary>
    Private NOMBRE_VISTA As String = "Movimientos_ordenes_produccion"
    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Audit columns (creation date, modification date, user) are shown only to members of the
        ' SUPERVISORES group. Everyone else sees them hidden.
        If oSEGURIDAD_USUARIOS_GRUPOS.EXISTE(mDB.USUARIO, "SUPERVISORES") Then
            dgcF_alta.Visible = True
            dgcF_modi.Visible = True
            dgcUsuario.Visible = True
        Else
            dgcF_alta.Visible = False
            dgcF_modi.Visible = False
            dgcUsuario.Visible = False
        End If

        Using oConx As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
            oConx.Open()
            ' The condition 1 = 0 returns no rows, so Fill only loads the schema. The grid gets
            ' its columns and key before any filter is applied, and the form opens empty.
            Dim SQL As String = oORDENES_PRODUCCION.SQL & " WHERE ORDENES_PRODUCCION.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND 1 = 0"
            Using oDA As New SqlDataAdapter(SQL, oConx)
                oDA.Fill(dtREGISTROS)
                ' A key on REGISTRO makes DataTable reject a second row with the same record
                ' number. The edit path therefore removes the old row before it imports the
                ' refreshed one.
                dtREGISTROS.PrimaryKey = {dtREGISTROS.Columns("REGISTRO")}
                bsREGISTROS.DataSource = dtREGISTROS
                ' The view stays ordered by date and then record number, so a row imported after
                ' an add or edit lands in sequence instead of at the end.
                bsREGISTROS.Sort = "FECHA, REGISTRO"
                dg.AutoGenerateColumns = False
                dg.DataSource = bsREGISTROS
            End Using
        End Using

        ' Runs on the empty table, so the status bar starts at "REGISTROS: 0".
        TOTALIZA()
    End Sub
    Private Sub frmMovimientos_ordenes_produccion_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' In an MDI layout the form is pinned to the top-left corner and may be maximized.
        ' Otherwise it takes the fixed window size and opens 110 pixels below the main menu.
        If oConfiguracionLocal.INTERFAZ_MDI Then
            Me.Top = 0
            Me.Left = 0
            If oConfiguracionLocal.FORMS_MAXIMIZED Then Me.WindowState = FormWindowState.Maximized
        Else
            Me.Height = _HEIGHT_VENTANA
            Me.Width = _WIDTH_VENTANA
            Me.Top = frmMenu.Top + 110
            Me.Left = frmMenu.Left
        End If
    End Sub

    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    Private Sub SalirToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripButton.Click
        cmdSalir_Click(sender, e)
    End Sub
    Private Sub NuevoToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NuevoFEToolStripButton1.Click
        ' Stops silently when the user lacks add permission for this menu entry.
        If oSeguridad.AGREGAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "ORDENES DE PRODUCCION") = False Then Exit Sub

        Dim REGISTRO As Integer
        Dim CANCELADO As Boolean

        With frmMovimientos_ordenes_produccion_grabar
            ' The dialog is used through its default instance. Every value is read from its text
            ' boxes before the Dispose call below, and the next reference to the form creates a
            ' fresh instance.
            .ShowDialog()
            If Not .CANCELADO Then
                Dim NUMERO1 As Integer
                ' A blank first number is passed as Integer.MinValue. A filled one is parsed as
                ' Short, so it must fit within -32768 to 32767 or parsing throws.
                If .txtNumero1.Text <> "" Then
                    NUMERO1 = Short.Parse(.txtNumero1.Text)
                Else
                    NUMERO1 = Integer.MinValue
                End If

                Dim NUMERO2 As Integer
                If .txtNumero2.Text <> "" Then
                    NUMERO2 = Integer.Parse(.txtNumero2.Text)
                Else
                    ' This is the same value as Integer.MinValue, so a blank second number reaches
                    ' INSERT with the same value as a blank first number.
                    NUMERO2 = CInt(-2147483648)
                End If

                Dim dsORDENES_PRODUCCION As New DataSetORDENES_PRODUCCION
                ' Items are calculated from the product code, quantity and start date into a new
                ' dataset before the transaction opens. INSERT then receives them together with
                ' the header fields.
                oORDENES_PRODUCCION.CALCULAR_ORDENES_PRODUCCION_ITEMS(.txtCodigo.Text, Decimal.Parse(.txtCantidad.Text), Date.Parse(.txtFecha_inicio.Text), dsORDENES_PRODUCCION)
                Using oConx As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
                    oConx.Open()
                    Dim myT As SqlTransaction
                    myT = oConx.BeginTransaction

                    ' INSERT returns the new record number, which is later used to fetch the saved
                    ' row back.
                    REGISTRO = oORDENES_PRODUCCION.INSERT(myT, Date.Parse(.txtFecha.Text), NUMERO1, NUMERO2, .txtCodigo.Text, .txtDescripcion.Text, .txtUnidad_medida.Text, Decimal.Parse(.txtCantidad.Text), Date.Parse(.txtFecha_inicio.Text), Date.Parse(.txtFecha_terminacion.Text), .txtObservaciones.Text, dsORDENES_PRODUCCION)

                    myT.Commit()
                End Using
                ' The outcome is kept in a local so it can still be checked after the dialog is
                ' disposed.
                CANCELADO = False
            Else
                CANCELADO = True
            End If

            .Dispose()
            If CANCELADO Then Exit Sub
        End With

        Using oConx As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
            ' Only the new record is re-read, still limited to the current REGISTRO_CUIT. The
            ' adapter opens and closes the unopened connection itself during Fill.
            Dim SQL As String = oORDENES_PRODUCCION.SQL & " WHERE ORDENES_PRODUCCION.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND ORDENES_PRODUCCION.REGISTRO = " & REGISTRO
            Using oDA As New SqlDataAdapter(SQL, oConx)
                Dim dt As New DataTable
                oDA.Fill(dt)
                ' dt.Rows(0) assumes the record just committed is returned. ImportRow copies it
                ' into the bound table, and Find then moves the grid cursor onto it.
                dtREGISTROS.ImportRow(dt.Rows(0))
                bsREGISTROS.Position = bsREGISTROS.Find("REGISTRO", REGISTRO)
                TOTALIZA()
            End Using
        End Using
    End Sub
    Private Sub FiltroHoyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FiltroHoyToolStripMenuItem.Click
        Using oConx As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
            oConx.Open()
            ' Dates are written as yyyyMMdd literals, which SQL Server reads the same way
            ' regardless of language settings.
            Dim SQL As String = oORDENES_PRODUCCION.SQL & " WHERE ORDENES_PRODUCCION.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND ORDENES_PRODUCCION.FECHA = '" & Format(Date.Today, "yyyyMMdd") & "' ORDER BY ORDENES_PRODUCCION.FECHA, ORDENES_PRODUCCION.REGISTRO"
            Using oDA As New SqlDataAdapter(SQL, oConx)
                dtREGISTROS.Rows.Clear()
                oDA.Fill(dtREGISTROS)
                TOTALIZA()
                ' The grid row count is checked after refilling, so the message appears only when
                ' the filter matched nothing.
                If dg.Rows.Count = 0 Then MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Using
        End Using
    End Sub
    Private Sub FiltroEstaSemanaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FiltroEstaSemanaToolStripMenuItem.Click
        dtREGISTROS.Rows.Clear()
        Using oConx As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
            oConx.Open()
            ' DayOfWeek is 0 on Sunday, so the range runs from Sunday to Saturday. For a Wednesday
            ' the 10th (DayOfWeek 3) it spans the 7th to the 13th. DateSerial rolls day values
            ' below 1 or past month end into the neighbouring month.
            Dim SQL As String = oORDENES_PRODUCCION.SQL & " WHERE ORDENES_PRODUCCION.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND FECHA >= '" & Format(DateSerial(Date.Today.Year, Date.Today.Month, Date.Today.Day - Date.Today.DayOfWeek), "yyyyMMdd") & "' AND FECHA <= '" & Format(DateSerial(Date.Today.Year, Date.Today.Month, Date.Today.Day - Date.Today.DayOfWeek + 6), "yyyyMMdd") & "'"
            Using oDA As New SqlDataAdapter(SQL, oConx)
                dtREGISTROS.Rows.Clear()
                oDA.Fill(dtREGISTROS)
                TOTALIZA()
                If dg.Rows.Count = 0 Then MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Using
        End Using
    End Sub
    Private Sub FiltroEsteMesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FiltroEsteMesToolStripMenuItem.Click
        dtREGISTROS.Rows.Clear()
        Using oConx As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
            oConx.Open()
            ' Day 0 of the next month is the last day of the current one, so February gets 28 or
            ' 29 as needed. In December, month 13 rolls to January of the next year, and day 0
            ' gives December 31.
            Dim SQL As String = oORDENES_PRODUCCION.SQL & " WHERE ORDENES_PRODUCCION.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND ORDENES_PRODUCCION.FECHA >= '" & Format(DateSerial(Date.Today.Year, Date.Today.Month, 1), "yyyyMMdd") & "' AND ORDENES_PRODUCCION.FECHA <= '" & Format(DateSerial(Date.Today.Year, Date.Today.Month + 1, 0), "yyyyMMdd") & "'"
            Using oDA As New SqlDataAdapter(SQL, oConx)
                dtREGISTROS.Rows.Clear()
                oDA.Fill(dtREGISTROS)
                TOTALIZA()
                If dg.Rows.Count = 0 Then MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Using
        End Using
    End Sub

    Private Sub FiltroEsteAñoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FiltroEsteAñoToolStripMenuItem.Click
        dtREGISTROS.Rows.Clear()
        Using oConx As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
            oConx.Open()
            ' Covers January 1 through December 31 of the current year.
            Dim SQL As String = oORDENES_PRODUCCION.SQL & " WHERE ORDENES_PRODUCCION.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND FECHA >= '" & Format(DateSerial(Date.Today.Year, 1, 1), "yyyyMMdd") & "' AND FECHA <= '" & Format(DateSerial(Date.Today.Year, 12, 31), "yyyyMMdd") & "'"
            Using oDA As New SqlDataAdapter(SQL, oConx)
                dtREGISTROS.Rows.Clear()
                oDA.Fill(dtREGISTROS)
                TOTALIZA()
                If dg.Rows.Count = 0 Then MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Using
        End Using
    End Sub

    Private Sub EstablecerFiltroToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuscarParametrizadoToolStripMenuItem.Click
        With frmBuscar_asientos_costos_conceptos
            .ShowDialog()
            ' The search dialog supplies a ready-made condition in SQL_WHERE. It is appended after
            ' the REGISTRO_CUIT restriction, so results stay limited to the current REGISTRO_CUIT.
            If Not .CANCELADO Then
                dtREGISTROS.Rows.Clear()
                Using oConx As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
                    oConx.Open()
                    Dim SQL As String = oORDENES_PRODUCCION.SQL & " WHERE ORDENES_PRODUCCION.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND " & .SQL_WHERE
                    Using oDA As New SqlDataAdapter(SQL, oConx)
                        dtREGISTROS.Rows.Clear()
                        oDA.Fill(dtREGISTROS)
                        TOTALIZA()
                        If dg.Rows.Count = 0 Then MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End Using
                End Using
            End If

            .Dispose()
        End With
    End Sub

    ''' <summary>
    ''' Counts grid rows, not table rows, so the figure matches what the user sees.
    ''' </summary>
    Private Sub TOTALIZA()
        RegistrosToolStripStatusLabel.Text = "REGISTROS: " & dg.Rows.Count.ToString
    End Sub
    Private Sub NuevoFEToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NuevoFEToolStripMenuItem2.Click
        NuevoToolStripButton2_Click(sender, e)
    End Sub
    Private Sub ModificarToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModificarToolStripButton1.Click
        ' Edit permission is checked first, then that a row is selected.
        If oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "ORDENES DE PRODUCCION") = False Then Exit Sub
        If IsNothing(dg.CurrentRow) Then
            MessageBox.Show("Seleccione un registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' The record number is read from the selected row before the dialog opens.
        ' PARAMETRO_REGISTRO then tells the dialog which order to load.
        Dim REGISTRO As Integer = dg.CurrentRow.Cells(Me.dgcRegistro.Name).Value
        With frmMovimientos_ordenes_produccion_grabar
            .PARAMETRO_REGISTRO = REGISTRO
            .ShowDialog()
            If Not .CANCELADO Then
                ' Removing the grid row deletes the bound DataRow, and AcceptChanges drops it from
                ' the table. The refreshed row imported below can then take its place under the
                ' same key.
                dg.Rows.Remove(dg.CurrentRow)
                dtREGISTROS.AcceptChanges()

                Dim NUMERO1 As Integer
                If .txtNumero1.Text <> "" Then
                    NUMERO1 = Short.Parse(.txtNumero1.Text)
                Else
                    NUMERO1 = Integer.MinValue
                End If

                Dim NUMERO2 As Integer
                If .txtNumero2.Text <> "" Then
                    NUMERO2 = Integer.Parse(.txtNumero2.Text)
                Else
                    NUMERO2 = CInt(-2147483648)
                End If

                Dim dsORDENES_PRODUCCION As New DataSetORDENES_PRODUCCION
                oORDENES_PRODUCCION.CALCULAR_ORDENES_PRODUCCION_ITEMS(.txtCodigo.Text, Decimal.Parse(.txtCantidad.Text), Date.Parse(.txtFecha_inicio.Text), dsORDENES_PRODUCCION)
                Using oConx As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
                    oConx.Open()
                    Dim myT As SqlTransaction
                    myT = oConx.BeginTransaction
                    ' UPDATE replaces the order header and receives the freshly calculated items
                    ' in the same transaction, keyed by the record number read before the dialog.
                    oORDENES_PRODUCCION.UPDATE(myT, REGISTRO, Date.Parse(.txtFecha.Text), NUMERO1, NUMERO2, .txtCodigo.Text, .txtDescripcion.Text, .txtUnidad_medida.Text, Decimal.Parse(.txtCantidad.Text), Date.Parse(.txtFecha_inicio.Text), Date.Parse(.txtFecha_terminacion.Text), .txtObservaciones.Text, dsORDENES_PRODUCCION)
                    myT.Commit()
                End Using
                Dim SQL As String = oORDENES_PRODUCCION.SQL & " WHERE ORDENES_PRODUCCION.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND ORDENES_PRODUCCION.REGISTRO = " & REGISTRO
                ' Passing the connection string lets the adapter open and close its own
                ' connection.
                Using oDA As New SqlDataAdapter(SQL, mDB.CADENA_CONEXION_SQLSERVER)
                    Dim dt As New DataTable
                    oDA.Fill(dt)
                    dtREGISTROS.ImportRow(dt.Rows(0))
                    bsREGISTROS.Position = bsREGISTROS.Find("REGISTRO", REGISTRO)
                    TOTALIZA()
                End Using
                MessageBox.Show("El registro ha sido grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

            .Dispose()
        End With
    End Sub
    Private Sub BorrarToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BorrarToolStripButton1.Click
        If oSeguridad.BORRAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "ORDENES DE PRODUCCION") = False Then Exit Sub
        ' Delete permission is checked first, then that a row is selected.
        If dg.CurrentRow Is Nothing Then
            MessageBox.Show("Seleccione un comprobante.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim REGISTRO As Integer = dg.CurrentRow.Cells(Me.dgcRegistro.Name).Value
        ' The default button is No, so pressing Enter cancels the deletion.
        If MessageBox.Show("Está seguro que desea borrar el registro?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = System.Windows.Forms.DialogResult.No Then Exit Sub

        Using oConx As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
            oConx.Open()
            Dim myT As SqlTransaction
            myT = oConx.BeginTransaction
            ' The database row is deleted and committed first. Only afterwards is the row taken
            ' out of the grid and the table.
            oORDENES_PRODUCCION.DELETE(myT, REGISTRO)
            myT.Commit()
        End Using
        dg.Rows.Remove(dg.CurrentRow)
        dtREGISTROS.AcceptChanges()

        TOTALIZA()
        MessageBox.Show("El registro ha sido borrado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub VerGuardarCuadriculaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VerGuardarCuadriculaToolStripMenuItem.Click
        ' Saves the current column layout of the grid under this view name for the logged-in user.
        GuardarVista(dg, NOMBRE_VISTA, mDB.USUARIO)
    End Sub

    Private Sub VerCuadricualaUsuarioToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VerCuadricualaUsuarioToolStripMenuItem.Click
        RestablecerVista(dg, NOMBRE_VISTA, mDB.USUARIO)
    End Sub

    Private Sub VerCuadriculaPredeterminadaToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VerCuadriculaPredeterminadaToolStripMenuItem2.Click
        ' Uses "DEFAULT" in place of a user name to load the shared predefined layout, not the
        ' user's saved one.
        RestablecerVista(dg, NOMBRE_VISTA, "DEFAULT")
    End Sub
End Class
