''' <summary>
''' 仕事1 (起動と設定の保存・読み込み) と仕事9 (終了メニュー)。
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub SettingsAndPositionWrittenOnCloseAreReadOnNextStart()
        Dim f As LnResize.Main = StartMain("Intensity", 30)
        ' With no stored sizes, there are five default buttons and the third is checked.
        Assert.Equal({"1280", "1024", "800", "640", "320"}, {f.rdo01.Text, f.rdo02.Text, f.rdo03.Text, f.rdo04.Text, f.rdo05.Text})
        Assert.True(f.rdo03.Checked)
        Assert.True(f.CheckBox1.Checked)
        f.rdo04.Checked = True
        f.CheckBox1.Checked = False
        ' These changes must survive closing, which writes them to the registry.
        f.Location = New Point(40, 60)
        f.Close()

        ' A plain new Main is used instead of StartMain, so the stored key is read without being
        ' reset.
        Dim g As New LnResize.Main
        g.Show()
        Assert.True(g.rdo04.Checked)
        Assert.False(g.CheckBox1.Checked)
        Assert.Equal(New Point(40, 60), g.Location)
        ' Intensity 30 is held as the fraction 0.3.
        Assert.Equal(0.3F, CSng(PrivateField(g, "m_Infl")))
        g.Close()
    End Sub

    <Fact>
    Public Sub ExitMenuClosesWindowAndWritesSettings()
        Dim f As LnResize.Main = StartMain()
        f.rdo01.Checked = True
        ' The timer fires the exit menu after the message loop starts, so Application.Run returns
        ' once that closes the form.
        Dim tm As New Timer With {.Interval = 100}
        AddHandler tm.Tick, Sub()
                                tm.Stop()
                                f.MenuItem3.PerformClick()
                            End Sub
        tm.Start()
        Application.Run(f)
        Assert.True(f.IsDisposed)
        ' Selecting rdo01 is saved as index 0.
        Assert.Equal(0, ReadSetting("SizePosition"))
    End Sub

End Class
