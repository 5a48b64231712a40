''' <summary>
''' Drives the real form through its own controls under Xvfb, against a registry of its own and with
''' the stand-ins in stubs/ on PATH.
''' </summary>
Public Class NethostGuiTests
    Implements IDisposable
    ''' <summary>
    ''' The full hive name is needed by Registry.SetValue, and the relative path in the instance
    ''' constructor must name the same key.
    ''' </summary>
    Private Const Key As String = "HKEY_CURRENT_USER\Software\Northwind\NethostGui"
    ''' <summary>
    ''' GetTempFileName creates the file empty, so ReadAllLines in LogAfterLaunch works before any
    ''' program has written to it.
    ''' </summary>
    Private ReadOnly StubsLog As String = IO.Path.GetTempFileName()

    ''' <summary>
    ''' The shared constructor runs once per process. Putting the stubs folder first on PATH means
    ''' the form's launches resolve nethostfs.exe and runas there, and the child processes inherit
    ''' this PATH.
    ''' </summary>
    Shared Sub New()
        ' Four levels up from the test binaries' folder is taken to be the project root, which
        ' holds stubs.
        Dim stubs As String = IO.Path.GetFullPath(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "stubs"))
        Environment.SetEnvironmentVariable("PATH", stubs & IO.Path.PathSeparator & Environment.GetEnvironmentVariable("PATH"))
    End Sub

    Public Sub New()
        ' Passing False skips the exception when the key is absent, so every test opens the form
        ' with no saved settings or presets.
        My.Computer.Registry.CurrentUser.DeleteSubKeyTree("Software\Northwind\NethostGui", False)
        ' The launched programs inherit this variable, and the assertions read back the lines they
        ' write to this test's own log.
        Environment.SetEnvironmentVariable("STUBS_LOG", StubsLog)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' ToList takes a snapshot because closing a form removes it from OpenForms during the
        ' loop.
        For Each form In Application.OpenForms.Cast(Of Form)().ToList()
            form.Close()
        Next
    End Sub

    ''' <summary>
    ''' DoEvents lets the form's load-time handlers run, so registry values and the status labels
    ''' are in place before a test reads them.
    ''' </summary>
    Private Shared Function Open() As Global.NethostGui.NethostGui
        Dim form As New Global.NethostGui.NethostGui()
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    ''' <summary>Clicks the button while a timer presses the modal window's button and returns that window's caption.</summary>
    Private Shared Function ClickThroughDialog(ByVal button As Button, ByVal accept As Boolean) As String
        Dim caption As String = Nothing
        Dim timer As New Timer With {.Interval = 200}
        AddHandler timer.Tick, Sub()
                                   Dim dialog As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Modal)
                                   If dialog Is Nothing Then Return
                                   timer.Stop()
                                   caption = dialog.Text
                                   If accept Then dialog.AcceptButton.PerformClick() Else dialog.Close()
                               End Sub
        timer.Start()
        button.PerformClick()
        timer.Dispose()
        Return caption
    End Function

    ''' <summary>
    ''' Polls every 100 ms until the log holds at least the given number of lines or 10 seconds
    ''' pass. The extra 300 ms lets any unexpected further lines arrive, so exact-array asserts
    ''' catch them. With 0, it only waits and returns whatever was written.
    ''' </summary>
    Private Function LogAfterLaunch(ByVal lines As Integer) As String()
        Dim deadline As Date = Now.AddSeconds(10)
        Do
            Threading.Thread.Sleep(100)
        Loop Until IO.File.ReadAllLines(StubsLog).Length >= lines OrElse Now > deadline
        Threading.Thread.Sleep(300)
        Return IO.File.ReadAllLines(StubsLog)
    End Function

    <Fact>
    Public Sub Start_ShowsCommandAndPresetFolders()
        ' A preset's folder is stored under a value named after its button plus PA and is shown as
        ' that button's tooltip.
        My.Computer.Registry.SetValue(Key, "B6PA", "/srv/six")
        Dim form = Open()
        ' With no folder, the command ends in a trailing space.
        Assert.Equal("CMD >> ", form.ToolStripStatusLabel3.Text)
        Assert.Equal("nethostfs.exe ", form.ToolStripStatusLabel4.Text)
        Assert.Equal("/srv/six", form.TT1.GetToolTip(form.B6))
        Assert.Equal("", form.TT1.GetToolTip(form.B1))
        Assert.Equal("", form.Path.Text)
    End Sub

    <Fact>
    Public Sub LiveCommand_FollowsEveryFieldAndTick()
        Dim form = Open()
        form.Path.Text = "/srv/share"
        form.Port.Text = "8000"
        ' The port is typed but its box is unticked, so it stays out of the command.
        Assert.Equal("nethostfs.exe /srv/share", form.ToolStripStatusLabel4.Text)
        form.PortCheck.Checked = True
        form.PasswordCheck.Checked = True
        form.Password.Text = "secret"
        Assert.Equal("nethostfs.exe -p 8000 -l secret /srv/share", form.ToolStripStatusLabel4.Text)
        form.User.Text = "admin"
        form.UserCheck.Checked = True
        form.PasswordCheck.Checked = False
        ' runas wraps the whole inner command in quotes, and unticking the password drops -l.
        Assert.Equal("runas /user:admin ""nethostfs.exe -p 8000 /srv/share""", form.ToolStripStatusLabel4.Text)
        form.SCCheck.Checked = True
        Assert.Equal("runas /user:admin /savecred ""nethostfs.exe -p 8000 /srv/share""", form.ToolStripStatusLabel4.Text)
        form.Path.Text = "/srv/my share"
        ' A folder containing a space is quoted, and inside the runas quotes those quotes become
        ' \".
        Assert.Equal("runas /user:admin /savecred ""nethostfs.exe -p 8000 \""/srv/my share\""""", form.ToolStripStatusLabel4.Text)
    End Sub

    <Fact>
    Public Sub BrowseFolders_PutsChosenFolderAndTicksSaveMode()
        Dim form = Open()
        form.Path.Text = "/srv/share"
        ' Dismissing the dialog leaves the folder and SaveMode unchanged.
        ClickThroughDialog(form.Browse, False)
        Assert.Equal("/srv/share", form.Path.Text)
        Assert.False(form.SaveMode.Checked)
        ' The separator is trimmed because Path is compared with the chosen folder exactly.
        Dim folder As String = IO.Path.GetTempPath().TrimEnd(IO.Path.DirectorySeparatorChar)
        form.FolderBrowserDialog1.SelectedPath = folder
        Assert.Equal("Browse For Folder", ClickThroughDialog(form.Browse, True))
        Assert.Equal(folder, form.Path.Text)
        Assert.True(form.SaveMode.Checked)
    End Sub

    <Fact>
    Public Sub NethostStart_LaunchesTheShownCommand()
        Dim form = Open()
        form.Path.Text = "/srv/share"
        form.PortCheck.Checked = True
        form.Port.Text = "8000"
        Assert.Equal("nethostfs.exe -p 8000 /srv/share", form.ToolStripStatusLabel4.Text)
        form.NethostStart.PerformClick()
        Assert.Equal({"nethostfs.exe: folder=/srv/share port=8000 password="}, LogAfterLaunch(1))

        ' Emptying the log between launches keeps each read limited to the latest click.
        IO.File.WriteAllText(StubsLog, "")
        form.User.Text = "admin"
        form.UserCheck.Checked = True
        form.SCCheck.Checked = True
        form.NethostStart.PerformClick()
        ' runas logs first and then runs its inner command, which logs the second line.
        Assert.Equal({"runas: user=admin savecred=yes command=nethostfs.exe -p 8000 /srv/share",
                      "nethostfs.exe: folder=/srv/share port=8000 password="}, LogAfterLaunch(2))

        IO.File.WriteAllText(StubsLog, "")
        form.UserCheck.Checked = False
        form.Path.Text = "/srv/my share"
        form.NethostStart.PerformClick()
        ' Without runas, the spaced folder still arrives as one argument.
        Assert.Equal({"nethostfs.exe: folder=/srv/my share port=8000 password="}, LogAfterLaunch(1))
    End Sub

    <Fact>
    Public Sub NethostStart_RefusesAnEmptyFolderOrTickedField()
        Dim form = Open()
        form.Path.Text = "/srv/share"
        ' Port, Password and User are all empty here, so ticking any one of them alone must raise
        ' the Error window. Each box is unticked again before the next is tried.
        For Each tick In {form.PortCheck, form.PasswordCheck, form.UserCheck}
            tick.Checked = True
            Assert.Equal("Error", ClickThroughDialog(form.NethostStart, False))
            tick.Checked = False
        Next
        form.Path.Text = ""
        Assert.Equal("Error", ClickThroughDialog(form.NethostStart, False))
        ' Zero lines proves that none of the refused clicks launched anything.
        Assert.Empty(LogAfterLaunch(0))
    End Sub

    <Fact>
    Public Sub Presets_SaveOnceThenLoadTheirOwnFields()
        Dim form = Open()
        form.Path.Text = "/srv/two"
        form.Port.Text = "2222"
        form.PortCheck.Checked = True
        form.SaveMode.Checked = True
        ' With SaveMode ticked, a preset click saves the current fields into that preset and then
        ' clears SaveMode.
        form.B2.PerformClick()
        Assert.False(form.SaveMode.Checked)
        Assert.Equal("/srv/two", form.TT1.GetToolTip(form.B2))
        form.Path.Text = "/srv/five"
        form.Port.Text = ""
        form.PortCheck.Checked = False
        form.SaveMode.Checked = True
        form.B5.PerformClick()

        form.Path.Text = "/elsewhere"
        ' With SaveMode off, a preset click loads that preset's folder, port and ticks.
        form.B2.PerformClick()
        Assert.Equal("/srv/two", form.Path.Text)
        Assert.Equal("2222", form.Port.Text)
        Assert.True(form.PortCheck.Checked)
        Assert.Equal("nethostfs.exe -p 2222 /srv/two", form.ToolStripStatusLabel4.Text)
        form.B5.PerformClick()
        Assert.Equal("/srv/five", form.Path.Text)
        Assert.False(form.PortCheck.Checked)
        Assert.Equal("/srv/five", form.TT1.GetToolTip(form.B5))
    End Sub

    <Fact>
    Public Sub RememberedSettings_ComeBackAfterClosing()
        Dim form = Open()
        form.Path.Text = "/srv/last"
        form.Port.Text = "9000"
        form.PortCheck.Checked = True
        form.Password.Text = "pw"
        form.User.Text = "admin"
        form.UserCheck.Checked = True
        form.SCCheck.Checked = True
        ' Closing stores the current fields. Reopening shows that the password text is kept but
        ' its tick is not.
        form.Close()

        form = Open()
        Assert.Equal("runas /user:admin /savecred ""nethostfs.exe -p 9000 /srv/last""", form.ToolStripStatusLabel4.Text)
        Assert.Equal("pw", form.Password.Text)
        Assert.False(form.PasswordCheck.Checked)
    End Sub
End Class
