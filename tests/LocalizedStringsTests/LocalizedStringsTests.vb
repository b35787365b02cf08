''' <summary>
''' Uses reflection to check that the wrapper's static String properties match the invariant-culture
''' resource keys one to one, and that each property returns a non-empty string.
''' </summary>
Public Class LocalizedStringsTests

    ' LocalizedStrings is Friend to its assembly, so its properties are read by reflection.
    Private Shared ReadOnly Strings As Type = Type.GetType("My.Resources.LocalizedStrings, App", True)

    <Fact>
    Public Sub EveryPropertyReadsItsOwnStringFromTheEmbeddedResources()
        Dim properties = Strings.GetProperties(BindingFlags.Static Or BindingFlags.NonPublic).Where(Function(p) p.PropertyType Is GetType(String)).ToList()
        ' ResourceManager is also non-public, so it is read the same way, with Nothing as the
        ' static target.
        Dim manager As ResourceManager = CType(Strings.GetProperty("ResourceManager", BindingFlags.Static Or BindingFlags.NonPublic).GetValue(Nothing), ResourceManager)
        Dim keys = manager.GetResourceSet(CultureInfo.InvariantCulture, True, True).Cast(Of DictionaryEntry)().Select(Function(e) CStr(e.Key))

        Assert.Equal(563, properties.Count)
        ' Both sides are sorted, so order doesn't matter, but any extra key or property fails.
        Assert.Equal(properties.Select(Function(p) p.Name).OrderBy(Function(n) n), keys.OrderBy(Function(n) n))
        For Each p In properties
            ' The property name is the failure message, naming the empty entry.
            Assert.False(String.IsNullOrEmpty(CStr(p.GetValue(Nothing))), p.Name)
        Next
        Assert.Equal("Design Speed", Strings.GetProperty("AlignCriVer_Form_ReportSettings_DesignSpeed", BindingFlags.Static Or BindingFlags.NonPublic).GetValue(Nothing))
    End Sub

End Class
