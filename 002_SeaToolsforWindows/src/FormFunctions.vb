Option Compare Text

Imports System.Reflection

' Reading the engine's answers into the program's drive records.
Module FormFunctions

    ''' <summary>
    ''' Sets the fields that a DEVICE or IDENT line of the engine names (key=value items after the
    ''' first '|'), by their names in deviceStruct; a dotted key names a field of a nested structure.
    ''' Keys the structure does not have are passed over.
    ''' </summary>
    Sub ApplyEngineFields(ByVal line As String, ByRef device As deviceStruct)
        Dim boxed As ValueType = device
        For Each item As String In line.Split("|"c).Skip(1)
            Dim equalsAt As Integer = item.IndexOf("="c)
            If equalsAt < 1 Then Continue For
            Call SetField(boxed, item.Substring(0, equalsAt).Split("."c), 0, item.Substring(equalsAt + 1))
        Next
        device = CType(boxed, deviceStruct)
    End Sub

    Private Sub SetField(ByVal boxed As ValueType, ByVal path() As String, ByVal depth As Integer, ByVal value As String)
        Dim field As FieldInfo = boxed.GetType().GetField(path(depth), BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
        If field Is Nothing Then Exit Sub
        If depth < path.Length - 1 Then
            Dim inner As ValueType = field.GetValue(boxed)
            Call SetField(inner, path, depth + 1, value)
            field.SetValue(boxed, inner)
        ElseIf field.FieldType Is GetType(String) Then
            field.SetValue(boxed, value)
        ElseIf field.FieldType.IsPrimitive OrElse field.FieldType Is GetType(Decimal) Then
            field.SetValue(boxed, Convert.ChangeType(value, field.FieldType, Globalization.CultureInfo.InvariantCulture))
        End If
    End Sub

    ''' <summary>
    ''' Gives every String field of a drive record (nested structures included) that is still Nothing
    ''' the empty string, since the program calls methods on them.
    ''' </summary>
    Sub EmptyNothingStrings(ByRef device As deviceStruct)
        Dim boxed As ValueType = device
        Call EmptyStrings(boxed)
        device = CType(boxed, deviceStruct)
    End Sub

    Private Sub EmptyStrings(ByVal boxed As ValueType)
        For Each field As FieldInfo In boxed.GetType().GetFields(BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance)
            If field.FieldType Is GetType(String) AndAlso field.GetValue(boxed) Is Nothing Then
                field.SetValue(boxed, "")
            ElseIf field.FieldType.IsValueType AndAlso field.FieldType.Namespace = boxed.GetType().Namespace Then
                Dim inner As ValueType = field.GetValue(boxed)
                Call EmptyStrings(inner)
                field.SetValue(boxed, inner)
            End If
        Next
    End Sub

End Module
