Imports Microsoft.Win32
Imports System.Runtime.InteropServices


''' <summary>
''' Writes and reads file type links under HKEY_CLASSES_ROOT, then tells the shell that associations
''' changed.
''' </summary>
Module FileAssociation
#Region "Variables"

    ''' <summary>
    ''' The shell event for a change in file associations.
    ''' </summary>
    Private Const SHCNE_ASSOCCHANGED As Integer = &H8000000

    Private Declare Sub SHChangeNotify Lib "Shell32.dll" _
    (ByVal wEventId As Integer, _
     ByVal uFlags As UInt32, _
     ByVal dwItem1 As IntPtr, _
     ByVal dwItem2 As IntPtr)

    ''' <summary>
    ''' With this flag both item pointers are passed as zero, since the association event names no
    ''' item.
    ''' </summary>
    Private Const SHCNF_IDLIST As Integer = 0

#End Region

    ''' <summary>
    ''' Creates Association for the given Extension
    ''' </summary>
    ''' <param name="Extension">Extension Type that you want to associate with this program</param>
    ''' <param name="ProperName">The proper name for this extension</param>
    Public Sub Associate(ByVal Extension As String, ByVal ProperName As String, ByVal dllIndex As Integer)
        ' Any failure is rethrown as a bare SecurityException without the original message. Keys
        ' written before the failure are left in place.
        Try

            'check to see if extension doesnt start with . add it
            If Not Extension.StartsWith(".") Then
                Extension = "." & Extension
            End If

            '==================================
            'Variables
            '==================================
            'the exe location of this program
            Dim exeLocation = System.Reflection.Assembly.GetExecutingAssembly.Location

            'icon path
            Dim iconPath As String = Instances.AppPath & "\Data\Config\bhplayer.dll"

            '==================================
            'Create Extension
            '==================================
            Dim regKey As RegistryKey
            ' Example: ("mp3", "X", 10) gives .mp3 = "X" with Content Type "Application/X",
            ' X\DefaultIcon = "<AppPath>\Data\Config\bhplayer.dll,10" and X\shell\open\command =
            ' "<exe>" "%1", each part quoted so that a path with spaces stays whole.
            regKey = Registry.ClassesRoot.CreateSubKey(Extension)
            regKey.SetValue("", ProperName)
            regKey.SetValue("Content Type", "Application/" & ProperName)
            regKey.Close()

            '==================================
            'Create ProperName
            '==================================
            regKey = Registry.ClassesRoot.CreateSubKey(ProperName)
            regKey.SetValue("", ProperName)
            regKey.Close()

            '==================================
            'Add Icon
            '==================================
            regKey = Registry.ClassesRoot.CreateSubKey(ProperName & "\DefaultIcon")
            regKey.SetValue("", iconPath & "," & dllIndex.ToString)
            regKey.Close()


            '==================================
            'Exe Command Line
            '==================================
            Dim shellKey As RegistryKey = Registry.ClassesRoot.CreateSubKey(ProperName & "\shell")
            Dim openKey As RegistryKey = shellKey.CreateSubKey("open")
            regKey = openKey.CreateSubKey("command")
            regKey.SetValue("", """" & exeLocation & """ ""%1""")
            regKey.Close()
            openKey.Close()
            shellKey.Close()

            '==================================
            'Refresh Shell
            '==================================
            SHChangeNotify(SHCNE_ASSOCCHANGED, SHCNF_IDLIST, IntPtr.Zero, IntPtr.Zero)

        Catch
            Throw New System.Security.SecurityException
        End Try
    End Sub

    ''' <summary>
    ''' Removes Association for the given Extension
    ''' </summary>
    ''' <param name="Extension">Extension Type that you want to removed with this program</param>
    ''' <param name="ProperName">The proper name for this extension</param>
    Public Sub RemoveAssociation(ByVal Extension As String, ByVal ProperName As String)
        Try

            ' A dot is always prepended here, unlike in Associate, so callers must pass the
            ' extension without a dot.
            Registry.ClassesRoot.DeleteSubKeyTree("." & Extension)
            ' False because the kind key is shared by a group and is already gone after the
            ' group's first extension is removed.
            Registry.ClassesRoot.DeleteSubKeyTree(ProperName, False)
            SHChangeNotify(SHCNE_ASSOCCHANGED, SHCNF_IDLIST, IntPtr.Zero, IntPtr.Zero)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "BHplayer", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Returns the Description of the given Extension
    ''' </summary>
    ''' <returns>Description String from Windows Registry (HKey_Classes_Root)</returns>
    Public Function GetProperName(ByVal Extension As String) As String
        Try
            ' An empty extension, or one with no key or no default value, returns "" without error.
            If Extension.Length > 0 Then
                If Not Extension.StartsWith(".") Then
                    Extension = "." & Extension
                End If
                Using hKey As RegistryKey = Microsoft.Win32.Registry.ClassesRoot.OpenSubKey(Extension)
                    If Not hKey Is Nothing Then
                        Return hKey.GetValue("", "").ToString
                    End If
                End Using
            End If
            Return ""
        Catch ex As Exception
            Throw ex
        End Try
    End Function

End Module
