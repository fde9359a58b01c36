' Resizes dropped image files so their longer side matches one of five preset lengths, optionally
' applies a brightness correction, and saves the result as JPEG or 24-bit BMP. Each dropped path
' goes through sub_ConvGraphic. That method loads the file into m_OrgImg and calls
' sub_ResizeImage, which builds m_Bitmap. When correction is on, it copies the pixels into m_BPix,
' runs sub_DotOperate and copies them back. It then either shows a preview and a save dialog or
' saves directly through sub_SaveNewImage. Settings live in the current user's registry subkey:
' they are read in Main_Load, edited through the Setting dialog and written back in Main_Closed.
' The m_Bitmap, m_BPix and m_LSize fields are shared by these steps, so the steps must run in this
' order for each file.
Imports System.Drawing.Imaging

Public Class Main
    Inherits System.Windows.Forms.Form

    '----------
    ' 定数の定義
    '----------
    Private Const cstMyRegistrySubKey As String = "Software\LnResize"  'このプログラムのレジストリキー
    ''' <summary>
    ''' The five Size values hold the preset long-side lengths. Their numbers are shown as the
    ''' captions of rdo01 to rdo05, and the position of the checked button is stored separately
    ''' under SizePosition.
    ''' </summary>
    Private Const cstRK_Size01 As String = "Size01"
    Private Const cstRK_Size02 As String = "Size02"
    Private Const cstRK_Size03 As String = "Size03"
    Private Const cstRK_Size04 As String = "Size04"
    Private Const cstRK_Size05 As String = "Size05"
    Private Const cstRK_Refine As String = "RefineFlag"
    Private Const cstRK_Intensity As String = "Intensity"
    Private Const cstRK_Expand As String = "ExpandFlag"
    Private Const cstRK_SvDialog As String = "SaveDialogFlag"
    Private Const cstRK_SizePos As String = "SizePosition"  ' 0=rdo01 1=rdo02 2=rdo03 3=rdo04 else rdo05の位置
    Private Const cstRK_JpgOption As String = "JpegOption"
    Private Const cstRK_SaveFormat As String = "SaveFormat"
    ''ウィンドウサイズを保存する場合のレジストリキーの定義
    Private Const REG_KEY_WINDOW_TOP As String = "WindowTop"
    Private Const REG_KEY_WINDOW_LEFT As String = "WindowLeft"
    Private Const REG_KEY_WINDOW_HEIGHT As String = "WindowHeight"
    Private Const REG_KEY_WINDOW_WIDTH As String = "WindowWidth"

    Private Const HELP_FILENAME As String = "LnResize.chm"

    Private Const cstUsrAreaX As Integer = 160      'ユーザー設定矩形のX長
    Private Const cstUsrAreaY As Integer = 18       '   〃          Y長

    '---- 保存フォーマットの定数
    Private Const cstN_JPEG As Integer = 0      'Jpeg形式保存
    Private Const cstN_BMP24 As Integer = 1     'BMP 24bit形式保存

    '---- メインの処理で使用するデータ
    Private m_RefSize As Integer = 1024     '縮小処理での長辺の長さ basic 1024 
    ''' <summary>
    ''' Blend factor between the original and the equalized brightness: 0 leaves pixel values
    ''' unchanged and 1 applies the full equalization. It is stored in the registry as a whole
    ''' percent.
    ''' </summary>
    Private m_Infl As Single = 0.5          '画質補正の変化率 1 が基準 0.5で弱く
    Private m_SaveFormat As Integer = cstN_JPEG  '保存フォーマット初期値 Jpeg
    Private m_JpgOption As Integer = 80         'Jpeg保存の品質 %
    Private m_FlagAskSave As Boolean = True     '保存ダイアログの表示
    Private m_FlagSizeUp As Boolean = False     '小画像の拡大 = OFF

    Private m_Size01 As Integer = 1280      '長辺サイズリスト
    Private m_Size02 As Integer = 1024      '長辺サイズリスト
    Private m_Size03 As Integer = 800       '長辺サイズリスト
    Private m_Size04 As Integer = 640       '長辺サイズリスト
    Private m_Size05 As Integer = 320       '長辺サイズリスト

    Private m_OrgImg As Image                   '読み込みオリジナル画像
    Private m_Bitmap As Bitmap                  '処理用ビットマップ
    ''' <summary>
    ''' Holds a copy of the locked bitmap's bytes only while the correction runs; sub_ConvGraphic
    ''' sets it back to Nothing afterwards.
    ''' </summary>
    Private m_BPix() As Byte                    '処理画像の画素配列 
    ''' <summary>
    ''' Row length in bytes used to index m_BPix; sub_ConvGraphic sets it from the locked bitmap's
    ''' stride before sub_DotOperate reads it.
    ''' </summary>
    Private m_LSize As Long                     '1行のバイト数
    Private m_View1 As New View1                '止まり画像表示フォーム

    ''' <summary>
    ''' Lookup table that maps an input channel value (0 to 255) to its corrected value;
    ''' sub_DotOperate rebuilds it for each image.
    ''' </summary>
    Private m_aCTbl(255) As Byte                '輝度補正用つけかえテーブル
    Private m_MonDotX As Integer                'スクリーンの解像度X
    Private m_MonDotY As Integer                '  〃              Y

    Public Declare Function GetSystemMetrics Lib "user32.dll" (ByVal nIndex As Integer) As Integer
    ''画像ファイルの表示可能チェック用
    Public Declare Function LoadImagePlus Lib "loadimgp.dll" (ByVal filePath As String) As IntPtr

