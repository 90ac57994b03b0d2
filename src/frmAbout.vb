Imports System.ComponentModel
Imports Microsoft.Win32

Public Class frmAbout

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' The shell opens the label's own text, so editing it changes the target.
    ''' </summary>
    Private Sub Link1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles Link1.LinkClicked
        Process.Start(Link1.Text)
    End Sub

    ''' <summary>
    ''' Same rule as Link1.
    ''' </summary>
    Private Sub Link2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles Link2.LinkClicked
        Process.Start(Link2.Text)
    End Sub
End Class
