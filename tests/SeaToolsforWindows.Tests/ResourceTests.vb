Imports System.Reflection

' The program reads its texts and images through My.Resources; an entry missing from a .resx
' gives Nothing there instead of a build error.
Public Class ResourceTests

    Private Shared Function Values(ByVal resourceModule As Type) As IEnumerable(Of KeyValuePair(Of String, Object))
        Return From p In resourceModule.GetProperties(BindingFlags.Static Or BindingFlags.Public Or BindingFlags.NonPublic)
               Where p.PropertyType IsNot GetType(Resources.ResourceManager) AndAlso p.PropertyType IsNot GetType(Globalization.CultureInfo)
               Select New KeyValuePair(Of String, Object)(p.Name, p.GetValue(Nothing))
    End Function

    <Fact>
    Public Sub EveryRunTimeStringHasText()
        Dim texts = Values(GetType(Global.SeaToolsforWindows.My.Resources.RunTimeStrings)).ToList()
        Assert.NotEmpty(texts)
        For Each t In texts
            Assert.False(String.IsNullOrWhiteSpace(CStr(t.Value)), t.Key)
        Next
    End Sub

    <Fact>
    Public Sub EveryImageAndIconLoads()
        Dim images = Values(GetType(Global.SeaToolsforWindows.My.Resources.Resources)).ToList()
        Assert.NotEmpty(images)
        For Each i In images
            Assert.True(TypeOf i.Value Is Drawing.Image OrElse TypeOf i.Value Is Drawing.Icon, i.Key)
        Next
    End Sub

End Class
