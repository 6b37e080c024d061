''' <summary>
''' Form whose buttons start system\Game.exe with different arguments; each first checks the file
''' exists relative to the working directory, and otherwise asks the user to put the launcher in the
''' game folder.
''' </summary>
Public Class PKOLauncher
    Private Property i As Boolean

    Private Sub Start_Click(sender As Object, e As EventArgs) Handles Start.Click
        If IO.File.Exists("system//Game.exe") = True Then
            Process.Start("system\Game.exe", "startgame")
            ' Closing the launcher after a successful start means it is no longer running while
            ' the game plays.
            Me.Close()
        Else
            MsgBox("Поместите Лаунчер в папку с игрой")
        End If

    End Sub


    Private Sub compil_Click(sender As Object, e As EventArgs) Handles compil.Click
        If IO.File.Exists("system//Game.exe") = True Then
            ' Unlike the other launch buttons, this one leaves the launcher open after starting
            ' the game.
            Process.Start("system\Game.exe", "startgame table_bin")
        Else
            MsgBox("Поместите Лаунчер в папку с игрой")
        End If
    End Sub

    Private Sub mapeditor_Click(sender As Object, e As EventArgs) Handles mapeditor.Click
        If IO.File.Exists("system//Game.exe") = True Then
            Process.Start("system\Game.exe", "startgame editor")
            Me.Close()
        Else
            MsgBox("Поместите Лаунчер в папку с игрой")
        End If
    End Sub

    Private Sub exitprog_Click(sender As Object, e As EventArgs) Handles exitprog.Click
        ' Only a Yes answer closes the form; No leaves it running.
        If MsgBox("Вы действительно хотите выйти?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Me.Close()

        End If

    End Sub

End Class
