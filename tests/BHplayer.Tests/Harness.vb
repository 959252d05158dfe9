Imports System.Reflection

''' <summary>
''' Starts the program as its users do, in a temporary copy of its Data folder, and answers the
''' dialogs that its jobs open.
''' </summary>
Friend Module Harness
    ''' <summary>
    ''' The built program's folder, where it reads its skins, buttons and Help.
    ''' </summary>
    Friend ReadOnly ProgramFolder As String = Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location)

    ''' <summary>
    ''' A new temporary folder with a copy of the program's Data folder, and the config.ini values
    ''' given as "Section/Key=Value" written into it.
    ''' </summary>
    Friend Function NewFolder(ByVal ParamArray config() As String) As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), "bhplayer-" & Guid.NewGuid().ToString("N"))
        For Each source As String In Directory.GetFiles(Path.Combine(ProgramFolder, "Data"), "*", SearchOption.AllDirectories)
            Dim target As String = Path.Combine(folder, source.Substring(ProgramFolder.Length + 1))
            Directory.CreateDirectory(Path.GetDirectoryName(target))
            File.Copy(source, target)
        Next
        For Each setting As String In config
            Dim parts() As String = setting.Split("/"c, "="c)
            Ini(folder, "config.ini").IniWriteValue(parts(0), parts(1), parts(2))
        Next
        Return folder
    End Function

    Friend Function Ini(ByVal folder As String, ByVal name As String) As IniFile
        Return New IniFile(folder & "/Data/Config/" & name)
    End Function

    ''' <summary>
    ''' A silent WAV file of that many seconds in the folder.
    ''' </summary>
    Friend Function Wave(ByVal folder As String, ByVal name As String, ByVal seconds As Integer) As String
        Dim file As String = Path.Combine(folder, name)
        Const rate As Integer = 100
        Using writer As New BinaryWriter(IO.File.Create(file))
            writer.Write("RIFF".ToCharArray())
            writer.Write(36 + seconds * rate)
            writer.Write("WAVEfmt ".ToCharArray())
            writer.Write(16)
            writer.Write(1S)
            writer.Write(1S)
            writer.Write(rate)
            writer.Write(rate)
            writer.Write(1S)
            writer.Write(8S)
            writer.Write("data".ToCharArray())
            writer.Write(seconds * rate)
            writer.Write(New Byte(seconds * rate - 1) {})
        End Using
        Return file
    End Function

    ''' <summary>
    ''' Starts frmMain on the folder as the program starts it, with its Load run, once the windows
    ''' of an earlier start are gone.
    ''' </summary>
    Friend Function Start(ByVal folder As String) As frmMain
        For Each form As Form In Application.OpenForms.Cast(Of Form)().Concat({FMain, FVideo, FPlaylist, FInfo, FTitle, FSettings, FAbout}).ToList()
            If form IsNot Nothing Then form.Dispose()
        Next
        Instances.AppPath = folder
        Environment.CurrentDirectory = folder
        Dim main As New frmMain
        Dim watchdog As New Timer With {.Interval = 1000}
        AddHandler watchdog.Tick, AddressOf CloseUnexpectedDialogs
        AddHandler main.Disposed, Sub() watchdog.Dispose()
        watchdog.Start()
        main.Show()
        Pump(100)
        Return main
    End Function

    ''' <summary>
    ''' Opens the file with the Browse button's dialog.
    ''' </summary>
    Friend Function Browse(ByVal main As frmMain, ByVal file As String) As frmMain
        Answering(Sub() main.cmdBrowse.PerformClick(), Choose(file))
        Return main
    End Function

    Friend Sub Pump(ByVal milliseconds As Integer)
        PumpUntil(Function() False, milliseconds)
    End Sub

    ''' <summary>
    ''' Runs the message loop until the condition holds or the time is up; returns the condition.
    ''' </summary>
    Friend Function PumpUntil(ByVal condition As Func(Of Boolean), ByVal milliseconds As Integer) As Boolean
        Dim clock As Stopwatch = Stopwatch.StartNew()
        Do
            Application.DoEvents()
            If condition() Then Return True
            Threading.Thread.Sleep(10)
        Loop While clock.ElapsedMilliseconds < milliseconds
        Return condition()
    End Function

    Private pending As New Queue(Of Action(Of Form))
    Private failure As Exception

    ''' <summary>
    ''' A dialog that no step is left for, such as an error box, would wait for a click for ever: it
    ''' is closed, and the test's own checks then fail.
    ''' </summary>
    Private Sub CloseUnexpectedDialogs(ByVal sender As Object, ByVal e As EventArgs)
        If pending.Count > 0 Then Return
        For Each dialog As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal).ToList()
            dialog.Close()
        Next
    End Sub

    ''' <summary>
    ''' Runs the action and takes each step in turn on the topmost modal dialog that it opens.
    ''' </summary>
    Friend Sub Answering(ByVal action As Action, ByVal ParamArray steps() As Action(Of Form))
        pending = New Queue(Of Action(Of Form))(steps)
        failure = Nothing
        Arm()
        Dim left As Integer
        Try
            action()
        Finally
            left = pending.Count
            pending.Clear()
        End Try
        Assert.True(failure Is Nothing, If(failure Is Nothing, "", failure.ToString()))
        Assert.Equal(0, left)
    End Sub

    ''' <summary>
    ''' Each step has its own timer, armed before the step runs, because a step that opens another
    ''' dialog does not return until that one closes.
    ''' </summary>
    Private Sub Arm()
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   Dim dialog As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Modal AndAlso f.Visible)
                                   If pending.Count = 0 Then timer.Dispose()
                                   If dialog Is Nothing OrElse pending.Count = 0 Then Return
                                   timer.Dispose()
                                   Dim nextStep As Action(Of Form) = pending.Dequeue()
                                   Arm()
                                   Try
                                       nextStep(dialog)
                                   Catch problem As Exception
                                       failure = problem
                                       pending.Clear()
                                   End Try
                               End Sub
        timer.Start()
    End Sub

    ''' <summary>
    ''' Clicks the dialog's button with that text or name.
    ''' </summary>
    Friend Function Press(ByVal button As String) As Action(Of Form)
        Return Sub(dialog) AllControls(dialog).OfType(Of Button)().First(Function(b) b.Text = button OrElse b.Name = button).PerformClick()
    End Function

    ''' <summary>
    ''' Types the names into the file dialog's name box and opens them.
    ''' </summary>
    Friend Function Choose(ByVal names As String) As Action(Of Form)
        Return Sub(dialog)
                   AllControls(dialog).OfType(Of ComboBox)().First(Function(box) box.DropDownStyle = ComboBoxStyle.DropDown).Text = names
                   Press("Open")(dialog)
               End Sub
    End Function

    Friend Function AllControls(ByVal parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function

    ''' <summary>
    ''' Raises a control's event through its protected On... method, as Windows Forms does for input.
    ''' </summary>
    Friend Sub Raise(ByVal control As Control, ByVal method As String, ByVal args As EventArgs)
        control.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(control, {args})
    End Sub

    Friend Function Field(ByVal instance As Object, ByVal name As String) As Object
        Return instance.GetType().GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(instance)
    End Function

    ''' <summary>
    ''' What the action writes to standard error: the player stand-in tells each call there.
    ''' </summary>
    Friend Function Told(ByVal action As Action) As String
        Dim before As TextWriter = Console.Error
        Dim captured As New StringWriter
        Console.SetError(captured)
        Try
            action()
        Finally
            Console.SetError(before)
        End Try
        Return captured.ToString()
    End Function

    ''' <summary>
    ''' True when the image is the button icon of that name in Data/Buttons.
    ''' </summary>
    Friend Function Shows(ByVal image As Image, ByVal icon As String) As Boolean
        Using expected As New Bitmap(ProgramFolder & "/Data/Buttons/" & icon)
            Return CType(image, Bitmap).GetPixel(8, 8) = expected.GetPixel(8, 8)
        End Using
    End Function

    ''' <summary>
    ''' Runs the program in a child process on the folder, for the jobs that read the command line or
    ''' end the process. The step, "Type.Method" of these tests, runs once the main window shows. A
    ''' child that must end has to do so in time; any other is stopped once it has written the line
    ''' it waits for. Returns what the child wrote to standard error.
    ''' </summary>
    Friend Function RunChild(ByVal folder As String, ByVal stepName As String, ByVal arguments As String, ByVal mustEnd As Boolean, Optional ByVal waitFor As String = "") As String
        Dim info As New ProcessStartInfo("mono", """" & ProgramFolder & "/BHplayer.Tests.exe"" " & arguments)
        info.UseShellExecute = False
        info.RedirectStandardError = True
        info.EnvironmentVariables("BHPLAYER_FOLDER") = folder
        info.EnvironmentVariables("BHPLAYER_STEP") = stepName
        Dim told As New Text.StringBuilder
        Using child As Process = Process.Start(info)
            AddHandler child.ErrorDataReceived, Sub(sender, e)
                                                    SyncLock told
                                                        told.AppendLine(e.Data)
                                                    End SyncLock
                                                End Sub
            child.BeginErrorReadLine()
            If mustEnd Then
                Assert.True(child.WaitForExit(30000), "the program did not end")
            Else
                Dim clock As Stopwatch = Stopwatch.StartNew()
                While Not told.ToString().Contains(waitFor) AndAlso clock.ElapsedMilliseconds < 30000
                    Threading.Thread.Sleep(100)
                End While
                Threading.Thread.Sleep(1000)
                child.Kill()
            End If
            child.WaitForExit()
        End Using
        Return told.ToString()
    End Function
End Module
