' The start and each menu item of frm_Feedback, driven as a user would, with Mono's dialogs answered.
Public Class MainWindowTests

    ' The main window as the program's own My.Forms holds it; frm_Options writes to this one too.
    Private Shared Function Main() As HEX_EDITOR.frm_Feedback
        ' Repeated calls return the same default instance, which My.Forms recreates once disposed,
        ' as after ExitClosesMainWindow; Show must come before menu clicks act on it.
        Dim f = HEX_EDITOR.My.MyProject.Forms.frm_Feedback
        f.Show()
        Return f
    End Function

    Private Shared Function AllControls(ByVal c As Control) As IEnumerable(Of Control)
        ' Flattens the control tree depth-first, each control followed by its descendants, so
        ' buttons nested in a dialog's panels are found too.
        Return c.Controls.Cast(Of Control).SelectMany(Function(x) {x}.Concat(AllControls(x)))
    End Function

    ' Runs click; when the dialog it opens is up, types path into its file name box and presses buttonText.
    Private Shared Sub Answer(ByVal click As Action, ByVal buttonText As String, Optional ByVal path As String = Nothing)
        ' A WinForms timer ticks from the message loop, which the modal dialog opened by click
        ' keeps pumping, so Tick can find and answer that dialog.
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               ' The list is a copy because pressing a button closes a form and
                               ' changes OpenForms mid-loop.
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                   Dim all = AllControls(f).ToList()
                                   Dim b = all.OfType(Of Button).FirstOrDefault(Function(x) x.Text = buttonText)
                                   If b Is Nothing Then Continue For
                                   ' Stopping first keeps later ticks from answering again while
                                   ' the dialog closes.
                                   t.Stop()
                                   ' The file dialog's name box is taken as the first
                                   ' DropDown-style ComboBox; First throws if there is none.
                                   If path IsNot Nothing Then all.OfType(Of ComboBox).First(Function(x) x.DropDownStyle = ComboBoxStyle.DropDown).Text = path
                                   b.PerformClick()
                                   Return
                               Next
                           End Sub
        t.Start()
        ' click blocks until the dialog is answered and closed, so Dispose runs only afterwards.
        click()
        t.Dispose()
    End Sub

    Private Shared Function TempFile(ByVal bytes As Byte()) As String
        ' GetTempFileName creates an empty file, which WriteAllBytes then overwrites.
        Dim p = Path.GetTempFileName()
        File.WriteAllBytes(p, bytes)
        Return p
    End Function

    Private Shared Sub Open(ByVal m As HEX_EDITOR.frm_Feedback, ByVal p As String)
        Answer(AddressOf m.OpenToolStripMenuItem.PerformClick, "Open", p)
    End Sub

    <Fact>
    Public Sub StartRunsFeedbackAsMainWindow()
        Dim app = HEX_EDITOR.My.MyProject.Application
        Dim isDefaultInstance As Boolean
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               t.Stop()
                               Dim shown = app.ApplicationContext.MainForm
                               ' Checks that the main form is the very default instance from
                               ' My.Forms, not a second copy.
                               isDefaultInstance = shown Is HEX_EDITOR.My.MyProject.Forms.frm_Feedback
                               shown.Close()
                           End Sub
        t.Start()
        ' Run blocks in the message loop until the main form closes, which the timer does 100 ms
        ' in.
        app.Run(New String() {})
        Assert.True(isDefaultInstance)
        Assert.True(app.SaveMySettingsOnExit)
    End Sub

    <Fact>
    Public Sub OpenShowsHexDumpAndTitle()
        Dim m = Main()
        ' 19 bytes give one full 16-byte line and a 3-byte tail; 0, 9, 10 and 13 show as dots.
        Dim p = TempFile(New Byte() {65, 66, 67, 68, 69, 70, 71, 72, 0, 9, 10, 13, 73, 74, 75, 76, 120, 121, 122})
        Open(m, p)
        ' Hex pairs have an extra space after the eighth, and the short last line is padded to 48
        ' columns so its text lines up.
        Assert.Equal("41 42 43 44 45 46 47 48  00 09 0A 0D 49 4A 4B 4C  ABCDEFGH....IJKL" & vbCrLf &
                     "78 79 7A ".PadRight(48) & "  xyz", m.TextBox1.Text)
        ' The title is HexMe, five spaces, then the path in brackets.
        Assert.Equal("HexMe     [" & p & "]", m.Text)
    End Sub

    <Fact>
    Public Sub OpenOfUnreadableFileShowsError()
        Dim m = Main()
        Dim p = TempFile(New Byte() {1})
        ' FileShare.None keeps an exclusive lock, so opening fails and the box shows ERROR.
        Using locked As New FileStream(p, FileMode.Open, FileAccess.ReadWrite, FileShare.None)
            Open(m, p)
        End Using
        Assert.Equal("ERROR", m.TextBox1.Text)

        ' Over 2 GB: reading fails once the file is open, and the file must not stay locked after it.
        Dim big = TempFile(New Byte() {})
        Using fs As New FileStream(big, FileMode.Open)
            ' 3,000,000,000 bytes is more than Int32.MaxValue, 2,147,483,647.
            fs.SetLength(3000000000L)
        End Using
        m.TextBox1.Text = ""
        Open(m, big)
        Assert.Equal("ERROR", m.TextBox1.Text)
        ' This open with FileShare.None succeeds only if the editor released its handle;
        ' truncating then frees the disk space.
        Using fs As New FileStream(big, FileMode.Open, FileAccess.ReadWrite, FileShare.None)
            fs.SetLength(0)
        End Using
    End Sub

    <Fact>
    Public Sub SaveWritesHexColumnBackAsBytes()
        Dim m = Main()
        ' 9005 bytes cycle through every value 0 to 255 and end on a partial line: 562 full lines
        ' of 16 plus 13.
        Dim bytes = Enumerable.Range(0, 9005).Select(Function(i) CByte(i Mod 256)).ToArray()
        Open(m, TempFile(bytes))
        Dim p = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Answer(AddressOf m.SaveToolStripMenuItem.PerformClick, "Save", p)
        Assert.Equal(bytes, File.ReadAllBytes(p))

        ' Replaces the first pair, 00, with lowercase 7a, so the saved first byte must become
        ' 0x7A.
        m.TextBox1.Text = "7a" & m.TextBox1.Text.Substring(2)
        p &= ".edited"
        Answer(AddressOf m.SaveToolStripMenuItem.PerformClick, "Save", p)
        bytes(0) = &H7A
        Assert.Equal(bytes, File.ReadAllBytes(p))
    End Sub

    <Fact>
    Public Sub SaveAsTextWritesDumpToNamePlusTxt()
        Dim m = Main()
        Open(m, TempFile(New Byte() {1, 2, 3}))
        Dim p = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Answer(AddressOf m.SaveAsTextToolStripMenuItem.PerformClick, "Save", p)
        ' The dump goes to the chosen name plus .txt and ends with one newline.
        Assert.Equal(m.TextBox1.Text & Environment.NewLine, File.ReadAllText(p & ".txt"))
    End Sub

    <Fact>
    Public Sub ExitClosesMainWindow()
        Dim m = Main()
        m.ExitToolStripMenuItem.PerformClick()
        Assert.True(m.IsDisposed)
    End Sub

    <Fact>
    Public Sub OptionsFontOkSetsMainFontAndCancelKeepsIt()
        Dim m = Main()
        m.OptionToolStripMenuItem.PerformClick()
        Dim options = HEX_EDITOR.My.MyProject.Forms.frm_Options
        Assert.True(options.Visible)

        Dim big As New Font(FontFamily.GenericMonospace, 20)
        m.Font = big
        ' Cancel must leave the very same Font object; OK must replace it with the dialog's
        ' choice, whose size differs from 20.
        Answer(AddressOf options.Button1.PerformClick, "Cancel")
        Assert.Same(big, m.Font)
        Answer(AddressOf options.Button1.PerformClick, "OK")
        Assert.NotEqual(big.Size, m.Font.Size)
    End Sub

    <Fact>
    Public Sub HexConverterConvertsBothWays()
        Main().HexConverterToolStripMenuItem.PerformClick()
        Dim c = HEX_EDITOR.My.MyProject.Forms.frm_Converter
        Assert.True(c.Visible)
        c.TextBox1.Text = "255"
        c.Button1.PerformClick()
        Assert.Equal("FF", c.TextBox2.Text)
        c.TextBox2.Text = "1F4"
        c.Button2.PerformClick()
        Assert.Equal("500", c.TextBox1.Text)
        ' An empty box makes Val read just &H, which yields 0.
        c.TextBox2.Text = ""
        c.Button2.PerformClick()
        Assert.Equal("0", c.TextBox1.Text)
    End Sub

    <Fact>
    Public Sub AboutShowsNameAndWebsiteAddress()
        Main().AboutToolStripMenuItem.PerformClick()
        Dim a = HEX_EDITOR.My.MyProject.Forms.frm_About
        Assert.True(a.Visible)
        Assert.Equal("HexMe", a.Label1.Text)
        Assert.Equal("http://www.example.com/", a.LinkLabel1.Text)
    End Sub

    <Fact>
    Public Sub TrayMenuOpenOpensFileLikeFileOpen()
        Dim m = Main()
        ' The tray icon's menu is ContextMenuStrip1, whose Open item must behave like the File
        ' menu's Open.
        Assert.Same(m.ContextMenuStrip1, m.n_icon.ContextMenuStrip)
        Dim p = TempFile(New Byte() {255})
        Answer(AddressOf m.OpenToolStripMenuItem1.PerformClick, "Open", p)
        Assert.Equal("HexMe     [" & p & "]", m.Text)
        Assert.StartsWith("FF ", m.TextBox1.Text)
    End Sub
End Class