#Region " フォームを開く・閉じる時の処理"         'Main_Load & Closed
    '------------------------
    '   フォームロード時の処理
    '------------------------
    Private Sub Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' CreateSubKey opens the key or creates it when it is missing. On a first run every
        ' GetValue therefore falls back to its default, which keeps the window's designer position
        ' and size and uses the field initializers.
        Dim intValueOfRegKey As Integer
        'レジストリからウィンドウ情報と設定を読み込む。
        Dim regkey As Microsoft.Win32.RegistryKey = _
        Microsoft.Win32.Registry.CurrentUser.CreateSubKey(cstMyRegistrySubKey)
        '前回の起動時と同じウィンドウサイズにする。
        Me.Top = CInt(regkey.GetValue(REG_KEY_WINDOW_TOP, Me.Top))
        Me.Left = CInt(regkey.GetValue(REG_KEY_WINDOW_LEFT, Me.Left))
        Me.Height = CInt(regkey.GetValue(REG_KEY_WINDOW_HEIGHT, Me.Height))
        Me.Width = CInt(regkey.GetValue(REG_KEY_WINDOW_WIDTH, Me.Width))

        '画質の補正を行う=ON(初期値)
        intValueOfRegKey = CInt(regkey.GetValue(cstRK_Refine, 1))
        If intValueOfRegKey <> 0 Then
            CheckBox1.Checked = True
        Else
            CheckBox1.Checked = False
        End If

        ' Any stored value other than cstN_BMP24 behaves as JPEG, because sub_SaveNewImage sends
        ' every other value to the JPEG path.
        m_SaveFormat = CInt(regkey.GetValue(cstRK_SaveFormat, cstN_JPEG))
        m_JpgOption = CInt(regkey.GetValue(cstRK_JpgOption, m_JpgOption))

        intValueOfRegKey = CInt(regkey.GetValue(cstRK_Intensity, 50))
        ' Stored as a percent, for example 50 becomes 0.5.
        m_Infl = CSng(intValueOfRegKey) / 100           '画質補正値%

        intValueOfRegKey = CInt(regkey.GetValue(cstRK_Expand, 0))
        If intValueOfRegKey <> 0 Then
            m_FlagSizeUp = True
        Else
            m_FlagSizeUp = False
        End If
        'レジストリに以前の設定がないとき、OFFを放置する場合に備える
        intValueOfRegKey = CInt(regkey.GetValue(cstRK_SvDialog, 1)) '0でダイアログを表示しない。
        If intValueOfRegKey <> 0 Then
            m_FlagAskSave = True
        Else
            m_FlagAskSave = False
        End If
        '用意された数字を超える値を設定できることとした
        m_Size01 = CInt(regkey.GetValue(cstRK_Size01, m_Size01))
        m_Size02 = CInt(regkey.GetValue(cstRK_Size02, m_Size02))
        m_Size03 = CInt(regkey.GetValue(cstRK_Size03, m_Size03))
        m_Size04 = CInt(regkey.GetValue(cstRK_Size04, m_Size04))
        m_Size05 = CInt(regkey.GetValue(cstRK_Size05, m_Size05))
        ' The captions only display the presets; sub_ResizeImage reads the m_SizeNN fields, not
        ' the caption text.
        rdo01.Text = CStr(m_Size01)
        rdo02.Text = CStr(m_Size02)
        rdo03.Text = CStr(m_Size03)
        rdo04.Text = CStr(m_Size04)
        rdo05.Text = CStr(m_Size05)
        ' Default 2 checks rdo03. A stored 4, or any value outside 0 to 3, checks rdo05, which
        ' matches the 0 to 4 encoding written in Main_Closed.
        Select Case CInt(regkey.GetValue(cstRK_SizePos, 2))
            Case 0
                rdo01.Checked = True
            Case 1
                rdo02.Checked = True
            Case 2      '初期値
                rdo03.Checked = True
            Case 3
                rdo04.Checked = True
            Case Else
                rdo05.Checked = True
        End Select
        ' After the key is closed, GetSystemMetrics indices 0 and 1 give the primary screen's
        ' width and height in pixels. sub_DispPicture reads them again before every preview.
        regkey.Close()

        'スクリーンの解像度を求める
        m_MonDotX = GetSystemMetrics(0)
        m_MonDotY = GetSystemMetrics(1)

    End Sub
    '--------------------------------------
    '   終了イベントのときウィンドウ情報を取得
    '--------------------------------------
    Private Sub Main_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        ' Opens the key for writing and relies on it existing, since Main_Load created it with
        ' CreateSubKey. Booleans are written as 1 or 0, matching the nonzero tests in Main_Load.
        Dim intValueOfRegKey As Integer     'レジストリに書く値
        'レジストリにウィンドウ情報と設定を書き込む。
        Dim regkey As Microsoft.Win32.RegistryKey = _
        Microsoft.Win32.Registry.CurrentUser.OpenSubKey(cstMyRegistrySubKey, True)
        'ウィンドウ情報
        '（最大化・最小化した状態を,最大化で復活する場合の為）
        '→　今回は最大化ボタンは除去した
        regkey.SetValue(REG_KEY_WINDOW_TOP, Me.Top)
        regkey.SetValue(REG_KEY_WINDOW_LEFT, Me.Left)
        regkey.SetValue(REG_KEY_WINDOW_HEIGHT, Me.Height)
        regkey.SetValue(REG_KEY_WINDOW_WIDTH, Me.Width)
        '画質の補正を行う
        If CheckBox1.Checked = True Then
            intValueOfRegKey = 1
        Else
            intValueOfRegKey = 0
        End If
        regkey.SetValue(cstRK_Refine, intValueOfRegKey)
        regkey.SetValue(cstRK_SaveFormat, m_SaveFormat)
        regkey.SetValue(cstRK_JpgOption, m_JpgOption)
        '画質補正値%
        intValueOfRegKey = CInt(m_Infl * 100)
        ' The fraction is converted back to a rounded percent, so 0.5 is written as 50 and
        ' Main_Load reads it back as 0.5.
        regkey.SetValue(cstRK_Intensity, intValueOfRegKey)
        '最大辺が指定より小さい画像の拡大 キーcstRK_Expand
        If m_FlagSizeUp = True Then
            intValueOfRegKey = 1
        Else
            intValueOfRegKey = 0
        End If
        regkey.SetValue(cstRK_Expand, intValueOfRegKey)
        '保存ダイアログを表示する
        If m_FlagAskSave = True Then
            intValueOfRegKey = 1
        Else
            intValueOfRegKey = 0
        End If
        regkey.SetValue(cstRK_SvDialog, intValueOfRegKey)

        regkey.SetValue(cstRK_Size01, m_Size01)
        regkey.SetValue(cstRK_Size02, m_Size02)
        regkey.SetValue(cstRK_Size03, m_Size03)
        regkey.SetValue(cstRK_Size04, m_Size04)
        regkey.SetValue(cstRK_Size05, m_Size05)
        ' Inverse of the Select Case in Main_Load: the checked button's position 0 to 4 is stored,
        ' with rdo05 as the fallback.
        If rdo01.Checked = True Then
            intValueOfRegKey = 0
        ElseIf rdo02.Checked = True Then
            intValueOfRegKey = 1
        ElseIf rdo03.Checked = True Then
            intValueOfRegKey = 2
        ElseIf rdo04.Checked = True Then
            intValueOfRegKey = 3
        Else
            intValueOfRegKey = 4
        End If
        regkey.SetValue(cstRK_SizePos, intValueOfRegKey)

        regkey.Close()
    End Sub
