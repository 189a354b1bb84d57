' Finds MIDI and karaoke files that hold lyric or other text meta events, pulls their text into an
' editable rich text box, and lets the user restyle, print and save it. Files come in one at a
' time from an open dialog, or from a folder scan in which getfiles fills fillist and checkfiles
' copies the matching paths into ListBox1. Picking a file sets midfile and calls reread, which
' wraps readfile. readfile decodes the events using the four option check boxes, then either shows
' the text or, while saveAll is set, writes one .txt file per list entry. A window scale picked
' from six menu steps is stored as an index in an ini file and applied again at startup.
Option Explicit On
Imports System.Text
Imports System.IO
Imports System.Drawing.Printing
Imports RTBExVB

Public Class Form1

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

#Region "Globals"
    ''' <summary>
    ''' Full paths of every .mid and .kar file found by getfiles. It is cleared before each folder
    ''' scan and then read by checkfiles.
    ''' </summary>
    Dim fillist As New ArrayList
    ''' <summary>
    ''' Suggested name for the save dialog: the current file's base name plus ".rtf". It is replaced
    ''' by the path the user saves to.
    ''' </summary>
    Dim savefile As String
    ''' <summary>
    ''' Full path that readfile opens. It must be set before reread or readfile runs.
    ''' </summary>
    Dim midfile As String
    Dim subdirs As Boolean
    Dim allFolder As String
    ''' <summary>
    ''' True only while the batch save loop runs. readfile then writes a .txt file into allFolder
    ''' instead of filling the text box, and the list selection handler skips reread.
    ''' </summary>
    Dim saveAll As Boolean
    ''' <summary>
    ''' Current absolute scale, step_f raised to the chosen index (1 at normal). It is passed to the
    ''' About and Regis dialogs.
    ''' </summary>
    Dim f As Single = 1
    Dim step_f As Single
    ''' <summary>
    ''' Form size taken at load, before any saved scale is applied. mainScale divides by the current
    ''' width to turn an absolute factor into a relative one.
    ''' </summary>
    Dim me_width As Int32
    Dim me_height As Int32
    Dim userFileFolder As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) + "\selverix"
    Dim userFileName As String
    Dim userFile As FileInfo
    Dim hp As String = "http://www.lyricstools.example/software/lfind"
    Dim mail As String = "mailto:support@lyricstools.example"
    Dim copyright As String
    Dim tech As String = "http://www.lyricstools.example/articles/software_4.htm"
#End Region

#Region "Button_Events"
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'initialize controls:
        StatusBar1.Text = "Ready."
        ' The options stay disabled until a file has been read, so their CheckedChanged handlers
        ' cannot start reread before midfile is set.
        CheckBox1.Enabled = False
        CheckBox2.Enabled = False
        CheckBox3.Enabled = False
        CheckBox4.Enabled = False
        'adjustment of sreen resolution: 
        me_width = Me.Width
        me_height = Me.Height
        ' step_f is the fifth root of the screen-to-form ratio in the tighter dimension, so five
        ' steps about fill the screen. Example: 1600x900 working area and an 800x600 form give
        ' 2^0.2 ≈ 1.149 and 1.5^0.2 ≈ 1.084, and the smaller value, 1.084, is used.
        Dim f1 As Single = CSng(Math.Pow(System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Width / Me.Width, 0.2))
        Dim f2 As Single = CSng(Math.Pow(System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height / Me.Height, 0.2))
        If f1 > f2 Then
            step_f = f2
        Else
            step_f = f1
        End If

        ' Caps the step near 2^0.2, so five steps never scale the form past about double.
        If step_f > 1.148 Then
            step_f = 1.148
        End If

        Dim userFileDir As New System.IO.DirectoryInfo(userFileFolder)
        If Not userFileDir.Exists Then
            userFileDir.Create()
        End If

        userFileName = userFileFolder + "\LyricsFinderUI.ini"
        userFile = New FileInfo(userFileName)
        ' Each line must parse as an integer. The last one read sets i and f = step_f^i. An empty
        ' file leaves i = 0 and f = 1. mainScale then writes the same index back.
        If userFile.Exists Then
            Dim sr As StreamReader = New StreamReader(userFileName, True)
            Dim i As Integer
            Do While sr.Peek() <> -1
                i = CInt(sr.ReadLine())
                f = CSng(step_f ^ i)
            Loop
            sr.Close()
            mainScale(f, i)
        End If

        Dim oAttributes() As Object
        oAttributes = _
          System.Reflection.Assembly.GetExecutingAssembly.GetCustomAttributes _
          (GetType(System.Reflection.AssemblyCopyrightAttribute), False)
        If oAttributes.Length = 0 Then
            copyright = "© Lars Madsen"
        Else
            copyright = CType(oAttributes(0),  _
                System.Reflection.AssemblyCopyrightAttribute).Copyright
        End If


    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click, ExitToolStripMenuItem.Click
        ' Disposing the form closes the window. Button1 and the Exit menu item both end up here.
        Dispose()

    End Sub

    Private Sub OpenFolderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenFolderToolStripMenuItem.Click
        'clear any previous state
        ListBox1.Items.Clear()
        richTextBoxEx1.Clear()
        Dim mypath As String
        FolderBrowserDialog1.ShowNewFolderButton = False
        FolderBrowserDialog1.ShowDialog()
        mypath = FolderBrowserDialog1.SelectedPath
        ' An empty SelectedPath ends the command before anything is cleared from fillist or
        ' scanned.
        If mypath = "" Then Return
        If System.Windows.Forms.MessageBox.Show("Include Subfolders ?", "User choice", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            subdirs = True
        Else
            subdirs = False
        End If
        fillist.Clear()
        Me.Update()
        Call getfiles(mypath)
        ' The estimate is 1 to 10 minutes per thousand files; for example, 2500 files shows "2.5
        ' to 25 minutes".
        If System.Windows.Forms.MessageBox.Show(fillist.Count & " files found." & ControlChars.CrLf & _
                    "Examination will take from " & fillist.Count / 1000 & " to " & fillist.Count / 100 & " minutes" _
                    & ControlChars.CrLf & "depending on computer processor speed." & ControlChars.CrLf _
                    & "Continue ?", "Confirm Continue", MessageBoxButtons.OKCancel) = DialogResult.OK Then
            StatusBar1.Text = "Reading directory. Please wait..."
            Me.Update()
            checkfiles()

        Else
            Me.Update()
            StatusBar1.Text = "Ready."
        End If

    End Sub

    ''' <summary>
    ''' Appends matching paths to fillist, comparing extensions in lower case so ".MID" also
    ''' matches. Each recursive call has its own Try. If GetFiles fails, that folder adds nothing.
    ''' If GetDirectories fails, the files already added stay but its subfolders are skipped. Either
    ''' way the scan goes on with sibling folders.
    ''' </summary>
    Private Sub getfiles(ByVal sfolder As String)
        Try
            Dim sfiles As String() = Directory.GetFiles(sfolder)
            Dim f As FileInfo
            For Each fi As String In sfiles
                f = New FileInfo(fi)
                If f.Extension.ToLower = ".mid" Or f.Extension.ToLower = ".kar" Then
                    fillist.Add(fi)
                End If
            Next


            If subdirs Then
                Dim stemp As String()
                stemp = Directory.GetDirectories(sfolder)
                Dim i As Integer
                For i = 0 To stemp.Length - 1
                    If sfolder.EndsWith(Path.DirectorySeparatorChar) Then
                        sfolder = sfolder.Substring(0, sfolder.Length - 1)
                    End If
                    ' The child path is rebuilt as the parent plus separator and name. A trailing
                    ' separator is dropped first, so "C:\" and "\music" give "C:\music".
                    getfiles(sfolder & stemp(i).Substring(stemp(i).LastIndexOf(Path.DirectorySeparatorChar)))
                Next
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Reads each file byte by byte, looking for an FF byte followed by the event type: 05 (lyric)
    ''' by default, or 01 to 06 when CheckBox1 is checked. The first hit adds the path to ListBox1
    ''' and stops reading that file. A missing file shows a message and the loop goes on. Read
    ''' errors are swallowed and the reader is still closed.
    ''' </summary>
    Private Sub checkfiles()
        Dim sfich As String
        Dim count As Integer
        Dim i As Integer
        For Each sfich In fillist
            count += 1
            Dim f As FileInfo = New FileInfo(sfich)
            If Not f.Exists Then
                System.Windows.Forms.MessageBox.Show("File " & sfich & " Not Found.", "Error")
            Else
                Dim br As BinaryReader = _
                    New BinaryReader(New FileStream(sfich, FileMode.Open, FileAccess.Read))

                Try
                    'finds the Metamessage 5 (lyric) or 1..6 if find all textual data selected
                    Dim lastb As Byte = 0
                    Dim curb As Byte
                    For i = 0 To CInt(f.Length) - 1
                        curb = br.ReadByte
                        If ((Not CheckBox1.Checked) And (curb = 5) And (lastb = 255)) _
                        Or (CheckBox1.Checked And curb > 0 And curb < 7 And lastb = 255) Then
                            'found metamessage (ff 0X)
                            ListBox1.Items.Add(sfich)
                            Exit For
                        End If
                        ' lastb starts at 0, so the first byte can never complete a pair; each
                        ' byte is checked only as the second half of a pair.
                        lastb = curb
                    Next

                Catch
                End Try

                br.Close()
            End If
            ' Shows the running count as each file in fillist is processed.
            StatusBar1.Text = "Now examining file #" & count
        Next
        StatusBar1.Text = ListBox1.Items.Count & " files with lyrics found."
        If ListBox1.Items.Count > 0 Then
            StatusBar1.Text += "Select file to view lyrics."
        End If

    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged

        If ListBox1.SelectedItem Is Nothing Then Return
        ' Takes the text between the last separator and the last dot. Example: "C:\mid\song.kar"
        ' gives "song.rtf".
        savefile = ListBox1.SelectedItem.substring(ListBox1.SelectedItem.lastindexof(Path.DirectorySeparatorChar) + 1, _
                    ListBox1.SelectedItem.lastindexof(".") - ListBox1.SelectedItem.lastindexof(Path.DirectorySeparatorChar) - 1) & ".rtf"
        ListBox1.Enabled = False
        ListBox1.Refresh()
        midfile = CStr(ListBox1.SelectedItem)
        ' In a batch save, setting SelectedIndex raises this handler. The batch loop then calls
        ' readfile itself, so reading here would parse each file twice. midfile is assigned first
        ' because readfile opens that path.
        If Not saveAll Then
            reread()
        End If
        ListBox1.Enabled = True
        StatusBar1.Text = "Lyrics in " & midfile & " ready to edit, to print and to save to file."


    End Sub

    Private Sub OpenFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenFileToolStripMenuItem.Click

        'clear any previous state
        ListBox1.Items.Clear()
        richTextBoxEx1.Clear()

        'Locate MIDI file
        OpenFileDialog1.Filter = "MIDI Files (*.mid)|*.mid|Karaoke Files (*.kar)|*.kar"
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            ' Same base-name rule as the list handler: "D:\a\tune.mid" gives "tune.rtf".
            savefile = OpenFileDialog1.FileName.Substring(OpenFileDialog1.FileName.LastIndexOf(Path.DirectorySeparatorChar) + 1, OpenFileDialog1.FileName.LastIndexOf(".") - OpenFileDialog1.FileName.LastIndexOf(Path.DirectorySeparatorChar) - 1) & ".rtf"
            Me.Update()
            midfile = OpenFileDialog1.FileName
            reread()

            ' Replaces the status text that reread sets whenever the decoded text is only
            ' whitespace.
            If richTextBoxEx1.Text.Trim() = "" Then
                StatusBar1.Text = "No lyrics found in " & midfile
            Else
                StatusBar1.Text = "Lyrics in " & midfile & " ready to edit, to print and to save to file."
            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads the whole of midfile into memory, decodes every matching meta event, cleans up the
    ''' lines, and then either shows the text or writes it to a .txt file.
    ''' </summary>
    Private Sub readfile()
        StatusBar1.Text = "Reading " & midfile & ". Please wait..."
        richTextBoxEx1.Clear()

        'Find size of file
        Dim f As System.IO.FileInfo = New FileInfo(midfile)

        'Read lyrics
        Dim bi As Byte()
        ReDim bi(CInt(f.Length) - 1)

        'reading file to memory buffer
        Dim br As New BinaryReader(New FileStream(midfile, FileMode.Open, FileAccess.Read))
        ' A read error ends the copy early, and the rest of bi stays zero; parsing then runs on
        ' the bytes that were read.
        Try

            For i = 0 To f.Length - 1
                bi(i) = br.ReadByte
            Next
        Catch
        End Try
        br.Close()

        'parsing file and appending lyrics to stringbuilder object
        Dim c As New StringBuilder
        ' The leading line feed means c always has a last character for the delimiter checks to
        ' inspect.
        c.Append(ControlChars.Lf)

        'j starts after metamessage name (2 bytes) and size of lyrics (variable length, 1 byte below 128)
        'A \ or / in lyrics indicates a new line, character ^ is for extended ascii extentions
        For i = 0 To bi.Length - 3
            'Is this a start of a MIDI message ?
            If (CheckBox1.Checked And bi(i) = 255 And (bi(i + 1) > 0 And bi(i + 1) < 7)) _
                Or (Not CheckBox1.Checked And bi(i) = 255 And bi(i + 1) = 5) Then

                'Start array index j after the 2 bytes name and the up to 4 size bytes, all but the last above 127
                Dim start As Integer = i + 2, size As Integer = 0
                ' Reads the variable-length size: 7 bits per byte, and a high bit means another
                ' byte follows. At most 4 bytes are read, and never past the buffer. Example: FF
                ' 05 81 10 gives size 1*128 + 16 = 144, with the text starting at i + 4.
                Do
                    size = size * 128 + (bi(start) And 127)
                    start += 1
                Loop While bi(start - 1) > 127 And start < Math.Min(i + 6, bi.Length)
                ' The text range is cut off at the buffer's end, so a truncated file still gives
                ' its partial text.
                For j = start To Math.Min(start + size - 1, bi.Length - 1) 'upper limit = lyrics size, or the end of a cut file
                    ' ">" is dropped. "^" and bytes 129 to 255 become a space. "/" and "<" start a
                    ' new line. "\" inserts a blank line. Any other byte is copied.
                    If Chr(bi(j)) = ">" Then
                        c.Append("")
                    ElseIf Chr(bi(j)) = "^" Or bi(j) > 128 Then
                        c.Append(" ")
                    ElseIf Chr(bi(j)) = "/" Or Chr(bi(j)) = "<" Then
                        c.Append(ControlChars.Lf) 'new line
                    ElseIf Chr(bi(j)) = "\" Then
                        c.Append(ControlChars.Lf)
                        c.Append(ControlChars.Lf)
                    Else

                        ' j = start marks the first character of each event, which counts as a
                        ' syllable. CheckBox3 puts a space before it and CheckBox4 puts "- "
                        ' before it, unless the text already ends in a space. Example: events
                        ' "Hel" and "lo" with CheckBox4 give "- Hel- lo".
                        If CheckBox3.Checked And j = start And Chr(bi(j)) <> " " And Not c(c.Length - 1) = " " Then c.Append(" ") 'insert blank as syllable delimeter
                        If CheckBox4.Checked And j = start And Chr(bi(j)) <> " " And Not c(c.Length - 1) = " " Then c.Append("- ") 'insert hyphen AND blank as syllable delimeters

                        If CheckBox2.Checked Then
                            'make all lyrics lower case
                            c.Append(CStr(Chr(bi(j))).ToLower())
                        Else
                            c.Append(Chr(bi(j)))
                        End If


                    End If
                Next
            End If
        Next

        'Now separate into lines, trim lines, and put together again
        Dim s As String = c.ToString()
        Dim ara As String()
        ' Lines are split on LF only. Trailing CR, spaces and hyphens are removed in that order,
        ' then leading hyphens and NUL characters. Example: "- Hel- lo " becomes " Hel- lo"; the
        ' leading space stays because only hyphens and NULs are trimmed at the start.
        ara = s.Split(ControlChars.Lf)
        Dim idx As Integer
        For idx = 0 To ara.Length - 1
            ara(idx) = ara(idx).TrimEnd(ControlChars.Lf)
            ara(idx) = ara(idx).TrimEnd(ControlChars.Cr)
            ara(idx) = ara(idx).TrimEnd(" "c)
            ara(idx) = ara(idx).TrimEnd("-"c)
            ara(idx) = ara(idx).TrimStart("-"c)
            ara(idx) = ara(idx).TrimStart(ControlChars.NullChar)
        Next

        Dim c2 As String = String.Empty
        ' Every line, the last included, is followed by CRLF.
        For idx = 0 To ara.Length - 1
            c2 &= ara(idx) & ControlChars.CrLf
        Next

        'and then save in a textbox
        If saveAll Then
            ' Keeps the leading separator so it can be appended to allFolder. Example:
            ' "C:\mid\song.kar" becomes "\song.txt".
            Dim savefile As String = midfile.Substring(midfile.LastIndexOf(Path.DirectorySeparatorChar))
            savefile = savefile.Substring(0, savefile.LastIndexOf(".")) + ".txt"

            ' The StreamWriter overwrites any existing file of the same name in allFolder.
            Dim sw As StreamWriter = New StreamWriter(allFolder + savefile)
            sw.Write(c2)
            sw.Close()
        Else
            ' On screen the options are enabled so the text can be decoded again with other
            ' settings.
            richTextBoxEx1.Text = c2
            CheckBox1.Enabled = True
            CheckBox2.Enabled = True
            CheckBox3.Enabled = True
            CheckBox4.Enabled = True
        End If

    End Sub

    Private Sub SaveLyricsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveLyricsToolStripMenuItem.Click
        'Save to file
        SaveFileDialog1.Filter = "Rich Text Files (*.rtf)|*.rtf"
        ' Suggests the name derived from the current MIDI file.
        SaveFileDialog1.FileName = savefile
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            savefile = SaveFileDialog1.FileName
            ' SaveFile with only a path writes Rich Text Format.
            richTextBoxEx1.SaveFile(savefile)
        End If

    End Sub

    ''' <summary>
    ''' Each SelectedIndex assignment raises ListBox1_SelectedIndexChanged, which sets midfile and
    ''' skips reread because saveAll is set. The readfile call that follows then writes that entry's
    ''' .txt file. saveAll is reset afterwards so normal selection works again.
    ''' </summary>
    Private Sub SaveLyricsInAllFilesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveLyricsInAllFilesToolStripMenuItem.Click
        FolderBrowserDialog1.ShowNewFolderButton = True
        FolderBrowserDialog1.ShowDialog()
        allFolder = FolderBrowserDialog1.SelectedPath
        If allFolder = "" Then Return
        saveAll = True
        For i = 0 To ListBox1.Items.Count - 1
            ListBox1.SelectedIndex = i
            readfile()
        Next

        saveAll = False
        StatusBar1.Text = "Text in all files have been saved to individual text files."

    End Sub

