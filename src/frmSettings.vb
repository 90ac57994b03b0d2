''' <summary>
''' Edits the application's preferences and shows its registration state in one dialog. On load it
''' reads the stored PID and Key to choose which of two panels to show, then copies each
''' GlobalSettings value into a checkbox or text box. OK copies those values back, updates
''' autostart, saves through GlobalSettings.save and closes, while Cancel only closes. The sound
''' controls are enabled only while the play-sound box is checked. Registration joins the five key
''' boxes with dashes and rewrites the stored Key when KeyLock.MatchCode accepts it.
''' </summary>
Public Class frmSettings

    ''' <summary>
    ''' btn_OK_Click has no Handles clause, so this AddHandler is its only wiring; adding Handles
    ''' btn_OK.Click as well would run the save twice per click.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        AddHandler btn_OK.Click, AddressOf btn_OK_Click
    End Sub

    ''' <summary>
    ''' If the dialog is cancelled, the text box keeps its previous path.
    ''' </summary>
    Private Sub cmdBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowse.Click

        If OFDialog_Sound.ShowDialog(Me) = DialogResult.OK Then
            txtboxsound.Text = OFDialog_Sound.FileName
        End If

    End Sub

    ''' <summary>
    ''' Plays whatever path the text box holds, including one typed by hand that never went through
    ''' the browse dialog.
    ''' </summary>
    Private Sub cmdPlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPlay.Click

        'Plays the song
        PlaySound.Playthis(txtboxsound.Text)

    End Sub

    ''' <summary>
    ''' Also fires when frmSettings_Load sets Checked in code, but only if the value actually
    ''' changes, which is why Load sets the Enabled flags itself as well.
    ''' </summary>
    Private Sub chkbox_Playsound_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkbox_Playsound.CheckedChanged

        If chkbox_Playsound.Checked = False Then
            txtboxsound.Enabled = False
            cmdPlay.Enabled = False
            cmdBrowse.Enabled = False
        ElseIf chkbox_Playsound.Checked = True Then
            txtboxsound.Enabled = True
            cmdPlay.Enabled = True
            cmdBrowse.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Writes every box back in the forms frmSettings_Load reads, sets or removes the Run value,
    ''' saves and closes.
    ''' </summary>
    Private Sub btn_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Most options are stored as the exact strings "Yes" or "No", which are the values
        ' frmSettings_Load compares against.
        If chkbox_Playsound.Checked Then
            GlobalSettings.PlaySnd = "Yes"
        Else
            GlobalSettings.PlaySnd = "No"
        End If
        GlobalSettings.SoundFile = txtboxsound.Text

        If chkbox_Popup.Checked Then
            GlobalSettings.PopupWindow = "Yes"
        Else
            GlobalSettings.PopupWindow = "No"
        End If

        If chkbox_Load.Checked Then
            GlobalSettings.LoadOnstart = "Yes"
            ' Autostart changes only when OK is pressed, so ticking the box and then pressing
            ' Cancel leaves it as it was.
            autoStart.LoadByRegistry()
        Else
            GlobalSettings.LoadOnstart = "No"
            autoStart.donotLoadByRegistry()
        End If

        If chkbox_Min.Checked Then
            GlobalSettings.MinOnStart = "Yes"
        Else
            GlobalSettings.MinOnStart = "No"
        End If

        ' Unlike the other options, this one is stored as CStr of a Boolean, giving "True" or
        ' "False", and frmSettings_Load matches on "True".
        GlobalSettings.AlwaysOnTop = CStr(chkbox_OnTop.Checked)

        ' The form is passed to save while it is still open; Close comes only after saving.
        GlobalSettings.save(Me)
        Me.Close()

    End Sub

    Private Sub btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Cancel.Click

        ' Closing the dialog writes no setting back. (Disposed inside its own ShowDialog, Mono
        ' leaves the main window disabled.)
        Me.Close()

    End Sub

    Private Sub frmSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Any exception while reading the registry or the settings lands in the Catch, which shows
        ' a message and exits the whole application rather than just this dialog.
        Try
            'Fetch the serials number and check the whether this copy is registered
            If KeyLock.MatchCode(RegSetup.ReadValue("PID"), RegSetup.ReadValue("Key")) = False Then

                'The Method
                txtboxInfo.Text = "This e-ToDo software is unregistered and can be registered by purchasing activation code from sales@contoso.example. Just send the under given Product ID to Contoso Software. " & vbCrLf & _
                "Please include your credit card number and expiration date. (Visa, MasterCard, and Discover accepted). To Register by mail or fax please read the readme file." & vbCrLf & _
                "(C) Copyright 2005, Contoso Software" & vbCrLf + vbCrLf + "Programmer: John Doe (jdoe@contoso.example)"
                ' Both branches show the stored PID, but only the registered branch also shows the
                ' stored Key.
                lblProduct_Id.Text = "Product ID: " & RegSetup.ReadValue("PID")
                'Code to Panel
                panel_register.Visible = True
                Panel_Registered.Visible = False

            Else

                'The Method
                txtboxInfo.Text = "Thank you very much for registering your e-ToDo software, Contoso Software will be always there to serve the perfect solutions for their customers." & vbCrLf & _
                "If you have any suggestion or question, Please let us know through our 24 Hrs contact. Email sales@contoso.example or " & _
                "visitWebsite http:\\www.contoso.example, please read the readme file for further information." & vbCrLf & _
                "(C) Copyright 2005, Contoso Software" & vbCrLf + vbCrLf + "Programmer: John Doe (jdoe@contoso.example)"
                lblProduct_Id.Text = "Product ID: " & RegSetup.ReadValue("PID")

                'Code to Panel
                panel_register.Visible = False
                Panel_Registered.Visible = True
                'EndUser Key
                lblRegistered_Key.Text = "Key : " & RegSetup.ReadValue("Key")

            End If

            'Play sound
            If GlobalSettings.PlaySnd = "Yes" Then
                ' Enabled is set here as well because no CheckedChanged event fires when the box
                ' already holds this value.
                chkbox_Playsound.Checked = True
                txtboxsound.Enabled = True
                cmdBrowse.Enabled = True
                cmdPlay.Enabled = True
                txtboxsound.Text = GlobalSettings.SoundFile

            Else
                chkbox_Playsound.Checked = False
                txtboxsound.Enabled = False
                cmdBrowse.Enabled = False
                cmdPlay.Enabled = False
                ' The path is cleared when sound is off, so pressing OK without re-enabling sound
                ' saves an empty SoundFile.
                txtboxsound.Text = ""
            End If

            ' Any stored value other than "Yes" leaves the box unchecked.
            If GlobalSettings.PopupWindow = "Yes" Then
                chkbox_Popup.Checked = True
            Else
                chkbox_Popup.Checked = False
            End If

            If GlobalSettings.LoadOnstart = "Yes" Then
                chkbox_Load.Checked = True
            Else
                chkbox_Load.Checked = False
            End If
            If GlobalSettings.MinOnStart = "Yes" Then
                chkbox_Min.Checked = True
            Else
                chkbox_Min.Checked = False
            End If

            If GlobalSettings.AlwaysOnTop = "True" Then
                chkbox_OnTop.Checked = True
            Else
                chkbox_OnTop.Checked = False
            End If

        Catch ex As Exception

            ' Application.Exit ends the program, so the dialog never finishes loading.
            MsgBox("Application is unstable it will close.", MsgBoxStyle.Exclamation, "e-Task")
            Application.Exit()

        End Try
    End Sub

    Private Sub cmdRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRegister.Click

        ' The length check runs first, so KeyLock.MatchCode only receives keys whose five groups
        ' each have at least five characters.
        If validatekey() = False Then
            MsgBox("Invalid Key, Please Retype.", , "e-Task")

        Else
            ' getkey is called again here and in the write below, joining the boxes fresh each
            ' time.
            If KeyLock.MatchCode(RegSetup.ReadValue("PID"), getkey()) = True Then

                ' The key is written first and the label then reads it back from the registry, so
                ' the label shows what was actually stored.
                RegSetup.WriteValue("Key", getkey())
                'Code to Panel
                panel_register.Visible = False
                Panel_Registered.Visible = True
                'The Method
                txtboxInfo.Text = "Thank you very much for registering your e-ToDo software, Contoso Software will be always there to serve the perfect solutions for their customers." & vbCrLf & _
                "If you have any suggestion or question, Please let us know through our 24 Hrs contact. Email sales@contoso.example or " & _
                "visitWebsite http:\\www.contoso.example, please read the readme file for further information." & vbCrLf & _
                "(C) Copyright 2005, Contoso Software" & vbCrLf + vbCrLf + "Programmer: John Doe (jdoe@contoso.example)"
                'EndUser Key
                lblRegistered_Key.Text = "Key: " & RegSetup.ReadValue("Key")

            Else
                ' The stored Key is left unchanged when the match fails.
                MsgBox("Invalid Key entered, Please re-enter the correct key.", , "e-Task")
            End If

        End If

    End Sub

    ''' <summary>
    ''' Each of the five boxes needs at least five characters, and the first short box decides the
    ''' result; for example, "ABCD" in Key3 returns False without checking Key4 or Key5.
    ''' </summary>
    Private Function validatekey() As Boolean

        If Key1.Text = "" Or Key1.Text.Length < 5 Then
            validatekey = False
            Exit Function
        ElseIf Key2.Text = "" Or Key2.Text.Length < 5 Then
            validatekey = False
            Exit Function
        ElseIf Key3.Text = "" Or Key3.Text.Length < 5 Then
            validatekey = False
            Exit Function
        ElseIf Key4.Text = "" Or Key4.Text.Length < 5 Then
            validatekey = False
            Exit Function
        ElseIf Key5.Text = "" Or Key5.Text.Length < 5 Then
            validatekey = False
            Exit Function

        Else
            validatekey = True
        End If


    End Function

    ''' <summary>
    ''' Joins the boxes in order with dashes; for example, "AAAAA", "BBBBB", "CCCCC", "DDDDD" and
    ''' "EEEEE" give "AAAAA-BBBBB-CCCCC-DDDDD-EEEEE".
    ''' </summary>
    Private Function getkey() As String

        getkey = Key1.Text & "-" & Key2.Text & "-" & Key3.Text & "-" & Key4.Text & "-" & Key5.Text

    End Function

    ''' <summary>
    ''' Marks a typed dash as handled so it never reaches the box, keeping the separator that getkey
    ''' inserts out of the groups themselves; every other key passes through.
    ''' </summary>
    Public Function checkkey(ByRef e As System.Windows.Forms.KeyPressEventArgs)

        If CStr(e.KeyChar) = "-" Then
            e.Handled = True
        Else
            e.Handled = False
        End If

    End Function

    ''' <summary>
    ''' Each of the five key boxes routes its KeyPress through checkkey in the same way.
    ''' </summary>
    Private Sub Key1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Key1.KeyPress

        checkkey(e)

    End Sub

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

    ''' <summary>
    ''' Checking minimize-on-start also checks load-on-start, while unchecking it leaves
    ''' load-on-start as it was. It uses Click rather than CheckedChanged, so Load setting the box
    ''' in code does not trigger it.
    ''' </summary>
    Private Sub chkbox_Min_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkbox_Min.Click

        If chkbox_Min.Checked = True Then

            chkbox_Load.Checked = True

        End If

    End Sub

End Class
