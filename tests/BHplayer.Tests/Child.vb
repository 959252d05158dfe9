''' <summary>
''' Entry point of the child processes of RunChild: the program's folder comes from BHPLAYER_FOLDER,
''' so that the command line is the program's own, and BHPLAYER_STEP names the step to take.
''' </summary>
Module Child
    Sub Main()
        Instances.AppPath = Environment.GetEnvironmentVariable("BHPLAYER_FOLDER")
        Environment.CurrentDirectory = Instances.AppPath
        Dim main As New frmMain
        Dim stepName As String = Environment.GetEnvironmentVariable("BHPLAYER_STEP")
        If stepName <> "" Then
            Dim dot As Integer = stepName.LastIndexOf("."c)
            AddHandler main.Shown, Sub() main.BeginInvoke(Sub() GetType(Child).Assembly.GetType(stepName.Substring(0, dot)).GetMethod(stepName.Substring(dot + 1)).Invoke(Nothing, Nothing))
        End If
        Application.Run(main)
    End Sub
End Module
