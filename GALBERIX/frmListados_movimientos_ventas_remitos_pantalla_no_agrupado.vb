' Loads VENTAS_REMITOS rows for the current REGISTRO_CUIT and a date range into a grid, then shows
' the row count. Callers must set fecha_desde, fecha_hasta and SQL before the form loads, because
' Load reads them once to build the query.
Option Explicit On
Option Strict On

Imports Fenix_Datos_GT.oVENTAS_REMITOS
Imports Fenix_Datos_GT.mDB
Imports System.Data.SqlClient

Public Class frmListados_movimientos_ventas_remitos_pantalla_no_agrupado

    Public fecha_desde As Date
    Public fecha_hasta As Date
    ''' <summary>
    ''' Appended after "AND", so it must be a non-empty boolean condition.
    ''' </summary>
    Public SQL As String
    Dim dt As New DataTable


    Private Sub frmListados_movimientos_ventas_remitos_pantalla_no_agrupado_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub frmListadosMovimientosFacturas_no_agrupado_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Using cn As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            ' Both date bounds are inclusive and are sent as yyyyMMdd strings.
            Using da As New SqlDataAdapter(Fenix_Datos_GT.oVENTAS_REMITOS.SQL & " WHERE VENTAS_REMITOS.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND VENTAS_REMITOS.FECHA >= '" & Format(fecha_desde, "yyyyMMdd") & "' AND VENTAS_REMITOS.FECHA <= '" & Format(fecha_hasta, "yyyyMMdd") & "' AND " & Me.SQL & " ORDER BY VENTAS_REMITOS.FECHA, VENTAS_REMITOS.REGISTRO", cn)
                da.Fill(dt)
            End Using
        End Using
        ' Only the grid's predefined columns show data from dt.
        dg.AutoGenerateColumns = False
        dg.DataSource = dt
        Me.Cursor = Cursors.WaitCursor
        Totaliza()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Totaliza()
        RegistrosToolStripStatusLabel2.Text = "REGISTROS: " & dg.Rows.Count
    End Sub

End Class
