''' <summary>
''' Clamps the numeric inputs on this settings form when each one validates, so that any value typed
''' outside its range is pulled back to the nearest bound. nudPixels1 to nudPixels5 go to 1 through
''' cstMaxPixels, nudJpeg to 1 through 100, and nudHosei to 0 through 100. Each handler only
''' rewrites its own control's Value. The handlers share nothing but the constant.
''' </summary>
Public Class Setting

    ''' <summary>
    ''' Upper bound for the five pixel handlers, so changing it moves all five limits at once.
    ''' </summary>
    Private Const cstMaxPixels As Integer = 3200

    Private Sub nudPixels1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles nudPixels1.Validating

        ' A value outside the range is corrected in place rather than rejected: 0 becomes 1 and
        ' 5000 becomes 3200. e.Cancel stays unset, so focus still leaves the control.
        If nudPixels1.Value < 1 Then
            nudPixels1.Value = 1
        ElseIf nudPixels1.Value > cstMaxPixels Then
            nudPixels1.Value = cstMaxPixels
        End If

    End Sub

    Private Sub nudPixels2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles nudPixels2.Validating

        If nudPixels2.Value < 1 Then
            nudPixels2.Value = 1
        ElseIf nudPixels2.Value > cstMaxPixels Then
            nudPixels2.Value = cstMaxPixels
        End If

    End Sub

    Private Sub nudPixels3_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles nudPixels3.Validating

        If nudPixels3.Value < 1 Then
            nudPixels3.Value = 1
        ElseIf nudPixels3.Value > cstMaxPixels Then
            nudPixels3.Value = cstMaxPixels
        End If

    End Sub

    Private Sub nudPixels4_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles nudPixels4.Validating

        If nudPixels4.Value < 1 Then
            nudPixels4.Value = 1
        ElseIf nudPixels4.Value > cstMaxPixels Then
            nudPixels4.Value = cstMaxPixels
        End If

    End Sub

    Private Sub nudPixels5_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles nudPixels5.Validating

        If nudPixels5.Value < 1 Then
            nudPixels5.Value = 1
        ElseIf nudPixels5.Value > cstMaxPixels Then
            nudPixels5.Value = cstMaxPixels
        End If

    End Sub

    ''' <summary>
    ''' Same clamp, with a fixed range of 1 to 100.
    ''' </summary>
    Private Sub nudJpeg_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles nudJpeg.Validating

        If nudJpeg.Value < 1 Then
            nudJpeg.Value = 1
        ElseIf nudJpeg.Value > 100 Then
            nudJpeg.Value = 100
        End If

    End Sub

    ''' <summary>
    ''' Unlike the other handlers, zero is kept here, so the range is 0 to 100.
    ''' </summary>
    Private Sub nudHosei_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles nudHosei.Validating

        If nudHosei.Value < 0 Then
            nudHosei.Value = 0
        ElseIf nudHosei.Value > 100 Then
            nudHosei.Value = 100
        End If

    End Sub

End Class
