''' <summary>
''' Checks how settings.ini is read at start, written back by the settings window and reset when
''' invalid. SettingsText builds the layout the program writes: an empty first line, then ROOTPATH,
''' DARKMODE and TARGETWEAPONID. Each test restarts the program through Ui.Start with the chosen
''' text and drives the settings window's controls on the forms' thread. It then compares the
''' module-level flags, both windows' themes and the file's lines. Click raises a check box's
''' protected OnClick, so the window's own click handler runs just as it does for a mouse click.
''' </summary>
Public Class SettingsTests
    ''' <summary>
    ''' The program writes this root when settings.ini is invalid or names a missing folder;
    ''' StartTests expects the same path in a new file.
    ''' </summary>
    Private ReadOnly DefaultRoot As String = "C:\Program Files (x86)\Steam\steamapps\common\Monster Hunter World"

    Private Function SettingsText(root As String, darkMode As String, targetWeaponID As String) As String
        ' Joining with a leading "" gives an empty first line; SettingsText("C:\x", "TRUE",
        ' "FALSE") yields CRLF, ROOTPATH=C:\x, DARKMODE=TRUE and TARGETWEAPONID=FALSE on the
        ' following lines.
        Return String.Join(vbCrLf, "", "ROOTPATH=" & root, "DARKMODE=" & darkMode, "TARGETWEAPONID=" & targetWeaponID)
    End Function

    Private Sub Click(box As CheckBox)
        Raise(box, "OnClick", EventArgs.Empty)
    End Sub

    <Fact>
    Sub StartTurnsOnWhatTheSettingsSay()
        Run(Sub()
                Start(SettingsText(Folder, "TRUE", "TRUE"))
                Assert.Equal(Folder, rootPath)
                Assert.Equal(MetroFramework.MetroThemeStyle.Dark, Main.Theme)
                Assert.Equal(MetroFramework.MetroThemeStyle.Dark, SettingsWindow.Theme)
                Assert.True(SettingsWindow.chkDarkMode.Checked)
                Assert.True(Main.txtTargetWeaponID.Enabled)
                Assert.Empty(Messages)
                ' Ui.Start writes UTF-8 with a byte order mark by default; this second start
                ' writes without one, and the root path must read the same.
                Start(SettingsText(Folder, "FALSE", "FALSE"), New Text.UTF8Encoding(False))
                Assert.Equal(Folder, rootPath)
                Assert.Empty(Messages)
            End Sub)
    End Sub

    <Fact>
    Sub OnlyTheExactTextTrueTurnsAnOptionOn()
        Run(Sub()
                ' Lowercase "true" leaves both options off and the main window light, so the match
                ' on TRUE is case-sensitive.
                Start(SettingsText(Folder, "true", "true"))
                Assert.False(DarkModeEnabled)
                Assert.False(targetWeaponIDFieldEnabled)
                Assert.Equal(MetroFramework.MetroThemeStyle.Light, Main.Theme)
                Assert.False(Main.txtTargetWeaponID.Enabled)
            End Sub)
    End Sub

    <Fact>
    Sub TheFirstLineIsNeverRead()
        Run(Sub()
                ' Prepending the entry turns it into line one, in place of the empty line; dark
                ' mode must stay off.
                Start("DARKMODE=TRUE" & SettingsText(Folder, "FALSE", "FALSE"))
                Assert.False(DarkModeEnabled)
            End Sub)
    End Sub

    <Fact>
    Sub AFileWithoutRootPathIsReset()
        Run(Sub()
                ' With no ROOTPATH line, the file is rewritten with all defaults, and the
                ' TARGETWEAPONID=TRUE it held is dropped.
                Start(vbCrLf & "DARKMODE=FALSE" & vbCrLf & "TARGETWEAPONID=TRUE")
                Assert.Equal({"Invalid Settings: Settings file is invalid, resetting."}, Messages)
                Assert.Equal(DefaultRoot, rootPath)
                Assert.False(targetWeaponIDFieldEnabled)
                Assert.Equal({"", "ROOTPATH=" & DefaultRoot, "DARKMODE=FALSE", "TARGETWEAPONID=FALSE"}, File.ReadAllLines(SettingsFile))
            End Sub)
    End Sub

    <Fact>
    Sub SettingsWindowShowsAndSavesTheSettings()
        ' The folder name carries an apostrophe, so the test can show that typing keeps an inner
        ' quote while only the surrounding quotes are stripped.
        Dim chosen As String = Directory.CreateDirectory(Path.Combine(Folder, "Bob's root")).FullName
        ' The steps are split across several Run calls so the message loop can turn between them.
        ' The settings window opened by the click, the disabled main window and the focus
        ' returning after save each settle only after such a turn.
        Run(Sub()
                Start(SettingsText(Folder, "FALSE", "TRUE"))
                Main.cmdOpenSettings.PerformClick()
            End Sub)
        Run(Sub()
                Assert.Equal(Folder, SettingsWindow.txtRootFolder.Text)
                Assert.True(SettingsWindow.chkTargetWeaponIDField.Checked)
                Assert.False(SettingsWindow.chkDarkMode.Checked)
                Assert.False(Main.Enabled)
                SettingsWindow.txtRootFolder.Text = ""
                ' Typing one character at a time through SelectedText sends each keystroke's
                ' change separately, and the path must survive intact.
                For Each key As Char In chosen
                    SettingsWindow.txtRootFolder.SelectedText = key
                Next
                Assert.Equal(chosen, SettingsWindow.txtRootFolder.Text)
                SettingsWindow.txtRootFolder.Text = """" & chosen & "'"
                Assert.Equal(chosen, SettingsWindow.txtRootFolder.Text)
                SettingsWindow.cmdSaveAndClose.PerformClick()
            End Sub)
        Run(Sub()
                Assert.Empty(Messages)
                Assert.Equal({"", "ROOTPATH=" & chosen, "DARKMODE=FALSE", "TARGETWEAPONID=TRUE"}, File.ReadAllLines(SettingsFile))
                Assert.True(Main.Enabled)
            End Sub)
        ' Focus comes back to the main window only after a further pass of the loop, so it is
        ' checked in a Run of its own.
        Run(Sub() Assert.True(Main.ContainsFocus))
    End Sub

    <Fact>
    Sub BrowsePicksTheRootFolder()
        Run(Sub()
                Start(SettingsText(Folder, "FALSE", "FALSE"))
                Main.cmdOpenSettings.PerformClick()
                ' The folder dialog is answered by Ui's timer, which picks the Personal folder.
                SettingsWindow.cmdBrowseFolders.PerformClick()
                Assert.Equal(Environment.GetFolderPath(Environment.SpecialFolder.Personal), SettingsWindow.txtRootFolder.Text)
                SettingsWindow.Close()
            End Sub)
    End Sub

    <Fact>
    Sub AMissingRootFolderIsResetWhenTheWindowCloses()
        Run(Sub()
                Start(SettingsText(Folder, "FALSE", "FALSE"))
                Main.cmdOpenSettings.PerformClick()
                SettingsWindow.txtRootFolder.Text = Path.Combine(Folder, "no such folder")
                SettingsWindow.cmdSaveAndClose.PerformClick()
                Assert.Equal({"Invalid Directory: The directory specified does not exist, resetting to default."}, Messages)
                ' Index 1 is the ROOTPATH line, because index 0 is the empty first line.
                Assert.Equal("ROOTPATH=" & DefaultRoot, File.ReadAllLines(SettingsFile)(1))
            End Sub)
    End Sub

    <Fact>
    Sub DarkThemeBoxSwitchesBothWindowsAndIsKept()
        Run(Sub()
                Start(SettingsText(Folder, "FALSE", "FALSE"))
                Main.cmdOpenSettings.PerformClick()
                ' Each click switches both windows at once. After three clicks the box is left
                ' checked, and a restart from the saved file must come up dark.
                Click(SettingsWindow.chkDarkMode)
                Assert.Equal(MetroFramework.MetroThemeStyle.Dark, Main.Theme)
                Assert.Equal(MetroFramework.MetroThemeStyle.Dark, SettingsWindow.Theme)
                Click(SettingsWindow.chkDarkMode)
                Assert.Equal(MetroFramework.MetroThemeStyle.Light, Main.Theme)
                Assert.Equal(MetroFramework.MetroThemeStyle.Light, SettingsWindow.Theme)
                Click(SettingsWindow.chkDarkMode)
                Assert.True(SettingsWindow.chkDarkMode.Checked)
                SettingsWindow.cmdSaveAndClose.PerformClick()
                Start(File.ReadAllText(SettingsFile))
                Assert.Equal(MetroFramework.MetroThemeStyle.Dark, Main.Theme)
            End Sub)
    End Sub

    <Fact>
    Sub TargetWeaponIDBoxUnlocksTheFieldAndIsKept()
        Run(Sub()
                Start(SettingsText(Folder, "FALSE", "FALSE"))
                ' One click per pass turns the box on in the first pass and off in the second.
                ' Index 3 holds the option in upper case, as True.ToString.ToUpper gives TRUE.
                For Each unlocked In {True, False}
                    Main.cmdOpenSettings.PerformClick()
                    Click(SettingsWindow.chkTargetWeaponIDField)
                    SettingsWindow.cmdSaveAndClose.PerformClick()
                    Assert.Equal(unlocked, Main.txtTargetWeaponID.Enabled)
                    Assert.Equal("TARGETWEAPONID=" & unlocked.ToString.ToUpper, File.ReadAllLines(SettingsFile)(3))
                Next
            End Sub)
    End Sub

    <Fact>
    Sub ResetToDefaultClearsEverySetting()
        Run(Sub()
                Start(SettingsText(Folder, "TRUE", "TRUE"))
                Main.cmdOpenSettings.PerformClick()
                ' Reset must put the default root in the text box, make both windows light, and
                ' clear both boxes and both flags.
                SettingsWindow.cmdResetSettings.PerformClick()
                Assert.Equal(DefaultRoot, SettingsWindow.txtRootFolder.Text)
                Assert.Equal(MetroFramework.MetroThemeStyle.Light, Main.Theme)
                Assert.Equal(MetroFramework.MetroThemeStyle.Light, SettingsWindow.Theme)
                Assert.False(SettingsWindow.chkDarkMode.Checked Or SettingsWindow.chkTargetWeaponIDField.Checked)
                Assert.False(DarkModeEnabled Or targetWeaponIDFieldEnabled)
            End Sub)
    End Sub
End Class
