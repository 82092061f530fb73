''' <summary>
''' Progress dialog wrapping a progress bar: callers set ProgressMaximum, then ProgressValue as
''' printing advances, and a click on the cancel button is passed to listeners through the
''' CancelButton event.
''' </summary>
Public Class PrintProgressForm
    Public Delegate Sub CancelRequestedHandler()

    Public Shadows Event CancelButton As CancelRequestedHandler

    Public Property ProgressMaximum As Integer
        Get
            Return ProgressIndicator.Maximum
        End Get
        Set(ByVal value As Integer)
            ProgressIndicator.Maximum = value
        End Set
    End Property

    Public Property ProgressValue As Integer
        Get
            Return ProgressIndicator.Value
        End Get
        Set(ByVal value As Integer)
            ' When value reaches Maximum, Maximum is raised for a moment so that value+1 stays
            ' legal, then set back; e.g. Maximum 10 and value 10 set Maximum 11, Value 11, Value
            ' 10, Maximum 10.
            If value + 1 > ProgressIndicator.Maximum Then
                ProgressIndicator.Maximum = value + 1 '最大値をセットすることで値が小さい場合エラーになる問題の回避
                ProgressIndicator.Value = value + 1
                ProgressIndicator.Value = value
                ProgressIndicator.Maximum = value
            Else
                ProgressIndicator.Value = value + 1 '表示上はひとつ多くすることにより印刷の遅れを痛く感じさせないようにする
                ProgressIndicator.Value = value
            End If
        End Set
    End Property

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        RaiseEvent CancelButton()
    End Sub
End Class
