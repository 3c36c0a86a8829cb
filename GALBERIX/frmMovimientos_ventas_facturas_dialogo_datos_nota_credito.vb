' Shows read-only details of one sales invoice. On load it queries VENTAS_FACTURAS by the company
' key in mDB plus the two public fields, then shows the formatted number and a voided marker. The
' caller must set both fields before the form loads.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT.mDB

Public Class frmMovimientos_ventas_facturas_dialogo_datos_nota_credito

    Public PARAMETRO_NUMERO_LOCAL As Byte
    Public PARAMETRO_REGISTRO As Integer

    ''' <summary>
    ''' F12 acts like pressing Aceptar.
    ''' </summary>
    Private Sub frmMovimientos_ventas_facturas_dialogo_datos_nota_credito_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F12 Then cmdAceptar_Click(sender, e)
    End Sub

    Private Sub frmMovimientos_ventas_facturas_dialogo_datos_factura_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Using CONEXION_SQLSERVER AS New SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER)
            CONEXION_SQLSERVER.Open()
            Using COMANDO_SQLSERVER AS New SqlCommand("SELECT * FROM VENTAS_FACTURAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", CONEXION_SQLSERVER)
                COMANDO_SQLSERVER.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
                COMANDO_SQLSERVER.Parameters.AddWithValue("@NUMERO_LOCAL", PARAMETRO_NUMERO_LOCAL)
                COMANDO_SQLSERVER.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO)
                Dim READER_SQLSERVER As SqlDataReader = COMANDO_SQLSERVER.ExecuteReader()
                ' The return value of Read is not checked, so the code assumes a row matching all
                ' three keys exists.
                READER_SQLSERVER.Read()
                ' Example: letra "A", NUMERO1 3, NUMERO2 1234 gives "A 00003-00001234".
                txtNumero.Text = READER_SQLSERVER.Item("letra").ToString + " " + Format(READER_SQLSERVER.Item("NUMERO1"), "00000") + "-" + Format(READER_SQLSERVER.Item("NUMERO2"), "00000000")
                ' The marker is shown only when the invoice is flagged as voided.
                If Not CBool(READER_SQLSERVER.Item("anulado")) Then
                    txtAnulado.Visible = False
                Else
                    txtAnulado.Visible = True
                End If
                READER_SQLSERVER.Close()
            End Using
        End Using
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        ' Hides the form instead of closing it, so the instance is not disposed.
        Me.Hide()
    End Sub

End Class
