<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Setting
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lbl_A8 As System.Windows.Forms.Label
    Friend WithEvents lbl_A7 As System.Windows.Forms.Label
    Friend WithEvents lbl_A6 As System.Windows.Forms.Label
    Friend WithEvents lbl_A5 As System.Windows.Forms.Label
    Friend WithEvents lbl_A4 As System.Windows.Forms.Label
    Friend WithEvents lblPixels1 As System.Windows.Forms.Label
    Friend WithEvents lblPixels2 As System.Windows.Forms.Label
    Friend WithEvents lblPixels3 As System.Windows.Forms.Label
    Friend WithEvents lblPixels4 As System.Windows.Forms.Label
    Friend WithEvents lblPixels5 As System.Windows.Forms.Label
    Friend WithEvents lblPixel As System.Windows.Forms.Label
    Friend WithEvents nudPixels1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudPixels2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudPixels3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudPixels4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudPixels5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents chBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents chBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents nudHosei As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents nudJpeg As System.Windows.Forms.NumericUpDown
    Friend WithEvents gpbSaveForm As System.Windows.Forms.GroupBox
    Friend WithEvents rdoJPEG As System.Windows.Forms.RadioButton
    Friend WithEvents rdoBMP24 As System.Windows.Forms.RadioButton
    '注意: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Setting))
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.nudPixels5 = New System.Windows.Forms.NumericUpDown()
        Me.nudPixels4 = New System.Windows.Forms.NumericUpDown()
        Me.nudPixels3 = New System.Windows.Forms.NumericUpDown()
        Me.nudPixels2 = New System.Windows.Forms.NumericUpDown()
        Me.nudPixels1 = New System.Windows.Forms.NumericUpDown()
        Me.lblPixels4 = New System.Windows.Forms.Label()
        Me.lblPixels3 = New System.Windows.Forms.Label()
        Me.lblPixels2 = New System.Windows.Forms.Label()
        Me.lblPixels1 = New System.Windows.Forms.Label()
        Me.lbl_A8 = New System.Windows.Forms.Label()
        Me.lbl_A7 = New System.Windows.Forms.Label()
        Me.lbl_A6 = New System.Windows.Forms.Label()
        Me.lbl_A5 = New System.Windows.Forms.Label()
        Me.lbl_A4 = New System.Windows.Forms.Label()
        Me.lblPixels5 = New System.Windows.Forms.Label()
        Me.lblPixel = New System.Windows.Forms.Label()
        Me.chBox1 = New System.Windows.Forms.CheckBox()
        Me.chBox2 = New System.Windows.Forms.CheckBox()
        Me.nudHosei = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.nudJpeg = New System.Windows.Forms.NumericUpDown()
        Me.gpbSaveForm = New System.Windows.Forms.GroupBox()
        Me.rdoJPEG = New System.Windows.Forms.RadioButton()
        Me.rdoBMP24 = New System.Windows.Forms.RadioButton()
        Me.Panel1.SuspendLayout()
        CType(Me.nudPixels5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudPixels4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudPixels3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudPixels2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudPixels1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudHosei, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudJpeg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gpbSaveForm.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Button1.Location = New System.Drawing.Point(258, 200)
        Me.Button1.Name = "Button1"
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "OK"
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button2.Location = New System.Drawing.Point(354, 200)
        Me.Button2.Name = "Button2"
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "キャンセル"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.nudPixels5)
        Me.Panel1.Controls.Add(Me.nudPixels4)
        Me.Panel1.Controls.Add(Me.nudPixels3)
        Me.Panel1.Controls.Add(Me.nudPixels2)
        Me.Panel1.Controls.Add(Me.nudPixels1)
        Me.Panel1.Controls.Add(Me.lblPixels4)
        Me.Panel1.Controls.Add(Me.lblPixels3)
        Me.Panel1.Controls.Add(Me.lblPixels2)
        Me.Panel1.Controls.Add(Me.lblPixels1)
        Me.Panel1.Controls.Add(Me.lbl_A8)
        Me.Panel1.Controls.Add(Me.lbl_A7)
        Me.Panel1.Controls.Add(Me.lbl_A6)
        Me.Panel1.Controls.Add(Me.lbl_A5)
        Me.Panel1.Controls.Add(Me.lbl_A4)
        Me.Panel1.Controls.Add(Me.lblPixels5)
        Me.Panel1.Location = New System.Drawing.Point(16, 24)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(200, 144)
        Me.Panel1.TabIndex = 3
        '
        'nudPixels5
        '
        Me.nudPixels5.Location = New System.Drawing.Point(64, 112)
        Me.nudPixels5.Maximum = New Decimal(New Integer() {3200, 0, 0, 0})
        Me.nudPixels5.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudPixels5.Name = "nudPixels5"
        Me.nudPixels5.Size = New System.Drawing.Size(80, 19)
        Me.nudPixels5.TabIndex = 4
        Me.nudPixels5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudPixels5.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'nudPixels4
        '
        Me.nudPixels4.Location = New System.Drawing.Point(64, 88)
        Me.nudPixels4.Maximum = New Decimal(New Integer() {3200, 0, 0, 0})
        Me.nudPixels4.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudPixels4.Name = "nudPixels4"
        Me.nudPixels4.Size = New System.Drawing.Size(80, 19)
        Me.nudPixels4.TabIndex = 3
        Me.nudPixels4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudPixels4.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'nudPixels3
        '
        Me.nudPixels3.Location = New System.Drawing.Point(64, 64)
        Me.nudPixels3.Maximum = New Decimal(New Integer() {3200, 0, 0, 0})
        Me.nudPixels3.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudPixels3.Name = "nudPixels3"
        Me.nudPixels3.Size = New System.Drawing.Size(80, 19)
        Me.nudPixels3.TabIndex = 2
        Me.nudPixels3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudPixels3.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'nudPixels2
        '
        Me.nudPixels2.Location = New System.Drawing.Point(64, 40)
        Me.nudPixels2.Maximum = New Decimal(New Integer() {3200, 0, 0, 0})
        Me.nudPixels2.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudPixels2.Name = "nudPixels2"
        Me.nudPixels2.Size = New System.Drawing.Size(80, 19)
        Me.nudPixels2.TabIndex = 1
        Me.nudPixels2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudPixels2.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'nudPixels1
        '
        Me.nudPixels1.Location = New System.Drawing.Point(64, 16)
        Me.nudPixels1.Maximum = New Decimal(New Integer() {3200, 0, 0, 0})
        Me.nudPixels1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudPixels1.Name = "nudPixels1"
        Me.nudPixels1.Size = New System.Drawing.Size(80, 19)
        Me.nudPixels1.TabIndex = 0
        Me.nudPixels1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudPixels1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblPixels4
        '
        Me.lblPixels4.Location = New System.Drawing.Point(152, 88)
        Me.lblPixels4.Name = "lblPixels4"
        Me.lblPixels4.Size = New System.Drawing.Size(40, 16)
        Me.lblPixels4.TabIndex = 16
        Me.lblPixels4.Text = "Pixels"
        Me.lblPixels4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblPixels3
        '
        Me.lblPixels3.Location = New System.Drawing.Point(152, 64)
        Me.lblPixels3.Name = "lblPixels3"
        Me.lblPixels3.Size = New System.Drawing.Size(40, 16)
        Me.lblPixels3.TabIndex = 15
        Me.lblPixels3.Text = "Pixels"
        Me.lblPixels3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblPixels2
        '
        Me.lblPixels2.Location = New System.Drawing.Point(152, 40)
        Me.lblPixels2.Name = "lblPixels2"
        Me.lblPixels2.Size = New System.Drawing.Size(40, 16)
        Me.lblPixels2.TabIndex = 14
        Me.lblPixels2.Text = "Pixels"
        Me.lblPixels2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblPixels1
        '
        Me.lblPixels1.Location = New System.Drawing.Point(152, 16)
        Me.lblPixels1.Name = "lblPixels1"
        Me.lblPixels1.Size = New System.Drawing.Size(40, 16)
        Me.lblPixels1.TabIndex = 13
        Me.lblPixels1.Text = "Pixels"
        Me.lblPixels1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lbl_A8
        '
        Me.lbl_A8.Location = New System.Drawing.Point(16, 112)
        Me.lbl_A8.Name = "lbl_A8"
        Me.lbl_A8.Size = New System.Drawing.Size(48, 16)
        Me.lbl_A8.TabIndex = 11
        Me.lbl_A8.Text = "サイズ 5"
        Me.lbl_A8.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lbl_A7
        '
        Me.lbl_A7.Location = New System.Drawing.Point(16, 88)
        Me.lbl_A7.Name = "lbl_A7"
        Me.lbl_A7.Size = New System.Drawing.Size(48, 16)
        Me.lbl_A7.TabIndex = 9
        Me.lbl_A7.Text = "サイズ 4"
        Me.lbl_A7.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lbl_A6
        '
        Me.lbl_A6.Location = New System.Drawing.Point(16, 64)
        Me.lbl_A6.Name = "lbl_A6"
        Me.lbl_A6.Size = New System.Drawing.Size(48, 16)
        Me.lbl_A6.TabIndex = 7
        Me.lbl_A6.Text = "サイズ 3"
        Me.lbl_A6.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lbl_A5
        '
        Me.lbl_A5.Location = New System.Drawing.Point(16, 40)
        Me.lbl_A5.Name = "lbl_A5"
        Me.lbl_A5.Size = New System.Drawing.Size(48, 16)
        Me.lbl_A5.TabIndex = 5
        Me.lbl_A5.Text = "サイズ 2"
        Me.lbl_A5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lbl_A4
        '
        Me.lbl_A4.Location = New System.Drawing.Point(16, 16)
        Me.lbl_A4.Name = "lbl_A4"
        Me.lbl_A4.Size = New System.Drawing.Size(48, 16)
        Me.lbl_A4.TabIndex = 3
        Me.lbl_A4.Text = "サイズ 1"
        Me.lbl_A4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblPixels5
        '
        Me.lblPixels5.Location = New System.Drawing.Point(152, 112)
        Me.lblPixels5.Name = "lblPixels5"
        Me.lblPixels5.Size = New System.Drawing.Size(40, 16)
        Me.lblPixels5.TabIndex = 14
        Me.lblPixels5.Text = "Pixels"
        Me.lblPixels5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblPixel
        '
        Me.lblPixel.Location = New System.Drawing.Point(24, 8)
        Me.lblPixel.Name = "lblPixel"
        Me.lblPixel.Size = New System.Drawing.Size(100, 16)
        Me.lblPixel.TabIndex = 2
        Me.lblPixel.Text = "ピクセル数"
        '
        'chBox1
        '
        Me.chBox1.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chBox1.Location = New System.Drawing.Point(16, 176)
        Me.chBox1.Name = "chBox1"
        Me.chBox1.Size = New System.Drawing.Size(208, 32)
        Me.chBox1.TabIndex = 8
        Me.chBox1.Text = "画像を保存する前に画像を表示し、保存ダイアログを表示する"
        '
        'chBox2
        '
        Me.chBox2.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chBox2.Location = New System.Drawing.Point(16, 208)
        Me.chBox2.Name = "chBox2"
        Me.chBox2.Size = New System.Drawing.Size(216, 16)
        Me.chBox2.TabIndex = 9
        Me.chBox2.Text = "元サイズが小さい時は、画像を拡大する"
        '
        'nudHosei
        '
        Me.nudHosei.Location = New System.Drawing.Point(360, 112)
        Me.nudHosei.Name = "nudHosei"
        Me.nudHosei.Size = New System.Drawing.Size(72, 19)
        Me.nudHosei.TabIndex = 7
        Me.nudHosei.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudHosei.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(224, 104)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(136, 32)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "画質補正適用度(0～100)"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(224, 88)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(104, 24)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "JPEG画質(1～100)"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'nudJpeg
        '
        Me.nudJpeg.Location = New System.Drawing.Point(360, 88)
        Me.nudJpeg.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudJpeg.Name = "nudJpeg"
        Me.nudJpeg.Size = New System.Drawing.Size(72, 19)
        Me.nudJpeg.TabIndex = 5
        Me.nudJpeg.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudJpeg.Value = New Decimal(New Integer() {80, 0, 0, 0})
        '
        'gpbSaveForm
        '
        Me.gpbSaveForm.Controls.Add(Me.rdoJPEG)
        Me.gpbSaveForm.Controls.Add(Me.rdoBMP24)
        Me.gpbSaveForm.Location = New System.Drawing.Point(224, 8)
        Me.gpbSaveForm.Name = "gpbSaveForm"
        Me.gpbSaveForm.Size = New System.Drawing.Size(152, 72)
        Me.gpbSaveForm.TabIndex = 10
        Me.gpbSaveForm.TabStop = False
        Me.gpbSaveForm.Text = "画像保存形式"
        '
        'rdoJPEG
        '
        Me.rdoJPEG.Location = New System.Drawing.Point(16, 16)
        Me.rdoJPEG.Name = "rdoJPEG"
        Me.rdoJPEG.Size = New System.Drawing.Size(128, 24)
        Me.rdoJPEG.TabIndex = 0
        Me.rdoJPEG.Text = "JPEGで保存"
        '
        'rdoBMP24
        '
        Me.rdoBMP24.Location = New System.Drawing.Point(16, 40)
        Me.rdoBMP24.Name = "rdoBMP24"
        Me.rdoBMP24.Size = New System.Drawing.Size(128, 24)
        Me.rdoBMP24.TabIndex = 1
        Me.rdoBMP24.Text = "24bit BMPで保存"
        '
        'Setting
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(442, 231)
        Me.Controls.Add(Me.gpbSaveForm)
        Me.Controls.Add(Me.nudJpeg)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.nudHosei)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.chBox2)
        Me.Controls.Add(Me.chBox1)
        Me.Controls.Add(Me.lblPixel)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Setting"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "設定"
        Me.Panel1.ResumeLayout(False)
        CType(Me.nudPixels5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudPixels4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudPixels3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudPixels2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudPixels1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudHosei, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudJpeg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gpbSaveForm.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
