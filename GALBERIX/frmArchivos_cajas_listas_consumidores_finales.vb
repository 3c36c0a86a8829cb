' Lets the user pick which price lists of the current REGISTRO_CUIT apply to final consumers. Load
' fills a shared table with every price list of that CUIT, pre-checks each code for which EXISTE
' returns true, and binds it to the grid sorted by CODIGO. Saving replaces the whole selection in
' one transaction, then hides the form. Callers read CANCELADO afterwards to know whether a save
' happened.
Imports Fenix_Datos_GT

Public Class frmArchivos_cajas_listas_consumidores_finales

    ''' <summary>
    ''' Starts True, so the caller sees a cancel unless the save runs to completion.
    ''' </summary>
    Public CANCELADO As Boolean = True

    Private Sub frmArchivos_cajas_listas_consumidores_finales_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F12
                ' Both EndEdit calls push a pending checkbox edit into the row first, so the last
                ' click is not lost on save.
                dg.EndEdit()
                CType(dg.DataSource, BindingSource).EndEdit()
                cmdGrabar_Click(sender, e)
            Case Keys.Escape
                cmdCancelar_Click(sender, e)
        End Select
    End Sub

    Private Sub frmArchivos_cajas_listas_consumidores_finales_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim bs As BindingSource

        Using da As New SqlClient.SqlDataAdapter("SELECT * FROM TABLA_LISTAS_PRECIOS WHERE TABLA_LISTAS_PRECIOS.REGISTRO_CUIT = @REGISTRO_CUIT", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            da.Fill(TABLA_LISTAS_PRECIOS)
        End Using

        For Each r As DataSetArchivos_listas_precios_consumidores_finales.TABLA_LISTAS_PRECIOSRow In TABLA_LISTAS_PRECIOS
            If oTABLA_LISTAS_PRECIOS_CONSUMIDOR_FINAL.EXISTE(r.CODIGO) Then
                r.CHECKED = True
            End If
        Next

        dg.AutoGenerateColumns = False
        bs = New BindingSource
        bs.DataSource = TABLA_LISTAS_PRECIOS
        ' Sorting affects only the grid view; the save loop walks the table in its own order.
        bs.Sort = "CODIGO"
        dg.DataSource = bs

    End Sub

    ''' <summary>
    ''' Filled once on Load and read again by the save, so it carries the user's checks between
    ''' them.
    ''' </summary>
    Dim TABLA_LISTAS_PRECIOS As New DataSetArchivos_listas_precios_consumidores_finales.TABLA_LISTAS_PRECIOSDataTable

    Private Sub cmdGrabar_Click(sender As Object, e As EventArgs) Handles cmdGrabar.Click

        Dim tr As SqlClient.SqlTransaction

        Using cn = New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            ' The delete and inserts commit together; a failure before Commit leaves none of them
            ' committed.
            tr = cn.BeginTransaction

            Using cm = New SqlClient.SqlCommand("DELETE FROM TABLA_LISTAS_PRECIOS_CONSUMIDOR_FINAL WHERE REGISTRO_CUIT = @REGISTRO_CUIT", tr.Connection, tr)
                cm.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                cm.ExecuteNonQuery()
            End Using

            ' Unchecked rows are simply not reinserted, so unchecking removes a list.
            For Each r As DataSetArchivos_listas_precios_consumidores_finales.TABLA_LISTAS_PRECIOSRow In TABLA_LISTAS_PRECIOS
                If r.CHECKED Then
                    oTABLA_LISTAS_PRECIOS_CONSUMIDOR_FINAL.INSERT(tr, r.CODIGO)
                End If
            Next

            tr.Commit()
        End Using

        MessageBox.Show("Los datos han sido grabados.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

        CANCELADO = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

End Class