#End Region

#Region " メニュー処理"        'メニュー処理
    '------------------------
    '       メニューでプログラム終了
    '------------------------
    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
     Handles MenuItem3.Click
        ' Close raises Main_Closed, so the settings are saved before Application.Exit ends the
        ' message loop.
        Me.Close()
        Application.Exit()
    End Sub
#End Region

#Region " Status Bar"                       'Status Bar
    '---- statusBarPanel1のオーナードロー
    Private Sub StatusBar1_DrawItem(ByVal sender As Object, ByVal sbdevent As System.Windows.Forms.StatusBarDrawItemEventArgs) _
                Handles StatusBar1.DrawItem
        ' Owner-draw handler that keeps ProgressBar1 lying over StatusBarPanel1. The panel bounds
        ' are relative to the status bar, so the status bar's own location is added to get form
        ' coordinates.
        Dim sb As System.Windows.Forms.StatusBar
        Dim sbp As System.Drawing.Rectangle
        sb = CType(sender, System.Windows.Forms.StatusBar)
        ' => 2つのパネル
        If sbdevent.Panel Is StatusBarPanel1 Then
            sbp = sbdevent.Bounds
            Me.ProgressBar1.SetBounds(sb.Location.X + sbp.X, sb.Location.Y + sbp.Y, sbp.Width, sbp.Height)
        End If
    End Sub

