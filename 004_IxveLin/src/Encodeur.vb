Option Strict Off
Option Explicit On
''' <summary>
''' The encoding can be reversed: decoding subtracts the same shifts and then restores the order.
''' </summary>
Module Encodeur
	Public Function encoder(ByVal l As String) As String
		Dim r As String ' résultat
		Dim lLen As Short ' longueur de l
		Dim f As Short ' for
		Dim lette As String
		Dim bout As String
		
		lLen = Len(l)
		
		r = "" ' initialisation du résultat
		
		If lLen Mod 2 = 1 Then
			l = StrReverse(l)
		End If
		
		For f = 1 To lLen
			lette = Mid(l, f, 1)
			' Mod binds before +, so the shift is 20 plus the position Mod 20. It ranges from 20
			' to 39; position 1 adds 21.
			bout = Chr(Asc(lette) + 20 + f Mod 20)
			r = r & bout
		Next f
		
		encoder = r
		
	End Function
	
	'décode la chaine envoyée
	Public Function décoder(ByVal l As String) As String
		Dim r As String ' résultat
		Dim lLen As Short ' longueur de l
		Dim f As Short ' for
		Dim lette As String
		Dim bout As String
		
		r = "" ' initialisation du résultat
		
		lLen = Len(l)
		
		For f = 1 To lLen
			lette = Mid(l, f, 1)
			bout = Chr(Asc(lette) - 20 - f Mod 20)
			r = r & bout
		Next f
		
		' Reversing does not change the length, so the same odd-length test undoes the reversal
		' made when encoding.
		If lLen Mod 2 = 1 Then
			r = StrReverse(r)
		End If
		
		décoder = r
		
	End Function
End Module
