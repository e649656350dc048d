' Runs the main window of a help viewer: it loads captions, icons, side-link file names and a
' colour scheme from a language-specific ini file, fills a two-level contents tree from a text
' file, and shows the chosen pages in an embedded web browser. The load handler fixes the style
' defaults, calls PtBasisIni (ini file, then contents tree), restarts the executable if the theme
' helper reports that it wrote a manifest, and then applies the style. Menu items and toolbar
' buttons set Select_Language and HelpLanguageDir first and then call lgChange, which runs the
' same initialisation again. Page paths depend on HelpLanguageDir, the side-link names and the
' numbers kept in tree node tags, and pages that are not found fall back to FileError.
Option Explicit On 
Imports ptxp1102
Imports System.IO
Imports System.Text 
Imports System.Convert
Imports TD.SandBar

Public Class FrmMain

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

		'Add any initialization after the InitializeComponent() call

	End Sub

    ''' <summary>
    ''' The style defaults are set before PtBasisIni so that a "pro31" entry in the ini file can
    ''' override them. The style is applied only after the tree and captions are loaded.
    ''' </summary>
    Private Sub FrmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim objtheme As New XpStyles.Create()
        Aktuel_Style = style_2                      'style default

        vStyleColor = "LunaOlive"

        ' Initialisation happens before the manifest check below, so on a restart the work done
        ' here is lost and done again in the new process.
        PtBasisIni()
     

        Me.SuspendLayout()
		' When this call returns True, the same executable is started again and End stops this
		' process at once. The rest of the handler runs only in a process where the call returned
		' False.
		If (objtheme.WriteManifestIfMissing(System.Windows.Forms.Application.ExecutablePath)) Then
			System.Diagnostics.Process.Start(System.Windows.Forms.Application.ExecutablePath)
			End
		End If

		' Display the Starting Page.
		AxWebBrowser1.Navigate(StartDatei)
        ' The date is written once at load time. Only the clock panel StBarP2 is refreshed by the
        ' timer.
        StBarP3.Text = Anz_Date()

        ' Starts the clock timer that OnTimer uses to update the time panel.
        session_time(True)
        TrvInhalt.ExpandAll()
        objtheme.SetControlsToFlatStyle(New Control, Me, False)

        ' Aktuel_Style holds either the default set above or the value read from the "pro31" ini
        ' entry.
        FrmSetStyle(Aktuel_Style)

        TrvInhalt.Refresh()

        ' Processes pending window messages so the themed controls repaint before layout resumes.
        Application.DoEvents()

        Me.ResumeLayout()   ' Start Progammablauf
    End Sub

    Private Sub FrmMain_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        MySize()
    End Sub

    ''' <summary>
    ''' Sizes the preview box and left panel from the window state. Normal and Minimized use fixed
    ''' sizes. Maximized gives the box two thirds of any client height above 540.
    ''' </summary>
    Private Sub MySize()
        Dim sPrgStatus As String

        ' The switch compares the enum name as a string, so only the three FormWindowState names
        ' match. Any other text leaves the sizes unchanged.
        sPrgStatus = Me.WindowState.ToString
        Select Case sPrgStatus
            Case "Normal"
                XpBoxView.Height = 400
                XpTkPLeft.Width = 280
            Case "Maximized"
                Dim iWindowHight As Integer = Me.ClientSize.Height
                ' Only the client height above 540 counts as extra space. At 540 or less AddHight
                ' stays 0 and the box keeps its normal height of 400.
                Dim ResetHight As Integer = iWindowHight - 540
                Dim CurrentHight As Integer = 400
                Dim NewHight As Integer
                Dim AddHight As Integer

                ' Example: a client height of 840 gives ResetHight 300, NewHight 100 and AddHight
                ' 200, so the box is 600 high. A height of 841 gives 301/3 = 100.33, which CInt
                ' rounds to 100, so the result is the same.
                If ResetHight > 0 Then
                    NewHight = CInt(ResetHight / 3)
                    AddHight = NewHight * 2
                End If

                ' The growth is added to the normal height, so a repeated resize does not add it again.
                Dim MyHight As Integer = CurrentHight + AddHight
                XpBoxView.Height = MyHight
                XpTkPLeft.Width = 300
            Case "Minimized"
                XpBoxView.Height = 400
                XpTkPLeft.Width = 280
        End Select
    End Sub
    ''' <summary>
    ''' Applies a style in three steps: the theme on every IThemed control, the Office 2003 colour
    ''' scheme on the toolbar renderer, and then link and tree colours and tree icons.
    ''' </summary>
    Private Sub FrmSetStyle(ByVal setMyStyle)
        SetThemeMain(Me, CType(setMyStyle, ThemeStyle))

        Dim myOffice2003Scheme As TD.SandBar.Office2003Renderer.Office2003ColorScheme
        Dim objOffice2003Renderer As TD.SandBar.Office2003Renderer

        ' Enum.Parse throws if vStyleColor is not a member name of the colour scheme enum. The
        ' value comes only from the fixed names set in this form.
        myOffice2003Scheme = CType(System.Enum.Parse(GetType(TD.SandBar.Office2003Renderer.Office2003ColorScheme), vStyleColor), TD.SandBar.Office2003Renderer.Office2003ColorScheme)
        ' CType throws an InvalidCastException if the SandBar manager holds a renderer of any
        ' other type.
        objOffice2003Renderer = CType(SBManager.Renderer, TD.SandBar.Office2003Renderer)
        objOffice2003Renderer.ColorScheme = myOffice2003Scheme

        ' The branch is chosen by the shared Aktuel_Style, not by the setMyStyle parameter. Both
        ' callers pass Aktuel_Style. style_4 has no branch, so the link colours and tree images
        ' from any earlier style stay in place.
        Select Case Aktuel_Style
            Case style_1
                XpLinkedLabel_1.DisabledLinkColor = SystemColors.Highlight
                XpLinkedLabel_1.ForeColor = SystemColors.Highlight
                XpLinkedLabel_1.LinkColor = SystemColors.Highlight
                XpLinkedLabel_1.VisitedLinkColor = SystemColors.Highlight
                XpLinkedLabel_2.DisabledLinkColor = SystemColors.Highlight
                XpLinkedLabel_2.ForeColor = SystemColors.Highlight
                XpLinkedLabel_2.LinkColor = SystemColors.Highlight
                XpLinkedLabel_2.VisitedLinkColor = SystemColors.Highlight
                XpLinkedLabel_3.DisabledLinkColor = SystemColors.Highlight
                XpLinkedLabel_3.ForeColor = SystemColors.Highlight
                XpLinkedLabel_3.LinkColor = SystemColors.Highlight
                XpLinkedLabel_3.VisitedLinkColor = SystemColors.Highlight
                TrvInhalt.ForeColor = SystemColors.Highlight
                ' Each style uses its own pair of image-list indexes for normal and selected tree
                ' nodes: 8/9, 10/11 or 12/13.
                TrvInhalt.ImageIndex = 8
                TrvInhalt.SelectedImageIndex = 9
            Case style_2
                XpLinkedLabel_1.DisabledLinkColor = Color.DarkOliveGreen
                XpLinkedLabel_1.ForeColor = Color.DarkOliveGreen
                XpLinkedLabel_1.LinkColor = Color.DarkOliveGreen
                XpLinkedLabel_1.VisitedLinkColor = Color.DarkOliveGreen
                XpLinkedLabel_2.DisabledLinkColor = Color.DarkOliveGreen
                XpLinkedLabel_2.ForeColor = Color.DarkOliveGreen
                XpLinkedLabel_2.LinkColor = Color.DarkOliveGreen
                XpLinkedLabel_2.VisitedLinkColor = Color.DarkOliveGreen
                XpLinkedLabel_3.DisabledLinkColor = Color.DarkOliveGreen
                XpLinkedLabel_3.ForeColor = Color.DarkOliveGreen
                XpLinkedLabel_3.LinkColor = Color.DarkOliveGreen
                XpLinkedLabel_3.VisitedLinkColor = Color.DarkOliveGreen
                TrvInhalt.ForeColor = Color.OliveDrab
                TrvInhalt.ImageIndex = 10
                TrvInhalt.SelectedImageIndex = 11
            Case style_3
                XpLinkedLabel_1.DisabledLinkColor = Color.DimGray
                XpLinkedLabel_1.ForeColor = Color.DimGray
                XpLinkedLabel_1.LinkColor = Color.DimGray
                XpLinkedLabel_1.VisitedLinkColor = Color.DimGray
                XpLinkedLabel_2.DisabledLinkColor = Color.DimGray
                XpLinkedLabel_2.ForeColor = Color.DimGray
                XpLinkedLabel_2.LinkColor = Color.DimGray
                XpLinkedLabel_2.VisitedLinkColor = Color.DimGray
                XpLinkedLabel_3.DisabledLinkColor = Color.DimGray
                XpLinkedLabel_3.ForeColor = Color.DimGray
                XpLinkedLabel_3.LinkColor = Color.DimGray
                XpLinkedLabel_3.VisitedLinkColor = Color.DimGray
                TrvInhalt.ForeColor = Color.DimGray
                TrvInhalt.ImageIndex = 12
                TrvInhalt.SelectedImageIndex = 13

        End Select


    End Sub
    ''' <summary>
    ''' Walks the control tree depth-first and sets the theme on this control and on every
    ''' descendant that implements IThemed. Other controls are only searched for children.
    ''' </summary>
    Private Sub SetThemeMain(ByVal ctrl As Control, ByVal theme As ThemeStyle)
        If TypeOf ctrl Is IThemed Then CType(ctrl, IThemed).Theme = theme
        Dim child As Control
        For Each child In ctrl.Controls
            SetThemeMain(child, theme)
        Next
    End Sub
    ''' <summary>
    ''' Sets menu and tab captions from the resource strings for the given language. PtBasisIni
    ''' passes Select_Language, so both language sources agree here.
    ''' </summary>
    Private Sub mainSprache(ByVal sLanguage As String)
        Mnu_1.Text = ResString("100", Select_Language)
        Mnu_1_6.Text = ResString("106", Select_Language)

        Mnu_3.Text = ResString("300", sLanguage)
        Mnu_3_1.Text = ResString("301", sLanguage)
        Mnu_3_2.Text = ResString("302", sLanguage)
        Mnu_3_3.Text = ResString("303", sLanguage)
        Mnu_3_4.Text = ResString("304", sLanguage)


        Mnu_4.Text = ResString("400", sLanguage)
        Mnu_4_1.Text = ResString("401", sLanguage)
        Mnu_4_3.Text = ResString("403", sLanguage)

        MnuCon_5_1.Text = ResString("501", sLanguage)
        MnuCon_5_3.Text = ResString("503", sLanguage)
        MnuFavoritDel.Text = ResString("510", sLanguage)
        ' The favourites help item uses the same resource key "503" as MnuCon_5_3, so the two
        ' captions are always the same.
        MnuFavoritHilfe.Text = ResString("503", sLanguage)

        TbpInhalt.Text = ResString("801", sLanguage)    ' Text in TabControl Contents
    End Sub
    ' Anzeige von Uhrzeit und Datum ' ++++++++++++++
    Private Sub session_time(ByVal aaction As Boolean)
        ' Hook up the Elapsed event for the timer. 
        AddHandler aTimer.Elapsed, AddressOf OnTimer
        aTimer.Interval = 100
        ' The handler is added every time this method runs. It is called only once, from the load
        ' handler.
        aTimer.Enabled = aaction

    End Sub
    ''' <summary>
    ''' Timer tick handler. It records the time of the first tick in timestart once, while timestart
    ''' is blank, and puts the current time on the status bar each time.
    ''' </summary>
    Private Sub OnTimer(ByVal source As Object, ByVal e As System.Timers.ElapsedEventArgs)
        Dim myTime As String = TimeString
        If Len(Trim(timestart)) = 0 Then
            timestart = TimeString
        End If
        StBarP2.Text = (Trim(myTime))
    End Sub
    ' ************************************
    ' MENU-Activate Sub ******************
