Imports System.IO
Imports System.Text
Imports System.Reflection
Imports System.Drawing.Printing
Imports LyricFinder

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' One test a job of the main window, driven through its menu items and controls. A modal dialog
''' is answered as a user would, by a click on one of its buttons.
''' </summary>
Public Class Form1Tests
    Implements IDisposable

    ''' <summary>
    ''' A fresh random folder under the temp path holds the test's music files, saved lyrics and the
    ''' settings file; xUnit builds a new instance for each test, so no test sees another's files.
    ''' </summary>
    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly music As String = Path.Combine(dir, "music")
    Private ReadOnly form As Form1

    Public Sub New()
        ' Creating the music subfolder creates dir as well.
        Directory.CreateDirectory(music)
        ' Form1 keeps LyricsFinderUI.ini under ApplicationData, which Mono takes from XDG_CONFIG_HOME.
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", dir)
        ' The form is built only after XDG_CONFIG_HOME points into dir, so the View size saved by
        ' one test cannot reach the next.
        form = New Form1()
        ' Shown so that the window's controls exist and Visible holds, as the first test checks.
        form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
        ' Deletes the MIDI, RTF and text files written and the settings file, recursively.
        Directory.Delete(dir, True)
    End Sub

    ''' <summary>Writes a MIDI file holding a text event (type 1) when a title is given, then one lyric event (type 5) a syllable.</summary>
    Private Function WriteMidi(ByVal name As String, ByVal title As String, ByVal ParamArray syllables() As String) As String
        ' Every track opens with the same four bytes, so a file with no title and no syllables
        ' still has one event before its end.
        Dim track As New List(Of Byte)({0, &H90, 60, 64})
        ' The title, when given, comes first as a type 1 event, then each syllable in order as a
        ' type 5 event.
        For Each e In If(title Is Nothing, {}, {New KeyValuePair(Of Byte, String)(1, title)}).Concat(syllables.Select(Function(s) New KeyValuePair(Of Byte, String)(5, s)))
            ' Each event is a zero delta, the 255 marker, its type and a one-byte length; CByte
            ' throws OverflowException for a text longer than 255 characters.
            track.AddRange({0, 255, e.Key, CByte(e.Value.Length)})
            track.AddRange(Encoding.ASCII.GetBytes(e.Value))
        Next
        ' End-of-track event; it is the last four bytes of the file, which the cut-file test
        ' relies on.
        track.AddRange({0, 255, &H2F, 0})
        Dim file As New List(Of Byte)(Encoding.ASCII.GetBytes("MThd"))
        file.AddRange({0, 0, 0, 6, 0, 0, 0, 1, 0, 96})
        file.AddRange(Encoding.ASCII.GetBytes("MTrk"))
        ' BitConverter gives the count's bytes least significant first on little-endian hosts, and
        ' reversing them writes it as the chunk's big-endian length, so 20 bytes become 00 00 00
        ' 14.
        file.AddRange(BitConverter.GetBytes(track.Count).Reverse())
        file.AddRange(track)
        Dim filePath As String = Path.Combine(music, name)
        ' Lets a name such as sub/deep.mid create its subfolder.
        Directory.CreateDirectory(Path.GetDirectoryName(filePath))
        IO.File.WriteAllBytes(filePath, file.ToArray())
        Return filePath
    End Function

    ''' <summary>
    ''' Runs action while a timer answers each modal dialog that opens with a click on the button
    ''' that bears the next of the given texts. Returns the dialogs answered.
    ''' </summary>
    Private Function Answering(ByVal action As Action, ByVal ParamArray buttons() As String) As List(Of Form)
        Dim answered As New List(Of Form)
        ' The timer ticks on the UI thread, so it keeps firing inside the modal loop that action
        ' blocks in, and each tick answers at most one dialog.
        Using timer As New Timer With {.Interval = 100}
            AddHandler timer.Tick, Sub()
                                       ' The most recently opened form is taken as the dialog;
                                       ' with none open it is the main form, which is not modal,
                                       ' so the tick does nothing.
                                       Dim dialog As Form = Application.OpenForms(Application.OpenForms.Count - 1)
                                       ' Once every button text has been used, any further dialog
                                       ' is left open and action does not return.
                                       If Not dialog.Modal OrElse answered.Count = buttons.Length Then Return
                                       answered.Add(dialog)
                                       ' If no button bears the text, FindButton returns Nothing
                                       ' and the click throws.
                                       FindButton(dialog, buttons(answered.Count - 1)).PerformClick()
                                   End Sub
            timer.Start()
            action()
        End Using
        ' Fails when fewer dialogs opened than button texts were given.
        Assert.Equal(buttons.Length, answered.Count)
        Return answered
    End Function

    ''' <summary>
    ''' Depth-first through nested controls; the first button whose text matches exactly wins, and
    ''' Nothing means none was found.
    ''' </summary>
    Private Shared Function FindButton(ByVal parent As Control, ByVal text As String) As Button
        For Each c As Control In parent.Controls
            If TypeOf c Is Button AndAlso c.Text = text Then Return CType(c, Button)
            Dim inner As Button = FindButton(c, text)
            If inner IsNot Nothing Then Return inner
        Next
        Return Nothing
    End Function

    Private Function Field(ByVal name As String) As Object
        ' Reads a non-public Form1 field by reflection; a name that is not such a field makes
        ' GetField return Nothing, and GetValue then throws.
        Return GetType(Form1).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(form)
    End Function

    Private Sub OpenFile(ByVal file As String)
        ' The dialog opens with this name already set, so clicking Open accepts it.
        form.OpenFileDialog1.FileName = file
        Answering(AddressOf form.OpenFileToolStripMenuItem.PerformClick, "Open")
    End Sub

    Private Sub OpenFolder(ByVal subfolders As Boolean)
        form.FolderBrowserDialog1.SelectedPath = music
        ' Answered in order: the folder browser, the question about subfolders, and one more
        ' dialog with OK.
        Answering(AddressOf form.OpenFolderToolStripMenuItem.PerformClick, "OK", If(subfolders, "Yes", "No"), "OK")
    End Sub

    ''' <summary>The text box's lines, the leading line feed that readfile starts with left out.</summary>
    Private Function Lyrics() As String
        ' Carriage returns are dropped so expected texts use line feeds only; Substring(1) throws
        ' when the box is empty.
        Return form.richTextBoxEx1.Text.Replace(vbCr, "").Substring(1)
    End Function

    Private Function Listed() As String()
        ' The list holds full paths; cutting the music folder and its separator leaves relative
        ' names, sorted so that listing order does not matter.
        Return form.ListBox1.Items.Cast(Of String)().Select(Function(s) s.Substring(music.Length + 1)).OrderBy(Function(s) s).ToArray()
    End Function

    <Fact>
    Public Sub StartShowsTheReadyWindowWithOptionsGreyed()
        Assert.True(form.Visible)
        Assert.Equal("Lyrics Finder", form.Text)
        Assert.NotNull(form.Icon)
        Assert.Equal("Ready.", form.StatusBar1.Text)
        Assert.All({form.CheckBox1, form.CheckBox2, form.CheckBox3, form.CheckBox4}, Sub(box) Assert.False(box.Enabled))
    End Sub

    <Fact>
    Public Sub OpenFileShowsLyricsWithLineBreaks()
        ' Expected: "/" and "<" end a line, "\" ends it with a blank line after, "^" becomes a
        ' space and ">" ends the last line, so "world\" gives "world", an empty line, then " end".
        OpenFile(WriteMidi("song.kar", Nothing, "Hel", "lo/", "dear<", "world\", "^end>"))
        Assert.Equal("Hello" & vbLf & "dear" & vbLf & "world" & vbLf & vbLf & " end" & vbLf, Lyrics())
        Assert.StartsWith("Lyrics in ", form.StatusBar1.Text)

        ' Holds only a title text event, which is not read by default.
        Dim plain As String = WriteMidi("plain.mid", "Title")
        OpenFile(plain)
        Assert.Equal("No lyrics found in " & plain, form.StatusBar1.Text)

        ' A file cut short inside its last lyric event gives what is there.
        Dim cut As String = WriteMidi("cut.kar", Nothing, "Sing/", "along")
        Dim bytes As Byte() = IO.File.ReadAllBytes(cut)
        ' Dropping six bytes removes the four-byte end-of-track event and the "ng" of "along",
        ' leaving "alo" as the last syllable.
        IO.File.WriteAllBytes(cut, bytes.Take(bytes.Length - 6).ToArray())
        OpenFile(cut)
        Assert.Equal("Sing" & vbLf & "alo" & vbLf, Lyrics())
    End Sub

    <Fact>
    Public Sub OpenFolderListsJustTheFilesWithLyrics()
        WriteMidi("top.kar", Nothing, "top")
        WriteMidi(Path.Combine("sub", "deep.mid"), Nothing, "deep")
        WriteMidi("none.mid", Nothing)
        WriteMidi("title.mid", "Title")
        ' Same bytes as top.kar but with a .txt extension; it is expected not to be listed.
        IO.File.Copy(Path.Combine(music, "top.kar"), Path.Combine(music, "top.txt"))

        OpenFolder(True)
        ' With subfolders, sub/deep.mid is listed; none.mid and title.mid have no lyric event.
        Assert.Equal({Path.Combine("sub", "deep.mid"), "top.kar"}, Listed())
        Assert.StartsWith("2 files with lyrics found.", form.StatusBar1.Text)

        OpenFolder(False)
        Assert.Equal({"top.kar"}, Listed())

        ' Find all Textual Data is offered once a file is read; then text events count too.
        form.ListBox1.SelectedIndex = 0
        ' Checking the box is expected to count text events, so title.mid now joins the list.
        form.CheckBox1.Checked = True
        OpenFolder(False)
        Assert.Equal({"title.mid", "top.kar"}, Listed())
    End Sub

    <Fact>
    Public Sub SelectingAListedFileShowsItsLyrics()
        WriteMidi("a.mid", Nothing, "first")
        WriteMidi("b.mid", Nothing, "second")
        OpenFolder(False)
        ' Setting the item to its full path is expected to read that file at once.
        form.ListBox1.SelectedItem = Path.Combine(music, "b.mid")
        Assert.Equal("second" & vbLf, Lyrics())
        Assert.StartsWith("Lyrics in " & Path.Combine(music, "b.mid"), form.StatusBar1.Text)
    End Sub

    <Fact>
    Public Sub OptionsRereadTheFile()
        ' Each option change is expected to reread the file: box 1 puts the title text first, box
        ' 2 lowercases, box 3 puts a space before each syllable and box 4 a hyphen; boxes 3 and 4
        ' exclude each other.
        OpenFile(WriteMidi("options.mid", "Title", "Lo", "ve"))
        Assert.Equal("Love" & vbLf, Lyrics())
        form.CheckBox1.Checked = True
        Assert.Equal("TitleLove" & vbLf, Lyrics())
        form.CheckBox1.Checked = False
        form.CheckBox2.Checked = True
        Assert.Equal("love" & vbLf, Lyrics())
        form.CheckBox2.Checked = False
        form.CheckBox3.Checked = True
        Assert.Equal(" Lo ve" & vbLf, Lyrics())
        form.CheckBox4.Checked = True
        Assert.False(form.CheckBox3.Checked)
        Assert.Equal(" Lo- ve" & vbLf, Lyrics())
        form.CheckBox3.Checked = True
        Assert.False(form.CheckBox4.Checked)
    End Sub

    <Fact>
    Public Sub SaveLyricsWritesAnRtfNamedAfterTheMidiFile()
        OpenFile(WriteMidi("song.kar", Nothing, "Sing/", "along"))
        ' The save dialog starts in dir, and its default name is expected to follow the MIDI file,
        ' song.kar giving song.rtf.
        form.SaveFileDialog1.InitialDirectory = dir
        Answering(AddressOf form.SaveLyricsToolStripMenuItem.PerformClick, "Save")
        Dim rtf As String = IO.File.ReadAllText(Path.Combine(dir, "song.rtf"))
        Assert.StartsWith("{\rtf", rtf)
        Assert.Contains("Sing", rtf)
        Assert.Contains("along", rtf)
    End Sub

    <Fact>
    Public Sub SaveLyricsInAllFilesWritesATextFileEach()
        WriteMidi("one.mid", Nothing, "first/", "song")
        WriteMidi(Path.Combine("sub", "two.kar"), Nothing, "second")
        OpenFolder(True)
        ' All text files are expected to land directly in this folder, so sub/two.kar gives
        ' dir/two.txt, with CRLF line ends and a leading CRLF.
        form.FolderBrowserDialog1.SelectedPath = dir
        Answering(AddressOf form.SaveLyricsInAllFilesToolStripMenuItem.PerformClick, "OK")
        Assert.Equal(vbCrLf & "first" & vbCrLf & "song" & vbCrLf, IO.File.ReadAllText(Path.Combine(dir, "one.txt")))
        Assert.Equal(vbCrLf & "second" & vbCrLf, IO.File.ReadAllText(Path.Combine(dir, "two.txt")))
    End Sub

    <Fact>
    Public Sub PageAndPrinterSetupShowsThePageSetupDialog()
        Dim dialogs = Answering(AddressOf form.PageAndPrinterSetupToolStripMenuItem.PerformClick, "OK")
        Assert.Equal("Page Setup", dialogs(0).Text)
    End Sub

    <Fact>
    Public Sub PrintLyricsPrintsAsManyPagesAsTheLyricsNeed()
        ' Records pages instead of sending them to a printer; GetPreviewPageInfo returns the pages
        ' of the last job.
        Dim preview As New PreviewPrintController()
        form.PrintDocument1.PrintController = preview
        OpenFile(WriteMidi("short.mid", Nothing, "a few/", "lines"))
        form.PrintLyricsToolStripMenuItem.PerformClick()
        Assert.Single(preview.GetPreviewPageInfo())

        ' Each of 150 syllables ends with "/", so each fills its own line; the range allows for
        ' the default page size and font.
        OpenFile(WriteMidi("long.mid", Nothing, Enumerable.Range(1, 150).Select(Function(i) "line " & i & "/").ToArray()))
        form.PrintLyricsToolStripMenuItem.PerformClick()
        Assert.InRange(preview.GetPreviewPageInfo().Length, 2, 10)

        form.PrintDocument1.PrintController = New NoPrinter()
        ' NoPrinter throws as the job starts, and the form is expected to report it in a dialog
        ' answered with OK.
        Dim dialogs = Answering(AddressOf form.PrintLyricsToolStripMenuItem.PerformClick, "OK")
        Assert.Equal("Printing Error", dialogs(0).Text)
    End Sub

    <Fact>
    Public Sub SelectAllTextSelectsTheLyrics()
        OpenFile(WriteMidi("a.mid", Nothing, "all of it"))
        form.SelectAllTextToolStripMenuItem.PerformClick()
        Assert.Equal(form.richTextBoxEx1.Text, form.richTextBoxEx1.SelectedText)
    End Sub

    <Fact>
    Public Sub SelectedTextSettingsSetFontAndColour()
        OpenFile(WriteMidi("a.mid", Nothing, "coloured"))
        form.richTextBoxEx1.Select(form.richTextBoxEx1.Text.IndexOf("colo"), 4)
        ' Preset so that OK applies this font and colour to the four selected characters.
        form.FontDialog1.Font = New Font("DejaVu Serif", 20)
        form.FontDialog1.Color = Color.Red
        Answering(AddressOf form.SelectedTextSettingsToolStripMenuItem.PerformClick, "OK")
        Assert.Equal("DejaVu Serif", form.richTextBoxEx1.SelectionFont.Name)
        Assert.Equal(20, form.richTextBoxEx1.SelectionFont.Size)
        Assert.Equal(Color.Red.ToArgb(), form.richTextBoxEx1.SelectionColor.ToArgb())
    End Sub

    <Fact>
    Public Sub ViewSizeScalesTheWindowAndIsRestoredAtTheNextStart()
        Dim normal As Size = form.ClientSize
        Dim font As Single = form.richTextBoxEx1.Font.Size
        form.LargerToolStripMenuItem.PerformClick()
        ' One click of Larger is expected to scale by step_f squared, and the settings file to
        ' hold 2; sizes allow 2 pixels for rounding.
        Dim f As Single = CSng(Field("step_f")) ^ 2
        Assert.InRange(form.ClientSize.Width, normal.Width * f - 2, normal.Width * f + 2)
        Assert.InRange(form.ClientSize.Height, normal.Height * f - 2, normal.Height * f + 2)
        Assert.Equal(font * f, form.richTextBoxEx1.Font.Size, 1)
        Assert.Equal("2", IO.File.ReadAllText(Path.Combine(dir, "selverix", "LyricsFinderUI.ini")))

        ' Reads the settings file from the same dir, so it should open at the scaled size.
        Using restarted As New Form1()
            restarted.Show()
            Assert.Equal(form.ClientSize, restarted.ClientSize)
        End Using
    End Sub

    <Fact>
    Public Sub HelpFileShipsBesideTheProgram()
        ' HelpProvider1 is read as a non-public property; its HelpNamespace is a path relative to
        ' the program's folder.
        Dim helpProvider = CType(GetType(Form1).GetProperty("HelpProvider1", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(form), HelpProvider)
        Dim chm As String = Encoding.ASCII.GetString(IO.File.ReadAllBytes(Path.Combine(Path.GetDirectoryName(GetType(Form1).Assembly.Location), helpProvider.HelpNamespace)))
        Assert.StartsWith("ITSF", chm)
        Assert.Contains("/lfind.htm", chm)
        Assert.Contains("/$FIftiMain", chm)
    End Sub

    <Fact>
    Public Sub RegistrationOpensAtTheViewSize()
        ' Built at factor 1 to give the unscaled size for comparison.
        Dim normal As Size = New Regis(1).ClientSize
        form.LargerToolStripMenuItem.PerformClick()
        ' Read after the click: the factor Form1 passes to the dialog.
        Dim f As Single = CSng(Field("f"))
        Dim regis = CType(Answering(AddressOf form.RegistrationToolStripMenuItem.PerformClick, "OK")(0), Regis)
        Assert.Equal("Registration", regis.Text)
        Assert.InRange(regis.ClientSize.Width, normal.Width * f - 2, normal.Width * f + 2)
    End Sub

    <Fact>
    Public Sub AboutShowsVersionCopyrightMailAndHomepageAtTheViewSize()
        ' Built at factor 1 to give the unscaled size and font.
        Dim normal As About = New About("", "", "", "", 1)
        form.LargerToolStripMenuItem.PerformClick()
        Dim f As Single = CSng(Field("f"))
        Dim about = CType(Answering(AddressOf form.AboutToolStripMenuItem.PerformClick, "OK")(0), About)
        ' Mono's Application.ProductVersion, with no entry assembly under the runner, is that of the calling assembly.
        Assert.Equal("Version " & GetType(Form1).Assembly.GetCustomAttribute(Of AssemblyInformationalVersionAttribute)().InformationalVersion, about.LabelVersion.Text)
        Assert.Equal(Field("copyright"), about.LabelCopyright.Text)
        ' Expected without the mailto: scheme that About strips.
        Assert.Equal("support@lyricstools.example", about.LinkLabelMail.Text)
        Assert.Equal(Field("hp"), about.LinkLabelHomepage.Text)
        Assert.InRange(about.ClientSize.Width, normal.ClientSize.Width * f - 2, normal.ClientSize.Width * f + 2)
        Assert.Equal(normal.Font.Size * f, about.Font.Size, 1)
    End Sub

    <Fact>
    Public Sub ExitEndsTheProgram()
        ' Button1 is expected to close the program, leaving the form disposed.
        form.Button1.PerformClick()
        Assert.True(form.IsDisposed)
    End Sub
    ''' <summary>A print controller that finds no printer, as PrintDocument.Print does when none is set up.</summary>
    Private Class NoPrinter
        Inherits PrintController

        ''' <summary>
        ''' Throws before any page is printed, as when no printer is set up.
        ''' </summary>
        Public Overrides Sub OnStartPrint(ByVal document As PrintDocument, ByVal e As PrintEventArgs)
            Throw New InvalidPrinterException(document.PrinterSettings)
        End Sub
    End Class
End Class
