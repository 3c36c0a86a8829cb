' Shows the delivery-note lines that one sales invoice references. On load it reads the invoice's
' reference rows from VENTAS_FACTURAS_REMITOS. For each reference it then reads the note header
' from VENTAS_REMITOS for the date and numbers, and the note line from VENTAS_REMITOS_ITEMS for
' code, description and unit. Each result becomes a row of dtDATAGRID, which reaches the grid dg
' through the sorted bsDATAGRID. The two parameter fields must be set before the form loads,
' because Load reads them once and does not refresh.
Imports Fenix_Datos_GT

Public Class frmMovimientos_ventas_facturas_dialogo_factura_remitos
    ''' <summary>
    ''' The caller sets these before showing the form. With mDB.REGISTRO_CUIT they select the
    ''' invoice's rows.
    ''' </summary>
    Public PARAMETRO_NUMERO_LOCAL As Byte
    Public PARAMETRO_REGISTRO As Integer


    ''' <summary>
    ''' Holds the rows built in Load; it is a field so the table outlives Load while the grid stays
    ''' bound to it.
    ''' </summary>
    Private dtDATAGRID As New DataSetMovimientos_ventas_facturas_imputar_remitos.IMPUTACIONES_REMITOSDataTable
    ''' <summary>
    ''' Sits between dtDATAGRID and dg so that sorting is applied to the view and the table's own
    ''' row order is left as built.
    ''' </summary>
    Private bsDATAGRID As New BindingSource

    ''' <summary>
    ''' Forwards to cmdCerrar_Click, which ignores its arguments, so passing the KeyEventArgs in
    ''' place of plain EventArgs works.
    ''' </summary>
    Private Sub frmMovimientos_ventas_facturas_dialogo_factura_remitos_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F12 Then
            ' F12 closes the dialog the same way as the Close button.
            cmdCerrar_Click(sender, e)
        End If
    End Sub

    Private Sub frmMovimientos_ventas_facturas_dialogo_remitos_vinculados_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim oVENTAS_FACTURAS_REMITOS As New DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_REMITOSDataTable
        ' Fill buffers every reference row into oVENTAS_FACTURAS_REMITOS before this connection
        ' closes, so the loop below can walk them while using a second connection.
        Using oConexion As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            oConexion.Open()

            Dim SSQL_1 As String = "SELECT * " &
                                   "FROM VENTAS_FACTURAS_REMITOS " &
                                   "WHERE REGISTRO_CUIT = @REGISTRO_CUIT" &
                                   " AND NUMERO_LOCAL = @NUMERO_LOCAL" &
                                   " AND REGISTRO = @REGISTRO"
            Using oComando As New SqlClient.SqlDataAdapter(SSQL_1, oConexion)
                oComando.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                oComando.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", PARAMETRO_NUMERO_LOCAL)
                oComando.SelectCommand.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO)
                ' With no matching reference rows the table stays empty, the loop adds nothing and
                ' the grid shows no rows.
                oComando.Fill(oVENTAS_FACTURAS_REMITOS)
            End Using
        End Using

        Using oConexion As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            oConexion.Open()

            ' Each referenced line gives one grid row, found with one lookup for the note and one
            ' for its line.
            For Each rVENTAS_FACTURAS_REMITOS As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_REMITOSRow In oVENTAS_FACTURAS_REMITOS.Rows
                ' The new row has the table's schema but stays detached until Rows.Add, so a
                ' half-filled row never appears in the grid.
                Dim rDATAGRID As DataSetMovimientos_ventas_facturas_imputar_remitos.IMPUTACIONES_REMITOSRow = dtDATAGRID.NewIMPUTACIONES_REMITOSRow
                Dim SSQL_1 As String = "SELECT * " &
                                       "FROM VENTAS_REMITOS " &
                                       "WHERE REGISTRO_CUIT = @REGISTRO_CUIT" &
                                       " AND NUMERO_LOCAL = @NUMERO_LOCAL" &
                                       " AND REGISTRO = @REGISTRO"
                Using oComando As New SqlClient.SqlCommand(SSQL_1, oConexion)
                    oComando.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    oComando.Parameters.AddWithValue("@NUMERO_LOCAL", rVENTAS_FACTURAS_REMITOS.NUMERO_LOCAL_REMITO)
                    oComando.Parameters.AddWithValue("@REGISTRO", rVENTAS_FACTURAS_REMITOS.REGISTRO_REMITO)
                    ' This reader must be closed before oComando_2 executes, because a
                    ' SqlConnection allows only one open reader at a time unless multiple active
                    ' result sets are enabled.
                    Dim rdVENTAS_REMITOS As SqlClient.SqlDataReader = oComando.ExecuteReader
                    ' Read's result is not checked. If no remito matches, reading FECHA below
                    ' throws InvalidOperationException.
                    rdVENTAS_REMITOS.Read()
                    rDATAGRID.FECHA = CDate(rdVENTAS_REMITOS("FECHA"))
                    rDATAGRID.NUMERO1 = CInt(rdVENTAS_REMITOS("NUMERO1"))
                    rDATAGRID.NUMERO2 = CInt(rdVENTAS_REMITOS("NUMERO2"))
                    rdVENTAS_REMITOS.Close()

                    Dim SSQL_2 As String = "SELECT * " &
                                           "FROM VENTAS_REMITOS_ITEMS " &
                                           "WHERE REGISTRO_CUIT = @REGISTRO_CUIT" &
                                           " AND NUMERO_LOCAL = @NUMERO_LOCAL" &
                                           " AND REGISTRO = @REGISTRO" &
                                           " AND RENGLON = @RENGLON"
                    Using oComando_2 As New SqlClient.SqlCommand(SSQL_2, oConexion)
                        oComando_2.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                        oComando_2.Parameters.AddWithValue("@NUMERO_LOCAL", rVENTAS_FACTURAS_REMITOS.NUMERO_LOCAL_REMITO)
                        oComando_2.Parameters.AddWithValue("@REGISTRO", rVENTAS_FACTURAS_REMITOS.REGISTRO_REMITO)
                        ' The line is matched by note key plus RENGLON, so each reference row
                        ' selects exactly one note item.
                        oComando_2.Parameters.AddWithValue("@RENGLON", CInt(rVENTAS_FACTURAS_REMITOS.RENGLON_REMITO))
                        Dim rdVENTAS_REMITOS_ITEMS As SqlClient.SqlDataReader = oComando_2.ExecuteReader
                        rdVENTAS_REMITOS_ITEMS.Read()

                        ' The note keys are copied from the reference row, which is what the two
                        ' lookups above used.
                        rDATAGRID.NUMERO_LOCAL_REMITO = rVENTAS_FACTURAS_REMITOS.NUMERO_LOCAL_REMITO
                        rDATAGRID.REGISTRO_REMITO = rVENTAS_FACTURAS_REMITOS.REGISTRO_REMITO
                        rDATAGRID.RENGLON_REMITO = rVENTAS_FACTURAS_REMITOS.RENGLON_REMITO

                        ' For a DBNull column, ToString yields an empty string, so a missing code
                        ' or description shows blank instead of throwing.
                        rDATAGRID.CODIGO = rdVENTAS_REMITOS_ITEMS("codigo").ToString
                        rDATAGRID.DESCRIPCION = rdVENTAS_REMITOS_ITEMS("descripcion").ToString
                        rDATAGRID.UNIDAD_MEDIDA = rdVENTAS_REMITOS_ITEMS("unidad_medida").ToString

                        ' The quantity comes from the invoice's reference row, not from the note's
                        ' item.
                        rDATAGRID.CANTIDAD = rVENTAS_FACTURAS_REMITOS.CANTIDAD

                        dtDATAGRID.Rows.Add(rDATAGRID)

                        rdVENTAS_REMITOS_ITEMS.Close()
                    End Using
                End Using
            Next
        End Using

        ' The source is bound only after all rows exist, so the grid receives the finished table
        ' in one step.
        bsDATAGRID.DataSource = dtDATAGRID
        ' Notes with the same date are ordered by point of sale, then by number. The names must
        ' match columns of dtDATAGRID.
        bsDATAGRID.Sort = "FECHA, NUMERO1, NUMERO2"

        ' Set before binding so that only the designer columns show, each matched by
        ' DataPropertyName.
        dg.AutoGenerateColumns = False
        dg.DataSource = bsDATAGRID
    End Sub

    ''' <summary>
    ''' Both the Close button and F12 end up here.
    ''' </summary>
    Private Sub cmdCerrar_Click(sender As Object, e As EventArgs) Handles cmdCerrar.Click
        Me.Close()
    End Sub

End Class
