' Stand-in for the game client (system\Game.exe), a host program this project does not have.
' It only records what it was asked to do: its arguments, as one line appended to Game.log
' in the current folder (the game folder the launcher runs in), and then exits.
Module Game
    Sub Main(args As String())
        IO.File.AppendAllText("Game.log", String.Join(" ", args) & Environment.NewLine)
    End Sub
End Module
