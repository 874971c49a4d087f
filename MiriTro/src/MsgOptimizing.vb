Public Class MsgOptimizing

#Region "Constructor and Functions"
    Public Sub New(Optional ByVal Title As String = "Optimizing connection...", Optional ByVal Message As String = "Computing optimal settings based on mode.", Optional ByVal Status As String = "")

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Title.Text = Title
        Me.Message.Text = Message
        Me.Status.Text = Status

    End Sub

    Public Sub SetStatus(ByVal Status As String)

        ' Set status label

        Me.Status.Text = Status
        Me.Refresh()

    End Sub

    Public Sub MoveOut()

        ' Move dialog behind screen

        For a = Left To My.Computer.Screen.WorkingArea.Width Step 15
            Location = New Point(a, Top)
        Next

    End Sub

    Public Sub MoveIn()

        ' Move dialog to center of window
        Dim x As Integer = DaldaDor.Width - Width
        Dim y As Integer = DaldaDor.Height - Height

        ' Starts fully off the left edge; with 15-pixel steps it can stop up to 14 pixels short of
        ' centre.
        For a As Integer = -Width To DaldaDor.Left + (x / 2) Step 15
            Location = New Point(a, DaldaDor.Top + (y / 2))
        Next


    End Sub

    Public Sub CenterMe()

        ' Centers dialog on screen

        Left = (Screen.PrimaryScreen.Bounds.Width - Width) / 2
        Top = (Screen.PrimaryScreen.Bounds.Height - Height) / 2

    End Sub

    Public Sub FadeOut()

        ' Fades out dialog

        Dim o As Integer = Opacity * 100
        ' At full opacity o is 100, so 100 passes end at Opacity 0.
        For a = 1 To o
            Opacity = (o - a) / 100
            ' Lets each opacity step repaint; without it the fade only shows once the loop ends.
            Application.DoEvents()
        Next

    End Sub
#End Region

End Class
