Option Compare Text
Module StringExtension

	''' <summary>
	''' Under VB string comparison Nothing equals String.Empty, so Nothing and "" come back
	''' unchanged; "plan" gives "plan.dwg", "plan.DWG" stays as is.
	''' </summary>
	<System.Runtime.CompilerServices.Extension()>
	Public Function AddDwgExtention(ByVal Value As String) As String
		'si la valeur n'est pas vide
		'si elle se termine pas par l'extention .dwg
		'ajoute l'extention .dwg
		If Value <> String.Empty Then
			If Not Value.EndsWith(".dwg", System.StringComparison.OrdinalIgnoreCase) Then
				Value = Value & ".dwg"
			End If
		End If
		Return Value
	End Function

	<System.Runtime.CompilerServices.Extension()>
	Public Function RemoveDwgExtention(ByVal Value As String) As String
		'si la valeur n'est pas vide
		'si elle se termine par l'extention .dwg
		'retire l'extention .dwg
		If Value <> String.Empty Then
			If Value.Length >= 4 Then
				If Value.EndsWith(".dwg", System.StringComparison.OrdinalIgnoreCase) Then
					' Cuts the last four characters: "plan.dwg" gives "plan", ".dwg" gives "".
					Value = Value.Substring(0, Value.Length - 4)
				End If
			End If
		End If
		Return Value
	End Function

	<System.Runtime.CompilerServices.Extension()>
	Public Function StringToArray(ByVal Value As String, ByVal Delimiter As String) As String()
		Dim Retour() As String = {}
		Try
			If Value <> String.Empty Then
				' Each character of Delimiter splits on its own, so ";," splits on either; a null
				' Delimiter is caught and leaves the empty array.
				Retour = Value.Split(Delimiter.ToCharArray())
			End If
		Catch ex As Exception
		End Try
		Return Retour
	End Function

	<System.Runtime.CompilerServices.Extension()>
	Public Function StringToList(ByVal Value As String, ByVal Delimiter As String) As List(Of String)
		Dim Retour As New List(Of String)
		Dim MaListe() As String = {}
		Try
			' Same splitting as StringToArray; any error leaves the list empty.
			If Value <> String.Empty Then
				MaListe = Value.Split(Delimiter.ToCharArray())
				For i As Integer = 0 To MaListe.Length - 1
					Retour.Add(MaListe(i))
				Next
			End If
		Catch ex As Exception
		End Try
		Return Retour
	End Function

End Module
