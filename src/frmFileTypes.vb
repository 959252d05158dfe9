Imports System.Environment
Imports Microsoft.Win32

''' <summary>
''' Settings dialog listing media file types. Item i of clbFileTypes is tied to case i of
''' GetExtension, SetAssociation and RemoveAssociation, so the designer's item order must match
''' those cases.
''' </summary>
Public Class frmFileTypes

    ''' <summary>
    ''' Checked state of each item as found when the form loaded. Save compares against it so only
    ''' items the user changed touch the registry.
    ''' </summary>
    Dim fileTypes() As Boolean

    Public Sub New()
        InitializeComponent()
    End Sub

#Region "Form"

    Private Sub frmFileTypes_Load(ByVal sender As Object, ByVal e As System.EventArgs)

        'set language
        lblTitle.Text = LangReader.ReadLanguage("Settings", "FILE_TYPES")
        btnSelectAll.Text = LangReader.ReadLanguage("Settings", "SELECT_ALL")
        btnDeselectAll.Text = LangReader.ReadLanguage("Settings", "DESELECT_ALL")
        btnSave.Text = LangReader.ReadLanguage("Settings", "SAVE")
        btnCancel.Text = LangReader.ReadLanguage("SETTINGS", "CANCEL")

        'loop through to see what items are checked
        Dim t As Boolean = True
        ' One slot per list item, so index i is valid for every item in the loops below.
        ReDim fileTypes(clbFileTypes.Items.Count - 1)

        For i As Integer = 0 To clbFileTypes.Items.Count - 1
            ' An item counts as associated when the default value of its extension key contains
            ' "BHplayer". Associate stores the kind text as that value, so a kind string from the
            ' language file without "BHplayer" shows as unchecked on the next load. Only one
            ' extension per group is tested, e.g. "mpg" for the MPEG group.
            t = (FileAssociation.GetProperName(GetExtension(i)).Contains("BHplayer"))
            clbFileTypes.SetItemChecked(i, t)
            fileTypes(i) = t
        Next

    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        'save changes
        Try

            'loop through all items
            Dim isChecked As Boolean = False
            ' Unchanged items are skipped. Checked items are associated and unchecked ones are
            ' removed.
            For i As Integer = 0 To clbFileTypes.Items.Count - 1

                'check if item is checked
                isChecked = clbFileTypes.GetItemChecked(i)

                'make sure it has changed
                If isChecked = fileTypes(i) Then
                    'do nothing
                ElseIf isChecked Then
                    ' Associate turns any failure into a SecurityException. That exception ends
                    ' the loop and jumps to the Catch below, and the items already handled stay
                    ' written.
                    SetAssociation(i)
                Else
                    ' RemoveAssociation reports its own errors and does not throw, so the loop
                    ' goes on.
                    RemoveAssociation(i)
                End If

            Next

            'inform user and close form
            MessageBox.Show(LangReader.ReadLanguage("Settings", "CHANGES_SAVED_SUCCESS"), "BHplayer", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' Reached only when no item threw. On error the form stays open with fileTypes
            ' unchanged, so Save again reapplies every changed item.
            Me.Close()

        Catch ex As Exception
            MessageBox.Show(LangReader.ReadLanguage("Settings", "ERROR") & NewLine & ex.Message, "BHplayer", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    'get file extensions of index listed
    Private Function GetExtension(ByVal index As Integer) As String

        ' Index follows the list order. Any other index returns "", which GetProperName reports as
        ' not associated.
        Select Case index
            Case 0
                Return "asf"
            Case 1
                Return "wma"
            Case 2
                Return "wmv"
            Case 3
                Return "vob"
            Case 4
                Return "cda"
            Case 5
                Return "avi"
            Case 6
                Return "wav"
            Case 7
                Return "mpg"
            Case 8
                Return "mp3"
            Case 9
                Return "mid"
            Case 10
                Return "aiff"
            Case 11
                Return "au"
            Case 12
                Return "dvr-ms"
            Case Else
                Return ""
        End Select

    End Function

    'set associations of index listed
    Private Sub SetAssociation(ByVal index As Integer)

        ' Each case links every extension of a group to the same kind key, read from the current
        ' language file. The third argument is the icon index inside bhplayer.dll, one per group
        ' from 2 to 14.
        Select Case index

            'Windows asf files
            Case 0

                'set kind
                Dim kind As String = LangReader.ReadLanguage("FileTypes", "ASF")

                'set associations
                FileAssociation.Associate("asf", kind, 2)
                FileAssociation.Associate("wpl", kind, 2)
                FileAssociation.Associate("wm", kind, 2)
                FileAssociation.Associate("wmx", kind, 2)
                FileAssociation.Associate("wmd", kind, 2)
                FileAssociation.Associate("wmz", kind, 2)

                'windows wma files = Windows Media Audio File (.wma)
            Case 1

                'set kind
                Dim kind As String = LangReader.ReadLanguage("FileTypes", "WMA")

                'set associations
                FileAssociation.Associate("wma", kind, 3)
                FileAssociation.Associate("wax", kind, 3)

                'Windows Media Video File (.wmv)
            Case 2

                'set kind
                Dim kind As String = LangReader.ReadLanguage("FileTypes", "WMV")

                'set associations
                FileAssociation.Associate("wmv", kind, 4)
                FileAssociation.Associate("wvx", kind, 4)

                'DVD Film (.vob)
            Case 3

                'set kind
                Dim kind As String = LangReader.ReadLanguage("FileTypes", "DVD")

                'set associations
                FileAssociation.Associate("vob", kind, 5)

                'Music CD Track (.cda)
            Case 4

                'set kind
                Dim kind As String = LangReader.ReadLanguage("FileTypes", "CDA")

                'set associations
                FileAssociation.Associate("cda", kind, 6)

                'Windows Video File (.avi)
            Case 5

                'set kind
                Dim kind As String = LangReader.ReadLanguage("FileTypes", "AVI")

                'set associations
                FileAssociation.Associate("avi", kind, 7)

                'Windows Audio File (.wav)
            Case 6

                'set kind
                Dim kind As String = LangReader.ReadLanguage("FileTypes", "WAV")

                'set associations
                FileAssociation.Associate("wav", kind, 8)

                'MPEG Movie File (.mpg)
            Case 7

                'set kind
                Dim kind As String = LangReader.ReadLanguage("FileTypes", "MPG")

                'set associations
                FileAssociation.Associate("mpeg", kind, 9)
                FileAssociation.Associate("mpg", kind, 9)
                FileAssociation.Associate("mpe", kind, 9)
                FileAssociation.Associate("m1v", kind, 9)
                FileAssociation.Associate("m2v", kind, 9)
                FileAssociation.Associate("mod", kind, 9)
                FileAssociation.Associate("mp2", kind, 9)
                FileAssociation.Associate("mpv2", kind, 9)
                FileAssociation.Associate("mp2v", kind, 9)
                FileAssociation.Associate("mpa", kind, 9)

                'MP3 Audio File (.mp3)
            Case 8

                'set kind
                Dim kind As String = LangReader.ReadLanguage("FileTypes", "MP3")

                'set associations
                FileAssociation.Associate("mp3", kind, 10)

                'Midi File (.mid)
            Case 9


                'set kind
                Dim kind As String = LangReader.ReadLanguage("FileTypes", "MID")

                'set associations
                FileAssociation.Associate("midi", kind, 11)
                FileAssociation.Associate("mid", kind, 11)
                FileAssociation.Associate("rmi", kind, 11)

                'AIFF audio files.
            Case 10

                'set kind
                Dim kind As String = LangReader.ReadLanguage("FileTypes", "AIFF")

                'set associations
                FileAssociation.Associate("aiff", kind, 12)
                FileAssociation.Associate("aifc", kind, 12)
                FileAssociation.Associate("aif", kind, 12)

                'AU audio files.
            Case 11

                'set kind
                Dim kind As String = LangReader.ReadLanguage("FileTypes", "AU")

                'set associations
                FileAssociation.Associate("au", kind, 13)
                FileAssociation.Associate("snd", kind, 13)

            Case 12

                'set kind
                Dim kind As String = LangReader.ReadLanguage("FileTypes", "DVR")

                'set associations
                FileAssociation.Associate("dvr-ms", kind, 14)

        End Select

    End Sub

    'remove associations of index listed
    Private Sub RemoveAssociation(ByVal index As Integer)

        ' Deletes each extension key and the group's kind key. The kind text comes from the
        ' current language file, so a kind key written while another language was active is not
        ' the one deleted. A missing extension key shows an error message and the rest of the
        ' calls still run.
        Select Case index

            'Windows asf files
            Case 0

                'set kind
                Dim kind As String = LangReader.ReadLanguage("FileTypes", "ASF")

                'set associations
                FileAssociation.RemoveAssociation("asf", kind)
                FileAssociation.RemoveAssociation("wpl", kind)
                FileAssociation.RemoveAssociation("wm", kind)
                FileAssociation.RemoveAssociation("wmx", kind)
                FileAssociation.RemoveAssociation("wmd", kind)
                FileAssociation.RemoveAssociation("wmz", kind)

                'windows wma files = Windows Media Audio File (.wma)
            Case 1

                'set kind
                Dim kind As String = LangReader.ReadLanguage("FileTypes", "WMA")

                'set associations
                FileAssociation.RemoveAssociation("wma", kind)
                FileAssociation.RemoveAssociation("wax", kind)

                'Windows Media Video File (.wmv)
            Case 2

                'set kind
                Dim kind As String = LangReader.ReadLanguage("FileTypes", "WMV")

                'set associations
                FileAssociation.RemoveAssociation("wmv", kind)
                FileAssociation.RemoveAssociation("wvx", kind)

                'DVD Film (.vob)
            Case 3

                'set kind
                Dim kind As String = LangReader.ReadLanguage("FileTypes", "DVD")

                'set associations
                FileAssociation.RemoveAssociation("vob", kind)

                'Music CD Track (.cda)
            Case 4

                'set kind
                Dim kind As String = LangReader.ReadLanguage("FileTypes", "CDA")

                'set associations
                FileAssociation.RemoveAssociation("cda", kind)

                'Windows Video File (.avi)
            Case 5

                'set kind
                Dim kind As String = LangReader.ReadLanguage("FileTypes", "AVI")

                'set associations
                FileAssociation.RemoveAssociation("avi", kind)

                'Windows Audio File (.wav)
            Case 6

                'set kind
                Dim kind As String = LangReader.ReadLanguage("FileTypes", "WAV")

                'set associations
                FileAssociation.RemoveAssociation("wav", kind)

                'MPEG Movie File (.mpg)
            Case 7

                'set kind
                Dim kind As String = LangReader.ReadLanguage("FileTypes", "MPG")

                'set associations
                FileAssociation.RemoveAssociation("mpeg", kind)
                FileAssociation.RemoveAssociation("mpg", kind)
                FileAssociation.RemoveAssociation("mpe", kind)
                FileAssociation.RemoveAssociation("m1v", kind)
                FileAssociation.RemoveAssociation("m2v", kind)
                FileAssociation.RemoveAssociation("mod", kind)
                FileAssociation.RemoveAssociation("mp2", kind)
                FileAssociation.RemoveAssociation("mpv2", kind)
                FileAssociation.RemoveAssociation("mp2v", kind)
                FileAssociation.RemoveAssociation("mpa", kind)

                'MP3 Audio File (.mp3)
            Case 8

                'set kind
                Dim kind As String = LangReader.ReadLanguage("FileTypes", "MP3")

                'set associations
                FileAssociation.RemoveAssociation("mp3", kind)

                'Midi File (.mid)
            Case 9

                'set kind
                Dim kind As String = LangReader.ReadLanguage("FileTypes", "MID")

                'set associations
                FileAssociation.RemoveAssociation("midi", kind)
                FileAssociation.RemoveAssociation("mid", kind)
                FileAssociation.RemoveAssociation("rmi", kind)

                'AIFF audio files.
            Case 10

                'set kind
                Dim kind As String = LangReader.ReadLanguage("FileTypes", "AIFF")

                'set associations
                FileAssociation.RemoveAssociation("aiff", kind)
                FileAssociation.RemoveAssociation("aifc", kind)
                FileAssociation.RemoveAssociation("aif", kind)

                'AU audio files.
            Case 11

                'set kind
                Dim kind As String = LangReader.ReadLanguage("FileTypes", "AU")

                'set associations
                FileAssociation.RemoveAssociation("au", kind)
                FileAssociation.RemoveAssociation("snd", kind)

            Case 12

                'set kind
                Dim kind As String = LangReader.ReadLanguage("FileTypes", "DVR")

                'set associations
                FileAssociation.RemoveAssociation("dvr-ms", kind)

        End Select

    End Sub

    ''' <summary>
    ''' Closes without writing anything to the registry.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Only changes the checkboxes. Nothing is written until Save.
    ''' </summary>
    Private Sub btnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        'select all the checkboxes
        For i As Integer = 0 To clbFileTypes.Items.Count - 1
            clbFileTypes.SetItemChecked(i, True)
        Next

    End Sub

    ''' <summary>
    ''' Only changes the checkboxes. Nothing is written until Save.
    ''' </summary>
    Private Sub btnDeselectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        'deselect all the checkboxes
        For i As Integer = 0 To clbFileTypes.Items.Count - 1
            clbFileTypes.SetItemChecked(i, False)
        Next

    End Sub


#End Region

End Class
