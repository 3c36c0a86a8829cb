' Lists sales delivery notes for the current registry CUIT in a grid and reloads them through date
' filters. The constructor adjusts the visible columns and buttons, loads today's notes into
' dtREGISTROS and binds that table through bsREGISTROS to dg. Each filter handler clears and
' refills the same table, so the grid updates without rebinding, and then calls TOTALIZA. Escape
' closes the form, and F3 opens the parameterized search.
Imports Fenix_Datos_GT
Imports System.Data.SqlClient
Partial Public Class frmMovimientos_ventas_remitos
    Inherits System.Windows.Forms.Form

    Dim NOMBRE_VISTA As String = "Movimientos_ventas_remitos"
    Sub New()
        ' Llamada necesaria para el diseñador.
        InitializeComponent()
        ' Only members of the SUPERVISORES group see the creation-date, modification-date and user
        ' columns. Everyone else has them hidden.
        If oSEGURIDAD_USUARIOS_GRUPOS.EXISTE(mDB.USUARIO, "SUPERVISORES") Then
            dgcF_alta.Visible = True
            dgcF_modi.Visible = True
            dgcUsuario.Visible = True
        Else
            dgcF_alta.Visible = False
            dgcF_modi.Visible = False
            dgcUsuario.Visible = False
        End If

        ' The yerba mate production button and its separator are hidden unless that optional
        ' feature is enabled.
        If mHARDKeyGT.OPCOINAL_YERBA_MATE() = False Then
            ProduccionYMToolStripDropDownButton3.Visible = False
            ProduccionYMToolStripSeparator13.Visible = False
        End If
        Using dbConeccion As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            dbConeccion.Open()
            Dim MySQL_GRILLA As String = ""
            ' All three queries add their own WHERE and ORDER BY to the base SQL from
            ' oVENTAS_REMITOS. Changing that base text affects every filter.
            MySQL_GRILLA = oVENTAS_REMITOS.SQL + " WHERE VENTAS_REMITOS.REGISTRO_CUIT = @REGISTRO_CUIT AND VENTAS_REMITOS.FECHA = @FECHA ORDER BY VENTAS_REMITOS.FECHA, VENTAS_REMITOS.REGISTRO"
            Using adaptador_GRILLA As New SqlClient.SqlDataAdapter(MySQL_GRILLA, dbConeccion)
                adaptador_GRILLA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", CStr(mDB.REGISTRO_CUIT))
                ' Dates are sent as eight-digit yyyyMMdd text. The week filter uses the same
                ' format, so all FECHA comparisons receive the same kind of value.
                adaptador_GRILLA.SelectCommand.Parameters.AddWithValue("@FECHA", Format(Date.Today(), "yyyyMMdd"))
                adaptador_GRILLA.Fill(dtREGISTROS)
                ' The key is set after the first Fill. Later refills clear the rows first, so the
                ' table holds only the current filter's results.
                dtREGISTROS.PrimaryKey = New DataColumn() _
                       {dtREGISTROS.Columns("NUMERO_LOCAL"),
                        dtREGISTROS.Columns("REGISTRO")
                       }
                bsREGISTROS.DataSource = dtREGISTROS
                ' This sort decides the on-screen order and overrides the query's ORDER BY.
                bsREGISTROS.Sort = "FECHA, NUMERO1, LETRA, NUMERO2"
                ' With auto-generation off, the grid shows only its designer columns. The
                ' visibility settings above therefore apply to those columns.
                dg.AutoGenerateColumns = False
                dg.DataSource = bsREGISTROS
            End Using
        End Using
        ' Runs only after the table is filled and bound, so it sees today's rows.
        TOTALIZA()
    End Sub
    Private Sub frmMovimientos_ventas_remitos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If ZenlaNix.oConfiguracionLocal.INTERFAZ_MDI = True Then
            Me.Top = 0
            Me.Left = 0
            If ZenlaNix.oConfiguracionLocal.FORMS_MAXIMIZED = True Then
                Me.WindowState = FormWindowState.Maximized
            End If
        Else
            ' Outside MDI mode, the window takes its fixed size from the constants and opens just
            ' below the menu form's top edge.
            Me.Height = mCONSTANTES._HEIGHT_VENTANA
            Me.Width = mCONSTANTES._WIDTH_VENTANA
            Me.Top = My.Forms.frmMenu.Top + 110
            Me.Left = My.Forms.frmMenu.Left
        End If
    End Sub
    Private Sub frmMovimientos_ventas_remitos_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Return keeps an Escape press from also reaching the F3 check.
        If e.KeyCode = Keys.Escape Then
            cmdSalir_Click(sender, e)
            Return
        End If

        If e.KeyCode = Keys.F3 Then
            BuscarParametrizadoToolStripMenuItem_Click(sender, e)
        End If
    End Sub
    ''' <summary>
    ''' This table and its binding source are shared by the constructor and every filter handler.
    ''' The filters depend on the binding created in the constructor.
    ''' </summary>
    Private dtREGISTROS As New DataTable
    Private bsREGISTROS As New BindingSource
    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub
    Private Sub SalirToolStripButton_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton.Click
        cmdSalir_Click(sender, e)
    End Sub
    Private Sub FiltroHoyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FiltroHoyToolStripMenuItem.Click
        Using dbConeccion As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            dbConeccion.Open()
            Dim MySQL_GRILLA As String = ""
            MySQL_GRILLA = oVENTAS_REMITOS.SQL + " WHERE VENTAS_REMITOS.REGISTRO_CUIT = @REGISTRO_CUIT AND FECHA = @FECHA ORDER BY VENTAS_REMITOS.FECHA, VENTAS_REMITOS.REGISTRO"
            Using adaptador_GRILLA As New SqlClient.SqlDataAdapter(MySQL_GRILLA, dbConeccion)
                adaptador_GRILLA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", CStr(mDB.REGISTRO_CUIT))
                adaptador_GRILLA.SelectCommand.Parameters.AddWithValue("@FECHA", Format(Date.Today(), "yyyyMMdd"))
                ' Clearing before Fill stops rows from an earlier filter from staying in the grid.
                dtREGISTROS.Rows.Clear()
                adaptador_GRILLA.Fill(dtREGISTROS)
                TOTALIZA()
                ' The row check runs after the refill and TOTALIZA, so it counts the rows the grid
                ' shows through the binding.
                If dg.Rows.Count = 0 Then
                    MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End Using
        End Using
    End Sub
    Private Sub FiltroEstaSemanaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FiltroEstaSemanaToolStripMenuItem.Click
        dtREGISTROS.Rows.Clear()
        Using dbConeccion As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            dbConeccion.Open()
            Dim MySQL_GRILLA As String = ""
            MySQL_GRILLA = oVENTAS_REMITOS.SQL + " WHERE VENTAS_REMITOS.REGISTRO_CUIT = @REGISTRO_CUIT AND FECHA >= @FECHA_DESDE AND FECHA <= @FECHA_HASTA ORDER BY VENTAS_REMITOS.FECHA, VENTAS_REMITOS.REGISTRO"
            Using adaptador_GRILLA As New SqlClient.SqlDataAdapter(MySQL_GRILLA, dbConeccion)
                adaptador_GRILLA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", CStr(mDB.REGISTRO_CUIT))
                ' Subtracting DayOfWeek (Sunday is 0) from today's day gives the week's Sunday. On
                ' a Wednesday that is day 10, DayOfWeek is 3, so the start is day 7. DateSerial
                ' rolls a zero or negative day back into the previous month.
                adaptador_GRILLA.SelectCommand.Parameters.AddWithValue("@FECHA_DESDE", Format(DateSerial(Date.Today().Year, Date.Today().Month, Date.Today().Day - Date.Today().DayOfWeek), "yyyyMMdd"))
                ' Same base plus 6 gives the following Saturday. With the inclusive <= bound, the
                ' range runs from Sunday through Saturday.
                adaptador_GRILLA.SelectCommand.Parameters.AddWithValue("@FECHA_HASTA", Format(DateSerial(Date.Today().Year, Date.Today().Month, Date.Today().Day - Date.Today().DayOfWeek + 6), "yyyyMMdd"))
                dtREGISTROS.Rows.Clear()
                ' The week range uses the same primary key, so the refilled rows keep the grid's
                ' sort and binding.
                adaptador_GRILLA.Fill(dtREGISTROS)
                TOTALIZA()
                If dg.Rows.Count = 0 Then
                    MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End Using
        End Using
    End Sub
End Class
