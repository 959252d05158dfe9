''' <summary>
''' State shared by the whole program: its folder, the current language and the one instance of each
''' window.
''' </summary>
Friend Module Instances
    ''' <summary>
    ''' The program's folder, set on first use of this module, before any form is constructed.
    ''' </summary>
    Public AppPath As String = IO.Path.GetDirectoryName(GetType(Instances).Assembly.Location)
    Public Language As String

    Public FMain As frmMain
    Public FVideo As frmVideo
    Public FPlaylist As frmPlaylist
    Public FInfo As frmInfo
    Public FTitle As frmTitle
    Public FSettings As frmSettings
    Public FAbout As frmAbout

    ''' <summary>
    ''' Keeps the main form and creates the other windows; frmMain_Load calls it first.
    ''' </summary>
    Public Sub initInstances(ByVal main As frmMain)
        FMain = main
        FVideo = New frmVideo
        FPlaylist = New frmPlaylist
        FInfo = New frmInfo
        FTitle = New frmTitle
        FSettings = New frmSettings
        FAbout = New frmAbout
    End Sub
End Module