#Region "UsingMenu"

    ' Menu Beenden
    Private Sub Mnu_1_6_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Mnu_1_6.Activate
        Application.Exit()
    End Sub

    ' Sprache Deutsch
    Private Sub Mnu_3_1_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Mnu_3_1.Activate
        ' Each language item follows the same order: set the language code, then the help
        ' subfolder, and then call lgChange. The ini reading in lgChange builds StartDatei from
        ' HelpLanguageDir, so the folder must be set first.
        Select_Language = CDe
        HelpLanguageDir = HelpPath & "de\"
        lgChange()
    End Sub

    ' Sprache Englisch
    Private Sub Mnu_3_2_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Mnu_3_2.Activate
        Select_Language = CUs
        HelpLanguageDir = HelpPath & "en\"
        lgChange()
    End Sub

    ' Sprache Französich
    Private Sub Mnu_3_3_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Mnu_3_3.Activate
        Select_Language = CFr
        HelpLanguageDir = HelpPath & "fr\"
        lgChange()
    End Sub

    ' Sprache Spanisch
    Private Sub Mnu_3_4_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Mnu_3_4.Activate
        Select_Language = CEs
        HelpLanguageDir = HelpPath & "sp\"
        lgChange()
    End Sub

    ' Info - About
    Private Sub Mnu_4_3_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Mnu_4_3.Activate
        Dim infobox As New FrmAbout
        infobox.ShowDialog(Me)
    End Sub

