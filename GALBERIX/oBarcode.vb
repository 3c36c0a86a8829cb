''' <summary>
''' Turns digit strings into character strings for barcode rendering and computes an EAN-13 style
''' check digit. Codificado20F5 packs digit pairs into single characters between parentheses.
''' CodificarEAN13 maps a 13-digit code to characters using per-position offsets. Each method is
''' shared and stateless.
''' </summary>
Public Class oBarcode

	Public Shared Function Codificado20F5(ByVal Entrada As String) As String

		Dim Salida As String = ""
		Dim Comienzo As String = "("
		Dim Final As String = ")"

		Dim Cadena As String = ""
		Dim i As Integer

		Entrada = Entrada.Trim

		' An odd-length input gets a leading zero so that it splits into whole pairs, so "123"
		' becomes "0123" and yields the pairs 01 and 23.
		If Entrada.Length Mod 2 <> 0 Then
			Cadena = "0" & Entrada
			i = Len(Cadena)
		Else
			Cadena = Entrada
			i = Len(Cadena)
		End If

		For j As Integer = 0 To i - 1 Step 2
			' Pairs below 50 and pairs from 50 up use different offsets. A non-numeric pair makes
			' CInt throw.
			If Val(Cadena.Substring(j, 2)) < 50 Then
				Salida = Salida & Chr(CInt(Cadena.Substring(j, 2)) + 48)
			Else
				Salida = Salida & Chr(CInt(Cadena.Substring(j, 2)) + 142)
			End If
		Next

		Return (Comienzo & Salida & Final)

	End Function

	' Devuelve la cadena del codigo para código de barras EAN, UPCE y UPCA.

	Public Shared Function DigitoVerificadorEAN13(ByVal codigo As String) As String

		Dim sumaimpares As Integer = 0
		Dim leido As Integer = 0
		Dim cadena As String = codigo

		' Weights run from the rightmost digit: 3, 1, 3, and so on. For "12": 2×3 + 1 = 7, and (10
		' − 7) mod 10 = 3. A non-digit throws.
		For i As Integer = Len(cadena) To 1 Step -1
			leido = CInt(Mid(cadena, i, 1))
			If (Len(cadena) - i + 1) Mod 2 <> 0 Then
				sumaimpares = sumaimpares + (leido * 3)
			Else
				sumaimpares = sumaimpares + leido
			End If
		Next

		Return ((10 - (sumaimpares Mod 10)) Mod 10).ToString.Trim

	End Function

	Public Shared Function CodificarEAN13(ByVal chaine As String) As String

		Dim Salida As String = ""

		' Returns an empty string when the length is not 13 or any of the first 12 characters is
		' not a digit. The 13th character is never checked.
		If Len(chaine) = 13 Then

			Dim i As Integer = 1

			Do
				If Asc(Mid(chaine, i, 1)) < 48 Or Asc(Mid(chaine, i, 1)) > 57 Then
					i = 0
					Exit Do
				End If

				i = i + 1

			Loop While i <= 12

			' i reaches 13 only when the loop finishes without hitting a non-digit.
			If i = 13 Then

				Dim Cadena_A As String = Chr(CInt(Val(Left(chaine, 1))) + 33) & Chr(96 + CInt(Val(Mid(chaine, 2, 1))))
				Dim bSwitch As Boolean

				' The first digit decides which of digits 3–7 use offset 48 and which use 64. For
				' a first digit of 0, all five use 48.
				Dim num As Integer = CInt(Val(Left(chaine, 1)))

				For i = 3 To 7

					bSwitch = False

					Select Case i

						Case 3

							If num = 0 Or num = 1 Or num = 2 Or num = 3 Then bSwitch = True

						Case 4

							If num = 0 Or num = 4 Or num = 7 Or num = 8 Then bSwitch = True

						Case 5

							If num = 0 Or num = 1 Or num = 4 Or num = 5 Or num = 9 Then bSwitch = True

						Case 6

							If num = 0 Or num = 2 Or num = 5 Or num = 6 Or num = 7 Then bSwitch = True

						Case 7

							If num = 0 Or num = 3 Or num = 6 Or num = 8 Or num = 9 Then bSwitch = True

					End Select

					If bSwitch Then
						Cadena_A = Cadena_A & Chr(48 + CInt(Val(Mid(chaine, i, 1))))
					Else
						Cadena_A = Cadena_A & Chr(64 + CInt(Val(Mid(chaine, i, 1))))
					End If

				Next

				Cadena_A = Cadena_A & "|"

				For i = 8 To 12
					Cadena_A = Cadena_A & Chr(80 + CInt(Val(Mid(chaine, i, 1))))
				Next

				Cadena_A = Cadena_A & Chr(112 + CInt(Val(Mid(chaine, 13, 1))))

				Salida = Cadena_A

			End If

		End If

		Return Salida

	End Function

End Class
