<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Main
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents StatusBar1 As System.Windows.Forms.StatusBar
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents StatusBarPanel1 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents StatusBarPanel2 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents rdo05 As System.Windows.Forms.RadioButton
    Friend WithEvents rdo04 As System.Windows.Forms.RadioButton
    Friend WithEvents rdo03 As System.Windows.Forms.RadioButton
    Friend WithEvents rdo02 As System.Windows.Forms.RadioButton
    Friend WithEvents rdo01 As System.Windows.Forms.RadioButton
    Friend WithEvents lbl_Pixels05 As System.Windows.Forms.Label
    Friend WithEvents lbl_Pixels04 As System.Windows.Forms.Label
    Friend WithEvents lbl_Pixels03 As System.Windows.Forms.Label
    Friend WithEvents lbl_Pixels02 As System.Windows.Forms.Label
    Friend WithEvents lbl_Pixels01 As System.Windows.Forms.Label
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    ' コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
        Me.StatusBar1 = New System.Windows.Forms.StatusBar
        Me.StatusBarPanel1 = New System.Windows.Forms.StatusBarPanel
        Me.StatusBarPanel2 = New System.Windows.Forms.StatusBarPanel
        Me.MainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.MenuItem6 = New System.Windows.Forms.MenuItem
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lbl_Pixels05 = New System.Windows.Forms.Label
        Me.lbl_Pixels04 = New System.Windows.Forms.Label
        Me.lbl_Pixels03 = New System.Windows.Forms.Label
        Me.lbl_Pixels02 = New System.Windows.Forms.Label
        Me.lbl_Pixels01 = New System.Windows.Forms.Label
        Me.rdo05 = New System.Windows.Forms.RadioButton
        Me.rdo04 = New System.Windows.Forms.RadioButton
        Me.rdo03 = New System.Windows.Forms.RadioButton
        Me.rdo02 = New System.Windows.Forms.RadioButton
        Me.rdo01 = New System.Windows.Forms.RadioButton
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusBar1
        '
        Me.StatusBar1.Location = New System.Drawing.Point(0, 171)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StatusBarPanel1, Me.StatusBarPanel2})
        Me.StatusBar1.ShowPanels = True
        Me.StatusBar1.Size = New System.Drawing.Size(314, 24)
        Me.StatusBar1.TabIndex = 3
        '
        'StatusBarPanel1
        '
        Me.StatusBarPanel1.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.StatusBarPanel1.Name = "StatusBarPanel1"
        Me.StatusBarPanel1.Style = System.Windows.Forms.StatusBarPanelStyle.OwnerDraw
        Me.StatusBarPanel1.Text = "StatusBarPanel1"
        Me.StatusBarPanel1.Width = 117
        '
        'StatusBarPanel2
        '
        Me.StatusBarPanel2.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.StatusBarPanel2.Name = "StatusBarPanel2"
        Me.StatusBarPanel2.Text = "画像をD&Dして下さい"
        Me.StatusBarPanel2.Width = 180
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem3, Me.MenuItem1, Me.MenuItem2})
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 0
        Me.MenuItem3.Text = "終了(&X)"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 1
        Me.MenuItem1.Text = "設定"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 2
        Me.MenuItem2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem4, Me.MenuItem5, Me.MenuItem6})
        Me.MenuItem2.Text = "ヘルプ(&H)"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 0
        Me.MenuItem4.Text = "ヘルプ"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 1
        Me.MenuItem5.Text = "-"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 2
        Me.MenuItem6.Text = "LnResizeについて"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.ProgressBar1.Location = New System.Drawing.Point(0, 178)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(100, 16)
        Me.ProgressBar1.TabIndex = 3
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lbl_Pixels05)
        Me.GroupBox1.Controls.Add(Me.lbl_Pixels04)
        Me.GroupBox1.Controls.Add(Me.lbl_Pixels03)
        Me.GroupBox1.Controls.Add(Me.lbl_Pixels02)
        Me.GroupBox1.Controls.Add(Me.lbl_Pixels01)
        Me.GroupBox1.Controls.Add(Me.rdo05)
        Me.GroupBox1.Controls.Add(Me.rdo04)
        Me.GroupBox1.Controls.Add(Me.rdo03)
        Me.GroupBox1.Controls.Add(Me.rdo02)
        Me.GroupBox1.Controls.Add(Me.rdo01)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(120, 152)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "画像の長辺サイズ"
        '
        'lbl_Pixels05
        '
        Me.lbl_Pixels05.Location = New System.Drawing.Point(72, 120)
        Me.lbl_Pixels05.Name = "lbl_Pixels05"
        Me.lbl_Pixels05.Size = New System.Drawing.Size(40, 24)
        Me.lbl_Pixels05.TabIndex = 9
        Me.lbl_Pixels05.Text = "Pixels"
        Me.lbl_Pixels05.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Pixels04
        '
        Me.lbl_Pixels04.Location = New System.Drawing.Point(72, 96)
        Me.lbl_Pixels04.Name = "lbl_Pixels04"
        Me.lbl_Pixels04.Size = New System.Drawing.Size(40, 24)
        Me.lbl_Pixels04.TabIndex = 8
        Me.lbl_Pixels04.Text = "Pixels"
        Me.lbl_Pixels04.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Pixels03
        '
        Me.lbl_Pixels03.Location = New System.Drawing.Point(72, 72)
        Me.lbl_Pixels03.Name = "lbl_Pixels03"
        Me.lbl_Pixels03.Size = New System.Drawing.Size(40, 24)
        Me.lbl_Pixels03.TabIndex = 7
        Me.lbl_Pixels03.Text = "Pixels"
        Me.lbl_Pixels03.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Pixels02
        '
        Me.lbl_Pixels02.Location = New System.Drawing.Point(72, 48)
        Me.lbl_Pixels02.Name = "lbl_Pixels02"
        Me.lbl_Pixels02.Size = New System.Drawing.Size(40, 24)
        Me.lbl_Pixels02.TabIndex = 6
        Me.lbl_Pixels02.Text = "Pixels"
        Me.lbl_Pixels02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Pixels01
        '
        Me.lbl_Pixels01.Location = New System.Drawing.Point(72, 24)
        Me.lbl_Pixels01.Name = "lbl_Pixels01"
        Me.lbl_Pixels01.Size = New System.Drawing.Size(40, 24)
        Me.lbl_Pixels01.TabIndex = 5
        Me.lbl_Pixels01.Text = "Pixels"
        Me.lbl_Pixels01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'rdo05
        '
        Me.rdo05.Location = New System.Drawing.Point(16, 120)
        Me.rdo05.Name = "rdo05"
        Me.rdo05.Size = New System.Drawing.Size(56, 24)
        Me.rdo05.TabIndex = 4
        Me.rdo05.Text = "1"
        Me.rdo05.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'rdo04
        '
        Me.rdo04.Location = New System.Drawing.Point(16, 96)
        Me.rdo04.Name = "rdo04"
        Me.rdo04.Size = New System.Drawing.Size(56, 24)
        Me.rdo04.TabIndex = 3
        Me.rdo04.Text = "1"
        Me.rdo04.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'rdo03
        '
        Me.rdo03.Location = New System.Drawing.Point(16, 72)
        Me.rdo03.Name = "rdo03"
        Me.rdo03.Size = New System.Drawing.Size(56, 24)
        Me.rdo03.TabIndex = 2
        Me.rdo03.Text = "1"
        Me.rdo03.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'rdo02
        '
        Me.rdo02.Location = New System.Drawing.Point(16, 48)
        Me.rdo02.Name = "rdo02"
        Me.rdo02.Size = New System.Drawing.Size(56, 24)
        Me.rdo02.TabIndex = 1
        Me.rdo02.Text = "1"
        Me.rdo02.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'rdo01
        '
        Me.rdo01.Checked = True
        Me.rdo01.Location = New System.Drawing.Point(16, 24)
        Me.rdo01.Name = "rdo01"
        Me.rdo01.Size = New System.Drawing.Size(56, 24)
        Me.rdo01.TabIndex = 0
        Me.rdo01.TabStop = True
        Me.rdo01.Text = "1"
        Me.rdo01.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CheckBox1
        '
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.Location = New System.Drawing.Point(144, 16)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(112, 16)
        Me.CheckBox1.TabIndex = 2
        Me.CheckBox1.Text = "画質の補正を行う"
        '
        'Main
        '
        Me.AllowDrop = True
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(314, 195)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.StatusBar1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Menu = Me.MainMenu1
        Me.Name = "Main"
        Me.Text = "LnResize"
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
