' Builds the help application's shared setup: folder and file paths, the interface language, the
' theme from style.ini, localized resource strings, and caption text assembled from
' single-character fields. Every routine works on module-level state in start, chiefly
' Select_Language, InstPath, HelpPath, Aktuel_Style and vStyleColor. _vari_ini has to run before
' Language_Ini and ReadStyleIni_, because both build on the paths it sets. ResString and the
' caption functions read Select_Language. If it has not been set yet, none of the Case labels
' match, so they take the English branch.
Option Strict Off
Option Explicit On

Imports helpebook.start
Imports System.Globalization
Imports System.IO
Imports System.Text
Imports System.Runtime.InteropServices
Imports System.Resources
Imports ptxp1102
Imports System.Reflection


Module functionen

''' <summary>
''' a1b joins these nine characters in numeric order for every language except German.
''' </summary>
Public afc1 As Char = "C"c
Public afc2 As Char = "o"c
Public afc3 As Char = "p"c
Public afc4 As Char = "y"c
Public afc5 As Char = "r"c
Public afc6 As Char = "i"c
Public afc7 As Char = "g"c
Public afc8 As Char = "h"c
Public afc9 As Char = "t"c

''' <summary>
''' a1i joins acq1 through acq19 in numeric order, whatever the language.
''' </summary>
Public acq1 As String = "A"
Public acq2 As String = "l"
Public acq3 As String = "l"
Public acq4 As String = " "
Public acq5 As String = "r"
Public acq6 As String = "i"
Public acq7 As String = "g"
Public acq8 As String = "h"
Public acq9 As String = "t"
Public acq10 As String = "s"
Public acq11 As String = " "
Public acq12 As String = "r"
Public acq13 As String = "e"
Public acq14 As String = "s"
Public acq15 As String = "e"
Public acq16 As String = "r"
Public acq17 As String = "v"
Public acq18 As String = "e"
Public acq19 As String = "d"

''' <summary>
''' a1c appends these fields after a space to aColor1 through aColor7, for English and the fallback
''' only; cBgColor6_ to cBgColor9_ are declared further down.
''' </summary>
Public cBgColor1_ As String = "a"
Public cBgColor2_ As String = "g"
Public cBgColor3_ As String = "r"
Public cBgColor4_ As String = "e"
Public cBgColor5_ As String = "e"

''' <summary>
''' a1k builds its text from the afa, ahq, anq, amq and axa groups, putting a single space between
''' groups. Their declarations are interleaved with other fields, so only the order inside a1k
''' decides the result.
''' </summary>
Public afa1 As String = "Q"
Public afa2 As String = " "
Public afa3 As String = "&"
Public afa4 As String = " "
Public afa5 As String = "R"

Public cBgColor6_ As String = "m"
Public cBgColor7_ As String = "e"
Public cBgColor8_ As String = "n"
Public cBgColor9_ As String = "t"

''' <summary>
''' a1d joins the seven cForCol fields for German; the ahq fields declared in between belong to a1k.
''' </summary>
Public cForCol1 As String = "K"
Public cForCol2 As String = "o"
Public cForCol3 As String = "n"
Public ahq1 As String = "S"
Public ahq2 As String = "u"
Public ahq3 As String = "n"
Public cForCol4 As String = "t"
Public cForCol5 As String = "a"
Public cForCol6 As String = "k"
Public cForCol7 As String = "t"

Public _cForCol1 As String = "C"
Public _cForCol2 As String = "o"
Public _cForCol3 As String = "n"
Public _cForCol4 As String = "t"
Public _cForCol5 As String = "a"
Public anq1 As String = "F"
Public anq2 As String = "i"
Public anq3 As String = "e"
Public anq4 As String = "l"
Public anq5 As String = "d"
Public _cForCol6 As String = "c"
Public _cForCol7 As String = "t"

Public cWinCol1 As String = "I"
Public cWinCol2 As String = "n"
Public cWinCol3 As String = "h"
Public cWinCol4 As String = "a"
Public amq1 As String = "W"
Public amq2 As String = "o"
Public amq3 As String = "r"
Public amq4 As String = "k"
Public amq5 As String = "s"
Public cWinCol5 As String = "l"
Public cWinCol6 As String = "t"

