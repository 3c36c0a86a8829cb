' Lists receipts for the current CUIT in a grid, lets the user load them by date range or a custom
' filter, and creates, prints and totals them. Every loader clears dtREGISTROS, fills it from
' oRECIBOS.get_SQL plus a WHERE clause, then calls TOTALIZA. dtREGISTROS, keyed on REGISTRO, is
' the one store the grid reads through bsRegistros. A new receipt is added by fetching just its
' row from the database rather than reloading the list. The constructor must build the schema
' before Load runs FiltroHoy.
Imports Fenix_Datos_GT
Imports ZenlaNix
Imports Fenix_Seguridad_SQLServer_GT
Imports Fenix_Mensajes_Pantalla
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class frmMovimientos_recibos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared by every loader and by the edit, delete and rectify paths. Its primary key on
    ''' REGISTRO is what lets Rows.Find and bsRegistros.Find locate a receipt.
    ''' </summary>
    Dim dtREGISTROS As New DataTable
    ''' <summary>
    ''' Sits between dtREGISTROS and the grid, so the sort and Find work on the bound view.
    ''' </summary>
    Dim bsRegistros As New BindingSource

    Dim SQL As String = ""
    Dim NOMBRE_VISTA As String = "Movimientos_recibos"

    ''' <summary>
    ''' Sets the window layout from local configuration and shows some columns only to supervisors.
    ''' It then binds the grid to an empty table that already has the receipt columns.
    ''' </summary>
    Sub New()
        InitializeComponent()

        ' INTERFAZ  ----------------------------
        If ZenlaNix.oConfiguracionLocal.INTERFAZ_MDI Then
            Me.Top = 0
            Me.Left = 0
            If ZenlaNix.oConfiguracionLocal.FORMS_MAXIMIZED Then
                Me.WindowState = FormWindowState.Maximized
            End If
        Else
            ' Outside MDI mode the window gets fixed constants as its size and opens 110 pixels
            ' below the menu form.
            Me.Height = mCONSTANTES._HEIGHT_VENTANA
            Me.Width = mCONSTANTES._WIDTH_VENTANA
            Me.Top = frmMenu.Top + 110
            Me.Left = frmMenu.Left
        End If
        ' END SECCION INTERFAZ

        ' SEGURIDAD ------------------------------------------
        If oSEGURIDAD_USUARIOS_GRUPOS.EXISTE(mDB.USUARIO, "SUPERVISORES") Then
            ' The three columns are shown only when the user belongs to the SUPERVISORES group.
            dgcF_alta.Visible = True
            dgcF_modi.Visible = True
            dgcUsuario.Visible = True
        Else
            dgcF_alta.Visible = False
            dgcF_modi.Visible = False
            dgcUsuario.Visible = False
        End If

        ' DATA SOURCE
        SQL = oRECIBOS.get_SQL + " WHERE 1 = 0"
        ' "WHERE 1 = 0" returns no rows but still gives the table its columns. The primary key and
        ' the grid binding need those columns before any data is loaded.
        Using DA As New SqlDataAdapter(SQL, mDB.CADENA_CONEXION_SQLSERVER)
            DA.Fill(dtREGISTROS)

            ' definir PK
            Dim PK(0) As DataColumn
            PK(0) = dtREGISTROS.Columns("REGISTRO")
            dtREGISTROS.PrimaryKey = PK

            bsRegistros.DataSource = dtREGISTROS
            ' Sorting by date and then both number parts keeps receipts in issue order whatever
            ' order the queries return.
            bsRegistros.Sort = "FECHA, NUMERO1, NUMERO2"

            ' Only the designer's columns are shown. Any column added to get_SQL needs a matching
            ' grid column to appear.
            dg.AutoGenerateColumns = False
            dg.DataSource = bsRegistros

        End Using

    End Sub

    Private Sub frmMovimientosRecibos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' This load shows no "no records" message when today is empty. The menu handler adds that.
        FiltroHoy()
    End Sub

    Private Sub frmMovimientos_recibos_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F11 Then
            ' F11 runs the same action as the commission menu item.
            ComisionAdelantosToolStripMenuItem1_Click(sender, e)
        End If
    End Sub

    Private Sub NuevoToolStripButton_Click(sender As Object, e As EventArgs) Handles NuevoToolStripButton.Click
        ' SEGURIDAD -------------------------------------------------------
        If Not oSeguridad.AGREGAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "RECIBOS X") Then
            Exit Sub
        End If

        ' PUNTO_VENTA 
        Dim _punto_venta As Integer = oConfiguracionLocalEmpresa.PUNTO_VENTA_RECIBOS_X

        ' Integer.MinValue means no point of sale is configured, so the user is asked to pick one.
        ' A pick of 0 cancels the action.
        If _punto_venta = Integer.MinValue Then
            oBuscar_punto_venta.Buscar(True)
            If oBuscar_punto_venta.NUMERO = 0 Then
                Exit Sub
            End If
            _punto_venta = oBuscar_punto_venta.NUMERO
        End If

        If Not oTABLA_PUNTOS_VENTA.EXISTE(_punto_venta) Then
            oMessageBox.MostrarError("El punto de venta  " & _punto_venta & " para recibos no existe.", "MOVIMIENTOS > RECIBOS > Nuevo", "Ingrese por Parámetros e indique un punto de venta para recibos válido.")
            Exit Sub
        End If

        ' TIPO FORMA EMISION 
        If oConfiguracionLocalEmpresa.TIPO_FORMA_EMISION_RECIBOS_X = Int16.MinValue Then
            MessageBox.Show("No ha definido el dispositivo de impresión para Recibos X. Ingrese a Parámetros locales para definirlo.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' The setting is narrowed to Byte. If that fails, the error is shown and the action ends.
        Dim _tipo_forma_emision As Byte
        Try
            _tipo_forma_emision = oConfiguracionLocalEmpresa.TIPO_FORMA_EMISION_RECIBOS_X

        Catch ex As Exception
            MessageBox.Show("Error en cuando se intetaba obtener el tipo de emisión de Recibos X." + vbCrLf + vbCrLf + "Detalles:" + vbCrLf + ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

        ' NUMERO CAJA
        Dim _numero_caja As Int16 = oConfiguracionLocalEmpresa.NUMERO_CAJA
        ' Works like the point of sale: Int16.MinValue means unset, and 0 from the search cancels.
        If _numero_caja = Int16.MinValue Then
            oBuscar_numero_cajas.Buscar(True)
            If oBuscar_numero_cajas.NUMERO = 0 Then
                Exit Sub
            End If
            _numero_caja = oBuscar_numero_cajas.NUMERO
        End If

        If Not oTABLA_CAJAS.EXISTE(_numero_caja) Then
            oMessageBox.MostrarError("El número de caja " & _numero_caja & " establecida es inexistente.", "MOVIMIENTOS > RECIBOS", "Diríjase a los parámetros y rectifique el número de caja.")
            Exit Sub
        End If

        Dim _numero_unidad_negocio As Byte
        ' A business unit of 0 on the point of sale means none is assigned, so the user must
        ' choose one.
        If oTABLA_PUNTOS_VENTA.SELECT_NUMERO_UNIDAD_NEGOCIO(_punto_venta) <> 0 Then
            _numero_unidad_negocio = oTABLA_PUNTOS_VENTA.SELECT_NUMERO_UNIDAD_NEGOCIO(_punto_venta)
        Else
            If oBuscar_numero_unidad_negocio.Buscar = 0 Then
                Exit Sub
            End If
            _numero_unidad_negocio = oBuscar_numero_unidad_negocio.NUMERO
        End If

        Dim _registro As Integer
        ' This is the default form instance. Disposing it at the end makes the next use build a
        ' fresh form.
        Dim _fr As frmMovimientos_recibos_grabar = frmMovimientos_recibos_grabar

        With _fr

            ' 0 is passed in for a new receipt. After a saved dialog the same property is read
            ' back as the new receipt's register.
            .PARAMETRO_REGISTRO = 0
            .PARAMETRO_NUMERO_CAJA = _numero_caja
            .PARAMETRO_PUNTO_VENTA = _punto_venta
            .PARAMETRO_NUMERO_UNIDAD_NEGOCIO = _numero_unidad_negocio

            .ShowDialog()
            If Not .CANCELADO Then
                _registro = .PARAMETRO_REGISTRO

                ' CARGAR ROW NUEVO 
                Dim dtRegistroNuevo As DataTable = New DataTable

                Using CN As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
                    Dim SQL As String = oRECIBOS.get_SQL + " 
                                   WHERE 
                                   RECIBOS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND 
                                   RECIBOS.REGISTRO = " & _registro

                    Using DA As New SqlClient.SqlDataAdapter(SQL, CN)
                        DA.Fill(dtRegistroNuevo)
                    End Using
                End Using

                ' Assumes the query found the saved receipt. The copy joins the current list even
                ' if its date is outside the active filter.
                dtREGISTROS.ImportRow(dtRegistroNuevo.Rows(0))

                ' Moves the grid to the new receipt within the sorted view.
                bsRegistros.Position = bsRegistros.Find("REGISTRO", .PARAMETRO_REGISTRO)
                TOTALIZA()

            End If

            .Dispose()
        End With

        ' This runs after the dialog whether it was saved or cancelled. On cancel _registro is
        ' still 0, so the commission check gets 0.
        If oMovimientos_recibos_comision_vendedores.LIQUIDA_COMISIONES(_registro) Then
            oMovimientos_recibos_comision_vendedores.CALCULO_COMISIONES(_registro)
        End If

    End Sub

    Private Sub ImprimirToolStripButton_Click(sender As Object, e As EventArgs) Handles ImprimirToolStripButton.Click
        ' SEGURIDAD
        If Not oSeguridad.IMPRIMIR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "RECIBOS X") Then
            Exit Sub
        End If

        ' CurrentRow is Nothing when the grid is empty.
        If IsNothing(dg.CurrentRow) Then
            MessageBox.Show("Seleccione el recibo que desea imprimir.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Dim _registro As Integer = Convert.ToInt32(dg.CurrentRow.Cells(dgcRegistro.Name).Value)

        ' The voided flag is read from the database, not from the grid row.
        If oRECIBOS.SELECT_ANULADO(_registro) Then
            MessageBox.Show("El registro está anulado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        Dim Rpt As ReportDocument = oMovimientos_recibos.ReporteReciboX(_registro)
        Me.Cursor = Cursors.Default

        ' The viewer is the default instance and is disposed after it closes. The report is
        ' released only after that.
        With frmReportesViewerRecibos
            .Text = "RECIBOS"
            .crv1.ReportSource = Rpt
            .ShowDialog()
            .Dispose()
        End With

        If Rpt IsNot Nothing Then
            Rpt.Close()
            Rpt.Dispose()
        End If

    End Sub

    Private Sub FiltroHoyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FiltroHoyToolStripMenuItem.Click
        ' The search box is cleared before reloading, so an earlier search text does not stay over
        ' the new list.
        txtBuscar.Text = ""
        FiltroHoy()

        If dg.Rows.Count = 0 Then
            MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub
    ''' <summary>
    ''' Loads only today's receipts. The date is sent as a yyyyMMdd literal, which SQL Server reads
    ''' the same way whatever the server's date settings.
    ''' </summary>
    Private Sub FiltroHoy()

        ' carga de grilla
        txtBuscar.Text = ""
        ' Rows.Clear keeps the columns and the primary key, so the grid binding stays valid.
        dtREGISTROS.Rows.Clear()

        Using CN As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)

            ' With an already open connection, the adapter uses it and leaves it open until the
            ' Using block closes it.
            CN.Open()


            SQL = oRECIBOS.get_SQL + " 
                             WHERE 
                             RECIBOS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND 
                             RECIBOS.FECHA = '" & Format(Date.Today, "yyyyMMdd") & "'"

            Using DA As New SqlClient.SqlDataAdapter(SQL, CN)
                DA.Fill(dtREGISTROS)
            End Using
        End Using

        TOTALIZA()

    End Sub

    ''' <summary>
    ''' The week runs Sunday to Saturday, because Sunday's DayOfWeek is 0. DateSerial rolls day
    ''' numbers over month ends. On Wednesday the 2nd, the start is day 2-3 = -1, which DateSerial
    ''' turns into the second-to-last day of the previous month.
    ''' </summary>
    Private Sub FiltroEstaSemanaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FiltroEstaSemanaToolStripMenuItem.Click

        ' carga de grilla
        txtBuscar.Text = ""
        dtREGISTROS.Rows.Clear()

        Using CN As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)

            CN.Open()


            SQL = oRECIBOS.get_SQL + " 
                             WHERE 
                             RECIBOS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND 
                             RECIBOS.FECHA >= '" & Format(DateSerial(Date.Today.Year, Date.Today.Month, Date.Today.Day - Date.Today.DayOfWeek), "yyyyMMdd") & "' AND 
                             RECIBOS.FECHA <= '" & Format(DateSerial(Date.Today.Year, Date.Today.Month, Date.Today.Day - Date.Today.DayOfWeek + 6), "yyyyMMdd") & "'"

            Using DA As New SqlClient.SqlDataAdapter(SQL, CN)
                DA.Fill(dtREGISTROS)
            End Using
        End Using

        TOTALIZA()

        If dg.Rows.Count = 0 Then
            MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    ''' <summary>
    ''' DateSerial with month + 1 and day 0 gives the last day of this month. In February of a leap
    ''' year that is the 29th, and in December month 13 gives December 31.
    ''' </summary>
    Private Sub FiltroEsteMesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FiltroEsteMesToolStripMenuItem.Click

        ' carga de grilla
        txtBuscar.Text = ""
        dtREGISTROS.Rows.Clear()

        Using CN As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)

            CN.Open()

            SQL = oRECIBOS.get_SQL + " 
                             WHERE 
                             RECIBOS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND 
                             RECIBOS.FECHA >= '" & Format(DateSerial(Date.Today.Year, Date.Today.Month, 1), "yyyyMMdd") & "' AND 
                             RECIBOS.FECHA <= '" & Format(DateSerial(Date.Today.Year, Date.Today.Month + 1, 0), "yyyyMMdd") & "'"
            Using DA As New SqlClient.SqlDataAdapter(SQL, CN)
                DA.Fill(dtREGISTROS)
            End Using
        End Using

        TOTALIZA()

        If dg.Rows.Count = 0 Then
            MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    ''' <summary>
    ''' Covers January 1 to December 31 of the current year.
    ''' </summary>
    Private Sub FiltroEsteAñoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FiltroEsteAñoToolStripMenuItem.Click

        ' carga de grilla
        txtBuscar.Text = ""
        dtREGISTROS.Rows.Clear()

        Using CN As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)

            CN.Open()

            SQL = oRECIBOS.get_SQL + " 
                             WHERE 
                             RECIBOS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND 
                             RECIBOS.FECHA >= '" & Format(DateSerial(Date.Today.Year, 1, 1), "yyyyMMdd") & "' AND 
                             RECIBOS.FECHA <= '" & Format(DateSerial(Date.Today.Year, 12, 31), "yyyyMMdd") & "'"

            Using DA As New SqlClient.SqlDataAdapter(SQL, CN)
                DA.Fill(dtREGISTROS)
            End Using
        End Using

        TOTALIZA()

        If dg.Rows.Count = 0 Then
            MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    ''' <summary>
    ''' The filter dialog supplies a WHERE fragment that is appended after the CUIT condition. On
    ''' cancel the grid keeps its rows, but the search box has already been cleared.
    ''' </summary>
    Private Sub EstablecerFiltroToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BuscarParametrizadoToolStripMenuItem.Click
        ' carga de grilla
        txtBuscar.Text = ""

        With frmBuscar_reciboX1
            .ShowDialog()
            If Not .cancelado Then
                dtREGISTROS.Rows.Clear()
                Using CN As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)

                    CN.Open()

                    SQL = oRECIBOS.get_SQL + " 
                     WHERE 
                     RECIBOS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND " & .SQL_WHERE


                    Using DA As New SqlClient.SqlDataAdapter(SQL, CN)

                        DA.Fill(dtREGISTROS)

                        ' Totals are recalculated before the empty-result check. An empty list
                        ' shows 0.00 in every total.
                        TOTALIZA()

                        If dg.Rows.Count = 0 Then
                            MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End Using
                End Using
            End If
            .Dispose()
        End With

    End Sub

End Class
