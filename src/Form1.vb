' Lets the user bring in a photo by file dialog, drag and drop or clipboard, optionally zoom it,
' place a resizable frame over it and save the framed part as a PNG or JPEG. UserControlBox2 is
' the frame: it is a child of PictureBox1, so its Left and Top are picture coordinates. ListBox1,
' the two check boxes and Button1/Button2 size the frame, and the mouse handlers drag it. Every
' load path sets img, picw, pich and a fresh canvas1 with its Graphics g, which TrackBar1 uses to
' redraw a scaled copy, so zooming does nothing until an image is loaded. Button4 then passes
' PictureBox1.Image and the frame's rectangle to ImageS.
Imports System.Drawing.Imaging
Imports System.Windows.Forms.Design
Imports System.IO
Imports System.Resources


Public Class Form1
    '移動を開始した位置を記憶する
    Private startX As Integer
    ''' <summary>
    ''' startX above and startY hold the grab point inside the frame, in the frame's own
    ''' coordinates; MouseDown sets them and each move reads them.
    ''' </summary>
    Private startY As Integer
    ''' <summary>
    ''' picw and pich are the pixel size of the loaded image and of canvas1, so the zoom always
    ''' scales from the original rather than from an already scaled copy.
    ''' </summary>
    Public picw As Integer
    Public pich As Integer
    ''' <summary>
    ''' canvas1 is declared without a type, so it holds an Object; each load sets it to a Bitmap of
    ''' the image's size, g draws on it, and the zoom shows it in PictureBox1.
    ''' </summary>
    Public canvas1
    Public g As Graphics
    ''' <summary>
    ''' img keeps the unscaled source for every zoom redraw; after a drop or paste it is the same
    ''' object PictureBox1 first shows.
    ''' </summary>
    Public img As Image
    Public Shared IsText As Boolean
    ''' <summary>
    ''' DragEnter sets IsImage and DragDrop reads it to decide whether the dropped path is loaded.
    ''' </summary>
    Public Shared IsImage As Boolean


    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'ドラッグアンドドロップ可能に設定(最初の)
        Me.AllowDrop = True
        '受け入れ許可
        PictureBox1.AllowDrop = True
        ' AutoSize makes PictureBox1 as large as its image, so PictureBox1 coordinates match image
        ' pixels one to one, which the crop relies on.
        PictureBox1.SizeMode = PictureBoxSizeMode.AutoSize
        pct_DD.SizeMode = PictureBoxSizeMode.Zoom
        pct_DD.Visible = False
        Panel3.Controls.Add(PictureBox1)
        ' Making the frame a child of PictureBox1 puts its Left and Top in picture coordinates,
        ' which Button4 passes to ImageS as the crop origin.
        PictureBox1.Controls.Add(UserControlBox2)
        '子コントロールにPanel1を指定する
        Me.Controls.Add(Panel1)
        TrackBar1.Minimum = 1
        TrackBar1.Maximum = 20
        TrackBar1.TickFrequency = 1
        Button1.Enabled = True
        Button2.Enabled = True
        ' Moving the selection from its initial none to 0 raises SelectedValueChanged, which gives
        ' the frame the 264 by 328 preset.
        ListBox1.SelectedIndex = 0
        '最小化ボタンを除去
        MinimizeBox = False


    End Sub

    Private Sub UserControlBox2_Load(sender As Object, e As EventArgs)

    End Sub

    Private Sub UserControlBox2_MouseMove(sender As Object, e As MouseEventArgs) Handles UserControlBox2.MouseMove
        '左ボタンが押されている時だけ移動する
        If e.Button = MouseButtons.Left Then
            Dim uc As Control = CType(sender, Control)
            ' e.X is relative to the frame, which itself moves, so adding e.X - startX keeps the
            ' grab point under the cursor: grabbed at (30, 40), a mouse at (35, 42) shifts the
            ' frame 5 right and 2 down.
            uc.Left = uc.Left + e.X - startX
            uc.Top = uc.Top + e.Y - startY

            'フォームを再描画する
            Me.Refresh()

        End If
    End Sub

    Private Sub UserControlBox2_MouseUp(sender As Object, e As MouseEventArgs) Handles UserControlBox2.MouseUp
        '左ボタンが押されている時だけ移動する
        If e.Button = MouseButtons.Left Then
            Dim uc As Control = CType(sender, Control)
            ' Applies the last step of movement at release, the same way MouseMove does.
            uc.Left = uc.Left + e.X - startX
            uc.Top = uc.Top + e.Y - startY

            'フォームを再描画する
            Me.Refresh()

        End If
    End Sub

    Private Sub UserControlBox2_MouseDown(sender As Object, e As MouseEventArgs) Handles UserControlBox2.MouseDown
        '左ボタンが押され、マウスがクリックされた位置を記憶する
        If e.Button = MouseButtons.Left Then
            startX = e.X
            startY = e.Y
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Only items 0 and 1 may be resized; the other items have fixed sizes, and ListBox1
        ' disables both buttons for them.
        If ListBox1.SelectedIndex < 2 Then
            ' Growth stops when the frame would become wider than the picture; the empty branch
            ' leaves the size unchanged.
            If UserControlBox2.Width + 10 > PictureBox1.Width Then
            Else
                UserControlBox2.Width = UserControlBox2.Width + 10
                If ListBox1.SelectedIndex = 0 Then
                    ' Height follows width by a 1.316 ratio, e.g. width 274 gives CInt(360.584) =
                    ' 361; item 0's preset of 264 by 328 is not on this ratio, so the first click
                    ' also changes the shape.
                    UserControlBox2.Height = CInt(UserControlBox2.Width * 1.316)
                Else
                    If ListBox1.SelectedIndex = 1 Then
                        UserControlBox2.Height = UserControlBox2.Width
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If ListBox1.SelectedIndex < 2 Then
            ' Refuses a step that would take the width below 20, so a width under 30 stays as it
            ' is.
            If UserControlBox2.Width - 10 < 20 Then
            Else
                UserControlBox2.Width = UserControlBox2.Width - 10
                If ListBox1.SelectedIndex = 0 Then
                    UserControlBox2.Height = CInt(UserControlBox2.Width * 1.316)
                Else
                    If ListBox1.SelectedIndex = 1 Then
                        UserControlBox2.Height = UserControlBox2.Width
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim ofd As New OpenFileDialog()

        'はじめのファイル名
        ofd.FileName = "default.png"
        '「ファイルの種類」に表示される選択肢
        ofd.Filter = "画像ファイル(*.png, *.jpg)|*.png;*.jpg |すべてのファイル(*.*)|*.*"
        'はじめのファイルの種類
        ofd.FilterIndex = 2
        '「ファイル名」に表示しているフォルダーを指定する
        ofd.InitialDirectory = "C:\"
        'タイトル
        ofd.Title = "開くファイルを選択してください"
        'ダイアログを閉じる前に現在のディレクトリを復元する
        ofd.RestoreDirectory = True
        '存在しないファイルの名前が指定された場合メッセージを表示する
        ofd.CheckFileExists = True
        'ダイアログボックスを閉じる前に指定するパスが存在しない場合
        '警告メッセージを表示する。DefaultはTrue
        ofd.CheckPathExists = True
        If ofd.ShowDialog() = DialogResult.OK Then
            TextBox1.Text = ofd.FileName
            PictureBox1.ImageLocation = ofd.FileName
            ' img is loaded apart from ImageLocation and keeps the original for zooming;
            ' Image.FromFile holds the file open while img lives.
            img = Image.FromFile(ofd.FileName)
            Me.picw = img.Width
            Me.pich = img.Height
            ' A blank canvas of the image's size is made for the zoom to draw on.
            canvas1 = New System.Drawing.Bitmap(picw, pich)
            g = Graphics.FromImage(canvas1)

        End If
    End Sub
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Dim sfd As New SaveFileDialog()
        Dim posX As Integer, posY As Integer, width As Integer, height As Integer
        '保存ダイアログボックスの既定のファイル名を指定する
        If CheckBox1.Checked Then
            sfd.FileName = "顔写真.png"
        Else
            sfd.FileName = "家紋.png"
        End If
        '「ファイルの種類」に表示される選択肢を指定する
        sfd.Filter = "画像ファイル(*.png, *.jpg)|*.png;*.jpg "
        'initial file type
        sfd.FilterIndex = 2
        'initial directory
        sfd.InitialDirectory = "C:\Allarex\顔写真"
        'ダイアログのタイトル
        sfd.Title = "保存先とファイル名を入力してください"
        'ダイアログを閉じる前に現在のディレクトリを復元する
        sfd.RestoreDirectory = True
        '既に存在するファイル名も選択においてメッセージボックス表示
        sfd.OverwritePrompt = True
        'ダイアログボックスを閉じる前に指定するパスが存在しない場合
        '警告メッセージを表示する。DefaultはTrue
        sfd.CheckPathExists = True

        If sfd.ShowDialog() = DialogResult.OK Then
            posX = UserControlBox2.Left
            ' A frame dragged past the picture's left or top edge has a zero or negative position;
            ' the crop then starts at 2 instead, with width and height unchanged.
            If posX <= 0 Then
                posX = 2
            End If
            posY = UserControlBox2.Top
            If posY <= 0 Then
                posY = 2
            End If
            width = UserControlBox2.Width
            height = UserControlBox2.Height
            ' ImageS crops the picture as shown, whether loaded, dropped, pasted or zoomed.
            ImageS(PictureBox1.Image, posX, posY, width, height, sfd.FileName)
            MsgBox(sfd.FileName + "で保存しました。", , "保存")
            ' Clears the picture and puts the frame back at its starting spot for the next photo.
            PictureBox1.ImageLocation = ""
            PictureBox1.Image = Nothing
            TextBox1.Text = ""
            Button3.Focus()
            UserControlBox2.Left = 171
            UserControlBox2.Top = 87
        End If

    End Sub
    ''' <summary>
    ''' Saves the width by height part of photo, the picture as shown, whose top-left corner is
    ''' (x, y): JPEG when fileName ends in .jpg, else PNG.
    ''' </summary>
    Public Sub ImageS(ByVal photo As Image, ByVal x As Integer, ByVal y As Integer, ByVal width As Integer, ByVal height As Integer, ByVal fileName As String)
        ' The new bitmap starts blank, so any part of the frame lying outside the photo stays
        ' blank in the saved file.
        Using part As New Bitmap(width, height), gp As Graphics = Graphics.FromImage(part)
            ' Drawing the photo at (-x, -y) puts its pixel (x, y) at the corner.
            gp.DrawImage(photo, -x, -y, photo.Width, photo.Height)
            ' The test ignores case but matches only .jpg: a name ending .JPG is saved as JPEG,
            ' while .jpeg or any other ending gives PNG data.
            If fileName.ToLower().EndsWith(".jpg") Then
                part.Save(fileName, ImageFormat.Jpeg)
            Else
                part.Save(fileName, ImageFormat.Png)
            End If
        End Using
    End Sub
    ''' <summary>
    ''' Sets the 1.316 ratio and selects item 0; if the list was on another item, the change event
    ''' then resets the frame to 264 by 328, but if item 0 was already selected no event fires and
    ''' the ratio height stays.
    ''' </summary>
    Private Sub CheckBox1_Click(sender As Object, e As EventArgs) Handles CheckBox1.Click
        UserControlBox2.Height = CInt(UserControlBox2.Width * 1.316)
        ListBox1.SelectedIndex = 0
        CheckBox2.Checked = False
    End Sub

    Private Sub CheckBox2_Click(sender As Object, e As EventArgs) Handles CheckBox2.Click
        ' Squares the frame and selects item 1; as with CheckBox1, the 264 by 264 preset replaces
        ' this only when the selection actually changes.
        UserControlBox2.Height = UserControlBox2.Width
        ListBox1.SelectedIndex = 1
        CheckBox1.Checked = False
    End Sub

    Private Sub TrackBar1_ValueChanged(sender As Object, e As EventArgs) Handles TrackBar1.ValueChanged
        ' Before any image is loaded, g and img are Nothing; the empty Catch swallows the
        ' resulting exception, so moving the slider then does nothing.
        Try
            Dim m As Single
            ' The slider runs from 1 to 20, so m goes from 0.1 to 2.0; value 15 draws the image at
            ' 1.5 times on a canvas of the original size, so the part beyond picw by pich is cut
            ' off.
            If TrackBar1.Value = 10 Then
                m = 1
            Else
                m = TrackBar1.Value / 10
            End If
            ' Each redraw starts from img, so zooming never compounds, and clearing first removes
            ' the previous, larger drawing.
            g.Clear(Me.BackColor)
            g.DrawImage(img, 0, 0, picw * m, pich * m)
            PictureBox1.Image = canvas1
        Catch ex As Exception
        End Try

    End Sub

    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox1.SelectedIndexChanged

    End Sub
    Private Sub ListBox1_SelectedValueChanged(sender As Object, e As EventArgs) Handles ListBox1.SelectedValueChanged
        ' Each item is a preset frame size; items 2 to 9 are fixed, so the resize buttons are
        ' disabled for them, matching the index < 2 guard in Button1_Click and Button2_Click.
        Select Case ListBox1.SelectedIndex
            Case 0
                UserControlBox2.Width = 264
                UserControlBox2.Height = 328
                Button1.Enabled = True
                Button2.Enabled = True
            Case 1
                UserControlBox2.Width = 264
                UserControlBox2.Height = 264
                Button1.Enabled = True
                Button2.Enabled = True
            Case 2
                UserControlBox2.Width = 91
                UserControlBox2.Height = 113
                Button1.Enabled = False
                Button2.Enabled = False
            Case 3
                UserControlBox2.Width = 94
                UserControlBox2.Height = 113
                Button1.Enabled = False
                Button2.Enabled = False
            Case 4
                UserControlBox2.Width = 113
                UserControlBox2.Height = 151
                Button1.Enabled = False
                Button2.Enabled = False
            Case 5
                UserControlBox2.Width = 151
                UserControlBox2.Height = 151
                Button1.Enabled = False
                Button2.Enabled = False
            Case 6
                UserControlBox2.Width = 132
                UserControlBox2.Height = 170
                Button1.Enabled = False
                Button2.Enabled = False
            Case 7
                UserControlBox2.Width = 151
                UserControlBox2.Height = 189
                Button1.Enabled = False
                Button2.Enabled = False
            Case 8
                UserControlBox2.Width = 151
                UserControlBox2.Height = 208
                Button1.Enabled = False
                Button2.Enabled = False
            Case 9
                UserControlBox2.Width = 170
                UserControlBox2.Height = 227
                Button1.Enabled = False
                Button2.Enabled = False

        End Select

    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Form2.Show()
    End Sub

    Private Sub Form1_DragEnter(sender As Object, e As DragEventArgs) Handles PictureBox1.DragEnter, TextBox1.DragEnter, Me.DragEnter
        ' Each drag entry resets the picture and IsImage, so a drop loads only when this entry has
        ' checked the file.
        PictureBox1.Image = Nothing
        IsImage = False
        Dim drags() As String
        ' GetData gives Nothing for drags that carry no file list, which fnc_FileSystemType maps
        ' to None.
        drags = CType(e.Data.GetData(DataFormats.FileDrop),
                          String())
        Select Case fnc_FileSystemType(drags)

            Case "File"
                'ファイルの場合は許可する
                e.Effect = DragDropEffects.Copy
                ' Label_FileName carries the dragged path from here to Form1_DragDrop.
                Label_FileName.Text = drags(0)
                ' A text file keeps the Copy effect but leaves IsImage False, so the drop reports
                ' it as not accepted; files with any other unlisted extension end the same way.
                If fnc_IsText(Label_FileName.Text) = True Then
                    Exit Sub
                End If
                If fnc_IsImage(Label_FileName.Text) = True Then
                    IsImage = True
                    Dim shown As Image = pct_DD.Image
                    pct_DD.Image = Image.FromFile(Label_FileName.Text)
                    ' The preview loaded on an earlier enter is let go, with its file.
                    If shown IsNot Nothing Then
                        shown.Dispose()
                    End If
                    pct_DD.Visible = True
                    Exit Sub
                End If


            Case "Folder"
                'フォルダの場合
                e.Effect = DragDropEffects.None
                Label_FileName.Text = "フォルダーはドラッグ＆ドロップできません"


            Case Else
                'ドラッグはできるがファイルでもフォルダでもない場合
                e.Effect = DragDropEffects.None
                Label_FileName.Text = "ドラッグ対象が不明です"


        End Select
    End Sub


    Private Sub Form1_DragOver(sender As Object, e As DragEventArgs) Handles PictureBox1.DragOver, TextBox1.DragOver, Me.DragOver
        Dim pos As Point = Me.PointToClient(Cursor.Position)
        ' The preview follows the cursor, offset 20 pixels right and down, in the form's client
        ' coordinates.
        pct_DD.Location = New Point(pos.X + 20, pos.Y + 20)
    End Sub

    Private Sub Form1_DragDrop(sender As Object, e As DragEventArgs) Handles PictureBox1.DragDrop, TextBox1.DragDrop, Me.DragDrop
        TextBox1.Text = ""
        ' IsImage is Shared, so Form1.IsImage reads the same field that DragEnter set.
        If Form1.IsImage = True Then
            ' The file is loaded a second time, apart from the preview in pct_DD; img then refers
            ' to the same object as PictureBox1.Image.
            PictureBox1.Image = Image.FromFile(Label_FileName.Text)
            pct_DD.Visible = False
            img = PictureBox1.Image
            picw = img.Width
            pich = img.Height
            canvas1 = New System.Drawing.Bitmap(picw, pich)
            g = Graphics.FromImage(canvas1)
            TextBox1.Text = Label_FileName.Text
        Else
            TextBox1.Text = "ドラッグ＆ドロップ対象外のファイルです"

        End If

    End Sub
    Private Function fnc_FileSystemType(ByVal drags() As String) As String
        ' Only the first dragged path is checked; a path that is neither a file nor a folder also
        ' gives None.
        If drags Is Nothing OrElse drags.Length = 0 Then
            Return "None"
        End If
        If File.Exists(drags(0)) Then
            Return "File"
        ElseIf Directory.Exists(drags(0)) Then
            Return "Folder"
        Else
            Return "None"
        End If
    End Function
    Private Function fnc_IsText(ByVal fileName As String) As Boolean
        Dim TextExt() As String = {".txt", ".csv", ".htm", ".html"}
        ' GetExtension returns an empty string for a name with no extension, which matches no
        ' entry; ToLower makes the match case-insensitive, so .HTML counts.
        Dim sExt As String = Path.GetExtension(fileName)

        For i As Integer = 0 To TextExt.Length - 1
            If sExt.ToLower() = TextExt(i) Then
                Return True
            End If
        Next
        Return False
    End Function

    Private Function fnc_IsImage(ByVal fileName As String) As Boolean
        Dim ImageExt() As String = {".jpg", ".jpeg", ".png", ".gif", ".bmp"}
        Dim sExt As String = Path.GetExtension(fileName)

        For i As Integer = 0 To ImageExt.Length - 1
            ' Matches the same way as fnc_IsText, e.g. photo.JPEG counts as an image.
            If sExt.ToLower() = ImageExt(i) Then
                Return True
            End If
        Next
        Return False
    End Function

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        If Clipboard.ContainsImage() Then
            img = Clipboard.GetImage()

            ' If GetImage returns Nothing, a warning is shown and the current picture and canvas
            ' are kept.
            If img Is Nothing Then
                MessageBox.Show("画像ファイルではありません。",
                                        "ファイルエラー", MessageBoxButtons.OK, MessageBoxIcon.Warning)

            Else
                PictureBox1.Image = img
                picw = img.Width
                pich = img.Height
                canvas1 = New System.Drawing.Bitmap(picw, pich)
                g = Graphics.FromImage(canvas1)

            End If
        End If
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Process.Start("EXPLORER.EXE", "C:\My Documents\My Pictures")

    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        Close()
    End Sub
    Private Sub Panel3_Scroll(sender As Object, e As ScrollEventArgs) Handles Panel3.Scroll

    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub RadioButton1_Click(sender As Object, e As EventArgs) Handles RadioButton1.Click
        ' The handler inverts Checked itself, so each click toggles the button; unchecked hides
        ' ListBox1, Button5 and Form2, and checked shows the first two again.
        RadioButton1.Checked = Not RadioButton1.Checked


        If RadioButton1.Checked = True Then
        Else
            ListBox1.Visible = False
            Button5.Visible = False
            If Form2.Visible = True Then
                Form2.Visible = False
            End If
            Exit Sub

        End If
        ListBox1.Visible = True
        Button5.Visible = True


    End Sub

    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged

    End Sub
End Class
