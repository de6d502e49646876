''' <summary>
''' Checks the text helpers: Translate turns Latin into Cyrillic only while LanguageIndex is 1, the
''' cashier name check flags Cyrillic letters and Serbian diacritics, and string settings parse as
''' booleans.
''' </summary>
Public Class TextTests
    <Fact>
    Public Sub TranslateGivesCyrillicOnlyForLanguageOne()
        Assert.Equal("Račun", Translate("Račun"))
        AppSettings.LanguageIndex = 1
        Try
            ' The digraphs Lj, Nj and Dž each become one letter (Љ, Њ, Џ), while digits and
            ' punctuation pass through unchanged.
            Assert.Equal("Љубљана, Њиве и Џеп: ПИБ 123", Translate("Ljubljana, Njive i Džep: PIB 123"))
        Finally
            ' The setting is shared, so Finally restores index 0 even when the assertion fails.
            AppSettings.LanguageIndex = 0
        End Try
    End Sub

    <Fact>
    Public Sub CashierNameCheckFindsCyrillicAndSerbianLetters()
        Assert.False(ContainsCyrillicOrSerbian("Ana Markovic 2"))
        Assert.True(ContainsCyrillicOrSerbian("Đorđe"))
        Assert.True(ContainsCyrillicOrSerbian("ana ž"))
        Assert.True(ContainsCyrillicOrSerbian("Ана"))
    End Sub

    <Fact>
    Public Sub StringSettingsReadAsBooleans()
        Assert.True(Main.CheckIfStringValueIsTrue("True", False))
        Assert.True(Main.CheckIfStringValueIsTrue("1", False))
        Assert.False(Main.CheckIfStringValueIsTrue("False", True))
        ' Empty text falls back to the default argument.
        Assert.True(Main.CheckIfStringValueIsTrue("", True))
    End Sub
End Class