#End Region

#Region "CheckBox_Events"

    ''' <summary>
    ''' Disables the options and the list while readfile runs, so no option or selection change can
    ''' start another read. Turning Enabled off does not raise CheckedChanged.
    ''' </summary>
    Private Sub reread()
        CheckBox1.Enabled = False
        CheckBox2.Enabled = False
        CheckBox3.Enabled = False
        CheckBox4.Enabled = False
        ListBox1.Enabled = False
        ListBox1.Refresh()
        readfile()
        ListBox1.Enabled = True
        CheckBox1.Enabled = True
        CheckBox2.Enabled = True
        CheckBox3.Enabled = True
        CheckBox4.Enabled = True
        StatusBar1.Text = "Lyrics in " & midfile & " ready to edit, to print and to save to file."

    End Sub

#End Region

#Region "Print_Events"
    Private Sub PageAndPrinterSetupToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PageAndPrinterSetupToolStripMenuItem.Click
        PageSetupDialog1.ShowDialog()
    End Sub

    Private Sub PrintLyricsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintLyricsToolStripMenuItem.Click
        Try
            ' Print raises BeginPrint, then PrintPage once per page, then EndPrint. Any failure
            ' shows one printer message.
            PrintDocument1.Print()
        Catch
            System.Windows.Forms.MessageBox.Show("An error occured." & ControlChars.CrLf & "Printer might not be connected." & ControlChars.CrLf & "Check the Printer Setup", "Printing Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub PrintDocument1_BeginPrint(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        ' Start at the beginning of the text
        m_nFirstCharOnPage = 0

    End Sub
    ''' <summary>
    ''' Character index where the next page starts. BeginPrint resets it so each print job starts
    ''' from the top.
    ''' </summary>
    Private m_nFirstCharOnPage As Int32

    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' in case there's more than one page, print as many times as needed to fill up the page with text
        m_nFirstCharOnPage = richTextBoxEx1.FormatRange(False, e, m_nFirstCharOnPage, richTextBoxEx1.TextLength)
        If m_nFirstCharOnPage < richTextBoxEx1.TextLength Then
            e.HasMorePages = True
            Return
        End If
        e.HasMorePages = False

    End Sub

    Private Sub PrintDocument1_EndPrint(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.EndPrint
        ' Clean up cache
        richTextBoxEx1.FormatRangeDone()

    End Sub

    Private Sub SelectedTextSettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectedTextSettingsToolStripMenuItem.Click
        'set font (and size) and forecolor
        FontDialog1.ShowColor = True
        If FontDialog1.ShowDialog = DialogResult.OK Then
            ' Applies only to the selected text; with no selection, the settings apply to text
            ' typed next.
            richTextBoxEx1.SelectionFont = FontDialog1.Font
            richTextBoxEx1.SelectionColor = FontDialog1.Color
        End If
    End Sub

    Private Sub SelectAllTextToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectAllTextToolStripMenuItem.Click
        richTextBoxEx1.SelectAll()
    End Sub

    Private Sub optionsCheckBox1_2(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged, CheckBox1.CheckedChanged
        ' CheckBox1 changes which event types are read and CheckBox2 makes the text lower case.
        ' Either change decodes the current file again.
        reread()
    End Sub

    Private Sub optionsCheckBox3(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        ' Keeps CheckBox3 and CheckBox4 exclusive. Unchecking the other box raises its handler
        ' too, so switching from one to the other reads the file twice.
        If CheckBox3.Checked Then CheckBox4.Checked = False
        reread()

    End Sub

    Private Sub optionsCheckBox4(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox4.CheckedChanged
        If CheckBox4.Checked Then CheckBox3.Checked = False
        reread()

    End Sub
#End Region

#Region "Help_Events"

    Private Sub OnlineHelpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OnlineHelpToolStripMenuItem.Click
        ' The page address is opened with the system's default handler.
        System.Diagnostics.Process.Start(hp + "/help.htm")
    End Sub

    Private Sub HelpContentsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpContentsToolStripMenuItem.Click
        ' Opens the help file set in HelpProvider1's HelpNamespace.
        System.Windows.Forms.Help.ShowHelp(Me, HelpProvider1.HelpNamespace)
    End Sub

    Private Sub HelpSearchToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpSearchToolStripMenuItem.Click
        System.Windows.Forms.Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Find, "")
    End Sub


    Private Sub CheckForNewVersionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckForNewVersionToolStripMenuItem.Click
        ' The running product version is added as the page fragment.
        System.Diagnostics.Process.Start(hp + "/index.htm#" + Application.ProductVersion)

    End Sub

    Private Sub RegistrationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RegistrationToolStripMenuItem.Click
        ' Passes the current scale factor f to the dialog.
        Dim regis As New Regis(f)
        regis.ShowDialog(Me)
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        Dim a As New About(Application.ProductVersion, copyright, mail, hp, f)
        a.ShowDialog(Me)

    End Sub

#End Region

#Region " Screen Scale "
    Private Sub NormalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NormalToolStripMenuItem.Click
        ' Each of the six scale items sets f = step_f^n and passes n to mainScale to be stored.
        ' Example: with step_f 1.084, "Larger" gives f ≈ 1.175 and index 2.
        f = 1
        mainScale(f, 0)

    End Sub

    Private Sub LargeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LargeToolStripMenuItem.Click
        f = 1 * step_f
        mainScale(f, 1)

    End Sub

    Private Sub LargerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LargerToolStripMenuItem.Click
        f = 1 * step_f * step_f
        mainScale(f, 2)

    End Sub

    Private Sub LargestToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LargestToolStripMenuItem.Click
        f = 1 * step_f * step_f * step_f
        mainScale(f, 3)

    End Sub

    Private Sub EvenLargerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EvenLargerToolStripMenuItem.Click
        f = 1 * step_f * step_f * step_f * step_f
        mainScale(f, 4)

    End Sub

    Private Sub SuperLargeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SuperLargeToolStripMenuItem.Click
        f = 1 * step_f * step_f * step_f * step_f * step_f
        mainScale(f, 5)

    End Sub

    ''' <summary>
    ''' viewIndex is saved for the next start. The parameter f shadows the field f.
    ''' </summary>
    Private Sub mainScale(ByVal f As Single, ByVal viewIndex As Integer)
        ' Overwrites the ini file, leaving a single line with the index that Form1_Load reads at
        ' the next start.
        Dim sw As StreamWriter = New StreamWriter(userFileName, False)
        sw.Write(viewIndex)
        sw.Close()

        ' Turns the absolute target into a factor relative to the current size. Example: base
        ' width 800, current 868 and target f 1.175 give s ≈ 1.083.
        Dim s As Single = f * me_width / Me.Width
        Dim size As SizeF
        size.Width = s
        size.Height = s
        Me.Scale(size)
        ' Fonts get the same relative factor, since they already carry the earlier scaling.
        ScaleUI(s)
    End Sub

    ''' <summary>
    ''' Multiplies the font of each direct child of the form by f, carrying over only the Bold
    ''' style. The form is then centred on the primary screen's working area.
    ''' </summary>
    Private Sub ScaleUI(ByVal f As Single)
        For Each ctrl As Control In Controls
            Dim fontname As String = ctrl.Font.Name
            Dim fontsize As Single = ctrl.Font.Size
            Dim b As Boolean = ctrl.Font.Bold
            If b Then
                ctrl.Font = New Font(fontname, f * fontsize, FontStyle.Bold)
            Else
                ctrl.Font = New Font(fontname, f * fontsize)
            End If
        Next
        'set location on screen:
        Me.Left = CInt((System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2)
        Me.Top = CInt((System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Me.Refresh()
    End Sub

#End Region


    Private Sub TechnicalHelpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TechnicalHelpToolStripMenuItem.Click
        ' Opens the technical article page with the system's default handler.
        System.Diagnostics.Process.Start(tech)

    End Sub

End Class