Public _cWinCol1 As String = "C"
Public _cWinCol2 As String = "o"
Public _cWinCol3 As String = "n"
Public _cWinCol4 As String = "t"
Public axa1 As String = "L"
Public axa2 As String = "t"
Public axa3 As String = "d"
Public axa4 As String = "."
Public _cWinCol5 As String = "e"
Public _cWinCol6 As String = "n"
Public _cWinCol7 As String = "t"
Public _cWinCol8 As String = "s"

''' <summary>
''' Picks the resource base name from Select_Language and returns the string stored under rIndex. A
''' missing key, a blank value or any exception, such as a resource set that cannot be found, yields
''' "Error". LgManuel is never read, and a new ResourceManager is built on each call. For example,
''' Select_Language "fr-FR" falls to Case Else and reads from "helpebook.us".
''' </summary>
Public Function ResString(ByVal rIndex As String, ByVal LgManuel As String) As String
    On Error GoTo Error1

    Dim Ausgabetext As String
    Dim rManager As ResourceManager
    Dim resourceAssembly As Assembly
    Dim rootName As String

    ' Set first so that every exit path, the error handler included, returns "Error" unless a
    ' non-blank string is found.
    ResString = "Error"
    resourceAssembly = GetType(FrmMain).Assembly

    Select Case Select_Language
        Case CDe
            rootName = "helpebook.de"
        Case CUs
            rootName = "helpebook.us"
        Case Else
            rootName = "helpebook.us"
    End Select

    rManager = New ResourceManager(rootName, resourceAssembly)
    Ausgabetext = rManager.GetString(rIndex)

    ' GetString returns Nothing for an unknown key, and Trim(Nothing) gives "", so a missing key
    ' and a whitespace-only value both end as "Error".
    If Trim(Ausgabetext) = "" Then
        ResString = "Error"
    Else
        ResString = Ausgabetext
    End If

    Exit Function

Error1:
    ResString = "Error"
End Function

''' <summary>
''' Derives every help path from the current working directory, not from the executable's folder, so
''' starting the program from another directory moves all of them. DatenPath and StartDatei both end
''' up equal to HelpPath.
''' </summary>
Public Sub _vari_ini()

    ' Example: with CurDir "C:\App", HelpPath becomes "C:\App\help\", HelpIconPfad
    ' "C:\App\help\icon\" and FileError "C:\App\help\error.html".
    InstPath = CurDir()
    HelpPath = InstPath & "\help\"
    HelpIconPfad = HelpPath & "icon\"
    FileError = HelpPath & "error.html"
    DatenPath = HelpPath
    DeContents = HelpPath & "decontents.dat"
    EnContents = HelpPath & "encontents.dat"
    PtLgContents = False
    StartDatei = HelpPath

End Sub

''' <summary>
''' Reads style.ini from InstPath line by line. The first line whose trimmed text is 0 to 3 sets
''' both Aktuel_Style and vStyleColor and ends the reading. A missing file or any error selects
''' style_2 with "LunaOlive". If the file exists but no line matches, both fields keep their earlier
''' values.
''' </summary>
Public Sub ReadStyleIni_()
    Dim cpath As String
    Dim readString As String
    Dim r As StreamReader
    ' file -->   style.ini
    ' 0 = Luna
    ' 1 = home style
    ' 2 = metallic
    ' 3 = unthemed
 
    On Error GoTo Error1

    ' InstPath holds no trailing backslash, which is why the separator is written here; _vari_ini
    ' must have set InstPath already.
    cpath = InstPath & "\style.ini"

    If File.Exists(cpath) Then

        Dim fs As New FileStream(cpath, FileMode.Open, FileAccess.Read)
        r = New StreamReader(fs, System.Text.Encoding.Default)

        r.BaseStream.Seek(0, SeekOrigin.Begin)

        While r.Peek > -1
            readString = r.ReadLine()

            ' Trimming lets a line such as " 2 " still match; lines with any other text are
            ' skipped and reading continues.
            Select Case Trim(readString)
                Case "0"
                    Aktuel_Style = style_1
                    vStyleColor = "LunaBlue"

                    Exit While
                Case "1"
                    Aktuel_Style = style_2
                    vStyleColor = "LunaOlive"
                    Exit While
                Case "2"
                    Aktuel_Style = style_3
                    vStyleColor = "LunaSilver"
                    Exit While
                Case "3"
                    Aktuel_Style = style_4
                    vStyleColor = "Standard"
                    Exit While
            End Select

        End While

        r.Close()

    Else

        Aktuel_Style = style_2
        vStyleColor = "LunaOlive"

    End If

    Exit Sub

Error1:
    ' Closes the reader only if it was opened, then falls back to the same defaults as a missing
    ' file.
    If r IsNot Nothing Then r.Close()

    Aktuel_Style = style_2
    vStyleColor = "LunaOlive"

End Sub

''' <summary>
''' Performs no check at all and returns False on every call.
''' </summary>
Public Function ptFileCheck() As Boolean

    Dim gfile As Boolean

    gfile = False

    ptFileCheck = gfile
    Exit Function