#End Region

    ' ************************************
    ' TOOLBAR-Action Button **************
    Private Sub ToolBar_ButtonClick(ByVal sender As Object, ByVal e As TD.SandBar.ToolBarItemEventArgs) _
    Handles ToolBar.ButtonClick

        ' The toolbar dispatches on the Tag string of the clicked item. A tag that matches no case
        ' does nothing.
        Dim theClickedButton As ButtonItemBase = e.Item

        Select Case theClickedButton.Tag
            Case "Btn_About"
                Dim infobox As New FrmAbout
                infobox.ShowDialog(Me)
            Case "Btn_German"    ' Sprache Deutsch
                Select_Language = CDe
                HelpLanguageDir = HelpPath + "de\"
                lgChange()
            Case "Btn_Engl"      ' Sprache Englisch
                Select_Language = CUs
                HelpLanguageDir = HelpPath + "en\"
                lgChange()
            Case "Btn_France"    ' Sprache Französich
                Select_Language = CFr
                HelpLanguageDir = HelpPath + "fr\"
                lgChange()
            Case "Btn_Span"      ' Sprache Spanisch
                Select_Language = CEs
                HelpLanguageDir = HelpPath + "sp\"
                lgChange()
            ' The help button has no action. The Select ends without doing anything for it.
            Case "Btn_Help"          ' Help installation

            Case "Btn_Exit"      ' Verlassen des Programms
                Application.Exit()
        End Select


    End Sub

    ' *************************************************************************
    ' Seiten link 1 - "Urheberrecht"
    Private Sub XpLinkedLabel_1_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XpLinkedLabel_1.LinkClicked
        ' Each side link joins the current language folder with a page name read from the ini file
        ' ("pro18" to "pro20"). The header text changes only when the page exists. Otherwise the
        ' browser shows FileError and the header stays as it was.
        Dim myFile As String = HelpLanguageDir & cSideLink1

        If System.IO.File.Exists(myFile) Then
            select_HeadLine(Me.XpLinkedLabel_1.Text)
            AxWebBrowser1.Navigate(myFile)
        Else
            myFile = FileError
            AxWebBrowser1.Navigate(myFile)
        End If

    End Sub
    ' Seiten link 2 - "Lizenzvereinbarung"
    Private Sub XpLinkedLabel_2_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XpLinkedLabel_2.LinkClicked
        Dim myFile As String = HelpLanguageDir & cSideLink2

        If System.IO.File.Exists(myFile) Then
            select_HeadLine(Me.XpLinkedLabel_2.Text)
            AxWebBrowser1.Navigate(myFile)
        Else
            myFile = FileError
            AxWebBrowser1.Navigate(myFile)
        End If

    End Sub
    ' Seiten link 3 - "Kontakt"
    Private Sub XpLinkedLabel_3_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XpLinkedLabel_3.LinkClicked
        Dim myFile As String = HelpLanguageDir & cSideLink3
        If System.IO.File.Exists(myFile) Then
            select_HeadLine(Me.XpLinkedLabel_3.Text)
            AxWebBrowser1.Navigate(myFile)
        Else
            myFile = FileError
            AxWebBrowser1.Navigate(myFile)
        End If
    End Sub
    ' ************************
    ' Treeview Contents ******
    Private Sub TrvInhalt_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TrvInhalt.AfterSelect

        NoteInhalt_to_headline()

    End Sub
    ''' <summary>
    ''' Rebuilds the contents tree from a text file. With True, the file is chosen by language
    ''' (German, English, or English for any other language). With False, the German file is used.
    ''' Any error jumps to the handler, which closes the reader and leaves the tree as far as it was
    ''' built.
    ''' </summary>
    Private Sub LoadContentFromFile(ByVal lgeBookContents As Boolean)
        On Error GoTo errorhandler
        Dim myInformation As Integer
        Dim myStartpos As Integer
        Dim mybuffer As String
        Dim mynummer As String
        Dim myurl As String
        ' Separator between the number columns and the entry text on each contents line.
        Dim Contents_chr_149 As String = Chr(149)      ' Trennzeichen in txt file
        Dim Contents As String
        Dim Ptcontents As String
        If lgeBookContents Then
            Select Case Select_Language
                Case CDe
                    Contents = DeContents
                Case CUs
                    Contents = EnContents
                Case Else
                    Contents = EnContents                              ' default
            End Select
        Else
            Contents = DeContents
        End If
        ' Opening the file throws if it is missing. The error handler catches this, and the tree
        ' then stays empty because it has not yet been cleared.
        Dim myFilestream As New FileStream(Contents, FileMode.Open, FileAccess.Read)
        Dim myStreamReader As New StreamReader(myFilestream, Encoding.Default)

        Dim Mvar_1 As Integer = 0
        Dim Mvar_2 As Integer = 0
        Dim Mvar_3 As Integer = 0
        Dim Mstufen As Integer = 0
        Dim node_1 As Integer = 0
        Dim node_2 As Integer = 0
        Dim Key As String

        myStreamReader.BaseStream.Seek(0, SeekOrigin.Begin)

        With TrvInhalt
            ' Clearing here means that each reload, for example after a language change, replaces
            ' the old entries instead of adding to them.
            .Nodes.Clear()              ' clear old contents
            .Indent = 19
            ' Fixed layout: columns 1-2 hold the first-level number, columns 4-5 the second-level
            ' number, columns 7-9 the page number, and the text follows the separator. Example:
            ' "01 00 012" followed by the separator and "Intro" gives a top-level node "Intro"
            ' with Tag "12".
            Do While myStreamReader.Peek > -1
                Ptcontents = myStreamReader.ReadLine()
                ' Val reads leading digits and gives 0 for blanks or text. A first-level number of
                ' 0 therefore means the line is skipped.
                Mvar_1 = CInt(Val(Mid(Ptcontents, 1, 2)))
                Mvar_2 = CInt(Val(Mid(Ptcontents, 4, 2)))
                mynummer = Mid(Ptcontents, 7, 3)
                ' myurl is a String, so "012" becomes the number 12 and is stored as "12".
                ' NoteInhalt_to_headline later opens "12.html" in the language folder.
                myurl = CInt(Val(mynummer))
                ' Mstufen is set only when the line will be added. A non-zero second-level number
                ' makes the entry a child node.
                If Mvar_1 > 0 Then
                    Mstufen = 1     ' 1. Stufe im Baum
                    If Mvar_2 > 0 Then
                        Mstufen = 2     ' 2. Stufe im Baum
                    End If
                End If
                '*********************************************************************************
                Key = CStr(Mvar_1) + CStr(Mvar_2) + CStr(Mvar_3)
                myInformation = CInt(Key)

                ' With no separator, InStr returns 0, the start becomes 1, and the whole line
                ' becomes the node text. With a separator, the text runs from just after the first
                ' separator to the end of the line.
                myStartpos = InStr(Ptcontents, Contents_chr_149)
                myStartpos = myStartpos + 1
                myInformation = InStrRev(Ptcontents, Contents_chr_149)
                myInformation = myInformation - myStartpos
                mybuffer = Mid(Ptcontents, myStartpos)

                If Mvar_1 > 0 Then        ' Eintrag in Baum
                    Select Case Mstufen
                        Case 1
                            ' node_1 keeps the index of the most recent top-level node.
                            node_1 = .Nodes.Add(New TreeNode(mybuffer)) ' Übergabe für Treeview + für erste Stufe
                            .Nodes.Item(node_1).Tag = myurl
                        Case 2
                            ' A second-level line is attached under the last top-level node added,
                            ' whatever its own first-level number is. If no top-level node exists
                            ' yet, Item(0) throws and the error handler ends the load.
                            node_2 = .Nodes.Item(node_1).Nodes.Add(New TreeNode(mybuffer)) ' zweite Stufe
                            .Nodes.Item(node_1).Nodes.Item(node_2).Tag = myurl
                        Case Else

                    End Select

                End If
            Loop
        End With
        myStreamReader.Close()
        Exit Sub