#End Region

#Region " フォームでのドラッグ・アンド・ドロップ"         'ドラッグ・アンド・ドロップ
    '---- ファイルを取り込む場合にはファイルをドラッグ・アンド・ドロップする
    Private Sub Form1_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles MyBase.DragEnter
        ' Only file drops get the Copy effect; any other dragged data keeps the default effect and
        ' cannot be dropped.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        End If
    End Sub

    Private Sub Form1_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles MyBase.DragDrop
        Dim strPath As String

        ' Each dropped path is processed in turn on the UI thread. A file whose extension is not
        ' one of the supported types only produces a message and does not stop the loop.
        For Each strPath In e.Data.GetData(DataFormats.FileDrop)
            sub_ConvGraphic(strPath)
        Next
    End Sub

#End Region

    Private Sub sub_ConvGraphic(ByVal strPath As String)
        Dim stExt As String         '拡張子
        Dim stFile As String        'ファイル名
        Dim stSvPath As String
        Dim intLen As Integer
        Dim bolFlag As Boolean
        Dim stPreStBarMessage As String     'StatusBarPanel2のテキストを保存

        Dim lngSize As Integer
        Dim Rect As Rectangle
        Dim bmpData As BitmapData
        Dim dlg As SaveFileDialog

        stExt = System.IO.Path.GetExtension(strPath).ToLower
        stFile = System.IO.Path.GetFileName(strPath)
        ' The extension was lowercased, so .JPG and .jpg are treated alike; only these five
        ' extensions pass.
        bolFlag = stExt <> ".jpg" And stExt <> ".jpeg" And stExt <> ".bmp" And stExt <> ".gif" And stExt <> ".png"
        If bolFlag Then
            MsgBox(stFile + " は対象となる画像ファイルではありません。" + vbCr + "処理をスキップします。")
            Exit Sub
        End If
        ' The previous status text is kept and restored on both the normal exit and the
        ' unreadable-file exit, so the panel shows the current file name only while that file is
        ' processed.
        stPreStBarMessage = StatusBarPanel2.Text
        StatusBarPanel2.Text = stFile
        StatusBar1.Refresh()

        ' Releases the bitmap from the previous file before sub_ResizeImage assigns a new one.
        If Not m_Bitmap Is Nothing Then m_Bitmap.Dispose()      '処理用オブジェクトを解放

        Try
            ' Image.FromFile throws OutOfMemoryException for a file that GDI+ cannot decode, even
            ' when its extension passed the check above.
            m_OrgImg = Image.FromFile(strPath)                  'オリジナル画像の生成
        Catch ex As OutOfMemoryException                        '画像として読めないファイル
            MsgBox(stFile + " は対象となる画像ファイルではありません。" + vbCr + "処理をスキップします。")
            StatusBarPanel2.Text = stPreStBarMessage
            Exit Sub
        End Try
        ' sub_ResizeImage reads m_OrgImg and sets m_Bitmap, so m_OrgImg can be disposed right
        ' after. This releases the lock Image.FromFile holds on the source file before any save.
        sub_ResizeImage()                                       '2段階リサイズ
        m_OrgImg.Dispose()

        If CheckBox1.Checked Then
            Rect = New Rectangle(0, 0, m_Bitmap.Width, m_Bitmap.Height)
            ' Locking as Format24bppRgb gives 3 bytes per pixel in blue, green, red order, which
            ' is the layout sub_DotOperate indexes.
            bmpData = m_Bitmap.LockBits(Rect, ImageLockMode.ReadWrite, PixelFormat.Format24bppRgb)
            ' Rounds the stride up to an even byte count; an even stride is unchanged, for example
            ' 3000 gives Int(1500.5) * 2 = 3000.
            m_LSize = Int((bmpData.Stride + 1) / 2) * 2         '2Byteアラインに揃える。
            lngSize = m_LSize * bmpData.Height
            ' ReDim with an upper bound of lngSize makes one spare element; only lngSize bytes are
            ' copied in and out.
            ReDim m_BPix(lngSize)
            '画素配列の取り出しと、処理後の配列のオリジナルデータへのコピー

            System.Runtime.InteropServices.Marshal.Copy(bmpData.Scan0, m_BPix, 0, lngSize)
            ' The correction works on the managed copy, so it must be copied back before
            ' UnlockBits for the change to reach m_Bitmap.
            sub_DotOperate()        '=== 輝度補正
            System.Runtime.InteropServices.Marshal.Copy(m_BPix, 0, bmpData.Scan0, lngSize)

            m_Bitmap.UnlockBits(bmpData)
            m_BPix = Nothing
            bmpData = Nothing
        End If

        ' The save path is the source path with its extension replaced, for example photo.PNG
        ' becomes photo.jpg in JPEG mode. With the dialog turned off, a .jpg source in JPEG mode,
        ' or a .bmp source in BMP mode, is overwritten without a prompt.
        intLen = Len(strPath) - Len(stExt)
        stSvPath = Strings.Left(strPath, intLen)
        If m_SaveFormat = cstN_BMP24 Then
            stSvPath = stSvPath + ".bmp"
        Else
            stSvPath = stSvPath + ".jpg"
        End If

        ' In dialog mode the processed bitmap is previewed first and the dialog starts with the
        ' derived path. Cancelling saves nothing.
        If m_FlagAskSave Then
            sub_DispPicture()                                       'ビットマップを表示
            dlg = New SaveFileDialog()
            dlg.FilterIndex = 1
            dlg.RestoreDirectory = True
            dlg.OverwritePrompt = True
            dlg.FileName = stSvPath
            If m_SaveFormat = cstN_BMP24 Then      'BMP 24bit形式保存
                dlg.Filter = "BMP画像 files (*.bmp)|*.bmp"
            Else
                dlg.Filter = "Jpeg画像 files (*.jpg)|*.jpg"
            End If

            If dlg.ShowDialog() = DialogResult.OK Then      'JPEG ファイル保存でなくてもダイアログを表示する
                stSvPath = dlg.FileName
                If System.IO.Path.GetExtension(strPath) = Nothing Then          '２段目ドラッグアンドドロップ時のDialogの拡張子無し対策
                    If m_SaveFormat = cstN_BMP24 Then      'BMP 24bit形式保存
                        stSvPath += ".bmp"
                    Else
                        stSvPath += ".jpg"
                    End If
                End If
                sub_SaveNewImage(stSvPath)
            End If
            m_View1.Close()
        Else
            sub_SaveNewImage(stSvPath)
        End If
        StatusBarPanel2.Text = stPreStBarMessage
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Scales the image so its longer side equals the chosen preset while keeping the aspect ratio.
    ''' An image already smaller than the preset is left at its size unless m_FlagSizeUp is set. For
    ''' example, 4000x3000 with 1024 gives 1024 x CInt(3000*1024/4000) = 1024x768, and 800x600 with
    ''' 1024 stays 800x600 without size-up. A square image takes the height branch.
    ''' </summary>
    Private Sub sub_ResizeImage()   '2段階リサイズ
        Dim newImg As Bitmap         '保存画像ビット配列
        Dim grap As Graphics        '加工後の保存画像
        Dim holdWidth As Integer
        Dim holdHeight As Integer
        Dim pointRectan As Rectangle

        If rdo01.Checked Then
            m_RefSize = m_Size01
        ElseIf rdo02.Checked Then
            m_RefSize = m_Size02
        ElseIf rdo03.Checked Then
            m_RefSize = m_Size03
        ElseIf rdo04.Checked Then
            m_RefSize = m_Size04
        Else
            m_RefSize = m_Size05
        End If
        If m_OrgImg.Width > m_OrgImg.Height Then
            If m_OrgImg.Width > m_RefSize Or m_FlagSizeUp Then   '横長
                holdWidth = m_RefSize
                holdHeight = CInt(CSng(m_OrgImg.Height) * m_RefSize / m_OrgImg.Width)
            Else
                holdWidth = m_OrgImg.Width
                holdHeight = m_OrgImg.Height
            End If
        Else
            If m_OrgImg.Height > m_RefSize Or m_FlagSizeUp Then '縦長
                holdWidth = CInt(CSng(m_OrgImg.Width) * m_RefSize / m_OrgImg.Height)
                holdHeight = m_RefSize
            Else
                holdWidth = m_OrgImg.Width
                holdHeight = m_OrgImg.Height
            End If
        End If
        ' The output is always redrawn into a new 24-bit bitmap, even when the size does not
        ' change, so later steps can rely on the 3-bytes-per-pixel layout.
        newImg = New Bitmap(holdWidth, holdHeight, PixelFormat.Format24bppRgb)
        grap = Graphics.FromImage(newImg)       '処理用オブジェクト
        pointRectan = New Rectangle(0, 0, holdWidth, holdHeight)
        grap.DrawImage(m_OrgImg, pointRectan)       'リサイズ
        grap.Dispose()
        ' m_Bitmap now owns the new bitmap; it is disposed at the start of the next
        ' sub_ConvGraphic.
        m_Bitmap = newImg                           'リサイズ終了
    End Sub

    Private Sub sub_SaveNewImage(ByVal strNewPath As String)
        ' Only cstN_BMP24 selects BMP; every other value, including unexpected ones from the
        ' registry, saves as JPEG.
        Select Case m_SaveFormat
            Case cstN_BMP24
                subSaveBmpImage(strNewPath)
            Case Else
                sub_SaveJpegImage(strNewPath)
        End Select

    End Sub
    '--------------------------------------
    '   BMP保存
    '--------------------------------------
    Private Sub subSaveBmpImage(ByVal stNewPath As String)
        m_Bitmap.Save(stNewPath, ImageFormat.Bmp)
    End Sub
    '--------------------------------------
    '   jpeg保存
    '--------------------------------------
    Private Sub sub_SaveJpegImage(ByVal stNewPath As String)
        ' JPEG エンコーダ情報
        Dim jgpEncoder As Imaging.ImageCodecInfo
        ' エンコード パラメータ使用
        Dim myEncoderParameters As Imaging.EncoderParameters
        ' エンコード パラメータ
        Dim myEncoderParameter As Imaging.EncoderParameter
        ' JPEG エンコーダ情報の取得
        jgpEncoder = GetEncoderInfo("image/jpeg")
        ' When no JPEG encoder is found, the method returns without saving and without a message.
        If jgpEncoder Is Nothing Then
            Exit Sub
        End If
        ' エンコード パラメータ オブジェクト生成
        myEncoderParameters = New Imaging.EncoderParameters()
        ' エンコード パラメータ生成
        myEncoderParameter = New Imaging.EncoderParameter( _
            Imaging.Encoder.Quality, m_JpgOption)
        ' クオリティを使用
        myEncoderParameters.Param(0) = myEncoderParameter
        ' JPEG 形式で保存
        m_Bitmap.Save(stNewPath, jgpEncoder, myEncoderParameters)
    End Sub

    ''' <summary>
    ''' Searches the installed encoders in order and returns the first one whose MIME type equals
    ''' mimeType exactly, or Nothing when none matches.
    ''' </summary>
    Private Function GetEncoderInfo(ByVal mimeType As String) As Imaging.ImageCodecInfo
        Dim encoders As Imaging.ImageCodecInfo()
        Dim aImageCodecInfo As Imaging.ImageCodecInfo
        ' すべてのエンコード情報を取得
        encoders = Imaging.ImageCodecInfo.GetImageEncoders()
        For Each aImageCodecInfo In encoders
            ' 使用したい形式の MIME タイプと一致するエンコード情報を返す
            If aImageCodecInfo.MimeType = mimeType Then
                Return aImageCodecInfo
            End If
        Next
        Return Nothing
    End Function
    '--------------------------------------
    '   輝度補正
    '--------------------------------------
    Private Sub sub_DotOperate()
        Dim lngHist(255) As Long        '輝度ヒストグラム
        Dim lngRuiseki As Long          '累積度数
        Dim dblHensatu As Double        '偏差値補正後の値
        Dim intN As Integer
        Dim intYR As Integer
        Dim intXB As Integer
        Dim intIntens As Integer        '画素の輝度
        Dim lngDotPtr As Long
        ProgressBar1.Minimum = 0
        ProgressBar1.Maximum = m_Bitmap.Height * 2

        ProgressBar1.Value = 0
        For intN = 0 To 255
            lngHist(intN) = 0
        Next
        For intYR = 0 To m_Bitmap.Height - 1
            For intXB = 0 To m_Bitmap.Width - 1
                lngDotPtr = intYR * m_LSize + intXB * 3     '3Byte/ピクセル
                ' Bytes are blue, green, red, and the weights are the usual 0.299, 0.587 and 0.114
                ' luminance weights; they sum to 1, so the result stays a valid index from 0 to
                ' 255.
                intIntens = CInt(0.114F * m_BPix(lngDotPtr) + 0.587F * m_BPix(lngDotPtr + 1) + 0.299F * m_BPix(lngDotPtr + 2))
                lngHist(intIntens) += 1
            Next
            ProgressBar1.Value += 1
        Next
        ' The total pixel count is the final value of the running histogram total and normalizes
        ' it to the 0 to 255 range.
        lngRuiseki = m_Bitmap.Width * m_Bitmap.Height           '累積度数の計算
        m_aCTbl(0) = 0
        ' For example, with m_Infl 0.5, at n = 100 with 60% of pixels at or below that luminance,
        ' the equalized value is 153 and the table entry is CByte((153 - 100) * 0.5 + 100) =
        ' CByte(126.5) = 126. Entry 0 is always fixed at 0.
        For intN = 1 To 255
            lngHist(intN) += lngHist(intN - 1)                  '累積度数

            dblHensatu = (lngHist(intN) * 255 / lngRuiseki)     '偏差値（倍）
            '偏差値 - 均等化された輝度で差分を求める(度合いをm_Inflの割合にする)
            m_aCTbl(intN) = CByte(((dblHensatu - intN) * m_Infl) + intN)
        Next
        ' The same table is applied to blue, green and red separately rather than to the
        ' luminance, so each channel is remapped independently.
        For intYR = 0 To m_Bitmap.Height - 1
            For intXB = 0 To m_Bitmap.Width - 1
                lngDotPtr = intYR * m_LSize + intXB * 3     '3Byte/ピクセル
                m_BPix(lngDotPtr) = m_aCTbl(m_BPix(lngDotPtr))
                m_BPix(lngDotPtr + 1) = m_aCTbl(m_BPix(lngDotPtr + 1))
                m_BPix(lngDotPtr + 2) = m_aCTbl(m_BPix(lngDotPtr + 2))
            Next
            ProgressBar1.Value += 1
        Next
        ProgressBar1.Value = 0
    End Sub

    ''' <summary>
    ''' Picks a whole-number reduction factor so the preview's longer side fits within 90% of the
    ''' screen. For example, a 4000-wide bitmap on a 1920-wide screen gives Fix(4000/1728) + 1 = 3,
    ''' so it is shown 1333 wide, while a 1280-wide bitmap gets a factor of 1.
    ''' </summary>
    Private Sub sub_DispPicture()
        Dim shtZoom As Short                'スクリーンに対しての倍率
        Dim intImgWidth As Integer
        Dim intImgHeight As Integer
        'スクリーンの解像度を求める
        m_MonDotX = GetSystemMetrics(0)
        m_MonDotY = GetSystemMetrics(1)
        If m_Bitmap.Width > m_Bitmap.Height Then
            shtZoom = Fix(m_Bitmap.Width / (m_MonDotX * 0.9)) + 1
        Else
            shtZoom = Fix(m_Bitmap.Height / (m_MonDotY * 0.9)) + 1
        End If
        intImgWidth = CInt(m_Bitmap.Width / shtZoom)
        intImgHeight = CInt(m_Bitmap.Height / shtZoom)

        m_View1.PictureBox1.SizeMode = PictureBoxSizeMode.StretchImage
        m_View1.ClientSize = New Size(intImgWidth, intImgHeight)
        ' The preview shows m_Bitmap itself, so it displays exactly what will be saved.
        m_View1.PictureBox1.Image = m_Bitmap
        m_View1.Show()
    End Sub

    ''' <summary>
    ''' Loads the current settings into the Setting dialog and copies them back only when it returns
    ''' OK. The new values reach the registry only when the form closes in Main_Closed.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        Dim dlgSetting As New Setting

        dlgSetting.nudPixels1.Value = m_Size01
        dlgSetting.nudPixels2.Value = m_Size02
        dlgSetting.nudPixels3.Value = m_Size03
        dlgSetting.nudPixels4.Value = m_Size04
        dlgSetting.nudPixels5.Value = m_Size05
        dlgSetting.nudJpeg.Value = m_JpgOption
        dlgSetting.nudHosei.Value = CInt(m_Infl * 100)

        If m_FlagAskSave Then                   '保存ダイアログ の表示
            dlgSetting.chBox1.Checked = True
        Else
            dlgSetting.chBox1.Checked = False
        End If
        If m_FlagSizeUp Then                    '小画像の拡大
            dlgSetting.chBox2.Checked = True
        Else
            dlgSetting.chBox2.Checked = False
        End If
        If m_SaveFormat = cstN_BMP24 Then      'BMP 24bit形式保存
            dlgSetting.rdoBMP24.Checked = True
        Else
            dlgSetting.rdoJPEG.Checked = True
        End If
        dlgSetting.ShowDialog()
        If dlgSetting.DialogResult = DialogResult.OK Then
            m_Size01 = Convert.ToInt32(dlgSetting.nudPixels1.Value)
            m_Size02 = Convert.ToInt32(dlgSetting.nudPixels2.Value)
            m_Size03 = Convert.ToInt32(dlgSetting.nudPixels3.Value)
            m_Size04 = Convert.ToInt32(dlgSetting.nudPixels4.Value)
            m_Size05 = Convert.ToInt32(dlgSetting.nudPixels5.Value)
            rdo01.Text = CStr(m_Size01)
            rdo02.Text = CStr(m_Size02)
            rdo03.Text = CStr(m_Size03)
            rdo04.Text = CStr(m_Size04)
            rdo05.Text = CStr(m_Size05)
            m_JpgOption = Convert.ToInt32(dlgSetting.nudJpeg.Value)
            ' The dialog edits the strength as a percent, which is converted back to the 0-based
            ' fraction used by sub_DotOperate.
            m_Infl = Convert.ToSingle(dlgSetting.nudHosei.Value) / 100   '画質補正%
            If dlgSetting.chBox1.Checked = True Then
                m_FlagAskSave = True
            Else
                m_FlagAskSave = False
            End If
            If dlgSetting.chBox2.Checked = True Then
                m_FlagSizeUp = True
            Else
                m_FlagSizeUp = False
            End If
            If dlgSetting.rdoBMP24.Checked Then     'BMP 24bit形式保存
                m_SaveFormat = cstN_BMP24
            Else
                m_SaveFormat = cstN_JPEG
            End If
        End If
        dlgSetting.Dispose()
    End Sub

    'バージョン情報 aboutボックスの表示
    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem6.Click
        ' The About dialog is shown modally and disposed once it closes.
        Dim dlgAbout As New about
        dlgAbout.ShowDialog()
        dlgAbout.Dispose()
    End Sub

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        ' Opens the compiled help file named by HELP_FILENAME with this form as its parent.
        Help.ShowHelp(Me, HELP_FILENAME)
    End Sub
End Class