End Function

''' <summary>
''' Compares the full culture name exactly, so "de-AT" or "de-CH" does not match CDe and falls to
''' English. HelpLanguageDir is built from HelpPath, so _vari_ini has to run first.
''' </summary>
Sub Language_Ini()
    On Error GoTo Error1

    Dim currentculture As CultureInfo
    Dim oZeichn As String

    currentculture = CultureInfo.CurrentCulture
    oZeichn = Trim(currentculture.ToString())

    Select Case oZeichn
        Case CDe
            Select_Language = CDe
            HelpLanguageDir = HelpPath & "de\"
        Case CUs
            Select_Language = CUs
            HelpLanguageDir = HelpPath & "en\"
        Case Else
            Select_Language = CUs
            HelpLanguageDir = HelpPath & "en\"
    End Select

    If Trim(Select_Language) = "" Then Select_Language = CUs
    Exit Sub

Error1:
    ' On an exception only the language is reset; HelpLanguageDir keeps whatever value it had
    ' before.
    Select_Language = CUs

End Sub

''' <summary>
''' All three branches join af1 through af9 identically, so the result does not depend on the
''' language.
''' </summary>
Public Function a1a() As String
    'Returns the product name
    Dim Name As String

    Select Case Select_Language
        Case CDe
            Name = af1 & af2 & af3 & af4 & af5 & af6 & af7 & af8 & af9
        Case CUs
            Name = af1 & af2 & af3 & af4 & af5 & af6 & af7 & af8 & af9
        Case Else
            Name = af1 & af2 & af3 & af4 & af5 & af6 & af7 & af8 & af9
    End Select

    a1a = Name

End Function

''' <summary>
''' German joins _ab1 through _ab12; every other language joins afc1 through afc9.
''' </summary>
Public Function a1b() As String
    'Returns the copyright caption
    Dim Name As String

    Select Case start.Select_Language
        Case CDe
            Name = _ab1 & _ab2 & _ab3 & _ab4 & _ab5 & _ab6 & _ab7 & _ab8 & _ab9 & _ab10 & _ab11 & _ab12
        Case CUs
            Name = afc1 & afc2 & afc3 & afc4 & afc5 & afc6 & afc7 & afc8 & afc9
        Case Else
            Name = afc1 & afc2 & afc3 & afc4 & afc5 & afc6 & afc7 & afc8 & afc9
    End Select

    a1b = Name

End Function

''' <summary>
''' German joins the eighteen _cForeColor characters; other languages join aColor1 to aColor7, a
''' space, and cBgColor1_ to cBgColor9_.
''' </summary>
Public Function a1c() As String
    'Returns the licence agreement caption
    Dim Name As String

    Select Case start.Select_Language
        Case CDe
            Name = _cForeColor1 & _cForeColor2 & _cForeColor3 & _cForeColor4 & _cForeColor5 & _
            _cForeColor6 & _cForeColor7 & _cForeColor8 & _cForeColor9 & _cForeColor10 & _cForeColor11 & _
            _cForeColor12 & _cForeColor13 & _cForeColor14 & _cForeColor15 & _cForeColor16 & _
            _cForeColor17 & _cForeColor18
        Case CUs
            Name = aColor1 & aColor2 & aColor3 & aColor4 & aColor5 & aColor6 & aColor7 & _
             " " & cBgColor1_ & cBgColor2_ & cBgColor3_ & cBgColor4_ & cBgColor5_ & cBgColor6_ & cBgColor7_ & cBgColor8_ & cBgColor9_
        Case Else
            Name = aColor1 & aColor2 & aColor3 & aColor4 & aColor5 & aColor6 & aColor7 & _
             " " & cBgColor1_ & cBgColor2_ & cBgColor3_ & cBgColor4_ & cBgColor5_ & cBgColor6_ & cBgColor7_ & cBgColor8_ & cBgColor9_
    End Select

    a1c = Name

End Function

''' <summary>
''' German joins the cForCol fields and every other language the _cForCol fields, each in numeric
''' order.
''' </summary>
Public Function a1d() As String
    'Returns the contact caption
    Dim Name As String

    Select Case start.Select_Language
        Case CDe
            Name = cForCol1 & cForCol2 & cForCol3 & cForCol4 & cForCol5 & cForCol6 & cForCol7
        Case CUs
            Name = _cForCol1 & _cForCol2 & _cForCol3 & _cForCol4 & _cForCol5 & _cForCol6 & _cForCol7
        Case Else
            Name = _cForCol1 & _cForCol2 & _cForCol3 & _cForCol4 & _cForCol5 & _cForCol6 & _cForCol7
    End Select

    a1d = Name

End Function

''' <summary>
''' German joins cBackGr1 through cBackGr4; other languages join _cBackGr1 through _cBackGr4.
''' </summary>
Public Function a1e() As String
    'Returns the book caption
    Dim Name As String

    Select Case start.Select_Language
        Case CDe
            Name = cBackGr1 & cBackGr2 & cBackGr3 & cBackGr4
        Case CUs
            Name = _cBackGr1 & _cBackGr2 & _cBackGr3 & _cBackGr4
        Case Else
            Name = _cBackGr1 & _cBackGr2 & _cBackGr3 & _cBackGr4
    End Select

    a1e = Name

