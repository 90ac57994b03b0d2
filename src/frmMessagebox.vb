Public Class frmMessagebox

    ''' <summary>
    ''' The text shown; set it before ShowDialog.
    ''' </summary>
    Public Message As String

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Private Sub frmMessagebox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lbl_Message.Text = Message
    End Sub

End Class
