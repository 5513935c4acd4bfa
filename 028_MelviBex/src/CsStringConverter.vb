' Converts text and database field values into typed values with fallbacks. The numeric and
' Boolean converters check IsNumeric before converting and return EmptyValue otherwise. The
' generic ConvertDBNull family maps DBNull.Value to Nothing or a supplied default, then casts to T
' with CType. Option Compare Text makes string equality with = ignore case.
Option Compare Text
Public Class CsStringConverter
	Public Shared Function ConvertToSingle(ByVal Value As String, ByVal EmptyValue As Single, ByVal NoNumericValue As Single) As Single
		If String.IsNullOrEmpty(Value) Then Return EmptyValue
		' Non-numeric text such as "abc" also yields EmptyValue.
		If IsNumeric(Value) Then Return Convert.ToSingle(Value) Else Return EmptyValue
	End Function

	Public Shared Function ConvertToDouble(ByVal Value As String, ByVal EmptyValue As Double, ByVal NoNumericValue As Double) As Double
		If String.IsNullOrEmpty(Value) Then Return EmptyValue
		If IsNumeric(Value) Then Return Convert.ToDouble(Value) Else Return EmptyValue
	End Function

	Public Shared Function ConvertToInteger(ByVal Value As String, ByVal EmptyValue As Integer, ByVal NoNumericValue As Integer) As Integer
		If String.IsNullOrEmpty(Value) Then Return EmptyValue
		' CInt rounds fractional text to the nearest even integer, so "2.5" gives 2 and "3.5"
		' gives 4.
		If IsNumeric(Value) Then Return CInt(Value) Else Return EmptyValue
	End Function

	Public Shared Function ConvertToLong(ByVal Value As String, ByVal EmptyValue As Long, ByVal NoNumericValue As Long) As Long
		If String.IsNullOrEmpty(Value) Then Return EmptyValue
		If IsNumeric(Value) Then Return CLng(Value) Else Return EmptyValue
	End Function

	Public Shared Function ConvertToShort(ByVal Value As String, ByVal EmptyValue As Short, ByVal NoNumericValue As Short) As Short
		If String.IsNullOrEmpty(Value) Then Return EmptyValue
		If IsNumeric(Value) Then Return CShort(Value) Else Return EmptyValue
	End Function

	Public Shared Function ConvertToBoolean(ByVal Value As String, ByVal EmptyValue As Boolean, ByVal NoNumericValue As Boolean) As Boolean
		If String.IsNullOrEmpty(Value) Then Return EmptyValue
		If IsNumeric(Value) Then
			' Only 0 and -1 are accepted: "-1" gives True and "0" gives False, while "1" or "5"
			' falls through to EmptyValue.
			If Convert.ToInt16(Value) = 0 Or Convert.ToInt16(Value) = -1 Then Return Convert.ToBoolean(Convert.ToInt16(Value))
			Return EmptyValue
		Else
			Return EmptyValue
		End If
	End Function

	''' <summary>
	''' For a value type T, DBNull becomes Nothing and CType turns it into T's default, e.g. 0 for
	''' Integer.
	''' </summary>
	Public Shared Function ConvertDBNull(Of T)(ByVal obj As Object) As T
		'Retourne null lorsque l'objet est DBNull.Value
		If obj Is DBNull.Value Then
			obj = Nothing
		End If
		Return CType(obj, T)
	End Function

	Public Shared Function ConvertDBNull(Of T)(ByVal obj As Object, ByVal DefautValue As Object) As T
		'Retourne la valeur par défaut lorsque l'objet est DBNull.Value
		Try
			If obj Is DBNull.Value Then
				obj = DefautValue
			End If
		Catch ex As Exception
			obj = DefautValue
		End Try
		Return CType(obj, T)
	End Function

	Public Shared Function ConvertDBNullDateOrNull(Of T)(ByVal obj As Object, ByVal DefautValue As Object) As T
		'Retourne la valeur par défaut lorsque l'objet est DBNull.Value ou n'est pas une date
		Try
			If obj Is DBNull.Value Then
				obj = DefautValue
			End If
			If TypeOf (obj) Is DateTime Then
				Dim v_Date As Date = CDate(obj)
				Dim l_Ticks As Long = v_Date.ToFileTime()
				' A DateTime whose file time equals 0 or this constant is replaced by the current
				' time; a date before 1601 makes ToFileTime throw, so the Catch returns
				' DefautValue.
				If l_Ticks = 0 Or l_Ticks = 94353084000000000 Then
					v_Date = Date.Now
					obj = v_Date
				End If
			End If
		Catch ex As Exception
			obj = DefautValue
		End Try
		Return CType(obj, T)
	End Function

	Public Shared Function ConvertDBNullOrEmpty(Of T)(ByVal obj As Object, ByVal DefautValue As Object) As T
		'Retourne la valeur par défaut lorsque l'objet est DBNull.Value ou vide
		Try
			If obj Is DBNull.Value Then
				obj = DefautValue
			End If
			' An empty string, such as a blank text column, is handled the same way as DBNull.
			If TypeOf (obj) Is String AndAlso CStr(obj) = String.Empty Then
				obj = DefautValue
			End If
			' If this cast fails, the Catch swaps in DefautValue and the cast at the end is
			' retried on it.
			Return CType(obj, T)
		Catch ex As Exception
			obj = DefautValue
		End Try
		Return CType(obj, T)
	End Function


End Class
