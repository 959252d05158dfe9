Option Strict Off
Option Explicit On
''' <summary>
''' The program's name and version.
''' </summary>
Friend Class frmAbout
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the version label each time the form loads, so the shown text follows the built
    ''' assembly's product version and not the text set in the designer.
    ''' </summary>
    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblVersion.Text = "Version " & Application.ProductVersion
    End Sub

    Private Sub cmdClose_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

End Class
