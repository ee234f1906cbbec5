Imports System.IO
Public Class frm_Feedback
    ''' <summary>
    ''' Writer used only by the save-as-text handler, which opens and closes it within one click.
    ''' </summary>
    Dim w As StreamWriter
    Dim r As StreamReader
    Private Sub frm_Feedback_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The notify icon shows the same icon as the form.
        n_icon.Icon = Me.Icon
    End Sub

    Private Sub frm_Feedback_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        ' Keeps the text box filling the client area between the menu strip at the top and the
        ' status strip at the bottom, recomputed on every resize.
        TextBox1.Width = Me.DisplayRectangle.Width
        TextBox1.Top = Me.DisplayRectangle.Top + MenuStrip1.Height
        TextBox1.Left = 0
        TextBox1.Height = Me.DisplayRectangle.Height - MenuStrip1.Height - StatusStrip1.Height

    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Builds a hex dump of the chosen file, with 16 bytes per row. Each row holds two-digit hex
    ''' pairs separated by spaces, with an extra space after the eighth, then two spaces and one
    ''' character per byte. A full row is 48 hex-column characters + 2 + 16 + CRLF = 68 characters,
    ''' a layout the save handler relies on when it reads the dump back.
    ''' </summary>
    Private Sub OpenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click, OpenToolStripMenuItem1.Click
        Dim ofd As OpenFileDialog = New OpenFileDialog
        Dim i As Integer
        Dim value As Byte
        Dim dump As String = ""
        Dim hexdata As String = ""
        Dim ascii As String = ""
        Dim show As String = ""
        If (ofd.ShowDialog = Windows.Forms.DialogResult.OK) Then
            Dim b As Byte() = ReadBinaryFile(ofd.FileName)
            ' ReadBinaryFile returns Nothing when reading failed, having already put "ERROR" in
            ' the text box.
            If b Is Nothing Then Exit Sub
            i = 0
            Dim n As Integer = b.Length - 1

            value = 0

            dump = ""
            hexdata = ""
            ascii = ""
            show = ""

            For i = 0 To n
                value = b(i)
                ' Hex gives no leading zero, so values below 16 are padded to keep every byte two
                ' characters wide; 10 becomes "0A".
                If value < 16 Then
                    hexdata = hexdata & "0" & Hex(value)
                Else
                    hexdata = hexdata & Hex(value)
                End If
                Select Case value
                    ' Null, tab, line feed, vertical tab, form feed and carriage return are shown
                    ' as dots so the character column never breaks or shifts a row; other values
                    ' go through Chr.
                    Case 0, 9, 10, 11, 12, 13
                        ascii = ascii & "."

                    Case Else
                        ascii = ascii & Chr(value)

                End Select
                ' ascii is reset with each row, so its length is the byte's position within the
                ' row; this space plus the one added below leaves two spaces after the eighth
                ' byte.
                If ascii.Length = 8 Then
                    hexdata = hexdata & " "
                End If
                ' The sixteenth byte gets no trailing space, which makes the hex part of a full
                ' row exactly 48 characters.
                If ascii.Length = 16 Then
                    show = show & hexdata & "  " & ascii & vbCrLf
                    hexdata = ""
                    ascii = ""
                Else
                    hexdata = hexdata & " "
                End If


                ' Rows are flushed into dump in chunks so the growing string is not copied on
                ' every byte.
                If show.Length > 4096 Then
                    dump = dump & show
                    show = ""
                End If

            Next

            ' The last, partial row is padded to 48 so its character column lines up; three bytes
            ' give "00 01 02 " (9 characters) plus 39 spaces. When the length is a multiple of 16
            ' this row is 48 spaces and an empty character column.
            Do Until hexdata.Length >= 48
                hexdata = hexdata & " "
            Loop
            dump = dump & show & hexdata & "  " & ascii
            TextBox1.Text = dump
            Me.Text = "HexMe     [" & ofd.FileName & "]"
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds binary data from the text box, which may have been edited, and writes it to the
    ''' chosen file.
    ''' </summary>
    Private Sub SaveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem.Click, SaveToolStripMenuItem1.Click
        Dim SFD As New SaveFileDialog
        With SFD
            .CheckPathExists = True
        End With
        Dim txt As String
        Dim hexdata As String = ""
        Dim ascii As String = ""
        Dim show As String = ""
        If SFD.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            txt = TextBox1.Text
            Dim l As Integer

            l = 0
            ' Each pass takes the 48 hex-column characters at the start of a row; adding 67 here
            ' and 1 from Next moves l forward 68, one dump row. The bound of Length - 50 still
            ' reaches the final row, which has no line break.
            For l = 0 To txt.Length - 50
                ascii = ascii & txt.Substring(l, 48) & vbCrLf
                l = l + 67

                If ascii.Length > 2048 Then
                    hexdata = hexdata & ascii
                    ascii = ""
                End If
            Next
            txt = ""
            hexdata = hexdata & ascii


            hexdata = UCase(hexdata)
            ascii = ""
            l = 0

            ' IsHexDigit accepts only upper-case hex digits, hence UCase first. Spaces, line breaks
            ' and any other typed characters are dropped.
            For l = 0 To hexdata.Length - 1

                If IsHexDigit(hexdata.Substring(l, 1)) Then ascii = ascii & hexdata.Substring(l, 1)

                If ascii.Length = 256 Then
                    show = show & ascii
                    ascii = ""
                End If
                If show.Length > 4096 Then
                    txt = txt & show
                    show = ""
                End If
            Next
            hexdata = ""
            txt = txt & show & ascii
            show = ""
            ascii = ""
            l = 0
            ' Pairs of hex digits become one character each; with an odd digit count the last
            ' digit is left out, since the loop stops at Length - 2.
            For l = 0 To txt.Length - 2 Step 2

                ascii = ascii & Chr(HexToByte(txt.Substring(l, 2)))

                If ascii.Length = 256 Then
                    show = show & ascii
                    ascii = ""
                End If
                ' show grows 256 characters at a time, so it reaches exactly 4096.
                If show.Length = 4096 Then
                    hexdata = hexdata & show
                    show = ""
                End If
            Next
            hexdata = hexdata & show & ascii
            ascii = ""
            show = ""
            txt = ""
            l = 0
            SAVEASCII(SFD.FileName, hexdata)
        End If
    End Sub


    Public Function ReadBinaryFile(ByVal FilePath As String) As Byte()
        Try
            Using fs As FileStream = File.OpenRead(FilePath)
            fs.Seek(0, SeekOrigin.Begin)
            ' Length is a Long; assigning it to Integer throws for files beyond Integer range,
            ' which the Catch handles. An empty file gives len = -1, an empty array and no reads.
            Dim len As Integer = fs.Length - 1
            Dim data(len) As Byte
            Dim i As Integer
            For i = 0 To len
                data(i) = fs.ReadByte
            Next
            Return data
            End Using
        Catch ex As Exception
            ' Execution falls out of the function here, so the caller receives Nothing.
            TextBox1.Text = "ERROR"
        End Try


    End Function


    Function IsHexDigit(ByVal a As String) As Boolean
        Select Case a
            Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "A", "B", "C", "D", "E", "F"
                Return True
            Case Else
                Return False
        End Select
    End Function


    ''' <summary>
    ''' Writes each character of data as one byte through Asc, taking the string 256 characters at a
    ''' time.
    ''' </summary>
    Public Sub SAVEASCII(ByVal path As String, ByVal data As String)
        Dim i, ii As Integer
        Dim fs As FileStream = File.Create(path)
        fs.Seek(ii, SeekOrigin.Begin)
        Dim chunk As String
        chunk = ""

        For i = 0 To data.Length - 1
            ' The step is 256 per pass (255 here plus 1 from Next). For a 300-character string,
            ' pass one takes 0–255 and pass two, where 256 is not below 44, takes the remaining
            ' 44.
            If i < data.Length - 256 Then
                chunk = data.Substring(i, 256)
            Else
                chunk = data.Substring(i)
            End If
            i = i + 255
            For ii = 0 To chunk.Length - 1
                fs.WriteByte(Asc(chunk.Substring(ii, 1)))
            Next
        Next
        fs.Close()
    End Sub

    Function HexToByte(ByVal a As String) As Byte
        ' Val reads the "&H" prefix as hexadecimal and returns a Double, converted to Byte on
        ' return; two hex digits give at most 255.
        Return Val("&H" & a)
    End Function

    Private Sub AboutToolStripMenuItem_Click( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs)
        frm_About.Show()
    End Sub

    Private Sub HexConverterToolStripMenuItem_Click( _
      ByVal sender As System.Object, _
      ByVal e As System.EventArgs) Handles HexConverterToolStripMenuItem.Click
        frm_Converter.Show()
    End Sub

    Private Sub SaveAsTextToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveAsTextToolStripMenuItem.Click
        Dim sfd As SaveFileDialog = New SaveFileDialog
        If sfd.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The file name gets ".txt" appended to whatever the dialog returned.
            w = New StreamWriter(sfd.FileName & ".txt")
            w.WriteLine(TextBox1.Text)
            w.Close()
        End If

    End Sub

    Private Sub AxHexMe1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        frm_Converter.Show()
    End Sub

    Private Sub AxHexMe1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub OptionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptionToolStripMenuItem.Click
        frm_Options.Show()
    End Sub

    Private Sub AboutToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        frm_About.Show()
    End Sub

    Private Sub WebsiteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WebsiteToolStripMenuItem.Click
        ' Opens whatever text the About form's link label shows, through the shell.
        Process.Start(frm_About.LinkLabel1.Text)
    End Sub
End Class
