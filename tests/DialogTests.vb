''' <summary>
''' 仕事4 (プレビューと保存ダイアログ)、仕事6 (設定)、仕事7 (ヘルプ)、仕事8 (バージョン情報)。
''' </summary>
Public Class DialogTests

    '---- フォーム上のコントロールを型で探す
    Private Function Find(Of T As Control)(ByVal parent As Control) As List(Of T)
        ' Recurses into every child, so controls nested inside containers are found too; the
        ' parent itself is never included.
        Dim found As New List(Of T)
        For Each c As Control In parent.Controls
            If TypeOf c Is T Then found.Add(CType(c, T))
            found.AddRange(Find(Of T)(c))
        Next
        Return found
    End Function

    <Fact>
    Public Sub PreviewShowsEachResultAndSaveDialogSavesUnderChosenNameOrNothing()
        Dim dir As String = NewFolder()
        ' SizePosition 0 selects the first size button (1280), and with the save-dialog flag
        ' unset, each drop opens a modal save dialog.
        Dim f As LnResize.Main = StartMain("RefineFlag", 0, "SizePosition", 0)
        Dim view As LnResize.View1 = CType(PrivateField(f, "m_View1"), LnResize.View1)
        Dim shown As New List(Of String)
        ' The first dialog gets a typed file name and is accepted, and the second is cancelled, so
        ' only one output file should appear.
        OnModal(Sub(dlg)
                    shown.Add(String.Join(" ", view.Visible, view.PictureBox1.Image.Size, view.ClientSize))
                    ' The exact-type check skips ComboBox subclasses, and the editable DropDown
                    ' box is taken as the file name field.
                    Find(Of ComboBox)(dlg).First(Function(c) c.GetType() Is GetType(ComboBox) And c.DropDownStyle = ComboBoxStyle.DropDown).Text = dir + "/chosen.jpg"
                    CType(dlg.AcceptButton, Button).PerformClick()
                End Sub,
                Sub(dlg)
                    ' The preview is captured while the save dialog is open, and it shows the
                    ' second image scaled to 1280 on its long side: 1200x1800 becomes 853x1280.
                    shown.Add(String.Join(" ", view.Visible, view.PictureBox1.Image.Size, view.ClientSize))
                    CType(dlg.CancelButton, Button).PerformClick()
                End Sub)
        Drop(f, MakeImage(dir + "/first.png", 1600, 1200, ImageFormat.Png), MakeImage(dir + "/second.png", 1200, 1800, ImageFormat.Png))
        ' The preview ends hidden but not disposed, so it can be shown again.
        Assert.False(view.Visible)
        Assert.False(view.IsDisposed)
        f.Close()
        ' README のテストコマンドの画面 1280x1024 に収まるよう、プレビューは 1/2 で表示される
        Assert.Equal({"True {Width=1280, Height=960} {Width=640, Height=480}", "True {Width=853, Height=1280} {Width=426, Height=640}"}, shown)
        ' The file is saved under the chosen name with the scaled size, not beside the source.
        Assert.Equal("1280x960 Format24bppRgb", ImageInfo(dir + "/chosen.jpg"))
        ' There are three files: the two sources plus chosen.jpg, since the cancelled dialog wrote
        ' nothing.
        Assert.Equal(3, IO.Directory.GetFiles(dir).Length)
    End Sub

    '---- JPEG の最初の量子化テーブルの最初の値 (品質が低いほど大きい)
    Private Function FirstQuantizer(ByVal path As String) As Integer
        ' Scans for the first FF DB byte pair. When the byte four positions on is 16 or more, the
        ' first value is read big-endian from two bytes, otherwise from one. Returns -1 if the
        ' pair never appears.
        Dim bytes() As Byte = IO.File.ReadAllBytes(path)
        For i As Integer = 0 To bytes.Length - 2
            If bytes(i) = &HFF And bytes(i + 1) = &HDB Then Return If(bytes(i + 4) >= &H10, bytes(i + 5) * 256 + bytes(i + 6), bytes(i + 5))
        Next
        Return -1
    End Function

    <Fact>
    Public Sub SettingsDialogShowsCurrentValuesOkAppliesThemAndCancelChangesNothing()
        Dim dir As String = NewFolder()
        ' Only refinement is preset, so the other values shown in the dialog are the program's
        ' defaults.
        Dim f As LnResize.Main = StartMain("RefineFlag", 0)
        Dim seen As String = Nothing
        f.rdo01.Checked = True
        ' Three settings sessions run in order: change and accept, switch to BMP and accept, then
        ' change and cancel.
        OnModal(Sub(frm)
                    Dim dlg As LnResize.Setting = CType(frm, LnResize.Setting)
                    seen = String.Join(" ", dlg.nudPixels1.Value, dlg.nudPixels5.Value, dlg.nudJpeg.Value, dlg.nudHosei.Value, dlg.chBox1.Checked, dlg.chBox2.Checked, dlg.rdoJPEG.Checked)
                    dlg.nudPixels1.Value = 100
                    dlg.nudJpeg.Value = 5
                    dlg.chBox1.Checked = False
                    dlg.Button1.PerformClick()
                End Sub,
                Sub(frm)
                    Dim dlg As LnResize.Setting = CType(frm, LnResize.Setting)
                    dlg.rdoBMP24.Checked = True
                    dlg.Button1.PerformClick()
                End Sub,
                Sub(frm)
                    Dim dlg As LnResize.Setting = CType(frm, LnResize.Setting)
                    dlg.nudPixels1.Value = 200
                    dlg.rdoJPEG.Checked = True
                    ' Button2 discards these edits, so the first size stays 100 and the output
                    ' stays BMP.
                    dlg.Button2.PerformClick()
                End Sub)
        f.MenuItem1.PerformClick()
        ' The defaults seen are sizes 1280 and 320, JPEG quality 80, correction 50, first box
        ' checked, second unchecked, and JPEG format.
        Assert.Equal("1280 320 80 50 True False True", seen)
        ' Accepting updates the main window's first size button at once.
        Assert.Equal("100", f.rdo01.Text)
        Drop(f, MakeImage(dir + "/a.png", 400, 200, ImageFormat.Png))
        ' 400x200 scaled to a long side of 100 gives 100x50.
        Assert.Equal("100x50 Format24bppRgb", ImageInfo(dir + "/a.jpg"))
        ' Quality 5 yields a coarser table, so its first value exceeds 50.
        Assert.True(FirstQuantizer(dir + "/a.jpg") > 50)

        f.MenuItem1.PerformClick()
        Drop(f, dir + "/a.png")
        ' Same size, now written as a BMP beside the source.
        Assert.Equal("100x50 Format24bppRgb", ImageInfo(dir + "/a.bmp"))

        f.MenuItem1.PerformClick()
        Assert.Equal("100", f.rdo01.Text)
        ' Deleting the BMP first shows that the next drop, after the cancelled dialog, still
        ' writes BMP.
        IO.File.Delete(dir + "/a.bmp")
        Drop(f, dir + "/a.png")
        f.Close()
        Assert.Equal("100x50 Format24bppRgb", ImageInfo(dir + "/a.bmp"))
    End Sub

    <Fact>
    Public Sub HelpMenuOpensTheHelpFileBuiltBesideTheProgram()
        ' README の起動コマンドと同じく、プログラムのフォルダから xchm をヘルプビューアにする
        Environment.CurrentDirectory = IO.Path.GetDirectoryName(GetType(LnResize.Main).Assembly.Location)
        Environment.SetEnvironmentVariable("MONO_HELP_VIEWER", "xchm")
        Dim f As LnResize.Main = StartMain()
        f.MenuItem4.PerformClick()
        f.Close()
        Dim viewer As Process = Nothing
        ' Polls up to 50 times at 100 ms, about five seconds, for the viewer process to appear.
        For i As Integer = 1 To 50
            viewer = Process.GetProcessesByName("xchm").SingleOrDefault()
            If viewer IsNot Nothing Then Exit For
            Threading.Thread.Sleep(100)
        Next
        ' Reads the viewer's arguments from the Linux proc file system, where they are
        ' NUL-separated; args(1) is the help file path it was given.
        Dim args() As String = IO.File.ReadAllText("/proc/" + viewer.Id.ToString() + "/cmdline").TrimEnd(ChrW(0)).Split(ChrW(0))
        viewer.Kill()
        Dim bytes() As Byte = IO.File.ReadAllBytes(args(1))
        ' This is a bare name resolved against the working directory set above.
        Assert.Equal("LnResize.chm", args(1))
        ' The ITSF header and an index page entry confirm a built compiled help file.
        Assert.Equal("ITSF", Text.Encoding.ASCII.GetString(bytes, 0, 4))
        Assert.Contains("/index.html", Text.Encoding.ASCII.GetString(bytes))
    End Sub

    <Fact>
    Public Sub AboutBoxShowsNameAndVersionAndOkClosesIt()
        Dim f As LnResize.Main = StartMain()
        Dim texts As New List(Of String)
        OnModal(Sub(box)
                    ' All label texts in the box, including nested ones, are collected before OK
                    ' closes it.
                    texts.AddRange(Find(Of Label)(box).Select(Function(l) l.Text))
                    CType(box.AcceptButton, Button).PerformClick()
                End Sub)
        f.MenuItem6.PerformClick()
        f.Close()
        Assert.Contains("LnResize", texts)
        Assert.Contains("バージョン " + GetType(LnResize.Main).Assembly.GetName().Version.ToString(), texts)
    End Sub

End Class
