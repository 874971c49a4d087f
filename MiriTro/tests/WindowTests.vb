''' <summary>
''' Checks that the main form has four tabs and that the MsgOptimizing dialog places itself
''' correctly. After MoveIn, the dialog must sit centred over the main form, up to 15 px left of
''' centre and 1 px off otherwise, with the same centre computed using integer division. CenterMe
''' centres it on the primary screen within 1 px, and FadeOut must end at opacity 0. Each dialog is
''' disposed when its Using block ends.
''' </summary>
Public Class WindowTests

    <Fact>
    Public Sub MainWindowHasFourTabsAndTheDialogMovesInOverIt()
        Dim main As DaldaDor = MiriTro.My.MyProject.Forms.DaldaDor
        main.Show()
        main.Location = New Point(60, 40)
        Assert.Equal(4, main.TabControl.TabPages.Count)
        Using dialog As New MsgOptimizing
            dialog.Show()
            dialog.MoveIn()
            Assert.InRange(dialog.Left, main.Left + (main.Width - dialog.Width) \ 2 - 15, main.Left + (main.Width - dialog.Width) \ 2 + 1)
            Assert.InRange(dialog.Top, main.Top + (main.Height - dialog.Height) \ 2 - 1, main.Top + (main.Height - dialog.Height) \ 2 + 1)
        End Using
        main.Close()
    End Sub

    <Fact>
    Public Sub DialogCentresOnTheScreenAndFadesOut()
        Using dialog As New MsgOptimizing
            dialog.Show()
            dialog.CenterMe()
            Assert.InRange(dialog.Left, (Screen.PrimaryScreen.Bounds.Width - dialog.Width) \ 2, (Screen.PrimaryScreen.Bounds.Width - dialog.Width) \ 2 + 1)
            Assert.InRange(dialog.Top, (Screen.PrimaryScreen.Bounds.Height - dialog.Height) \ 2, (Screen.PrimaryScreen.Bounds.Height - dialog.Height) \ 2 + 1)
            dialog.FadeOut()
            Assert.Equal(0.0, dialog.Opacity)
        End Using
    End Sub
End Class
