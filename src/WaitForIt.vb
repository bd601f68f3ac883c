''' <summary>
''' Centers a form on a parent's client area or on the working area of the screen holding the form,
''' and sets the message label on the default WaitForIt form.
''' </summary>
Public Class WaitForIt

    Public Shared Sub CenterForm(ByVal frm As Form, Optional ByVal parent As Form = Nothing)
        Dim area As Rectangle
        If parent IsNot Nothing Then
            ' Center on parent.
            area = parent.RectangleToScreen(parent.ClientRectangle)
        Else
            ' Center on screen.
            area = Screen.FromPoint(frm.Location).WorkingArea
        End If
        ' Calculate centered position.
        Dim x As Integer = area.Left + (area.Width - frm.Width) \ 2
        ' With an area height of 768 and a form height of 200, y = 568 \ 2 = 284.
        Dim y As Integer = area.Top + (area.Height - frm.Height) \ 2
        frm.Location = New Point(x, y)
    End Sub

    Public Shared Sub SetMessageText(ByVal Message As String)
        ' My.Forms creates the default instance on first access if none exists.
        My.Forms.WaitForIt.Label_Message.Text = Message
    End Sub

End Class
