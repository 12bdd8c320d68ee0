Imports System.Drawing.Imaging
Imports System.IO
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What Form1 does, run through the form itself: controls found by name, buttons
''' clicked, and the protected On... methods raised where no public call reaches a handler.
''' </summary>
Public Class Form1Tests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance of this class for each test, so every test gets its own Form1,
    ''' and the assembly attribute keeps tests from running at once.
    ''' </summary>
    Private ReadOnly form As New Form1()
    ''' <summary>
    ''' Paths handed out by TempName, kept so Dispose can delete them even when a test fails
    ''' partway.
    ''' </summary>
    Private ReadOnly made As New List(Of String)

    Public Sub New()
        ' Showing the form creates its window and raises Load, so each test starts from the form
        ' as it first appears.
        form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The form is disposed before the files are deleted; File.Delete does not throw for a path
        ' that does not exist, so a temp name that was never written is harmless.
        form.Dispose()
        For Each f In made
            File.Delete(f)
        Next
    End Sub

    Private Function Find(Of T As Control)(name As String) As T
        ' Searching all children also finds controls nested in containers; the first match is
        ' taken, and a missing name throws IndexOutOfRangeException.
        Return CType(form.Controls.Find(name, True)(0), T)
    End Function

    Private Shared Sub Raise(target As Control, method As String, e As EventArgs)
        ' The method is looked up on Control by name alone, so it must not be overloaded there;
        ' Invoke dispatches virtually, so any override in the target's class runs and the matching
        ' event reaches its handlers.
        GetType(Control).GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(target, {e})
    End Sub

    Private Function TempName(ext As String) As String
        ' A fresh GUID keeps names apart across tests and runs; registering the path before
        ' anything is written means Dispose cleans it up regardless.
        Dim name = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ext)
        made.Add(name)
        Return name
    End Function

    ' A photo in four coloured quarters, so that a pixel tells where it came from.
    Private Function Photo(width As Integer, height As Integer) As String
        Dim name = TempName(".png")
        Using bmp As New Bitmap(width, height), g = Graphics.FromImage(bmp)
            g.Clear(Color.Red)
            ' With integer halves at 60 by 40, blue covers x 30–59, y 0–19, lime x 0–29, y 20–39,
            ' and yellow the rest; with an odd width such as 5 the last column stays red.
            g.FillRectangle(Brushes.Blue, width \ 2, 0, width \ 2, height \ 2)
            g.FillRectangle(Brushes.Lime, 0, height \ 2, width \ 2, height \ 2)
            g.FillRectangle(Brushes.Yellow, width \ 2, height \ 2, width \ 2, height \ 2)
            ' PNG is lossless, so every pixel read back keeps the exact colour drawn.
            bmp.Save(name, ImageFormat.Png)
        End Using
        Return name
    End Function

    Private Function Drag(data As IDataObject) As DragEventArgs
        ' The effect starts as None; whatever the DragEnter handler sets is read back from this
        ' same object.
        Dim e As New DragEventArgs(data, 0, 0, 0, DragDropEffects.All, DragDropEffects.None)
        Raise(form, "OnDragEnter", e)
        Return e
    End Function

    Private Sub Drop(fileName As String)
        ' DragEnter is raised first and then DragDrop on the same arguments, as a real drop does,
        ' so anything DragEnter prepares is in place.
        Raise(form, "OnDragDrop", Drag(New DataObject(DataFormats.FileDrop, {fileName})))
    End Sub

    Private Shared Sub AssertQuarters(image As Bitmap, left As Integer, top As Integer, right As Integer, bottom As Integer)
        ' Colours are compared as ARGB because Color equality also compares whether a value is a
        ' named colour, and pixels read back never are.
        Assert.Equal(Color.Red.ToArgb(), image.GetPixel(left, top).ToArgb())
        Assert.Equal(Color.Blue.ToArgb(), image.GetPixel(right, top).ToArgb())
        Assert.Equal(Color.Lime.ToArgb(), image.GetPixel(left, bottom).ToArgb())
        Assert.Equal(Color.Yellow.ToArgb(), image.GetPixel(right, bottom).ToArgb())
    End Sub

    <Fact>
    Public Sub StartOpensForm1WithItsFrameAndIcon()
        ' The VB application framework class in the PhotoCut4 root namespace; True lets
        ' CreateInstance use a non-public constructor.
        Dim app = GetType(Form1).Assembly.GetType("PhotoCut4.My.MyApplication")
        Dim instance = Activator.CreateInstance(app, True)
        ' OnCreateMainForm is where that class assigns MainForm, so afterwards MainForm holds the
        ' form the program opens.
        app.GetMethod("OnCreateMainForm", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(instance, Nothing)
        Using main As Form1 = app.GetProperty("MainForm", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(instance)
            main.Show()
            Assert.Equal("写真切取りVer1.0", main.Text)
            Assert.NotNull(main.Icon)
            ' By default the frame is 264 by 328 and CheckBox1 is ticked.
            Assert.Equal(New Size(264, 328), main.Controls.Find("UserControlBox2", True)(0).Size)
            Assert.True(CType(main.Controls.Find("CheckBox1", True)(0), CheckBox).Checked)
        End Using
        ' The program itself starts and keeps running until it is closed. The runner loads a shadow
        ' copy of it, so it is started from the test's own folder.
        Using program = Process.Start("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "PhotoCut4.exe") & """")
            ' False means the process was still alive after five seconds, so it started without
            ' exiting; Kill then ends it so the run does not hang.
            Assert.False(program.WaitForExit(5000))
            program.Kill()
        End Using
    End Sub

    <Fact>
    Public Sub DropShowsAnImageAndAnswersOtherDrops()
        Dim picture = Find(Of PictureBox)("PictureBox1")
        Dim preview = Find(Of PictureBox)("pct_DD")
        Dim dropped = Photo(60, 40)
        Dim e = Drag(New DataObject(DataFormats.FileDrop, {dropped}))
        ' DragEnter with a file accepts it as Copy and shows the pct_DD preview.
        Assert.Equal(DragDropEffects.Copy, e.Effect)
        Assert.True(preview.Visible)
        Raise(form, "OnDragOver", e)
        Dim cursorAt = form.PointToClient(Cursor.Position)
        ' DragOver places the preview 20 pixels right of and below the cursor, in form
        ' coordinates.
        Assert.Equal(New Point(cursorAt.X + 20, cursorAt.Y + 20), preview.Location)
        Raise(form, "OnDragDrop", e)
        ' DragDrop hides the preview, puts the path in TextBox1 and loads the photo at its own 60
        ' by 40.
        Assert.False(preview.Visible)
        Assert.Equal(dropped, Find(Of TextBox)("TextBox1").Text)
        Assert.Equal(New Size(60, 40), picture.Image.Size)

        Dim text = TempName(".txt")
        File.WriteAllText(text, "not a photo")
        ' A file that is not an image is answered with a message in TextBox1 instead of its path.
        Drop(text)
        Assert.Equal("ドラッグ＆ドロップ対象外のファイルです", Find(Of TextBox)("TextBox1").Text)

        Dim label = Find(Of Label)("Label_FileName")
        ' The temp folder is a directory, so it is refused with None and a message in
        ' Label_FileName; data that is not a file drop is refused the same way with another
        ' message.
        Assert.Equal(DragDropEffects.None, Drag(New DataObject(DataFormats.FileDrop, {Path.GetTempPath()})).Effect)
        Assert.Equal("フォルダーはドラッグ＆ドロップできません", label.Text)
        Assert.Equal(DragDropEffects.None, Drag(New DataObject(DataFormats.Text, "words")).Effect)
        Assert.Equal("ドラッグ対象が不明です", label.Text)
    End Sub

    <Fact>
    Public Sub PasteWithNoImageOnTheClipboardDoesNothing()
        Clipboard.SetText("no image")
        Find(Of Button)("Button7").PerformClick()
        ' With only text on the clipboard, Button7 leaves PictureBox1 without an image.
        Assert.Null(Find(Of PictureBox)("PictureBox1").Image)
    End Sub

    <Fact>
    Public Sub SliderRedrawsThePhotoAtValueOverTen()
        Drop(Photo(40, 20))
        Dim picture = Find(Of PictureBox)("PictureBox1")
        ' The slider value over ten is the zoom, here 2.0: the 20 by 10 red quarter doubles to 40
        ' by 20 and fills the whole canvas, so (35, 15) is red.
        form.TrackBar1.Value = 20
        ' At 2.0 the canvas of the photo's size holds only the zoomed red quarter.
        Assert.Equal(Color.Red.ToArgb(), CType(picture.Image, Bitmap).GetPixel(35, 15).ToArgb())
        ' At 0.5 the photo is drawn 20 by 10 in the top left corner with quarters split at x 10
        ' and y 5, so (5,2), (15,2), (5,7), (15,7) fall in red, blue, lime and yellow, while
        ' (30,15) lies outside the drawing.
        form.TrackBar1.Value = 5
        Dim shown As Bitmap = picture.Image
        AssertQuarters(shown, 5, 2, 15, 7)
        Assert.Equal(form.BackColor.ToArgb(), shown.GetPixel(30, 15).ToArgb())
    End Sub

    <Fact>
    Public Sub LeftDragMovesTheFrame()
        Dim frame = Find(Of UserControlBox)("UserControlBox2")
        Dim start = frame.Location
        ' The press at (10, 10) is the grip; moving with the left button to (40, 25) shifts the
        ' frame by (30, 15).
        Raise(frame, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 10, 10, 0))
        Raise(frame, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 40, 25, 0))
        Assert.Equal(New Point(start.X + 30, start.Y + 15), frame.Location)
        ' A move with no button held does not drag.
        Raise(frame, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 90, 90, 0))
        Assert.Equal(New Point(start.X + 30, start.Y + 15), frame.Location)
        ' Releasing at (15, 12) shifts once more by its offset from the grip, (5, 2), giving (35,
        ' 17) in all.
        Raise(frame, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 15, 12, 0))
        Assert.Equal(New Point(start.X + 35, start.Y + 17), frame.Location)
    End Sub

    <Fact>
    Public Sub GrowAndShrinkKeepTheRatioWithinTheirBounds()
        Drop(Photo(300, 200))
        Dim frame = Find(Of UserControlBox)("UserControlBox2")
        Dim grow = Find(Of Button)("Button1")
        Dim shrink = Find(Of Button)("Button2")
        Dim picture = Find(Of PictureBox)("PictureBox1")
        grow.PerformClick()
        ' One grow from the default 264 by 328 gives 274 by 361.
        Assert.Equal(New Size(274, 361), frame.Size)
        For i = 1 To 10
            grow.PerformClick()
        Next
        ' Growth stops within nine pixels of the picture box's width.
        Assert.InRange(frame.Width, picture.Width - 9, picture.Width)
        For i = 1 To 40
            shrink.PerformClick()
        Next
        ' Shrinking stops at 24 by 32.
        Assert.Equal(New Size(24, 32), frame.Size)
        Find(Of ListBox)("ListBox1").SelectedIndex = 1
        shrink.PerformClick()
        ' With the second ListBox1 entry selected, shrinking yields 254 by 254 instead.
        Assert.Equal(New Size(254, 254), frame.Size)
    End Sub

    <Fact>
    Public Sub CheckBoxesExcludeEachOtherAndSetTheRatio()
        Dim face = Find(Of CheckBox)("CheckBox1")
        Dim crest = Find(Of CheckBox)("CheckBox2")
        Dim frame = Find(Of UserControlBox)("UserControlBox2")
        ' Ticking CheckBox2 unticks CheckBox1 and makes the frame square at the same width of 264;
        ' ticking CheckBox1 again restores 264 by 328.
        Raise(crest, "OnClick", EventArgs.Empty)
        Assert.True(crest.Checked)
        Assert.False(face.Checked)
        Assert.Equal(New Size(264, 264), frame.Size)
        Raise(face, "OnClick", EventArgs.Empty)
        Assert.True(face.Checked)
        Assert.False(crest.Checked)
        Assert.Equal(New Size(264, 328), frame.Size)
    End Sub

    <Fact>
    Public Sub OtherSizesShowPrintSizesThatCannotBeResizedAndTheReferenceWindow()
        Dim other = Find(Of RadioButton)("RadioButton1")
        Dim list = Find(Of ListBox)("ListBox1")
        Dim grow = Find(Of Button)("Button1")
        Dim frame = Find(Of UserControlBox)("UserControlBox2")
        ' Mono's RadioButton.OnClick toggles Checked even with AutoCheck False, unlike .NET's, and the
        ' handler toggles it again; so the handler is called as a click calls it.
        Dim click = Sub() GetType(Form1).GetMethod("RadioButton1_Click", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(form, {other, EventArgs.Empty})
        ' The first call shows the print-size list.
        click()
        Assert.True(list.Visible)
        ' Entry 9 sets the frame to 170 by 227 and disables both Button1 and Button2.
        list.SelectedIndex = 9
        Assert.Equal(New Size(170, 227), frame.Size)
        Assert.False(grow.Enabled)
        Assert.False(Find(Of Button)("Button2").Enabled)
        ' Even when enabled, the buttons leave a print size as it is.
        grow.Enabled = True
        grow.PerformClick()
        Assert.Equal(New Size(170, 227), frame.Size)

        Find(Of Button)("Button5").PerformClick()
        ' Single also checks that exactly one Form2 is open.
        Dim reference = Application.OpenForms.OfType(Of Form2)().Single()
        Assert.True(reference.Visible)
        Assert.Equal("参照", reference.Text)
        ' A second call hides the list, Button5 and the reference window.
        click()
        Assert.False(list.Visible)
        Assert.False(Find(Of Button)("Button5").Visible)
        Assert.False(reference.Visible)
    End Sub

    <Fact>
    Public Sub ImageSSavesWhatTheFrameHoldsOfThePictureShown()
        Dim path = Photo(80, 60)
        Dim picture = Find(Of PictureBox)("PictureBox1")
        Drop(path)
        ' At 0.5 the 80 by 60 photo is drawn 40 by 30, with quarters split at x 20 and y 15.
        form.TrackBar1.Value = 5
        Dim atHalf = TempName(".png")
        ' The 20 by 20 crop at (10, 5) covers x 10–29, y 5–24, so saved (5,5), (15,5), (5,15),
        ' (15,15) come from (15,10), (25,10), (15,20), (25,20): red, blue, lime, yellow.
        form.ImageS(picture.Image, 10, 5, 20, 20, atHalf)
        Using saved As New Bitmap(atHalf)
            Assert.Equal(New Size(20, 20), saved.Size)
            Assert.Equal(ImageFormat.Png.Guid, saved.RawFormat.Guid)
            AssertQuarters(saved, 5, 5, 15, 15)
        End Using
        ' A photo dropped after zooming is shown at its own size until the slider moves again.
        Drop(path)
        Dim atOne = TempName(".png")
        ' At full size the split is at x 40 and y 30, so the crop at (30, 20) again puts one pixel
        ' of each quarter at (5,5), (15,5), (5,15), (15,15).
        form.ImageS(picture.Image, 30, 20, 20, 20, atOne)
        Using saved As New Bitmap(atOne)
            AssertQuarters(saved, 5, 5, 15, 15)
        End Using
        Dim jpeg = TempName(".jpg")
        ' A .jpg name is saved as JPEG; only the format is checked, since JPEG is lossy and
        ' colours would not match exactly.
        form.ImageS(picture.Image, 0, 0, 16, 16, jpeg)
        Using saved As New Bitmap(jpeg)
            Assert.Equal(ImageFormat.Jpeg.Guid, saved.RawFormat.Guid)
        End Using
    End Sub

    ''' <summary>
    ''' The test passes as long as the click raises no exception.
    ''' </summary>
    <Fact>
    Public Sub ExplorerButtonStartsExplorer()
        ' EXPLORER.EXE is looked up on PATH, where the test command puts stubs/.
        Find(Of Button)("Button6").PerformClick()
    End Sub

    <Fact>
    Public Sub CloseButtonClosesTheForm()
        ' Closing a modeless form disposes it, so IsDisposed shows that Button8 closed it; the
        ' later Dispose call does nothing more on a disposed form.
        Find(Of Button)("Button8").PerformClick()
        Assert.True(form.IsDisposed)
    End Sub
End Class
