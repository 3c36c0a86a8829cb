''' <summary>
''' Edits the extra taxes (tributos) of a purchase invoice. The caller fills
''' PARAMETRO_COMPRAS_FACTURAS_IMPUESTOS with a copy of the invoice taxes, shows the form and,
''' when CANCELADO is False, copies the edited rows back.
''' </summary>
Public Class frmMovimientos_compras_facturas_tributos
    ''' <summary>
    ''' Stays True unless Aceptar is pressed, so ESC or closing the window counts as cancel.
    ''' </summary>
    Public CANCELADO As Boolean = True
    Public PARAMETRO_COMPRAS_FACTURAS_IMPUESTOS As DataSetMovimientos_compras_facturas_impuestos.COMPRAS_FACTURAS_IMPUESTOSDataTable

    Private Sub frmMovimientos_compras_facturas_tributos_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Me.CANCELADO = True

        If PARAMETRO_COMPRAS_FACTURAS_IMPUESTOS Is Nothing Then
            PARAMETRO_COMPRAS_FACTURAS_IMPUESTOS = New DataSetMovimientos_compras_facturas_impuestos.COMPRAS_FACTURAS_IMPUESTOSDataTable
        End If

        dg.AutoGenerateColumns = True
        dg.DataSource = PARAMETRO_COMPRAS_FACTURAS_IMPUESTOS
    End Sub

    Private Sub cmdAceptar_Click(sender As System.Object, e As System.EventArgs) Handles cmdAceptar.Click
        ' Commits a cell still being edited so it reaches the table.
        dg.EndEdit()
        Me.Validate()

        Me.CANCELADO = False
        ' Hidden, not closed, so the caller can still read the table.
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancelar.Click
        Me.CANCELADO = True
        Me.Hide()
    End Sub
End Class
