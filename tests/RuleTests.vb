Imports System.Globalization
Imports System.Threading
Imports helpebook.start
Imports helpebook.functionen

''' <summary>The rules that the jobs rest on: ini values, contents lines, texts, language choice.</summary>
Public Class RuleTests

    ''' <summary>
    ''' An empty pro07 gives link 1 the default text a1b(), while pro09 is still read; an empty
    ''' pro18 makes StartDatei FileError, which opens help/error.html.
    ''' </summary>
    <Fact>
    Public Sub EmptyIniValuesTakeDefaults()
        Using b As New Book
            b.Write("help\ebooken.ini", Book.Ini("Book", "", "Two", "Three", ""))
            Dim f = b.Open()
            Assert.Equal(a1b(), f.XpLinkedLabel_1.Text)
            Assert.Equal("Two", f.XpLinkedLabel_2.Text)
            Assert.Equal(FileError, StartDatei)
            Assert.Equal("/help/error.html", b.Page())
        End Using
    End Sub

    ''' <summary>
    ''' With "yes" as pro28, the title falls back to a1a() although pro03 comes before it, pro07
    ''' after it is never used (cSideLink1 stays FileError), and the View menu is hidden.
    ''' </summary>
    <Fact>
    Public Sub NonNumericLanguageSwitchEndsTheRead()
        Using b As New Book
            b.Write("help\ebooken.ini", "pro03=Book" & vbCrLf & "pro28=yes" & vbCrLf & "pro07=One" & vbCrLf)
            Dim f = b.Open()
            Assert.Equal(a1a(), f.Text)
            Assert.Equal(a1b(), f.XpLinkedLabel_1.Text)
            Assert.False(f.Mnu_3.Visible)
            Assert.Equal(FileError, cSideLink1)
        End Using
    End Sub

    ''' <summary>
    ''' The reader shares the ini for reading only, so the program's own open must ask for read
    ''' access alone or it would fail and lose "Book" and "One".
    ''' </summary>
    <Fact>
    Public Sub IniThatOnlyReadingMayOpenIsStillRead()
        Using b As New Book
            Using reader As New FileStream(Path.Combine(b.Root, "help/ebooken.ini"), FileMode.Open, FileAccess.Read, FileShare.Read)
                Dim f = b.Open()
                Assert.Equal("Book", f.Text)
                Assert.Equal("One", f.XpLinkedLabel_1.Text)
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' The 00 00 line is left out, page 003 becomes the Tag "3", "02 02" hangs under "Eins", and a
    ''' line without the Chr(149) bullet becomes a top node with its whole text and page "7".
    ''' </summary>
    <Fact>
    Public Sub ContentsLinesBuildTwoLevels()
        Using b As New Book
            b.Write("help\decontents.dat",
                    Book.Lines("01 00 003", "Eins", "01 01 004", "Unter eins", "00 00 005", "Null", "02 02 006", "Zwei") &
                    "03 00 007 ohne Trenner" & vbCrLf)
            Dim f = b.Open()
            Dim nodes = f.TrvInhalt.Nodes
            Assert.Equal({"Eins", "03 00 007 ohne Trenner"}, nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
            Assert.Equal({"3", "7"}, {nodes(0).Tag, nodes(1).Tag})
            Assert.Equal("Unter eins", nodes(0).Nodes(0).Text)
            Assert.Equal("4", nodes(0).Nodes(0).Tag)
            ' A level-2 line hangs under the last level-1 line, even where its own level-1 number differs.
            Assert.Equal("Zwei", nodes(0).Nodes(1).Text)
        End Using
    End Sub

    ''' <summary>
    ''' Key 999 has no text and gives "Error"; CFr returns the English "&amp;View", so a language
    ''' without its own texts falls back to English.
    ''' </summary>
    <Fact>
    Public Sub ResStringByLanguageAndErrorForUnknownKey()
        Select_Language = CDe
        Assert.Equal("&Ansicht", ResString("300", ""))
        Assert.Equal("Error", ResString("999", ""))
        Select_Language = CFr
        Assert.Equal("&View", ResString("300", ""))
    End Sub

    ''' <summary>
    ''' LeftStr gives the text before the delimiter, or up to and including it when the flag is
    ''' True; MidStr gives what lies between the two delimiters, here nothing.
    ''' </summary>
    <Fact>
    Public Sub LeadingDelimiterLeavesAnEmptyLeftPart()
        Assert.Equal("", LeftStr(";abc", ";"))
        Assert.Equal(";", LeftStr(";abc", ";", True))
        Assert.Equal("", MidStr("key=;x", "=", ";"))
    End Sub

    ''' <summary>
    ''' Only de-DE selects German, and even the German culture de-AT gets en-US; HelpLanguageDir is
    ''' HelpPath plus the folder of that language.
    ''' </summary>
    <Theory>
    <InlineData("de-DE", "de-DE", "de\")>
    <InlineData("de-AT", "en-US", "en\")>
    <InlineData("en-US", "en-US", "en\")>
    Public Sub LanguageIniChoosesFromCulture(ByVal culture As String, ByVal language As String, ByVal folder As String)
        Thread.CurrentThread.CurrentCulture = New CultureInfo(culture)
        _vari_ini()
        Language_Ini()
        Assert.Equal(language, Select_Language)
        Assert.Equal(HelpPath & folder, HelpLanguageDir)
    End Sub

End Class
