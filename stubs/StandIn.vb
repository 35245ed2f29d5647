'Stand-in, not the real program: it takes the place of the game, each level, the DirectX installer
'and the web browser that the launcher starts. It notes its own path and its arguments in
'started.log in its working folder, and ends.
Module StandIn

    Sub Main(ByVal args() As String)
        System.IO.File.AppendAllText("started.log", Environment.GetCommandLineArgs()(0) & " " & String.Join(" ", args) & vbLf)
    End Sub

End Module