errorhandler:
        ' The reader is closed on the error path as well, so the contents file is not left open
        ' after a bad line.
        If myStreamReader IsNot Nothing Then myStreamReader.Close()
    End Sub
    '*****************************************************************************
    ' Initialisieren der Applikation
    Private Sub PtBasisIni()

        ' Applikations Texte auf User Sprache setzen
        mainSprache(Select_Language)
        ' Parameter aus ini File in Programm laden
        If HelpeBookIni() = False Then
            ' Default Texte setzen. Wenn default Sprache = Englisch
            Me.Text = a1a()
            ' These defaults apply when there is no ini file, and also when reading it fails part
            ' way. In that case HelpeBookIni returns False and these values overwrite the entries
            ' already read.
            cPrgName = a1a()
            XpTskBox.HeaderText = a1a()
            XpLinkedLabel_1.Text = a1b()
            XpLinkedLabel_2.Text = a1c()
            XpLinkedLabel_3.Text = a1d()
            XpBoxView.HeaderText = a1e()
            XpSBarrier.HeaderText = a1a()
            ' With no ini file, every side link points to FileError.
            cSideLink1 = FileError          ' Wenn keine Seitenlinks vorhanden
            cSideLink2 = FileError
            cSideLink3 = FileError
            cCompName = a1k()
            ' The language menu is hidden only here. The "pro27" to "pro30" entries can show it
            ' again but never hide it.
            Mnu_3.Visible = False
            Aktuel_Style = style_2                      'style default
            vStyleColor = "LunaOlive"
        End If
        ' Load Contents.ini File and Show TreeView
        LoadContentFromFile(PtLgContents)
    End Sub
    ''' <summary>
    ''' Reruns the whole initialisation after a language change: captions, ini values, contents
    ''' tree, style and start page. Callers must set Select_Language and HelpLanguageDir first.
    ''' </summary>
    Private Sub lgChange()
        ' After any language switch, the contents file is chosen by language rather than fixed to
        ' German.
        PtLgContents = True
        PtBasisIni()
        Me.SuspendLayout()
        FrmSetStyle(Aktuel_Style)
        ' Display the Starting Page.
        AxWebBrowser1.Navigate(StartDatei)
        Me.ResumeLayout()   ' Start Progammablauf
    End Sub
    ''' <summary>
    ''' Reads the ini file for the current language, one "key value" line at a time, and applies
    ''' each known key to the form or to shared fields. It returns True only when the file exists
    ''' and is read to the end. A missing file or any error, including a non-numeric language flag,
    ''' returns False.
    ''' </summary>
    Private Function HelpeBookIni() As Boolean
        On Error GoTo errorhandler
        Dim MyFileIni As String = HelpPath & "ebook.ini"
        Dim myValue As String
        Dim myLength As Integer
        Dim myStartpos As Integer
        Dim myString As String
        Dim mywork As String
        Dim myFilter As String
        Dim myicon As System.Drawing.Icon
        Dim stylecolor As String
        Dim myStreamReader As StreamReader

        ' English uses "ebooken.ini". German and every other language use "ebook.ini".
        Select Case Select_Language
            Case CDe
                MyFileIni = HelpPath & "ebook.ini"
            Case CUs
                MyFileIni = HelpPath & "ebooken.ini"
            Case Else
                MyFileIni = HelpPath & "ebook.ini"
        End Select
        If System.IO.File.Exists(MyFileIni) Then
            Dim myFilestream As New FileStream(MyFileIni, FileMode.Open, FileAccess.Read)
            myStreamReader = New StreamReader(myFilestream, Encoding.Default)

            myStreamReader.BaseStream.Seek(0, SeekOrigin.Begin)

            Do While myStreamReader.Peek > -1
                ' Read Ini File from start.ini
                mywork = myStreamReader.ReadLine()
                ' erstes Zeichen ab Spalte 1 bis 5 lesen
                myFilter = Mid(mywork, 1, 5)
                ' The key is in columns 1-5 and the value starts at column 7, so column 6 is
                ' skipped. Example: "pro03 My Help" has length 13, giving 13 - 7 + 1 = 7
                ' characters, "My Help". A line shorter than 7 gives an empty value.
                myStartpos = 7                  ' Startposition ab 7
                myLength = Len(mywork) - myStartpos
                myLength = myLength + 1         ' Länge des Strings  
                myValue = Mid(mywork, myStartpos, myLength)
                ' Unknown keys, and keys such as "pro17" or "pro22" that have no case, are
                ' ignored. Later lines with the same key overwrite earlier ones.
                Select Case myFilter
                    Case "pro03"                ' Programmname lesen
                        If Trim(myValue) <> "" Then
                            Me.Text = myValue
                            cPrgName = myValue               'für spätere Nutzung
                            XpBoxShow.HeaderText = myValue
                        Else
                            Me.Text = a1a()                     'Default-Name
                            cPrgName = a1a()                    'für spätere Nutzung
                            XpBoxShow.HeaderText = cPrgName
                        End If
                    ' Icon entries ignore "0" and empty values, and also a file name that does not
                    ' exist under HelpIconPfad. The control then keeps its current icon.
                    Case "pro04"       ' assembly.ico Form-Icon
                        If myValue <> "0" Then
                            If myValue <> "" Then
                                myString = HelpIconPfad & myValue
                                If System.IO.File.Exists(myString) Then
                                    myicon = New Icon(myString)
                                    Me.Icon = myicon
                                End If
                            End If
                        End If
                    Case "pro05"                ' XpTaskBox Message
                        If Trim(myValue) <> "" Then
                            XpTskBox.HeaderText = myValue
                        Else
                            XpTskBox.HeaderText = a1a()
                        End If
                    Case "pro06"       ' first-steps.ico datenzeile
                        If myValue <> "0" Then
                            If myValue <> "" Then
                                myString = HelpIconPfad & myValue
                                If System.IO.File.Exists(myString) Then
                                    myicon = New Icon(myString)
                                    XpTskBox.Icon = myicon
                                End If
                            End If
                        End If
                    Case "pro07"                ' XPLinkedLabel_1
                        If myValue <> "" Then
                            XpLinkedLabel_1.Text = myValue
                        Else
                            XpLinkedLabel_1.Text = a1b()    'Default
                        End If
                    Case "pro08"               ' Pfad-Datei Icon Label-1.ico
                        If myValue <> "0" Then
                            If myValue <> "" Then
                                myString = HelpIconPfad & myValue
                                If System.IO.File.Exists(myString) Then
                                    myicon = New Icon(myString)
                                    XpLinkedLabel_1.Icon = myicon
                                End If
                            End If
                        End If
                    Case "pro09"                ' XPLinkedLabel_2
                        If myValue <> "" Then
                            XpLinkedLabel_2.Text = myValue
                        Else
                            XpLinkedLabel_2.Text = a1c()    'Default
                        End If
                    Case "pro10"               ' Pfad-Datei Icon Label-2.ico
                        If myValue <> "0" Then
                            If myValue <> "" Then
                                myString = HelpIconPfad & myValue
                                If System.IO.File.Exists(myString) Then
                                    myicon = New Icon(myString)
                                    XpLinkedLabel_2.Icon = myicon
                                End If
                            End If
                        End If
                    Case "pro11"                ' XPLinkedLabel_3
                        If myValue <> "" Then
                            XpLinkedLabel_3.Text = myValue
                        Else
                            XpLinkedLabel_3.Text = a1d()    'Default
                        End If
                    Case "pro12"               ' Pfad-Datei Icon Label-3.ico
                        If myValue <> "0" Then
                            If myValue <> "" Then
                                myString = HelpIconPfad & myValue
                                If System.IO.File.Exists(myString) Then
                                    myicon = New Icon(myString)
                                    XpLinkedLabel_3.Icon = myicon
                                End If
                            End If
                        End If
                    Case "pro13"                ' Headles - des TaskFenster
                        If myValue <> "" Then
                            XpBoxView.HeaderText = myValue
                        Else
                            XpBoxView.HeaderText = a1e()    'Default
                        End If
                    Case "pro14"               ' dataset.ico BoxView Icon
                        If myValue <> "0" Then
                            If myValue <> "" Then
                                myString = HelpIconPfad & myValue
                                If System.IO.File.Exists(myString) Then
                                    myicon = New Icon(myString)
                                    XpBoxView.Icon = myicon
                                End If
                            End If
                        End If
                    Case "pro15"                ' Headline - Hilfeseite
                        If myValue <> "" Then
                            XpSBarrier.HeaderText = myValue
                        Else
                            XpSBarrier.HeaderText = a1a()   'Default
                        End If
                    Case "pro16"               ' language.ico BoxView Icon
                        If myValue <> "0" Then
                            If myValue <> "" Then
                                myString = HelpIconPfad & myValue
                                If System.IO.File.Exists(myString) Then
                                    myicon = New Icon(myString)
                                    XpSBarrier.Icon = myicon
                                End If
                            End If
                        End If
                    ' StartDatei is built with the HelpLanguageDir in effect when the ini file is
                    ' read. This is why the language handlers change the folder before calling
                    ' lgChange.
                    Case "pro18"                ' Dateiname der Start-Seitenlink 1
                        If myValue <> "" Then
                            cSideLink1 = Trim(myValue)
                            StartDatei = HelpLanguageDir & cSideLink1
                        Else
                            StartDatei = FileError  'Kein Start-Dateiname, aktuelle Verzeichnis
                        End If
                    Case "pro19"                ' Dateiname der Seitenlink 2
                        If myValue <> "" Then
                            cSideLink2 = Trim(myValue)
                        Else
                            cSideLink2 = FileError
                        End If
                    Case "pro20"                ' Dateiname der Seitenlink 3
                        If myValue <> "" Then
                            cSideLink3 = Trim(myValue)
                        Else
                            cSideLink3 = FileError
                        End If
                    Case "pro21"                 ' Firmname in StatusBar
                        If myValue <> "" Then
                            cCompName = myValue
                        Else
                            cCompName = a1k()                'Default-Compname
                        End If
                    ' The company state, phone and e-mail entries change their fields only when a
                    ' value is given. Otherwise the earlier value stays.
                    Case "pro23"                ' in Statuszeile State
                        If myValue <> "" Then
                            cCompState = myValue
                        End If
                    Case "pro25"                ' Firmen Telefon
                        If myValue <> "" Then
                            cCompPhone = myValue
                        End If
                    Case "pro26"                ' Firmen eMail
                        If myValue <> "" Then
                            cCompeMail = myValue
                        End If
                    ' A value of 1 shows the language button and menu item and sets the flag to
                    ' "1". Any other number hides them and sets "2". Text that CDbl cannot convert
                    ' raises an error, which ends the ini read through the error handler.
                    Case "pro27"                     ' Sprache German & Menu View+

                        If myValue <> "" Then
                            If CDbl(Trim(myValue)) = 1 Then
                                Mnu_3.Visible = True
                                Btn_German.Visible = True
                                Mnu_3_1.Visible = True
                                cGerman = "1"
                            Else
                                Btn_German.Visible = False
                                Mnu_3_1.Visible = False
                                cGerman = "2"
                            End If
                        End If

                    Case "pro28"                     ' Sprache Englisch & Menu View+

                        If myValue <> "" Then
                            If CDbl(Trim(myValue)) = 1 Then
                                Mnu_3.Visible = True
                                Btn_Engl.Visible = True
                                Mnu_3_2.Visible = True
                                cEngl = "1"
                            Else
                                Btn_Engl.Visible = False
                                Mnu_3_2.Visible = False
                                cEngl = "2"
                            End If
                        End If

                    Case "pro29"                     ' Sprache Spain & Menu View+

                        If myValue <> "" Then
                            If CDbl(Trim(myValue)) = 1 Then
                                Mnu_3.Visible = True
                                Btn_Span.Visible = True
                                Mnu_3_4.Visible = True
                                cSpan = "1"
                            Else
                                Btn_Span.Visible = False
                                Mnu_3_4.Visible = False
                                cSpan = "2"
                            End If
                        End If

                    Case "pro30"                     ' Sprache Franch & Menu View+

                        If myValue <> "" Then
                            If CDbl(Trim(myValue)) = 1 Then
                                Mnu_3.Visible = True
                                Btn_France.Visible = True
                                Mnu_3_3.Visible = True
                                cFrance = "1"
                            Else
                                Btn_France.Visible = False
                                Mnu_3_3.Visible = False
                                cFrance = "2"
                            End If
                        End If

                    ' Maps the style name to a theme and a colour-scheme name. Unknown or empty
                    ' values fall back to olive.
                    Case "pro31"                 ' Farbschema (Style)
                        If myValue <> "" Then
                            stylecolor = Trim(myValue)
                            Select Case stylecolor
                                Case "Style Blue"
                                    Aktuel_Style = style_1                      'style default Blue
                                    vStyleColor = "LunaBlue"
                                Case "Style Olive"
                                    Aktuel_Style = style_2                      'style default Olive
                                    vStyleColor = "LunaOlive"
                                Case "Style Silver"
                                    Aktuel_Style = style_3                      'style default Silver
                                    vStyleColor = "LunaSilver"
                                Case "Style Normal"
                                    ' "Standard" is passed to Enum.Parse in FrmSetStyle, and
                                    ' style_4 has no colour branch there.
                                    Aktuel_Style = style_4                      'style default Standard
                                    vStyleColor = "Standard"
                                Case Else
                                    Aktuel_Style = style_2                      'style default
                                    vStyleColor = "LunaOlive"
                            End Select
                        Else
                            Aktuel_Style = style_2                      'style default
                            vStyleColor = "LunaOlive"
                        End If

                End Select

            Loop
            myStreamReader.Close()
            ' Reached only after every line has been read without error.
            HelpeBookIni = True
        Else
            HelpeBookIni = False
        End If
        Exit Function
