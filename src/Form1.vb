''' <summary>
''' Main menu. Each button shows its level and hides the menu; the menu comes back when the level
''' closes, by its X, by its loss or by its window's close box.
''' </summary>
Public Class Form1
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        OpenLevel(facile)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        OpenLevel(moyen)
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        OpenLevel(difficile)
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        OpenLevel(impossible)
    End Sub

    Private Sub OpenLevel(level As Form)
        level.Show()
        AddHandler level.FormClosed, AddressOf Level_FormClosed
        Me.Hide()
    End Sub

    ''' <summary>
    ''' The X and the loss show the menu themselves; the window's close box does not, and would
    ''' leave the program running with no window.
    ''' </summary>
    Private Sub Level_FormClosed(sender As Object, e As FormClosedEventArgs)
        Me.Show()
    End Sub
End Class
