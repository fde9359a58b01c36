''' <summary>
''' テスト用の共通処理: レジストリの設定から Main を起動し、ファイルのドロップやモーダルウィンドウの操作を行う。
''' </summary>
Friend Module TestHelper

    Friend Const cstKey As String = "Software\LnResize"

    '---- 前回の設定を消し、指定した設定 (名前, 値, ...) で Main を起動する
    Friend Function StartMain(ByVal ParamArray settings() As Object) As LnResize.Main
        ' Deletes the whole key without throwing if it is absent, so each test starts from
        ' defaults plus its given pairs.
        Registry.CurrentUser.DeleteSubKeyTree(cstKey, False)
        Dim regkey As RegistryKey = Registry.CurrentUser.CreateSubKey(cstKey)
        ' Arguments are read as name and value pairs, so settings must have an even length.
        For i As Integer = 0 To settings.Length - 1 Step 2
            regkey.SetValue(CStr(settings(i)), settings(i + 1))
        Next
        regkey.Close()
        Dim f As New LnResize.Main
        ' Show rather than ShowDialog keeps the call non-blocking, so tests can drive the form
        ' directly.
        f.Show()
        Return f
    End Function

    Friend Function ReadSetting(ByVal name As String) As Object
        Using regkey As RegistryKey = Registry.CurrentUser.OpenSubKey(cstKey)
            ' Returns Nothing when the named value is absent.
            Return regkey.GetValue(name)
        End Using
    End Function

    '---- Main の Private メンバーを読む
    Friend Function PrivateField(ByVal f As LnResize.Main, ByVal name As String) As Object
        ' Reflection reaches the private instance field, and a wrong name makes GetField return
        ' Nothing.
        Return GetType(LnResize.Main).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)
    End Function

    '---- ファイルをウィンドウにドロップする
    Friend Sub Drop(ByVal f As Form, ByVal ParamArray paths() As String)
        ' Builds a file-drop payload and invokes the protected OnDragDrop directly, so the form's
        ' DragDrop handling runs synchronously without a real drag.
        Dim e As New DragEventArgs(New DataObject(DataFormats.FileDrop, paths), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy)
        GetType(Form).GetMethod("OnDragDrop", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, New Object() {e})
    End Sub

    '---- これから開くモーダルウィンドウに、開いた順に actions を1つずつ行う
    Friend Sub OnModal(ByVal ParamArray actions() As Action(Of Form))
        Dim done As New List(Of Form)
        ' Each tick looks for one new visible modal form and hands it the next action in opening
        ' order.
        Dim tm As New Timer With {.Interval = 100}
        AddHandler tm.Tick,
            Sub()
                ' The snapshot array keeps enumeration stable while actions close forms.
                For Each frm As Form In Application.OpenForms.Cast(Of Form).ToArray()
                    If frm.Modal And frm.Visible And Not done.Contains(frm) Then
                        done.Add(frm)
                        ' The timer stops before the last action runs, so no later tick handles
                        ' another window.
                        If done.Count = actions.Length Then tm.Stop()
                        actions(done.Count - 1)(frm)
                        ' Only one window is handled per tick, and any other waits for the next
                        ' tick.
                        Return
                    End If
                Next
            End Sub
        tm.Start()
    End Sub

    '---- 画像を作って保存する
    Friend Function MakeImage(ByVal path As String, ByVal width As Integer, ByVal height As Integer, ByVal format As Imaging.ImageFormat) As String
        Using bmp As New Bitmap(width, height)
            Using g As Graphics = Graphics.FromImage(bmp)
                ' A solid fill is enough because the tests check only size and format.
                g.Clear(Color.SteelBlue)
            End Using
            bmp.Save(path, format)
        End Using
        Return path
    End Function

    Friend Function NewFolder() As String
        ' A GUID in the name gives each test its own empty folder.
        Dim dir As String = IO.Path.Combine(IO.Path.GetTempPath(), "lnresize-" + Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(dir)
        Return dir
    End Function

    '---- 保存された画像の幅・高さ・ピクセル形式
    Friend Function ImageInfo(ByVal path As String) As String
        Using img As Image = Image.FromFile(path)
            Return String.Format("{0}x{1} {2}", img.Width, img.Height, img.PixelFormat)
        End Using
    End Function

End Module
