' Lists purchase vouchers (COMPRAS_FACTURAS) for the current REGISTRO_CUIT and lets the user
' reload them by preset date ranges or a parameterized search. Every load builds SQL from
' oCOMPRAS_FACTURAS.SQL plus a WHERE clause and fills the shared dtREGISTROS, which reaches dg
' through bsREGISTROS. After each fill TOTALIZA is called and, in the filter handlers, an empty dg
' triggers a notice. The Load handler must run first: it sets the primary key, binding and sort
' that later refills and NuevoToolStripButton_Click rely on.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports ZenlaNix
Imports Fenix_Seguridad_SQLServer_GT

Partial Public Class frmMovimientos_compras_facturas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared by every handler; the filters clear and refill this same table rather than replacing
    ''' it, so the binding set in Load stays in place.
    ''' </summary>
    Dim dtREGISTROS As New DataTable
    Dim bsREGISTROS As New BindingSource
    ''' <summary>
    ''' Public, so code outside the form can read the module label.
    ''' </summary>
    Public NOMBRE_MODULO As String = "MOVIMIENTOS > COMPROBANTES DE COMPRA"
    Dim NOMBRE_VISTA As String = "Movimientos_compras_facturas"

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()
        ' Only members of the SUPERVISORES group see the creation date, modification date and user
        ' columns.
        If oSEGURIDAD_USUARIOS_GRUPOS.EXISTE(mDB.USUARIO, "SUPERVISORES") Then
            dgcF_alta.Visible = True
            dgcf_modi.Visible = True
            dgcUsuario.Visible = True
        Else
            dgcF_alta.Visible = False
            dgcf_modi.Visible = False
            dgcUsuario.Visible = False
        End If
        ' The internal type column is shown only when the global PUBLIC_FLAG_TIPO_INTERNO_2 flag
        ' is set.
        If Not mVariablesGlobales.PUBLIC_FLAG_TIPO_INTERNO_2 Then

            dgcTipo_interno.Visible = False
        Else
            dgcTipo_interno.Visible = True
        End If

        ' Runs before Load has filled dtREGISTROS, so TOTALIZA sees no rows here.
        TOTALIZA()
        ' Receives dg after the visibility settings above, under the view name
        ' "Movimientos_compras_facturas" and the key "DEFAULT".
        GuardarVista(dg, NOMBRE_VISTA, "DEFAULT")

    End Sub

    Private Sub frmIVAMomimientosVentasFacturas1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' In MDI mode the form is anchored top-left and maximized if configured; otherwise it gets
        ' fixed constants for size and sits 110 pixels below the top of frmMenu.
        If oConfiguracionLocal.INTERFAZ_MDI Then
            Me.Top = 0
            Me.Left = 0
            If oConfiguracionLocal.FORMS_MAXIMIZED Then
                Me.WindowState = FormWindowState.Maximized
            End If
        Else
            Me.Height = mCONSTANTES._HEIGHT_VENTANA
            Me.Width = mCONSTANTES._WIDTH_VENTANA
            Me.Top = frmMenu.Top + 110
            Me.Left = frmMenu.Left
        End If
        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
            cn.Open()
            ' Initial load covers the current month. The IIf renders either "1 = 1" or "0 = 1", so
            ' type 1001 rows appear only when PUBLIC_FLAG_COMPROBANTES_1001 is true. The upper
            ' bound uses day 0 of the next month, which DateSerial turns into the last day of this
            ' month; in month 12, Month + 1 is 13 and rolls into next year before stepping back to
            ' the 31st.
            SQL = oCOMPRAS_FACTURAS.SQL &
                " WHERE (COMPRAS_FACTURAS.TIPO_COMPROBANTE <> " & 1001 & " OR " & IIf(mVariablesGlobales.PUBLIC_FLAG_COMPROBANTES_1001, 1, 0).ToString & " = 1)" &
            " AND COMPRAS_FACTURAS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND CAST(COMPRAS_FACTURAS.FECHA_CONTABLE AS DATE) >= " &
            "'" & Format(DateSerial(Date.Today.Year, Date.Today.Month, 1), "yyyyMMdd") & "'" &
            " AND CAST(COMPRAS_FACTURAS.FECHA_CONTABLE AS DATE) <= " &
            "'" & Format(DateSerial(Date.Today.Year, Date.Today.Month + 1, 0), "yyyyMMdd") & "'"

            Using dp As New SqlDataAdapter(SQL, cn)
                dp.Fill(dtREGISTROS)
                ' The key on registro lets rows be identified by that column once other rows are
                ' imported later.
                dtREGISTROS.PrimaryKey = New DataColumn() {dtREGISTROS.Columns("registro")}
                bsREGISTROS.DataSource = dtREGISTROS
                ' This sort stays on the binding source through every later refill, so it decides
                ' display order even where a filter query has its own ORDER BY.
                bsREGISTROS.Sort = "FECHA_CONTABLE, F_ALTA"
                dg.AutoGenerateColumns = False
                dg.DataSource = bsREGISTROS
                TOTALIZA()
            End Using
        End Using

    End Sub
    Private Sub frmMovimientos_compras_facturas_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            cmdSalir_Click(sender, e)
        ElseIf e.KeyCode = Keys.F3 Then
            EstablecerFiltroToolStripMenuItem_Click(sender, e)
        End If
    End Sub
    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    Private Sub SalirToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripButton.Click
        cmdSalir_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Without the AGREGAR permission the click does nothing and shows no message.
    ''' </summary>
    Private Sub NuevoToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NuevoToolStripButton1.Click
        If oSeguridad.AGREGAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "COMPROBANTES DE COMPRA") Then
            Dim REGISTRO As Integer
            REGISTRO = oMovimientos_compras_facturas.Nuevo
            ' A result of 0 is treated as "nothing created"; any other value is the new REGISTRO
            ' and gets reloaded.
            If REGISTRO <> 0 Then
                Dim SQL As String
                SQL = oCOMPRAS_FACTURAS.SQL &
                " WHERE COMPRAS_FACTURAS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT &
                " AND COMPRAS_FACTURAS.REGISTRO = " & REGISTRO
                Using dp As New SqlDataAdapter(SQL, mDB.CADENA_CONEXION_SQLSERVER)
                    Dim d As New DataTable
                    dp.Fill(d)
                    ' Relies on the reload returning the new row; instead of refilling, only that
                    ' row is added to dtREGISTROS, so the current filter's rows stay.
                    dtREGISTROS.ImportRow(d.Rows(0))
                    ' Find searches the sorted view, so the returned position is where the new row
                    ' appears in dg, not where it sits in the table.
                    bsREGISTROS.Position = bsREGISTROS.Find("REGISTRO", REGISTRO)
                End Using
                TOTALIZA()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Each filter handler clears txtBuscar, clears dtREGISTROS, refills it with its own date
    ''' range, recalculates totals and warns when dg ends up empty.
    ''' </summary>
    Private Sub FiltroHoyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FiltroHoyToolStripMenuItem.Click
        txtBuscar.Text = ""
        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
            cn.Open()
            Dim SQL As String
            SQL = oCOMPRAS_FACTURAS.SQL & " WHERE (COMPRAS_FACTURAS.TIPO_COMPROBANTE <> " & 1001 & " OR " & IIf(mVariablesGlobales.PUBLIC_FLAG_COMPROBANTES_1001, 1, 0).ToString & " = 1)" &
             " AND COMPRAS_FACTURAS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT &
             " AND FECHA_CONTABLE = '" & Format(Date.Today, "yyyyMMdd") & "'" &
               " ORDER BY COMPRAS_FACTURAS.FECHA_CONTABLE, COMPRAS_FACTURAS.REGISTRO"
            Using dp As New SqlDataAdapter(SQL, cn)
                dtREGISTROS.Rows.Clear()
                dp.Fill(dtREGISTROS)
                TOTALIZA()
                If dg.Rows.Count = 0 Then
                    MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End Using
        End Using
    End Sub

    Private Sub FiltroEstaSemanaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FiltroEstaSemanaToolStripMenuItem.Click
        txtBuscar.Text = ""
        dtREGISTROS.Rows.Clear()

        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
            cn.Open()

            ' The week runs from Day minus DayOfWeek to six days later, with Sunday as day 0. For
            ' example, a Wednesday the 3rd gives day 0 as the start, which DateSerial turns into
            ' the last day of the previous month.
            SQL = oCOMPRAS_FACTURAS.SQL & " WHERE (COMPRAS_FACTURAS.TIPO_COMPROBANTE <> " & 1001 & " OR " & IIf(mVariablesGlobales.PUBLIC_FLAG_COMPROBANTES_1001, 1, 0).ToString & " = 1)" &
             " AND COMPRAS_FACTURAS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT &
               " AND FECHA_CONTABLE >= '" & Format(DateSerial(Date.Today.Year, Date.Today.Month, Date.Today.Day - Date.Today.DayOfWeek), "yyyyMMdd") & "'" &
               " AND FECHA_CONTABLE <= '" & Format(DateSerial(Date.Today.Year, Date.Today.Month, Date.Today.Day - Date.Today.DayOfWeek + 6), "yyyyMMdd") & "'" &
               " ORDER BY COMPRAS_FACTURAS.FECHA_CONTABLE, COMPRAS_FACTURAS.REGISTRO"
            Using dp As New SqlDataAdapter(SQL, cn)
                dtREGISTROS.Rows.Clear()
                dp.Fill(dtREGISTROS)
                TOTALIZA()
                If dg.Rows.Count = 0 Then
                    MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End Using
        End Using
    End Sub

    Private Sub FiltroElMesPasadoToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FiltroElMesPasadoToolStripMenuItem1.Click
        txtBuscar.Text = ""
        dtREGISTROS.Rows.Clear()
        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
            cn.Open()
            Dim SQL As String
            ' Previous month: Month - 1 with day 1 is its first day, and day 0 of the current
            ' month is its last. In month 1, Month - 1 is 0, which DateSerial rolls back to month
            ' 12 of the previous year.
            SQL = oCOMPRAS_FACTURAS.SQL &
                " WHERE (COMPRAS_FACTURAS.TIPO_COMPROBANTE <> " & 1001 & " OR " & IIf(mVariablesGlobales.PUBLIC_FLAG_COMPROBANTES_1001, 1, 0).ToString & " = 1)" &
                " AND COMPRAS_FACTURAS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT &
                " AND CAST(COMPRAS_FACTURAS.FECHA_CONTABLE AS DATE) >= " &
                "'" & Format(DateSerial(Date.Today.Year, Date.Today.Month - 1, 1), "yyyyMMdd") & "'" &
                " AND CAST(COMPRAS_FACTURAS.FECHA_CONTABLE AS DATE) <= " &
                "'" & Format(DateSerial(Date.Today.Year, Date.Today.Month, 0), "yyyyMMdd") & "'"

            Using dp As New SqlDataAdapter(SQL, cn)
                dtREGISTROS.Rows.Clear()
                dp.Fill(dtREGISTROS)
                TOTALIZA()
                If dg.Rows.Count = 0 Then
                    MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End Using
        End Using
    End Sub

    Private Sub FiltroEsteMesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FiltroEsteMesToolStripMenuItem.Click
        txtBuscar.Text = ""
        dtREGISTROS.Rows.Clear()
        ' Only this filter shows a wait cursor while the query runs, and puts it back once the
        ' connection is closed.
        Cursor = Cursors.WaitCursor
        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
            cn.Open()
            Dim SQL As String
            SQL = oCOMPRAS_FACTURAS.SQL &
                " WHERE (COMPRAS_FACTURAS.TIPO_COMPROBANTE <> " & 1001 & " OR " & IIf(mVariablesGlobales.PUBLIC_FLAG_COMPROBANTES_1001, 1, 0).ToString & " = 1)" &
              " AND COMPRAS_FACTURAS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND CAST(COMPRAS_FACTURAS.FECHA_CONTABLE AS DATE) >= " &
              "'" & Format(DateSerial(Date.Today.Year, Date.Today.Month, 1), "yyyyMMdd") & "'" &
              " AND CAST(COMPRAS_FACTURAS.FECHA_CONTABLE AS DATE) <= " &
              "'" & Format(DateSerial(Date.Today.Year, Date.Today.Month + 1, 0), "yyyyMMdd") & "'"

            Using dp As New SqlDataAdapter(SQL, cn)
                dtREGISTROS.Rows.Clear()
                dp.Fill(dtREGISTROS)
                TOTALIZA()
                If dg.Rows.Count = 0 Then
                    MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End Using
        End Using
        Cursor = Cursors.Default

    End Sub

    Private Sub FiltroEsteAñoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FiltroEsteAñoToolStripMenuItem.Click
        txtBuscar.Text = ""
        dtREGISTROS.Rows.Clear()

        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
            cn.Open()
            ' Covers every date from the first to the last day of the current calendar year.
            SQL = oCOMPRAS_FACTURAS.SQL & " WHERE (COMPRAS_FACTURAS.TIPO_COMPROBANTE <> " & 1001 & " OR " & IIf(mVariablesGlobales.PUBLIC_FLAG_COMPROBANTES_1001, 1, 0).ToString & " = 1)" &
                " AND COMPRAS_FACTURAS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT &
               " AND FECHA_CONTABLE >= '" & Format(DateSerial(Date.Today.Year, 1, 1), "yyyyMMdd") & "'" &
               " AND FECHA_CONTABLE <= '" & Format(DateSerial(Date.Today.Year, 12, 31), "yyyyMMdd") & "'" &
               " ORDER BY COMPRAS_FACTURAS.FECHA_CONTABLE, COMPRAS_FACTURAS.REGISTRO"
            Using dp As New SqlDataAdapter(SQL, cn)
                dtREGISTROS.Rows.Clear()
                dp.Fill(dtREGISTROS)
                TOTALIZA()
                If dg.Rows.Count = 0 Then
                    MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End Using
        End Using

    End Sub

    ''' <summary>
    ''' Also reached through F3 in the KeyDown handler. Opens the search dialog modally and reloads
    ''' only if it was not cancelled.
    ''' </summary>
    Private Sub EstablecerFiltroToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuscarParametrizadoToolStripMenuItem.Click
        With frmBuscar_compras_factura1
            .ShowDialog()
            If Not .CANCELADO Then
                txtBuscar.Text = ""
                dtREGISTROS.Rows.Clear()
                Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
                    cn.Open()
                    SQL = oCOMPRAS_FACTURAS.SQL & " WHERE (COMPRAS_FACTURAS.TIPO_COMPROBANTE <> " & 1001 & " OR " & IIf(mVariablesGlobales.PUBLIC_FLAG_COMPROBANTES_1001, 1, 0).ToString & " = 1)" &
                    " AND COMPRAS_FACTURAS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT &
                    " AND " & .SQL_WHERE
                    Using dp As New SqlDataAdapter(SQL, cn)
                        dtREGISTROS.Rows.Clear()
                        dp.Fill(dtREGISTROS)
                        TOTALIZA()
                        If dg.Rows.Count = 0 Then
                            MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End Using
                End Using
            End If
            ' Runs whether or not the search was cancelled.
            .Dispose()
        End With
    End Sub

    ''' <summary>
    ''' The menu item and the toolbar button share a single creation path, including the permission
    ''' check.
    ''' </summary>
    Private Sub NuevoFEToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NuevoFEToolStripMenuItem2.Click
        NuevoToolStripButton_Click(sender, e)
    End Sub

    Private Sub BorrarToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BorrarToolStripMenuItem2.Click
        BorrarToolStripButton1_Click(sender, e)
    End Sub

End Class
