' Lets an operator pick a user, check a password, and log that user in or out, then closes itself
' on a timer. The shared login state (current user index, logged-in flag and timeout settings) and
' frmMain's auto-logout timer are changed here. Users are looked up in global arrays indexed from
' 1 through intCurrentNumberOfUsers. One timer, tmrAutoCloseScreen, closes the form. Each outcome
' re-arms it with a short, medium or long interval, and typing or clicking in the user or password
' controls restarts the long interval.
Option Explicit On


Public Class frmLogin

    ''' <summary>
    ''' Refills the user list from the global name array and shows the logged-in user's name, or
    ''' blank when nobody is logged in. It puts MessageText and MessageDetail in the two status
    ''' labels, and is called after every successful login or logout attempt.
    ''' </summary>
    Sub LoadData(ByVal MessageText As String, ByVal MessageDetail As String)
        Dim n2 As Integer

        ' * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * 
        '
        '                         LoadData
        '
        ' * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * 
        cboUsers.Items.Clear()
        ' * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * 


        For n2 = 1 To intCurrentNumberOfUsers
            ' Names go in index order, but login matches by text, not by list position.
            cboUsers.Items.Add(ScreenSecurity_User_Name(n2))
        Next n2


        If GraphicsSecurity_UserLoggedIn = True Then
            lblCurrentUser.Text = ScreenSecurity_User_Name(GraphicsSecurity_CurrentUserIndex)
        Else
            lblCurrentUser.Text = ""

        End If

        lblStatus.Text = MessageText
        lblStatus.Visible = True
        lblStatusDetail.Text = MessageDetail


    End Sub



    ''' <summary>
    ''' Stops the auto-close timer while the entry is checked. On failure it is re-enabled with
    ''' whatever interval it last had.
    ''' </summary>
    Private Sub cmdLoginNow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLoginNow.Click
        Dim ValidUser As Boolean = False
        Dim NewUser As Integer
        Dim i As Integer
        Dim TimeoutPeriod As Integer

        ' * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * 
        '
        '                          cmdLoginNow_Click
        '
        ' * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * 

        lblStatus.Text = ""
        lblStatus.Visible = False
        tmrAutoCloseScreen.Enabled = False

        ' * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * 
        ' * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * 
        ' Determine if Login is Valid
        ' * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * 
        ' * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * 

        NewUser = 0

        ' Matches the combo text against each name in turn and stops at the first hit, so
        ' duplicate names always resolve to the lowest index. If nothing matches, NewUser stays 0.
        For i = 1 To intCurrentNumberOfUsers
            If cboUsers.Text = ScreenSecurity_User_Name(i) Then
                NewUser = i
                Exit For
            End If
        Next i

        ' Both failure paths leave the login state unchanged and let the form close after the
        ' current timer interval, unless the operator touches the controls again.
        If NewUser > 0 Then

            ' Plain string equality between the stored password for that index and the text box.
            If ScreenSecurity_User_Password(NewUser) = txtPassword.Text Then
                ValidUser = True
            Else
                lblStatus.Text = "Incorrect Password for selected User"
                lblStatus.Visible = True
                tmrAutoCloseScreen.Enabled = True
            End If
        Else
            lblStatus.Text = "You Must select a User"
            lblStatus.Visible = True
            tmrAutoCloseScreen.Enabled = True

        End If



        ' * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * 
        ' * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * 
        ' Update Current User to new User
        ' * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * 
        ' * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * 

        If ValidUser = True Then
            ' * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * 
            ' Update New and current User
            ' * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * 
            GraphicsSecurity_CurrentUserIndex = NewUser
            ' Both globals are set before the timeout lookup, which reads its value through
            ' GraphicsSecurity_CurrentUserIndex.
            GraphicsSecurity_UserLoggedIn = True

            ' * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * 
            ' * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * 
            ' This code should be executed when the user is first logged in
            ' * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * *
            ' * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * 
            TimeoutPeriod = 0
            ' The timeout is stored as text. "15" enables frmMain's auto-logout timer and sets 15
            ' minutes remaining, "0" disables it, and a non-numeric value such as "abc" leaves the
            ' previous user's timeout settings as they were.
            If IsNumeric(ScreenSecurity_User_TimeoutPeriod(GraphicsSecurity_CurrentUserIndex)) = True Then
                TimeoutPeriod = CInt(ScreenSecurity_User_TimeoutPeriod(GraphicsSecurity_CurrentUserIndex))
                If TimeoutPeriod = 0 Then
                    GraphicsSecurity_TimeoutEnabled = False
                    frmMain.tmrAutoLogout.Enabled = False
                Else
                    GraphicsSecurity_TimeoutEnabled = True
                    frmMain.tmrAutoLogout.Enabled = True
                    ' Converts the same stored string again; it equals TimeoutPeriod.
                    GraphicsSecurity_TimeoutMinutesRemaining = CInt(ScreenSecurity_User_TimeoutPeriod(GraphicsSecurity_CurrentUserIndex))
                End If
            End If
            ' The 500 ms interval is replaced at once by SetFormDuration_Short's 1000 ms, so the
            ' form closes about one second after a successful login.
            tmrAutoCloseScreen.Enabled = False
            tmrAutoCloseScreen.Interval = 500
            tmrAutoCloseScreen.Enabled = True
            SetFormDuration_Short()
            ' Runs after the globals are updated, so the label shows the new user's name.
            LoadData("User Successfully Logged In", "")
        End If


    End Sub

    ''' <summary>
    ''' Disables itself before closing, so the close happens once per arming.
    ''' </summary>
    Private Sub tmrAutoCloseScreen_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrAutoCloseScreen.Tick
        ' * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * 
        '
        '                          tmrAutoCloseScreen Tick
        '
        ' * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * 

        tmrAutoCloseScreen.Enabled = False
        Me.Close()

    End Sub

    ''' <summary>
    ''' This and the next three handlers restart the 10-second window, keeping the form open while
    ''' the operator is choosing a user or typing a password.
    ''' </summary>
    Private Sub cboUsers_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cboUsers.MouseDown
        ' * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * 
        '
        '                          cboUsers MouseDown
        '
        ' * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * 

        SetFormDuration_Long()
    End Sub

    Private Sub cboUsers_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboUsers.SelectedIndexChanged
        ' * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * 
        '
        '                          cboUsers SelectedIndexChanged
        '
        ' * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * 

        SetFormDuration_Long()
    End Sub

    Private Sub txtPassword_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtPassword.MouseDown
        ' * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * 
        '
        '                          txtPassword MouseDown
        '
        ' * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * 

        SetFormDuration_Long()
    End Sub

    Private Sub txtPassword_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPassword.TextChanged
        ' * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * 
        '
        '                          txtPassword TextChanged
        '
        ' * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * 

        SetFormDuration_Long()
    End Sub
    ''' <summary>
    ''' Turning the timer off and on again restarts the countdown from zero with the new interval,
    ''' here 10 seconds.
    ''' </summary>
    Sub SetFormDuration_Long()

        ' * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * 
        '
        '                          SetFormDuration_Long
        '
        ' * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * 
        tmrAutoCloseScreen.Enabled = False
        tmrAutoCloseScreen.Interval = 10000
        tmrAutoCloseScreen.Enabled = True


    End Sub
    ''' <summary>
    ''' 5 seconds, used when a logout is refused because nobody is logged in.
    ''' </summary>
    Sub SetFormDuration_Medium()
        ' * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * 
        '
        '                          SetFormDuration_Medium 
        '
        ' * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * 
        tmrAutoCloseScreen.Enabled = False
        tmrAutoCloseScreen.Interval = 5000
        tmrAutoCloseScreen.Enabled = True


    End Sub
    ''' <summary>
    ''' 1 second, used after a successful login or logout.
    ''' </summary>
    Sub SetFormDuration_Short()
        ' * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * 
        '
        '                          SetFormDuration_Short
        '
        ' * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * 
        tmrAutoCloseScreen.Enabled = False
        tmrAutoCloseScreen.Interval = 1000
        tmrAutoCloseScreen.Enabled = True


    End Sub

    Private Sub lblCurrentUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * 
        '
        '                          lblCurrentUser_Click
        '
        ' * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * 
    End Sub

    ''' <summary>
    ''' Closes without touching any login state.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * 
        '
        '                          cmdCancel_Click
        '
        ' * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * 


        Me.Close()

    End Sub

    ''' <summary>
    ''' Judges "logged in" by the index being above 0, not by the flag, and clears both.
    ''' </summary>
    Private Sub cmdLogout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLogout.Click

        ' * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * 
        '
        '                          cmdLogout_Click
        '
        ' * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * 

        If GraphicsSecurity_CurrentUserIndex > 0 Then

            GraphicsSecurity_CurrentUserIndex = 0
            GraphicsSecurity_UserLoggedIn = False
            SetFormDuration_Short()
            ' LoadData runs after the index and flag are cleared, so the current-user label comes
            ' out blank.
            LoadData("User Logged Out", "")
        Else
            SetFormDuration_Medium()
            LoadData("Unable to Log Out Current User", "Nobody Is logged In")
        End If


    End Sub
End Class
