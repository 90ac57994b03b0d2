''' <summary>
''' A modal dialog that registers the program: it shows the product ID read through RegSetup, takes
''' an activation key typed as five parts, and checks it with KeyLock.MatchCode. Load fills the
''' dialog. OK first runs validatekey, then joins the parts with getkey and matches them against the
''' same product ID. On a match it writes the key back through RegSetup and sets action to
''' "Registered" before closing. Cancel closes with "Unregistered", and a failed check keeps the
''' dialog open for another try.
''' </summary>
Public Class frmRegisteration
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to "Registered" or "Unregistered"; closing this modal dialog does not dispose it, so
    ''' this stays readable afterwards.
    ''' </summary>
    Public action As String = "Unregistered"

    Private Sub frmRegisteration_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtboxInfo.Text = "This e-ToDo software is unregistered and can be registered by purchasing" & _
                          " activation code from software@fabrikamworks.example. Just send the under" & _
                          " given Product ID to Fabrikam Works. Please include your credit card " & _
                          "number and expiration date. (Visa, MasterCard, and Discover accepted). To " & _
                          "Register by mail or fax please read the readme file." & vbCr & vbLf & _
                          "(C) Copyright 2005, Fabrikam Works, Ltd" & vbCr & vbLf & vbCr & vbLf & _
                          "Programmer: Jane Doe (jane.doe@fabrikamworks.example)"
        ' Puts the caret at the start with nothing selected, so the long text scrolls to the top.
        txtboxInfo.Select(0, 0)
        lblProduct_Id.Text = "Product ID: " & RegSetup.ReadValue("PID")
        Key1.Focus()
    End Sub

    Private Sub btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Cancel.Click
        action = "Unregistered"
        Me.Close()
    End Sub

    Private Sub btn_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_OK.Click

        ' The length check runs first, so MatchCode only ever gets a key built from five parts of
        ' at least five characters each.
        If validatekey() = False Then
            MsgBox("Please enter key properly.", MsgBoxStyle.OKOnly, "e-Task")
            Exit Sub
        End If

        ' The key is saved only when it matches, so a wrong entry leaves the stored value
        ' untouched.
        If KeyLock.MatchCode(RegSetup.ReadValue("PID"), getkey) Then
            RegSetup.WriteValue("Key", getkey)
            action = "Registered"
            Me.Close()
        Else
            MsgBox("Invalid Key entered, Please re-enter the correct key.", MsgBoxStyle.OKOnly _
                , "e-Task")
        End If
    End Sub

    ''' <summary>
    ''' Each part must have at least five characters, and the code sets no upper limit. For example,
    ''' "ABCD" fails while "ABCDE" and "ABCDEF" both pass.
    ''' </summary>
    Private Function validatekey() As Boolean
        If Key1.Text = "" Or Key1.Text.Length < 5 Then
            Return False
        End If
        If Key2.Text = "" Or Key2.Text.Length < 5 Then
            Return False
        End If
        If Key3.Text = "" Or Key3.Text.Length < 5 Then
            Return False
        End If
        If Key4.Text = "" Or Key4.Text.Length < 5 Then
            Return False
        End If
        If Key5.Text = "" Or Key5.Text.Length < 5 Then
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' For example, the parts "AAAAA" to "EEEEE" join to "AAAAA-BBBBB-CCCCC-DDDDD-EEEEE".
    ''' </summary>
    Private Function getkey() As String
        Return Key1.Text & "-" & Key2.Text & "-" & Key3.Text & "-" & Key4.Text & "-" & Key5.Text
    End Function

    Private Sub Key1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Key1.KeyPress
        checkkey(e)
    End Sub

    ''' <summary>
    ''' Marking the keystroke handled drops a typed "-" so it cannot clash with the separators
    ''' getkey adds. All other characters go through.
    ''' </summary>
    Function checkkey(ByRef e As KeyPressEventArgs)
        If CStr(e.KeyChar) = "-" Then
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Function

    Private Sub Key2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Key2.KeyPress
        checkkey(e)
    End Sub

    Private Sub Key3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Key3.KeyPress
        checkkey(e)
    End Sub

    Private Sub Key4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Key4.KeyPress
        checkkey(e)
    End Sub

    Private Sub Key5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Key5.KeyPress
        checkkey(e)
    End Sub
End Class
