Imports helpebook.start
Imports helpebook.functionen
Imports ptxp1102

''' <summary>One test a job, through FrmMain as the program opens it.</summary>
Public Class JobTests

    ''' <summary>
    ''' Book.Open sets the en-US culture, so the English ini is read: pro03 gives the title and the
    ''' show box header, pro05, pro13 and pro15 the three other headers, and pro07, pro09 and pro11
    ''' the link texts, each checked against the value Book wrote for it.
    ''' </summary>
    <Fact>
    Public Sub StartShowsIniTreeAndStartPage()
        Using b As New Book
            Dim f = b.Open()
            Assert.Equal("Book", f.Text)
            Assert.Equal("Book", f.XpBoxShow.HeaderText)
            Assert.Equal({"One", "Two", "Three"}, {f.XpLinkedLabel_1.Text, f.XpLinkedLabel_2.Text, f.XpLinkedLabel_3.Text})
            Assert.Equal({"Box Book", "View Book", "Show Book"}, {f.XpTskBox.HeaderText, f.XpBoxView.HeaderText, f.XpSBarrier.HeaderText})
            ' The first load always takes the German contents.
            Assert.Equal({"Kapitel", "Seite zwei"}, f.TrvInhalt.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
            ' The heading "Kapitel" (page 000) holds the two 01 lines as children and is open
            ' after loading; its second child names page 009, which Book never writes.
            Assert.True(f.TrvInhalt.Nodes(0).IsExpanded)
            ' Page() cuts Root off the browser address and turns backslashes into slashes, so this
            ' is pro18's s1.html under the English folder while the tree stays German.
            Assert.Equal("/help/en/s1.html", b.Page())
            Assert.Equal("en s1", f.AxWebBrowser1.Text)
            Assert.Equal(Today.ToLongDateString, f.StBarP3.Text)
            Assert.Equal("&File", f.Mnu_1.Text)
        End Using
    End Sub

    ''' <summary>
    ''' Setting SelectedNode raises the tree's selection event without a click. Entry "01 01 001"
    ''' opens 1.html, so the page number is read as an integer and loses its leading zeros. The
    ''' header takes the node text, which is German here.
    ''' </summary>
    <Fact>
    Public Sub TreeEntryOpensItsPage()
        Using b As New Book
            Dim f = b.Open()
            Dim chapter = f.TrvInhalt.Nodes(0)
            f.TrvInhalt.SelectedNode = chapter.Nodes(0)
            Assert.Equal("/help/en/1.html", b.Page())
            Assert.Equal("Seite eins", f.XpBoxShow.HeaderText)
            ' A heading has page 0 and opens nothing.
            f.TrvInhalt.SelectedNode = chapter
            Assert.Equal("/help/en/1.html", b.Page())
            ' A missing page shows the error page and keeps the headline.
            f.TrvInhalt.SelectedNode = chapter.Nodes(1)
            ' Entry 01 02 009 points at 9.html, which does not exist, so help/error.html from the
            ' folder shared by both languages is shown.
            Assert.Equal("/help/error.html", b.Page())
            Assert.Equal("Seite eins", f.XpBoxShow.HeaderText)
        End Using
    End Sub

    ''' <summary>
    ''' ClickLink calls LinkLabel's protected OnLinkClicked by reflection, which raises LinkClicked
    ''' as a mouse click would. Links 2 and 3 open pro19's s2.html and pro20's s3.html, and link 1
    ''' opens s1.html, the page Book also writes as pro18.
    ''' </summary>
    <Fact>
    Public Sub SideLinksOpenTheirPages()
        Using b As New Book
            Dim f = b.Open()
            b.ClickLink(f.XpLinkedLabel_2)
            Assert.Equal("/help/en/s2.html", b.Page())
            Assert.Equal("Two", f.XpBoxShow.HeaderText)
            b.ClickLink(f.XpLinkedLabel_3)
            Assert.Equal("/help/en/s3.html", b.Page())
            b.ClickLink(f.XpLinkedLabel_1)
            Assert.Equal("/help/en/s1.html", b.Page())
            Assert.Equal("One", f.XpBoxShow.HeaderText)
            ' Deleting s3.html after start shows that the target is checked at click time; the
            ' missing file gives error.html and the header keeps "One" from the last page that
            ' opened.
            IO.File.Delete(Path.Combine(b.Root, "help/en/s3.html"))
            b.ClickLink(f.XpLinkedLabel_3)
            Assert.Equal("/help/error.html", b.Page())
            Assert.Equal("One", f.XpBoxShow.HeaderText)
        End Using
    End Sub

    ''' <summary>
    ''' A menu caption, the tab, the title, the first tree node and the current page must all switch
    ''' together; "Kapitel" or "Chapter" shows that the contents file of that language was loaded
    ''' again, and the page comes from that language's folder.
    ''' </summary>
    Private Shared Sub AssertLanguage(ByVal b As Book, ByVal german As Boolean)
        Dim f = b.Form
        Assert.Equal(If(german, "&Ansicht", "&View"), f.Mnu_3.Text)
        Assert.Equal(If(german, "Inhalt", "Contents"), f.TbpInhalt.Text)
        Assert.Equal(If(german, "Buch", "Book"), f.Text)
        Assert.Equal(If(german, "Kapitel", "Chapter"), f.TrvInhalt.Nodes(0).Text)
        Assert.Equal(If(german, "/help/de/s1.html", "/help/en/s1.html"), b.Page())
    End Sub

    ''' <summary>
    ''' Menu(1, n) is item n of the second menu bar entry: item 0 switches to German and item 1 back
    ''' to English.
    ''' </summary>
    <Fact>
    Public Sub ViewMenuChangesLanguage()
        Using b As New Book
            b.Open()
            b.Menu(1, 0).PerformClick()
            AssertLanguage(b, True)
            b.Menu(1, 1).PerformClick()
            AssertLanguage(b, False)
        End Using
    End Sub

    ''' <summary>
    ''' Toolbar items 1 and 2 are the language buttons; in the TD.SandBar classes shown, a button's
    ''' click raises the bar's ButtonClick with the ButtonItem that wraps it.
    ''' </summary>
    <Fact>
    Public Sub ToolbarChangesLanguage()
        Using b As New Book
            Dim f = b.Open()
            f.ToolBar.Items(1).PerformClick()
            AssertLanguage(b, True)
            f.ToolBar.Items(2).PerformClick()
            AssertLanguage(b, False)
        End Using
    End Sub

    ''' <summary>Clicks item and reads the About box that it opens, then closes it.</summary>
    Private Shared Function About(ByVal item As ToolStripItem) As String()
        Dim texts As String() = Nothing
        ' The texts can only be read while a FrmAbout is open when Application.Idle fires before
        ' PerformClick returns, so this relies on the click keeping the box in a message loop of
        ' its own until Close lets PerformClick return; otherwise texts stays Nothing.
        Dim close As EventHandler =
            Sub(s, e)
                Dim box = Application.OpenForms.OfType(Of FrmAbout).FirstOrDefault()
                ' Idle may fire before the box is shown; the handler then waits for the next Idle.
                If box Is Nothing Then Return
                texts = {box.Lbl_1.Text, box.Lbl_2.Text, box.Lbl_3.Text, box.Lbl_5.Text}
                box.Close()
            End Sub
        AddHandler Application.Idle, close
        item.PerformClick()
        ' Removed so that later Idle events in the same test process stop searching for an About
        ' box.
        RemoveHandler Application.Idle, close
        Return texts
    End Function

    ''' <summary>
    ''' Lbl_1 holds a1g and a1h joined by a space, Lbl_2 holds a1k, Lbl_3 holds a1i, and Lbl_5 the
    ''' version of the assembly that holds FrmMain; Menu(2, 1) and toolbar item 0 must open the same
    ''' box.
    ''' </summary>
    <Fact>
    Public Sub AboutShowsCaptionsAndVersion()
        Using b As New Book
            Dim f = b.Open()
            Dim expected = {a1g() & " " & a1h(), a1k(), a1i(), GetType(FrmMain).Assembly.GetName().Version.ToString()}
            Assert.Equal(expected, About(b.Menu(2, 1)))
            Assert.Equal(expected, About(f.ToolBar.Items(0)))
        End Using
    End Sub

    ''' <summary>
    ''' Menu(0, 0) and toolbar item 6 both close the window, each in its own Book because the first
    ''' one disposes the form; DoEvents lets the close finish, and a form shown with Show is
    ''' disposed when it closes.
    ''' </summary>
    <Fact>
    Public Sub ExitClosesTheWindow()
        Using b As New Book
            b.Open()
            b.Menu(0, 0).PerformClick()
            Application.DoEvents()
            Assert.True(b.Form.IsDisposed)
        End Using
        Using b As New Book
            b.Open().ToolBar.Items(6).PerformClick()
            Application.DoEvents()
            Assert.True(b.Form.IsDisposed)
        End Using
    End Sub

    <Fact>
    Public Sub ResizeSetsBoxHeightAndPanelWidth()
        ' Mono reads a window's state back from the X window manager, which does not report
        ' maximized; a form whose window is not made yet keeps the state that it is given.
        Using f As New FrmMain
            f.WindowState = FormWindowState.Maximized
            f.ClientSize = New Size(1000, 900)
            ' Maximized at 1000 by 900, the view box grows to 640 and the left panel is 300 wide.
            Assert.Equal(640, f.XpBoxView.Height)
            Assert.Equal(300, f.XpTkPLeft.Width)
            ' At 540 or less the box takes its normal height, not the one that it grew to.
            f.ClientSize = New Size(1000, 500)
            Assert.Equal(400, f.XpBoxView.Height)
            ' Minimized serves as a state that is not maximized, since this form is never shown.
            f.WindowState = FormWindowState.Minimized
            f.ClientSize = New Size(900, 600)
            Assert.Equal(400, f.XpBoxView.Height)
            ' At width 900 and not maximized, the box keeps 400 and the panel is 280 wide.
            Assert.Equal(280, f.XpTkPLeft.Width)
        End Using
    End Sub

    ''' <summary>
    ''' Each row writes pro31 into the English ini and checks the panel theme, the toolbar colour
    ''' scheme, the third link's colour and the tree's image index; the unknown "Style Pink" gets
    ''' exactly the olive values, not the ones of "Style Normal".
    ''' </summary>
    <Theory>
    <InlineData("Style Blue", ThemeStyle.NormalColor, "LunaBlue", "Highlight", 8)>
    <InlineData("Style Olive", ThemeStyle.HomeStead, "LunaOlive", "DarkOliveGreen", 10)>
    <InlineData("Style Silver", ThemeStyle.Metallic, "LunaSilver", "DimGray", 12)>
    <InlineData("Style Normal", ThemeStyle.Unthemed, "Standard", "Highlight", 3)>
    <InlineData("Style Pink", ThemeStyle.HomeStead, "LunaOlive", "DarkOliveGreen", 10)>
    Public Sub StyleSetsColoursImagesAndScheme(ByVal style As String, ByVal theme As ThemeStyle, ByVal scheme As String,
                                               ByVal linkColour As String, ByVal image As Integer)
        Using b As New Book
            b.Write("help\ebooken.ini", Book.Ini("Book", "One", "Two", "Three", "s1.html", "pro31=" & style))
            Dim f = b.Open()
            Assert.Equal(theme, f.XpTskBox.Theme)
            ' The Renderer property is typed Object, hence the cast, and the scheme is compared by
            ' its enum name.
            Assert.Equal(scheme, CType(f.SBManager.Renderer, TD.SandBar.Office2003Renderer).ColorScheme.ToString())
            Assert.Equal(linkColour, f.XpLinkedLabel_3.LinkColor.Name)
            Assert.Equal(image, f.TrvInhalt.ImageIndex)
        End Using
    End Sub

    ''' <summary>The processes that run the given program, read from /proc.</summary>
    Private Shared Function Running(ByVal exe As String) As Integer()
        ' This works only where /proc exists. It keeps numeric entries whose cmdline contains exe,
        ' and since mono starts the program, the path is matched anywhere within mono's arguments.
        Return Directory.GetDirectories("/proc").Select(Function(d) Path.GetFileName(d)).Where(
            Function(id) IsNumeric(id) AndAlso IO.File.Exists("/proc/" & id & "/cmdline") AndAlso
                         ReadCmdline(id).Contains(exe)).Select(Function(id) CInt(id)).ToArray()
    End Function

    Private Shared Function ReadCmdline(ByVal id As String) As String
        Try
            Return IO.File.ReadAllText("/proc/" & id & "/cmdline")
        Catch ex As IOException
            ' A process can end between the Exists check and the read; its entry then reads as
            ' empty and does not match.
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' The built exe and the three libraries are copied into an empty bin, so no manifest lies
    ''' beside the exe. The first mono start must end within 60 s after writing
    ''' helpebook.exe.manifest, leaving exactly one process of that exe running, the one it started
    ''' anew. That one is killed, and a second start with the manifest present must still run after
    ''' 8 s.
    ''' </summary>
    <Fact>
    Public Sub FirstStartWritesManifestAndStartsAgain()
        Using b As New Book
            Dim bin As String = Path.Combine(b.Root, "bin")
            Directory.CreateDirectory(bin)
            Dim built As String = Path.GetDirectoryName(GetType(FrmMain).Assembly.Location)
            For Each name As String In {"helpebook.exe", "TD.SandBar.dll", "ptxp1102.dll", "AxSHDocVw.dll"}
                IO.File.Copy(Path.Combine(built, name), Path.Combine(bin, name))
            Next
            Dim exe As String = Path.Combine(bin, "helpebook.exe")
            Dim info As New ProcessStartInfo("mono", exe) With {.WorkingDirectory = b.Root, .UseShellExecute = False}
            Try
                Using first = Process.Start(info)
                    Assert.True(first.WaitForExit(60000))
                End Using
                Assert.True(IO.File.Exists(exe & ".manifest"))
                Process.GetProcessById(Assert.Single(Running(exe))).Kill()
                Using again = Process.Start(info)
                    Assert.False(again.WaitForExit(8000))
                End Using
            Finally
                ' Runs even when an assert fails, so no process of the copied exe outlives the
                ' test.
                For Each id As Integer In Running(exe)
                    Process.GetProcessById(id).Kill()
                Next
            End Try
        End Using
    End Sub

End Class
