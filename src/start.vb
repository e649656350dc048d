' Holds the program-wide state and the entry point. The state covers the theme choices, the
' culture codes the language logic compares against, the character fields the caption functions in
' functionen join, and the path and language fields filled in at startup. main prepares a timer,
' sets the paths, then picks the language, and only then runs the main form.
Imports helpebook.functionen
Imports System.Runtime.InteropServices
Imports System.Resources
Imports System.Reflection
Imports ptxp1102

Module start
    ''' <summary>
    ''' Declared without a type, so it is an Object; ReadStyleIni_ assigns it one of style_1 to
    ''' style_4.
    ''' </summary>
    Public Aktuel_Style
    ''' <summary>
    ''' ReadStyleIni_ always assigns this together with Aktuel_Style, as a matching colour-scheme
    ''' name.
    ''' </summary>
    Public vStyleColor As String
    Public cPrgName As String
    Public cCompName As String
    Public cCompState As String
    Public cCompPhone As String
    Public cCompeMail As String
    Public cCompLicense As String
    Public cGerman As String
    Public cEngl As String
    Public cSpan As String
    Public cFrance As String
    Public cXpStyle As String

    ''' <summary>
    ''' ReadStyleIni_ maps the style.ini values 0 to 3 onto style_1 to style_4.
    ''' </summary>
    Public style_1 = ThemeStyle.NormalColor
    Public style_2 = ThemeStyle.HomeStead
    Public style_3 = ThemeStyle.Metallic
    Public style_4 = ThemeStyle.Unthemed

''' <summary>
''' a1a joins af1 through af9 for every language.
''' </summary>
Public af1 As Char = "Q"c
Public af2 As Char = "u"c
Public af3 As Char = "i"c
Public af4 As Char = "c"c
Public af5 As Char = "k"c
Public af6 As Char = "H"c
Public af7 As Char = "e"c
Public af8 As Char = "l"c
Public af9 As Char = "p"c

''' <summary>
''' Used by a1c for English and the fallback, followed by a space and the cBgColor fields.
''' </summary>
Public aColor1 As String = "L"
Public aColor2 As String = "i"
Public aColor3 As String = "c"
Public aColor4 As String = "e"
Public aColor5 As String = "n"
Public aColor6 As String = "s"
Public aColor7 As String = "e"

Public timestart As String = ""
''' <summary>
''' Language_Ini matches these against CultureInfo.CurrentCulture.ToString() exactly. No Case in
''' this code selects CFr or CEs, so French and Spanish cultures fall back to English.
''' </summary>
Public CDe As String = "de-DE"
Public CUs As String = "en-US"
Public CFr As String = "fr-FR"
Public CEs As String = "es-ES"

''' <summary>
''' a1c joins these eighteen characters in numeric order for German.
''' </summary>
Public _cForeColor1 As Char = "L"c
Public _cForeColor2 As Char = "i"c
Public _cForeColor3 As Char = "z"c
Public _cForeColor4 As Char = "e"c
Public _cForeColor5 As Char = "n"c
Public _cForeColor6 As Char = "z"c
Public _cForeColor7 As Char = "v"c
Public _cForeColor8 As Char = "e"c
Public _cForeColor9 As Char = "r"c
Public _cForeColor10 As Char = "e"c
Public _cForeColor11 As Char = "i"c
Public _cForeColor12 As Char = "n"c
Public _cForeColor13 As Char = "b"c
Public _cForeColor14 As Char = "a"c
Public _cForeColor15 As Char = "r"c
Public _cForeColor16 As Char = "u"c
Public _cForeColor17 As Char = "n"c
Public _cForeColor18 As Char = "g"c

''' <summary>
''' a1e uses these for German and the _cBackGr fields below for other languages.
''' </summary>
Public cBackGr1 As String = "B"
Public cBackGr2 As String = "u"
Public cBackGr3 As String = "c"
Public cBackGr4 As String = "h"

Public _cBackGr1 As String = "B"
Public _cBackGr2 As String = "o"
Public _cBackGr3 As String = "o"
Public _cBackGr4 As String = "k"

''' <summary>
''' a1b joins these twelve characters for German.
''' </summary>
Public _ab1 As Char = "U"c
Public _ab2 As Char = "r"c
Public _ab3 As Char = "h"c
Public _ab4 As Char = "e"c
Public _ab5 As Char = "b"c
Public _ab6 As Char = "e"c
Public _ab7 As Char = "r"c
Public _ab8 As Char = "r"c
Public _ab9 As Char = "e"c
Public _ab10 As Char = "c"c
Public _ab11 As Char = "h"c
Public _ab12 As Char = "t"c

''' <summary>
''' a1g joins these nine fields regardless of language.
''' </summary>
Public cSize1 As String = "H"
Public cSize2 As String = "e"
Public cSize3 As String = "l"
Public cSize4 As String = "p"
Public cSize5 As String = "e"
Public cSize6 As String = "b"
Public cSize7 As String = "o"
Public cSize8 As String = "o"
Public cSize9 As String = "k"

''' <summary>
''' a1j joins these eleven fields regardless of language.
''' </summary>
Public ada1 As String = "L"
Public ada2 As String = "i"
Public ada3 As String = "c"
Public ada4 As String = "e"
Public ada5 As String = "n"
Public ada6 As String = "s"
Public ada7 As String = "e"
Public ada8 As String = " "
Public ada9 As String = "f"
Public ada10 As String = "o"
Public ada11 As String = "r"

''' <summary>
''' a1h joins these twelve fields regardless of language.
''' </summary>
Public cHeight1 As String = "a"
Public cHeight2 As String = " "
Public cHeight3 As String = "p"
Public cHeight4 As String = "r"
Public cHeight5 As String = "o"
Public cHeight6 As String = "d"
Public cHeight7 As String = "u"
Public cHeight8 As String = "c"
Public cHeight9 As String = "t"
Public cHeight10 As String = " "
Public cHeight11 As String = "o"
Public cHeight12 As String = "f"

''' <summary>
''' _vari_ini also sets this to False at startup.
''' </summary>
Public PtLgContents As Boolean = False
''' <summary>
''' Stays Nothing until Language_Ini runs; ResString and the caption functions branch on it.
''' </summary>
Public Select_Language As String
Public InstPath As String
Public HelpPath As String
Public StartDatei As String
Public FileError As String
Public DatenPath As String
Public HelpLanguageDir As String
Public DeContents As String
Public EnContents As String
Public HelpIconPfad As String
Public cSideLink1 As String
Public cSideLink2 As String
Public cSideLink3 As String
''' <summary>
''' main creates this before anything else, with no interval or handler assigned there.
''' </summary>
Public aTimer As System.Timers.Timer


<STAThread()> _
Sub main()

    aTimer = New System.Timers.Timer()
    ' Has to come before Language_Ini, which builds HelpLanguageDir from HelpPath.
    _vari_ini()
    Language_Ini()

    ' Visual styles have to be enabled before the first form is created for them to apply to it.
    Application.EnableVisualStyles()
    Application.DoEvents()
    Application.Run(New FrmMain)
End Sub
End Module
