''' <summary>
''' Builds a command line that runs nethostfs.exe on a chosen folder, optionally with a port, a
''' password and another user account, and then launches it. Any edit to one of the eight fields or
''' checkboxes goes through AnyChanged, which rebuilds the whole command into ToolStripStatusLabel4.
''' NethostStart_Click checks the fields and then runs that label's text, so the label is what
''' passes the command from editing to launching. Field values persist in the application's key
''' under HKEY_CURRENT_USER\Software: the form writes the last session when it closes and reads it
''' back when it is shown. Six preset slots hold the same eight fields under prefixed value names,
''' and SaveMode decides whether a slot click stores or loads.
''' </summary>
Public Class NethostGui
    ''' <summary>
    ''' Picking a folder also checks SaveMode. The next click on one of the six preset buttons then
    ''' stores the current fields into that slot instead of loading it.
    ''' </summary>
    Private Sub Browse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Browse.Click
        ' On cancel, Path and SaveMode stay as they were.
        If FolderBrowserDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Path.Text = FolderBrowserDialog1.SelectedPath
            SaveMode.Checked = True
        End If
    End Sub

    Private Sub NethostStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NethostStart.Click
        Dim pathOk As Boolean
        Dim portOk, passwordOk, userOk As Boolean
        ' The folder is required in every case. The other three fields are required only when
        ' their checkbox is on.
        pathOk = Path.Text <> ""
        ' Each optional flag passes when its box is off or its text is non-empty. Example:
        ' PortCheck on with Port empty gives (False And True) Or False = False, so the error box
        ' appears. PortCheck off gives True whatever Port holds. And and Or evaluate both sides
        ' here, which does no harm because every operand is a plain Boolean read.
        portOk = (Port.Text <> "" And PortCheck.Checked) Or PortCheck.Checked = False
        passwordOk = (Password.Text <> "" And PasswordCheck.Checked) Or PasswordCheck.Checked = False
        userOk = (User.Text <> "" And UserCheck.Checked) Or UserCheck.Checked = False

        If pathOk And portOk And passwordOk And userOk Then
            ' Runs the command text that AnyChanged last built, not the fields themselves. Shell
            ' starts the process minimized with focus and returns without waiting for it to
            ' finish.
            Shell(ToolStripStatusLabel4.Text, AppWinStyle.MinimizedFocus)
        Else
            ' One generic message covers all four checks, so it does not say which field failed.
            MsgBox("Parameter fault !", MsgBoxStyle.Critical, "Error")
        End If
    End Sub

    Private Sub NetGui_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Fixed prefix text for the status strip. It is set once here and not changed anywhere
        ' else in this form.
        ToolStripStatusLabel3.Text = "CMD >> "
        ' Calling the six preset handlers sets each button's tooltip to its slot's folder. With
        ' SaveMode unchecked, each call loads its slot into the fields. With SaveMode checked, the
        ' first call stores the current fields into slot 1 and unchecks SaveMode, and the
        ' remaining five load.
        B1_Click(sender, e)
        B2_Click(sender, e)
        B3_Click(sender, e)
        B4_Click(sender, e)
        B5_Click(sender, e)
        B6_Click(sender, e)
        ' The last-session values are read after the preset calls because the presets overwrite
        ' every field, and reading these first would leave slot 6 on screen. Each assignment fires
        ' AnyChanged, so once this sequence ends the command label matches the restored fields. A
        ' missing value comes back as Nothing, which clears the text box.
        Path.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "Path", Nothing)
        Port.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "Port", Nothing)
        ' Booleans are written by Registry.SetValue as text such as True. The implicit conversion
        ' turns that text back into a Boolean, and a missing value (Nothing) becomes False.
        PortCheck.Checked = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "PortCheck", Nothing)
        Password.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "Password", Nothing)
        PasswordCheck.Checked = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "PasswordCheck", Nothing)
        User.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "User", Nothing)
        UserCheck.Checked = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "UserCheck", Nothing)
        SCCheck.Checked = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "SCCheck", Nothing)

    End Sub

    Private Sub NetGui_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The stored Path value is used as the marker for whether the key exists. When it is
        ' absent, the key is created before the writes below.
        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "Path", Nothing) = Nothing Then
            My.Computer.Registry.CurrentUser.CreateSubKey("Software\Northwind\NethostGui")
        End If
        ' These eight writes mirror the eight reads in NetGui_Shown. A field added to one list
        ' must be added to the other under the same value name.
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "Path", Path.Text)
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "Port", Port.Text)
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "PortCheck", PortCheck.Checked)
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "Password", Password.Text)
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "PasswordCheck", PasswordCheck.Checked)
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "User", User.Text)
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "UserCheck", UserCheck.Checked)
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "SCCheck", SCCheck.Checked)

    End Sub

    ''' <summary>
    ''' Handles the change events of all eight fields, so each edit rebuilds the command from
    ''' scratch and ToolStripStatusLabel4 always matches the fields. Example: User admin with
    ''' UserCheck on, SCCheck on, Port 2000 with PortCheck on, PasswordCheck off and Path C:\My
    ''' Share gives runas /user:admin /savecred "nethostfs.exe -p 2000 \"C:\My Share\"".
    ''' </summary>
    Private Sub AnyChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Path.TextChanged, UserCheck.CheckedChanged, User.TextChanged, SCCheck.CheckedChanged, PortCheck.CheckedChanged, PasswordCheck.CheckedChanged, Port.TextChanged, Password.TextChanged
        Dim tmpstr As String = ""

        ' With a user account, the host command is wrapped in runas and enclosed in double quotes
        ' so that runas receives it as one argument. /savecred is added only inside this branch,
        ' so SCCheck has no effect while UserCheck is off.
        If UserCheck.Checked Then
            tmpstr = "runas /user:" & User.Text & " "
            If SCCheck.Checked Then
                tmpstr &= "/savecred "
            End If
            ' This opening quote is matched by the closing quote added further down under the same
            ' UserCheck condition.
            tmpstr &= """" 'Start shell
        End If


        ' The executable name is always present. With no flags and no user, the command is just
        ' this name and the folder, for example nethostfs.exe D:\data.
        tmpstr &= "nethostfs.exe "


        ' Each flag is appended with its value and a trailing space, so the next part can be
        ' appended directly. Port is inserted as typed; its only check, non-emptiness, happens in
        ' NethostStart_Click.
        If PortCheck.Checked Then
            tmpstr += "-p " + Port.Text + " "

        End If
        If PasswordCheck.Checked Then
            ' The -l flag follows the same pattern, so the password text appears inside the
            ' command shown in the status label.
            tmpstr += "-l " + Password.Text + " "

        End If
        ' The folder is always appended, even when it is empty. NethostStart_Click refuses to run
        ' in that case. A folder with a space is quoted so the host gets it as one argument; inside
        ' the quotes around the runas command, those quotes are escaped with a backslash.
        If Path.Text.Contains(" ") Then
            ' Example: with UserCheck off, C:\My Share becomes "C:\My Share"; with it on, it
            ' becomes \"C:\My Share\".
            tmpstr &= If(UserCheck.Checked, "\""", """") & Path.Text & If(UserCheck.Checked, "\""", """")
        Else
            ' A folder without spaces is appended bare, for example D:\data.
            tmpstr &= Path.Text
        End If

        If UserCheck.Checked Then
            ' Closes the quote opened before nethostfs.exe. Without it, runas would receive an
            ' unterminated argument.
            tmpstr &= """" 'End shell
        End If

        ' This label is the only place the built command is kept, and NethostStart_Click runs its
        ' text as it stands.
        ToolStripStatusLabel4.Text = tmpstr
    End Sub

    ''' <summary>
    ''' Slot 1 of six presets. With SaveMode checked, it stores the current eight fields under the
    ''' B1-prefixed value names and unchecks SaveMode. Otherwise it loads those values back into the
    ''' fields. NetGui_Shown also calls it at startup. B2_Click through B6_Click repeat this logic
    ''' with their own prefixes.
    ''' </summary>
    Private Sub B1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B1.Click
        If SaveMode.Checked Then
            ' This is the same key-existence test as in NetGui_FormClosing. It looks at the
            ' last-session Path value, not at any slot value.
            If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "Path", Nothing) = Nothing Then
                My.Computer.Registry.CurrentUser.CreateSubKey("Software\Northwind\NethostGui")

            End If


            ' The load branch below must read the same eight names, in the same field pairing, for
            ' a stored slot to come back intact.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B1PA", Path.Text)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B1PO", Port.Text)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B1POC", PortCheck.Checked)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B1PW", Password.Text)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B1PWC", PasswordCheck.Checked)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B1US", User.Text)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B1USC", UserCheck.Checked)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B1SCC", SCCheck.Checked)
            ' Unchecking here makes each store a one-shot. The next click on any slot loads it
            ' instead of overwriting it.
            SaveMode.Checked = False
        Else
            ' Each assignment fires AnyChanged, which rebuilds the command to match the slot. A
            ' slot that was never stored reads back Nothing for every value, which clears all four
            ' text boxes and unchecks all four checkboxes. SaveMode is left unchecked.
            Path.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B1PA", Nothing)
            Port.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B1PO", Nothing)
            PortCheck.Checked = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B1POC", Nothing)
            Password.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B1PW", Nothing)
            PasswordCheck.Checked = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B1PWC", Nothing)
            User.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B1US", Nothing)
            UserCheck.Checked = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B1USC", Nothing)
            SCCheck.Checked = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B1SCC", Nothing)
        End If
        ' The tooltip shows the folder just stored or loaded. After startup, each of the six
        ' buttons therefore shows which folder its slot holds.
        TT1.SetToolTip(B1, Path.Text)
    End Sub

    ''' <summary>
    ''' Slot 2. It is identical to B1_Click except that it uses the B2-prefixed value names and sets
    ''' the tooltip on B2.
    ''' </summary>
    Private Sub B2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B2.Click
        If SaveMode.Checked Then
            If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "Path", Nothing) = Nothing Then
                My.Computer.Registry.CurrentUser.CreateSubKey("Software\Northwind\NethostGui")

            End If


            ' The names written here must match the B2 names read in the load branch below.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B2PA", Path.Text)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B2PO", Port.Text)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B2POC", PortCheck.Checked)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B2PW", Password.Text)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B2PWC", PasswordCheck.Checked)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B2US", User.Text)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B2USC", UserCheck.Checked)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B2SCC", SCCheck.Checked)
            ' A one-shot store, as in B1_Click.
            SaveMode.Checked = False
        Else
            ' A slot that was never stored clears the fields and unchecks the boxes.
            Path.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B2PA", Nothing)
            Port.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B2PO", Nothing)
            PortCheck.Checked = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B2POC", Nothing)
            Password.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B2PW", Nothing)
            PasswordCheck.Checked = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B2PWC", Nothing)
            User.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B2US", Nothing)
            UserCheck.Checked = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B2USC", Nothing)
            SCCheck.Checked = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B2SCC", Nothing)
        End If
        TT1.SetToolTip(B2, Path.Text)
    End Sub

    ''' <summary>
    ''' Slot 3. It is identical to B1_Click except that it uses the B3-prefixed value names and sets
    ''' the tooltip on B3.
    ''' </summary>
    Private Sub B3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B3.Click
        If SaveMode.Checked Then
            If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "Path", Nothing) = Nothing Then
                My.Computer.Registry.CurrentUser.CreateSubKey("Software\Northwind\NethostGui")

            End If


            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B3PA", Path.Text)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B3PO", Port.Text)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B3POC", PortCheck.Checked)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B3PW", Password.Text)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B3PWC", PasswordCheck.Checked)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B3US", User.Text)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B3USC", UserCheck.Checked)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B3SCC", SCCheck.Checked)
            ' Returns the buttons to loading after one store.
            SaveMode.Checked = False
        Else
            ' A slot that was never stored clears the fields and unchecks the boxes, and each
            ' assignment rebuilds the command.
            Path.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B3PA", Nothing)
            Port.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B3PO", Nothing)
            PortCheck.Checked = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B3POC", Nothing)
            Password.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B3PW", Nothing)
            PasswordCheck.Checked = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B3PWC", Nothing)
            User.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B3US", Nothing)
            UserCheck.Checked = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B3USC", Nothing)
            SCCheck.Checked = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B3SCC", Nothing)
        End If
        TT1.SetToolTip(B3, Path.Text)
    End Sub

    ''' <summary>
    ''' Slot 4. It is identical to B1_Click except that it uses the B4-prefixed value names and sets
    ''' the tooltip on B4.
    ''' </summary>
    Private Sub B4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B4.Click
        If SaveMode.Checked Then
            If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "Path", Nothing) = Nothing Then
                My.Computer.Registry.CurrentUser.CreateSubKey("Software\Northwind\NethostGui")

            End If


            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B4PA", Path.Text)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B4PO", Port.Text)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B4POC", PortCheck.Checked)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B4PW", Password.Text)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B4PWC", PasswordCheck.Checked)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B4US", User.Text)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B4USC", UserCheck.Checked)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B4SCC", SCCheck.Checked)
            ' Returns the buttons to loading after one store.
            SaveMode.Checked = False
        Else
            ' A slot that was never stored clears the fields and unchecks the boxes, and each
            ' assignment rebuilds the command.
            Path.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B4PA", Nothing)
            Port.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B4PO", Nothing)
            PortCheck.Checked = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B4POC", Nothing)
            Password.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B4PW", Nothing)
            PasswordCheck.Checked = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B4PWC", Nothing)
            User.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B4US", Nothing)
            UserCheck.Checked = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B4USC", Nothing)
            SCCheck.Checked = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B4SCC", Nothing)
        End If
        TT1.SetToolTip(B4, Path.Text)
    End Sub

    ''' <summary>
    ''' Slot 5. It is identical to B1_Click except that it uses the B5-prefixed value names and sets
    ''' the tooltip on B5.
    ''' </summary>
    Private Sub B5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B5.Click
        If SaveMode.Checked Then
            If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "Path", Nothing) = Nothing Then
                My.Computer.Registry.CurrentUser.CreateSubKey("Software\Northwind\NethostGui")

            End If


            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B5PA", Path.Text)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B5PO", Port.Text)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B5POC", PortCheck.Checked)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B5PW", Password.Text)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B5PWC", PasswordCheck.Checked)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B5US", User.Text)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B5USC", UserCheck.Checked)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B5SCC", SCCheck.Checked)
            ' Returns the buttons to loading after one store.
            SaveMode.Checked = False
        Else
            ' A slot that was never stored clears the fields and unchecks the boxes, and each
            ' assignment rebuilds the command.
            Path.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B5PA", Nothing)
            Port.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B5PO", Nothing)
            PortCheck.Checked = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B5POC", Nothing)
            Password.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B5PW", Nothing)
            PasswordCheck.Checked = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B5PWC", Nothing)
            User.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B5US", Nothing)
            UserCheck.Checked = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B5USC", Nothing)
            SCCheck.Checked = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B5SCC", Nothing)
        End If
        TT1.SetToolTip(B5, Path.Text)
    End Sub

    ''' <summary>
    ''' Slot 6. It is identical to B1_Click except that it uses the B6-prefixed value names and sets
    ''' the tooltip on B6. At startup it is the last preset loaded before the last-session values
    ''' replace the fields.
    ''' </summary>
    Private Sub B6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B6.Click
        If SaveMode.Checked Then
            If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "Path", Nothing) = Nothing Then
                My.Computer.Registry.CurrentUser.CreateSubKey("Software\Northwind\NethostGui")

            End If


            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B6PA", Path.Text)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B6PO", Port.Text)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B6POC", PortCheck.Checked)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B6PW", Password.Text)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B6PWC", PasswordCheck.Checked)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B6US", User.Text)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B6USC", UserCheck.Checked)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B6SCC", SCCheck.Checked)
            ' Returns the buttons to loading after one store.
            SaveMode.Checked = False
        Else
            ' A slot that was never stored clears the fields and unchecks the boxes, and each
            ' assignment rebuilds the command.
            Path.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B6PA", Nothing)
            Port.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B6PO", Nothing)
            PortCheck.Checked = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B6POC", Nothing)
            Password.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B6PW", Nothing)
            PasswordCheck.Checked = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B6PWC", Nothing)
            User.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B6US", Nothing)
            UserCheck.Checked = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B6USC", Nothing)
            SCCheck.Checked = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Northwind\NethostGui", "B6SCC", Nothing)
        End If
        ' The tooltip shows slot 6's folder even after NetGui_Shown replaces the fields with the
        ' last-session values.
        TT1.SetToolTip(B6, Path.Text)
    End Sub
End Class