errorhandler:
        ' The function value was never set on this path, so it returns False and PtBasisIni
        ' applies its defaults.
        If myStreamReader IsNot Nothing Then myStreamReader.Close()
        Exit Function
    End Function
    ' ********************************
    ' Parameter Headline ändern
    Private Sub select_HeadLine(ByVal sHeadString As String)
        XpBoxShow.HeaderText = sHeadString
    End Sub
    ''' <summary>
    ''' Opens the page for the selected tree node. The node's Tag holds the page number, and the
    ''' file name is that number plus ".html" in the language folder. Nodes with Tag 0 change
    ''' nothing. No selection, an empty Tag or any other error leads to the handler, which simply
    ''' exits.
    ''' </summary>
    Private Sub NoteInhalt_to_headline()
        On Error GoTo errorhandler

        Dim SelectSave As TreeNode = TrvInhalt.SelectedNode
        Dim sHeadString As String = SelectSave.Text

        Dim sHtmBuffer As String = CStr(SelectSave.Tag)

        ' CInt of an empty or non-numeric Tag throws, which sends control to the handler without
        ' navigating.
        If CInt(sHtmBuffer) > 0 Then

            ' Example: Tag "12" with HelpLanguageDir ending in "en\" gives "...en\12.html".
            Dim FullNamePath As String = HelpLanguageDir + Trim(sHtmBuffer) & ".html"
            If System.IO.File.Exists(FullNamePath) Then
                select_HeadLine(sHeadString)
                AxWebBrowser1.Navigate(FullNamePath)
            Else
                ' For a missing page the header is left unchanged and the browser shows FileError
                ' instead.
                FullNamePath = FileError
                AxWebBrowser1.Navigate(FullNamePath)
            End If
        End If

' The normal path also falls through to this label, so it is the single exit point for both
' outcomes.
errorhandler:
        Exit Sub
    End Sub
End Class
