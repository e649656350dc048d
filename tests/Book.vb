Imports System.Globalization
Imports System.Reflection
Imports System.Threading
Imports helpebook.start
Imports helpebook.functionen

''' <summary>
''' A help folder that a test writes for itself, and FrmMain opened on it with the steps of
''' start.main: timer, paths, language, then the form.
''' </summary>
Public Class Book
    Implements IDisposable

    Public ReadOnly Root As String = Path.Combine(Path.GetTempPath(), "helpebook-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly Home As String = CurDir()
    Public Form As FrmMain

    Public Sub New()
        Write("help\ebook.ini", Ini("Buch", "Eins", "Zwei", "Drei", "s1.html"))
        Write("help\ebooken.ini", Ini("Book", "One", "Two", "Three", "s1.html"))
        Write("help\decontents.dat", Lines("01 00 000", "Kapitel", "01 01 001", "Seite eins", "01 02 009", "Fehlt", "02 00 002", "Seite zwei"))
        Write("help\encontents.dat", Lines("01 00 000", "Chapter", "01 01 001", "Page one", "01 02 009", "Missing", "02 00 002", "Page two"))
        Write("help\error.html", "error")
        For Each lang As String In {"de", "en"}
            For Each page As String In {"s1", "s2", "s3", "1", "2"}
                Write("help\" & lang & "\" & page & ".html", lang & " " & page)
            Next
        Next
    End Sub

    Public Shared Function Ini(ByVal title As String, ByVal link1 As String, ByVal link2 As String, ByVal link3 As String,
                               ByVal start As String, ParamArray more As String()) As String
        Return String.Join(vbCrLf, New String() {"pro03=" & title, "pro04=0", "pro05=Box " & title, "pro07=" & link1,
            "pro09=" & link2, "pro11=" & link3, "pro13=View " & title, "pro15=Show " & title, "pro18=" & start,
            "pro19=s2.html", "pro20=s3.html", "pro21=Firm", "pro27=1", "pro28=1"}.Concat(more)) & vbCrLf
    End Function

    ''' <summary>Contents lines from pairs of "LL MM PPP" and text, joined by the bullet.</summary>
    Public Shared Function Lines(ParamArray pairs As String()) As String
        Dim text As String = ""
        For i As Integer = 0 To pairs.Length - 1 Step 2
            text &= pairs(i) & Chr(149) & pairs(i + 1) & vbCrLf
        Next
        Return text
    End Function

    Public Sub Write(ByVal name As String, ByVal text As String)
        Dim file As String = Path.Combine(Root, name.Replace("\", "/"))
        Directory.CreateDirectory(Path.GetDirectoryName(file))
        IO.File.WriteAllText(file, text)
    End Sub

    Public Function Open() As FrmMain
        ChDir(Root)
        Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
        ' The first start of all writes the manifest and starts the program anew; here it is there.
        Call New XpStyles.Create().WriteManifestIfMissing(Application.ExecutablePath)
        aTimer = New System.Timers.Timer()
        _vari_ini()
        Language_Ini()
        Form = New FrmMain
        ' The tree images 0 to 13 that FrmSetStyle chooses; the project ships no art for them.
        For i As Integer = 0 To 13
            Form.ImageList1.Images.Add(New Bitmap(16, 16))
        Next
        Form.Show()
        Application.DoEvents()
        Return Form
    End Function

    Public Function Menu(ByVal bar As Integer, ByVal item As Integer) As ToolStripItem
        Return CType(Form.MnuBar.Items(bar), ToolStripMenuItem).DropDownItems(item)
    End Function

    Public Sub ClickLink(ByVal label As LinkLabel)
        GetType(LinkLabel).GetMethod("OnLinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance) _
            .Invoke(label, {New LinkLabelLinkClickedEventArgs(label.Links(0))})
    End Sub

    ''' <summary>The page that the page box shows, with the folder and the form's backslashes cut off.</summary>
    Public Function Page() As String
        Return Form.AxWebBrowser1.LocationURL.Substring(Root.Length).Replace("\", "/")
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        aTimer.Dispose()
        If Form IsNot Nothing Then Form.Dispose()
        Application.DoEvents()
        ChDir(Home)
        Directory.Delete(Root, True)
    End Sub
End Class
