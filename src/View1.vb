''' <summary>
''' 縮小後の画像を保存前に表示するフォーム。Main は同じフォームを次の画像でも表示する。
''' </summary>
Public Class View1

    '---- 閉じても破棄せずに隠す
    Private Sub View1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Cancelling the close keeps the form undisposed, so the same instance can show later
        ' images.
        e.Cancel = True
        Me.Hide()
    End Sub

End Class
