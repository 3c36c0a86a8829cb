Imports System.Data.SqlClient
Imports Fenix_Datos_GT

''' <summary>
''' Asks which voucher type to query the electronic-invoice service about: the types that have a
''' tax-agency code. The caller reads cancelado and codigo_comprobante (the agency's code) after
''' ShowDialog.
''' </summary>
Public Class frmHerramientas_consultas_web_service_dialogo_comprobantes

    ''' <summary>
    ''' Stays True unless a type was accepted.
    ''' </summary>
    Public cancelado As Boolean = True
    Public codigo_comprobante As Integer = 0

    Private Sub frmHerramientas_consultas_web_service_dialogo_comprobantes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dt As New DataTable
        Using da As New SqlDataAdapter("SELECT TIPO_AFIP, DESCRIPCION FROM TIPOS_COMPROBANTE WHERE TIPO_AFIP IS NOT NULL AND TIPO_AFIP > 0 ORDER BY TIPO_AFIP", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            da.Fill(dt)
        End Using
        lvComprobantes.Items.Clear()
        For Each fila As DataRow In dt.Rows
            Dim item As ListViewItem = lvComprobantes.Items.Add(fila("TIPO_AFIP").ToString)
            item.SubItems.Add(fila("DESCRIPCION").ToString)
        Next
        If lvComprobantes.Items.Count > 0 Then lvComprobantes.Items(0).Selected = True
    End Sub

    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click, lvComprobantes.DoubleClick
        If lvComprobantes.SelectedItems.Count = 0 Then Exit Sub
        codigo_comprobante = CInt(lvComprobantes.SelectedItems(0).Text)
        cancelado = False
        Me.Close()
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        cancelado = True
        Me.Close()
    End Sub
End Class
