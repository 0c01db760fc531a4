Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Reflection
Imports Cell_Phone_Image_Converter

Public Class ImageListTests
    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test gets its own empty image and output
    ''' folders.
    ''' </summary>
    Private ReadOnly Images As String = NewFolder()
    Private ReadOnly Output As String = NewFolder()

    Public Sub New()
        ' The bitmaps are blank; only their sizes and formats matter to the conversion tests.
        MakeImage("a.jpg", 800, 600, ImageFormat.Jpeg)
        MakeImage("b.gif", 300, 900, ImageFormat.Gif)
    End Sub

    <Fact>
    Public Sub AddAppendsTheChosenFilesAndCancelAddsNothing()
        ' This stays Nothing if the callback never runs, so the assertion fails instead of passing
        ' by accident.
        Dim listed As String() = Nothing
        RunProgram(Sub(f)
                       f.ListBox2.Items.Add("kept.jpg")
                       f.OpenFileDialog2.InitialDirectory = Images
                       ' The quoted, space-separated names pick both files in one Open.
                       f.OpenFileDialog2.FileName = """a.jpg"" ""b.gif"""
                       ' The answer must be queued before the click, since the click waits in the
                       ' dialog until the timer presses a button.
                       AnswerDialog("Open")
                       f.Button1Add.PerformClick()
                       ' Cancelling the second dialog must leave the list exactly as the first
                       ' Open left it.
                       AnswerDialog("Cancel")
                       f.Button1Add.PerformClick()
                       listed = f.ListBox2.Items.Cast(Of String).ToArray()
                   End Sub)

        ' The existing item comes first and the new paths follow in the order chosen, so Add
        ' appends rather than replaces.
        Assert.Equal({"kept.jpg", Path.Combine(Images, "a.jpg"), Path.Combine(Images, "b.gif")}, listed)
    End Sub

    <Fact>
    Public Sub RemoveTakesEverySelectedItem()
        Dim listed As String() = Nothing
        RunProgram(Sub(f)
                       f.ListBox2.Items.AddRange({"a", "b", "c", "d"})
                       ' Items 0, 2 and 3 are selected, so only "b" at index 1 should remain.
                       f.ListBox2.SetSelected(0, True)
                       f.ListBox2.SetSelected(2, True)
                       f.ListBox2.SetSelected(3, True)
                       f.Button2Remove.PerformClick()
                       listed = f.ListBox2.Items.Cast(Of String).ToArray()
                   End Sub)

        Assert.Equal({"b"}, listed)
    End Sub

    <Fact>
    Public Sub ClearEmptiesTheList()
        ' The -1 sentinel keeps a callback that never ran from passing as an empty list.
        Dim count As Integer = -1
        RunProgram(Sub(f)
                       f.ListBox2.Items.AddRange({"a", "b"})
                       f.Button3Clear.PerformClick()
                       count = f.ListBox2.Items.Count
                   End Sub)

        Assert.Equal(0, count)
    End Sub

    <Fact>
    Public Sub ChangeFolderShowsTheChosenFolderAndCancelKeepsIt()
        Dim shown As String() = Nothing
        RunProgram(Sub(f)
                       f.FolderBrowserDialog1.SelectedPath = Output
                       AnswerDialog("OK")
                       f.Button1.PerformClick()
                       Dim chosen = f.TextBox2.Text
                       ' The second dialog is pointed at another folder, so a Cancel that wrongly
                       ' applied it would show up as Images.
                       f.FolderBrowserDialog1.SelectedPath = Images
                       AnswerDialog("Cancel")
                       f.Button1.PerformClick()
                       shown = {chosen, f.TextBox2.Text}
                   End Sub)

        Assert.Equal({Output, Output}, shown)
    End Sub

    <Fact>
    Public Sub ConvertScalesToThePhoneAndSavesJpegsWithTheCleanedPrefix()
        Dim status As New List(Of String)
        Dim shown As New List(Of Image)
        RunProgram(Sub(f)
                       ' Once visible, the picture box raises Invalidated for each image that Convert puts in it.
                       f.PictureBox1.Visible = True
                       ' Invalidated can fire more than once for the same image, so each image is
                       ' recorded only once.
                       AddHandler f.PictureBox1.Invalidated, Sub() If f.PictureBox1.Image IsNot Nothing AndAlso Not shown.Contains(f.PictureBox1.Image) Then shown.Add(f.PictureBox1.Image)
                       AddHandler f.ToolStripStatusLabel1.TextChanged, Sub() status.Add(f.ToolStripStatusLabel1.Text)
                       f.ListBox2.Items.AddRange({Path.Combine(Images, "a.jpg"), Path.Combine(Images, "b.gif")})
                       ' For this phone the expected sizes put the longer side at 480 and keep the
                       ' aspect ratio: 800x600 times 0.6 is 480x360, and 300x900 times 480/900 is
                       ' 160x480.
                       f.ComboBox1.Text = "AppleiPhone3G"
                       ' "my_pic!" loses its underscore and exclamation mark, giving the "mypic"
                       ' prefix seen in the output names.
                       f.TextBox1.Text = "my_pic!"
                       f.TextBox2.Text = Output
                       f.Button4Convert.PerformClick()
                   End Sub)

        ' The status label changes exactly twice, once at the start of the run and once at its
        ' end.
        Assert.Equal({"Converting.. ", "Ready"}, status)
        ' Each output name is the cleaned prefix plus the source file name, with its original
        ' extension.
        Assert.Equal({"mypica.jpg", "mypicb.gif"}, Directory.GetFiles(Output).Select(AddressOf Path.GetFileName).OrderBy(Function(n) n))
        AssertJpeg("mypica.jpg", 480, 360)
        ' The file keeps its .gif name but must hold JPEG data.
        AssertJpeg("mypicb.gif", 160, 480)
        ' Both sources and the first result are disposed; only the last result stays shown.
        Assert.Equal({True, True, True, False}, shown.Select(AddressOf Disposed))
    End Sub

    <Fact>
    Public Sub ConvertUsesOneHundredForAnUnknownPhoneAndWritesNothingForAnEmptyList()
        Dim status As String = Nothing
        RunProgram(Sub(f)
                       ' "Select Format" is not a phone, so the longer side becomes 100: 300x900
                       ' scales by 100/900 to about 33x100, and AssertJpeg expects 33x100.
                       f.ComboBox1.Text = "Select Format"
                       ' An empty prefix makes the output name the same as the source name.
                       f.TextBox1.Text = ""
                       f.TextBox2.Text = Output
                       f.ListBox2.Items.Add(Path.Combine(Images, "b.gif"))
                       f.Button4Convert.PerformClick()
                       f.ListBox2.Items.Clear()
                       ' The prefix is changed so that any file from the empty-list run would get
                       ' a new name and show up in the folder listing.
                       f.TextBox1.Text = "empty"
                       f.Button4Convert.PerformClick()
                       status = f.ToolStripStatusLabel1.Text
                   End Sub)

        Assert.Equal("Ready", status)
        Assert.Equal({Path.Combine(Output, "b.gif")}, Directory.GetFiles(Output))
        AssertJpeg("b.gif", 33, 100)
    End Sub

    <Fact>
    Public Sub OwnerPrefixShowsTheWaterMarkThenConverts()
        Dim message As String = Nothing
        RunProgram(Sub(f)
                       f.ListBox2.Items.Add(Path.Combine(Images, "a.jpg"))
                       ' This prefix makes Convert show a message box first, and the queued OK
                       ' answer lets the click go on.
                       f.TextBox1.Text = "WhatWouldTheOwnerDo"
                       f.TextBox2.Text = Output
                       ' Mono's message box keeps its text in the internal property UIAMessage.
                       AnswerDialog("OK", Sub(d) message = CStr(d.GetType().GetProperty("UIAMessage", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(d)))
                       f.Button4Convert.PerformClick()
                   End Sub)

        ' The message box text is compared in full.
        Assert.Equal("WaterMark: Sample Owner, 100 Example Street, Sampleville, Example State, 00000", message)
        ' After OK, the conversion still runs with the prefix unchanged.
        Assert.True(File.Exists(Path.Combine(Output, "WhatWouldTheOwnerDoa.jpg")))
    End Sub

    Private Shared Function NewFolder() As String
        Return Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
    End Function

    Private Sub MakeImage(ByVal name As String, ByVal width As Integer, ByVal height As Integer, ByVal format As ImageFormat)
        Using bmp As New Bitmap(width, height)
            bmp.Save(Path.Combine(Images, name), format)
        End Using
    End Sub

    ''' <summary>
    ''' Reading Width on a disposed System.Drawing image throws ArgumentException, so a throw here
    ''' means the image was disposed.
    ''' </summary>
    Private Shared Function Disposed(ByVal img As Image) As Boolean
        Try
            ' Width is never negative, so this comparison only forces the read and gives False for
            ' a live image.
            Return img.Width < 0
        Catch ex As ArgumentException
            Return True
        End Try
    End Function

    Private Sub AssertJpeg(ByVal name As String, ByVal width As Integer, ByVal height As Integer)
        Using img = Image.FromFile(Path.Combine(Output, name))
            ' The raw format's Guid is compared, so the file's content is checked and not its
            ' extension.
            Assert.Equal(ImageFormat.Jpeg.Guid, img.RawFormat.Guid)
            Assert.Equal(New Size(width, height), img.Size)
        End Using
    End Sub
End Class
