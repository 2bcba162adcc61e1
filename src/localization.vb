Partial Class UI
    ''' <summary>
    ''' Name of the language in use: English makes get_string hand back every text as is, and any
    ''' other value names the locale file to load.
    ''' </summary>
    Friend language As String
    ''' <summary>
    ''' Each text get_string found no translation for, once, in the order first asked; nothing here
    ''' clears it when the language changes.
    ''' </summary>
    Friend untranslated_strings As New List(Of String)
    Private locale_strings As Dictionary(Of String, String)
    Private locale_language As String

    ' The text in the current language, from localizations\lang.<language>.locale ("English text=translation" a line).
    Friend Function get_string(text As String) As String
        If language = "English" Then Return text
        ' Reloads when nothing is cached or the language changed; a missing file leaves the
        ' dictionary empty, so every text then comes back as is and is recorded.
        If locale_strings Is Nothing OrElse locale_language <> language Then
            locale_language = language
            locale_strings = New Dictionary(Of String, String)
            Dim locale_path As String = ApplicationDirectory & "\localizations\lang." & language & ".locale"
            If IO.File.Exists(locale_path) Then
                For Each locale_line In IO.File.ReadAllLines(locale_path, System.Text.Encoding.UTF8)
                    ' Splits at the first "=": "Browse...=Durchsuchen..." maps "Browse..." to
                    ' "Durchsuchen..."; a line lacking "=" or starting with it is skipped, and a
                    ' later duplicate key wins.
                    Dim split_at As Integer = locale_line.IndexOf("=")
                    If split_at > 0 Then locale_strings(locale_line.Substring(0, split_at)) = locale_line.Substring(split_at + 1)
                Next
            End If
        End If
        Dim translation As String = Nothing
        If locale_strings.TryGetValue(text, translation) Then Return translation
        If Not untranslated_strings.Contains(text) Then untranslated_strings.Add(text)
        Return text
    End Function

    Friend Sub translate_strings()
        translate_controls(Me)
        For Each option_tab As DevComponents.DotNetBar.SuperTabItem In OptionsTabsControl.Tabs
            option_tab.Text = get_string(option_tab.Text)
        Next
    End Sub

    Private Sub translate_controls(parent As Control)
        For Each child As Control In parent.Controls
            ' The current text is the key, so running this twice would look up text that is
            ' already translated.
            If (TypeOf child Is Label OrElse TypeOf child Is ButtonBase) AndAlso child.Text <> "" Then child.Text = get_string(child.Text)
            translate_controls(child)
        Next
    End Sub

    ' The English name of the system's language when a locale file holds it, else English.
    Friend Function get_system_language() As String
        Dim culture As Globalization.CultureInfo = Globalization.CultureInfo.CurrentUICulture
        ' A specific culture gives way to its neutral parent: de-DE becomes de, whose English name
        ' German selects lang.German.locale.
        If Not culture.IsNeutralCulture Then culture = culture.Parent
        If IO.File.Exists(ApplicationDirectory & "\localizations\lang." & culture.EnglishName & ".locale") Then Return culture.EnglishName
        Return "English"
    End Function
End Class
