Partial Public Class frmMovimientos_tesoreria_pagos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starts True, so a caller reading it after the form closes sees a cancellation unless
    ''' something sets it to False.
    ''' </summary>
    Public CANCELADO As Boolean = True

    ''' <summary>
    ''' This is Short.MinValue, the lowest value a Short can hold, so a real jurisdiction code set
    ''' by the caller can be told apart from the default unless the caller passes this same value.
    ''' </summary>
    Public PARAMETRO_CODIGO_JURISDICCION As Short = -32768

    Public PARAMETRO_FLAG_MODIFICA As Boolean = True

    Dim dsASIENTOS_TESORERIA As New Fenix_Datos_GT.DataSetASIENTOS_TESORERIA
    Dim RENGLON_IMPUTACION As Integer = 0

    ''' <summary>
    ''' Puts in place currency code 1 at a rate of 1 until the caller replaces them.
    ''' </summary>
    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().


        txtTipo_moneda.Text = "1"
        ' The sign is looked up for code 1 to match the "1" set just above, so changing the
        ' default currency means changing both lines together.
        txtSigno_moneda.Text = Fenix_Datos_GT.oTIPOS_MONEDA.SELECT_SIGNO(1)
        ' Format follows the current culture, so the rate shows as "1.0000" or "1,0000" depending
        ' on the decimal separator, always with four decimal places.
        txtCotizacion_moneda.Text = Format(1, "0.0000")

    End Sub

End Class
