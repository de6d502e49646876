Imports System.Text
Imports System.Text.RegularExpressions

''' <summary>
''' The program's texts are written in Serbian Latin. LanguageIndex 1 shows them in Serbian
''' Cyrillic.
''' </summary>
Module TextConversion
    Private ReadOnly Digraphs As New Dictionary(Of String, String) From {
        {"Lj", "Љ"}, {"LJ", "Љ"}, {"lj", "љ"}, {"Nj", "Њ"}, {"NJ", "Њ"}, {"nj", "њ"}, {"Dž", "Џ"}, {"DŽ", "Џ"}, {"dž", "џ"}}
    Private Const Latin As String = "ABCČĆDĐEFGHIJKLMNOPRSŠTUVZŽabcčćdđefghijklmnoprsštuvzž"
    Private Const Cyrillic As String = "АБЦЧЋДЂЕФГХИЈКЛМНОПРСШТУВЗЖабцчћдђефгхијклмнопрсштувзж"

    Public Function Translate(text As String, Optional second As String = Nothing) As String
        If AppSettings.LanguageIndex <> 1 OrElse String.IsNullOrEmpty(text) Then Return text
        Dim result As New StringBuilder
        Dim i As Integer = 0
        While i < text.Length
            If i + 1 < text.Length AndAlso Digraphs.ContainsKey(text.Substring(i, 2)) Then
                result.Append(Digraphs(text.Substring(i, 2)))
                i += 2
            Else
                Dim pos = Latin.IndexOf(text(i))
                result.Append(If(pos < 0, text(i), Cyrillic(pos)))
                i += 1
            End If
        End While
        Return result.ToString()
    End Function

    ''' <summary>
    ''' True when s holds a Cyrillic letter or one of č ć š đ ž in either case.
    ''' </summary>
    Public Function ContainsCyrillicOrSerbian(s As String) As Boolean
        Return Regex.IsMatch(If(s, ""), "[\u0400-\u04FFčćšđžČĆŠĐŽ]")
    End Function
End Module
