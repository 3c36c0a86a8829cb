''' <summary>
''' Opens the establishment lookup modally with pNumero preset and returns the chosen number, or 0
''' on cancel. It keeps that value in NUMERO, disposes the form, then reactivates this process's
''' window.
''' </summary>
Friend Class oBuscar_numero_establecimiento
    Public Shared NUMERO As Short
    Public Shared Function Buscar(Optional pNumero As Short = -32768) As Short

        With frmBuscar_establecimiento

            .NUMERO = pNumero

            .ShowDialog()

            If Not .CANCELADO Then

                NUMERO = .NUMERO

            Else

                NUMERO = 0

            End If

            .Dispose()

        End With

        AppActivate(GLOBAL_CURRENT_PROCESS_ID)
        Return NUMERO

    End Function

End Class