End Function

''' <summary>
''' German joins six cWinCol fields; other languages join eight _cWinCol fields.
''' </summary>
Public Function a1f() As String
    'Returns the contents caption
    Dim Name As String

    Select Case start.Select_Language
        Case CDe
            Name = cWinCol1 & cWinCol2 & cWinCol3 & cWinCol4 & cWinCol5 & cWinCol6
        Case CUs
            Name = _cWinCol1 & _cWinCol2 & _cWinCol3 & _cWinCol4 & _cWinCol5 & _cWinCol6 & _cWinCol7 & _cWinCol8
        Case Else
            Name = _cWinCol1 & _cWinCol2 & _cWinCol3 & _cWinCol4 & _cWinCol5 & _cWinCol6 & _cWinCol7 & _cWinCol8
    End Select

    a1f = Name

End Function

''' <summary>
''' Language-independent; joins cSize1 through cSize9.
''' </summary>
Public Function a1g() As String
    'Returns the program title
    Dim Name As String

    Name = cSize1 & cSize2 & cSize3 & cSize4 & cSize5 & cSize6 & cSize7 & cSize8 & cSize9

    a1g = Name

End Function

''' <summary>
''' Language-independent; joins cHeight1 through cHeight12.
''' </summary>
Public Function a1h() As String
    'Returns the "a product of" caption
    Dim Name As String

    Name = cHeight1 & cHeight2 & cHeight3 & cHeight4 & cHeight5 & cHeight6 & cHeight7 & cHeight8 & cHeight9 & cHeight10 & cHeight11 & cHeight12

    a1h = Name

End Function

Public Function a1i() As String
    'Returns the rights reserved caption
    Dim Name As String
    Name = acq1 & acq2 & acq3 & acq4 & acq5 & acq6 & acq7 & acq8 & acq9 & acq10 & acq11 & acq12 & _
          acq13 & acq14 & acq15 & acq16 & acq17 & acq18 & acq19

    a1i = Name

End Function

''' <summary>
''' Language-independent; joins ada1 through ada11, where ada8 provides the inner space.
''' </summary>
Public Function a1j() As String
    'Returns the "licence for" caption
    Dim Name As String

    Name = ada1 & ada2 & ada3 & ada4 & ada5 & ada6 & ada7 & ada8 & ada9 & ada10 & ada11

    a1j = Name

End Function

Public Function a1k() As String
    'Returns the publisher name
    Dim Name As String

    Name = afa1 & afa2 & afa3 & afa4 & afa5 & " " & ahq1 & ahq2 & ahq3 & " " & anq1 & anq2 & anq3 & anq4 & anq5 & " " & amq1 & amq2 & amq3 & amq4 & amq5 & " " & axa1 & axa2 & axa3 & axa4

    a1k = Name
End Function

''' <summary>
''' Returns the a1k text unchanged.
''' </summary>
Public Function bTob() As String
    Dim b As String
    b = a1k()
    bTob = b
End Function

''' <summary>
''' Returns the same fixed string on every call.
''' </summary>
Public Function cToc() As String
    Dim c As String
    c = "79321"
    cToc = c
End Function

End Module
