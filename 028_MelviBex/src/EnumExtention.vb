''' <summary>
''' Extension that returns an enum constant's Description attribute text, found by reflection on the
''' field named by the constant's ToString, or the constant's name when no such attribute is
''' present.
''' </summary>
Module EnumExtention

	<System.Runtime.CompilerServices.Extension()>
	Public Function GetEnumDescription(ByVal EnumConstant As [Enum]) As String
		Dim fi As System.Reflection.FieldInfo = EnumConstant.GetType().GetField(EnumConstant.ToString())
		Dim attributes() As System.ComponentModel.DescriptionAttribute = CType(fi.GetCustomAttributes(GetType(System.ComponentModel.DescriptionAttribute), False), System.ComponentModel.DescriptionAttribute())
		If (attributes.Length > 0) Then
			Return attributes(0).Description
		Else
			Return EnumConstant.ToString()
		End If
	End Function
End Module
