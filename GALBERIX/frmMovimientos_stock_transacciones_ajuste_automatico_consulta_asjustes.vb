' Shows, for one stock adjustment record, the recount date, physical and registered stock and each
' type of stock addition and removal, then works out a current physical stock from them. The
' caller sets PARAMETRO_REGISTRO before the form loads, and the Load handler runs every query with
' that value. CANCELADO starts as True, and no code in this form changes it.
Imports Fenix_Datos_GT

Public Class frmMovimientos_stock_transacciones_ajuste_automatico_consulta_asjustes

#Region "Propiedades"


    ''' <summary>
    ''' Key of the adjustment record for every query in Load, so it must be set before the form is
    ''' shown.
    ''' </summary>
    Public PARAMETRO_REGISTRO As Integer


    '------------ variables publicas --------------
    Public CANCELADO As Boolean = True

#End Region

#Region "Metodos"
    'Cancelar pulsamos el botón salir
    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Fills each text box from its own query on oTRANSACCIONES_STOCK_AJUSTES, then derives the
    ''' current stock.
    ''' </summary>
    Private Sub frmMovimientos_stock_ajuste_automatico_consulta_asjustes_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        txtFecha_stock_fisico.Text = oTRANSACCIONES_STOCK_AJUSTES.SELECT_FECHA_RECUENTO(PARAMETRO_REGISTRO).ToString
        txtStock_fisico.Text = oTRANSACCIONES_STOCK_AJUSTES.SELECT_STOCK_FISICO(PARAMETRO_REGISTRO).ToString
        txtStock_registrado.Text = oTRANSACCIONES_STOCK_AJUSTES.SELECT_STOCK_REGISTRADO(PARAMETRO_REGISTRO).ToString

        txtAltas_compras_facturas.Text = oTRANSACCIONES_STOCK_AJUSTES.SELECT_ALTAS_COMPRAS_FACTURAS(PARAMETRO_REGISTRO).ToString
        txtAltas_compras_recepcion.Text = oTRANSACCIONES_STOCK_AJUSTES.SELECT_ALTAS_COMPRAS_RECEPCION(PARAMETRO_REGISTRO).ToString
        txtAltas_ventas_remitos.Text = oTRANSACCIONES_STOCK_AJUSTES.SELECT_ALTAS_VENTAS_REMITOS(PARAMETRO_REGISTRO).ToString
        txtAltas_tiques_bascula.Text = oTRANSACCIONES_STOCK_AJUSTES.SELECT_ALTAS_TIQUES_BASCULA(PARAMETRO_REGISTRO).ToString
        txtAltas_tiques_basucla_internos.Text = oTRANSACCIONES_STOCK_AJUSTES.SELECT_ALTAS_TIQUES_BASCULA_INTERNOS(PARAMETRO_REGISTRO).ToString

        txtBajas_ventas_facturas.Text = oTRANSACCIONES_STOCK_AJUSTES.SELECT_BAJAS_VENTAS_FACTURAS(PARAMETRO_REGISTRO).ToString
        txtBajas_ventas_remitos.Text = oTRANSACCIONES_STOCK_AJUSTES.SELECT_BAJAS_VENTAS_REMITOS(PARAMETRO_REGISTRO).ToString
        txtBajas_tiques_bascula_internos.Text = oTRANSACCIONES_STOCK_AJUSTES.SELECT_BAJAS_TIQUES_BASCULA_INTERNOS(PARAMETRO_REGISTRO).ToString

        ' Sums by parsing the boxes back rather than using the query results, so any value whose
        ' text is not a number in the current culture makes Decimal.Parse throw. Registered stock
        ' and the date are left out. Example: physical 100, additions 10+5+0+2+0, removals 8+3+1
        ' gives 100+17-12 = 105.
        txtStock_fisico_actual.Text = (Decimal.Parse(txtStock_fisico.Text) _
                                      + Decimal.Parse(txtAltas_compras_facturas.Text) _
                                      + Decimal.Parse(txtAltas_compras_recepcion.Text) _
                                      + Decimal.Parse(txtAltas_ventas_remitos.Text) _
                                      + Decimal.Parse(txtAltas_tiques_bascula.Text) _
                                      + Decimal.Parse(txtAltas_tiques_basucla_internos.Text) _
                                      - Decimal.Parse(txtBajas_ventas_facturas.Text) _
                                      - Decimal.Parse(txtBajas_ventas_remitos.Text) _
                                      - Decimal.Parse(txtBajas_tiques_bascula_internos.Text)).ToString

    End Sub


#End Region

End Class
