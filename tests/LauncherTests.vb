Imports System.IO
Imports System.Windows.Forms
Imports Piratia_Online
Imports Xunit

' Each test runs the real PKOLauncher, with its icon resource, in a fresh game folder
' and clicks its real buttons. The tests share the current folder, so they stay in one class.
Public Class LauncherTests
    Implements IDisposable

    Private ReadOnly oldFolder As String = Environment.CurrentDirectory
    ''' <summary>
    ''' A random name under the temp folder gives each test instance its own empty game folder,
    ''' which Dispose deletes with everything in it.
    ''' </summary>
    Private ReadOnly gameFolder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly launcher As PKOLauncher

    Public Sub New()
        Dim system = Path.Combine(gameFolder, "system")
        Directory.CreateDirectory(system)
        ' The buttons look for the game in system\Game.exe, so the Game.exe built beside the test
        ' assembly is copied there; the missing-game theory deletes this copy.
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Game.exe"), Path.Combine(system, "Game.exe"))
        ' This must happen before the launcher is created, because the game writes Game.log into
        ' the folder it runs in, and GameLog reads it from gameFolder.
        Environment.CurrentDirectory = gameFolder
        launcher = New PKOLauncher()
        launcher.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        launcher.Dispose()
        ' The old folder is restored before the delete, so the process is no longer sitting in the
        ' folder being removed.
        Environment.CurrentDirectory = oldFolder
        Directory.Delete(gameFolder, True)
    End Sub

    Private Sub Click(button As String)
        CType(launcher.Controls(button), Button).PerformClick()
    End Sub

    Private Function GameLog() As String
        Dim log = Path.Combine(gameFolder, "Game.log")
        ' The game runs as its own process, so this polls up to 200 times at 100 ms, about 20
        ' seconds. A log counts only once it ends in a newline, meaning the whole line is written.
        ' A timeout returns Nothing, which fails the callers' Equal checks.
        For n = 1 To 200
            If File.Exists(log) Then
                Dim text = File.ReadAllText(log)
                If text.EndsWith(Environment.NewLine) Then Return text
            End If
            Threading.Thread.Sleep(100)
        Next
        Return Nothing
    End Function

    ' Clicks a button while a timer answers the message box it opens; returns the box's text
    ' (Mono's message box draws it from a private field) and its buttons.
    Private Function ClickAnswering(button As String, answer As DialogResult) As String
        Dim seen As String = Nothing
        ' A Windows Forms timer ticks on the UI thread, so it still fires inside the modal loop of
        ' the message box; Click returns only after the box is closed.
        Dim timer As New Timer With {.Interval = 200}
        AddHandler timer.Tick,
            Sub()
                For Each f As Form In Application.OpenForms
                    ' Any open form other than the launcher is taken to be the message box.
                    If f IsNot launcher Then
                        Dim text = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                        seen = String.Join(" ", f.Controls.Cast(Of Control).Select(Function(c) c.Text).Prepend(CStr(text.GetValue(f))))
                        ' Stopping before answering keeps a later tick from handling the same box
                        ' again.
                        timer.Stop()
                        f.DialogResult = answer
                        Exit For
                    End If
                Next
            End Sub
        timer.Start()
        Click(button)
        timer.Dispose()
        Return seen
    End Function

    <Fact>
    Public Sub StartGameRunsGameAndCloses()
        Click("Start")
        Assert.Equal("startgame" & Environment.NewLine, GameLog())
        Assert.True(launcher.IsDisposed)
    End Sub

    <Fact>
    Public Sub CompilerRunsGameAndStaysOpen()
        Click("compil")
        Assert.Equal("startgame table_bin" & Environment.NewLine, GameLog())
        Assert.False(launcher.IsDisposed)
    End Sub

    <Fact>
    Public Sub MapEditorRunsGameAndCloses()
        Click("mapeditor")
        Assert.Equal("startgame editor" & Environment.NewLine, GameLog())
        Assert.True(launcher.IsDisposed)
    End Sub

    <Fact>
    Public Sub ExitClosesOnlyWhenAnsweredYes()
        ' No leaves the launcher open. The second click, answered Yes, must dispose it, and its
        ' returned text is not checked.
        Assert.Equal("Вы действительно хотите выйти? Yes No", ClickAnswering("exitprog", DialogResult.No))
        Assert.False(launcher.IsDisposed)
        ClickAnswering("exitprog", DialogResult.Yes)
        Assert.True(launcher.IsDisposed)
    End Sub

    <Theory>
    <InlineData("Start")>
    <InlineData("compil")>
    <InlineData("mapeditor")>
    Public Sub MissingGameShowsMessageAndStartsNothing(button As String)
        File.Delete(Path.Combine(gameFolder, "system", "Game.exe"))
        Assert.Equal("Поместите Лаунчер в папку с игрой OK", ClickAnswering(button, DialogResult.OK))
        Assert.False(launcher.IsDisposed)
        ' Without Game.exe, no button may close the launcher or start anything that writes a log.
        Assert.False(File.Exists(Path.Combine(gameFolder, "Game.log")))
    End Sub
End Class
