''' <summary>
''' Edits the game folder path, the dark theme and whether the main form's target weapon ID field is
''' enabled, keeping the choices in shared values used by the main form. Shown disables the main
''' form and FormClosing re-enables it, so the window behaves modally. Checkbox clicks change the
''' shared flags and the main form at once. On closing, the path is checked and reset to the Steam
''' default if needed, then FormClosed copies it to rootPath, calls SaveSettings and returns focus
''' to the main form.
''' </summary>
Public Class frmSettings
    Private Sub frmSettings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.StyleManager = MetroStyleManager2
        If frmMain.Theme = MetroFramework.MetroThemeStyle.Dark Then
            MetroStyleManager2.Theme = MetroFramework.MetroThemeStyle.Dark
        Else
            MetroStyleManager2.Theme = MetroFramework.MetroThemeStyle.Light
        End If
        txtRootFolder.Text = rootPath
        txtRootFolder.WaterMark = "Path of Monster Hunter World"
    End Sub

    Private Sub frmSettings_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        frmMain.Enabled = True
        ' FormClosing runs before FormClosed, so any reset made here is the text that FormClosed
        ' copies into rootPath and saves.
        If My.Computer.FileSystem.DirectoryExists(txtRootFolder.Text) = False Then
            MetroFramework.MetroMessageBox.Show(Me, "The directory specified does not exist, resetting to default.", "Invalid Directory", MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtRootFolder.Text = "C:\Program Files (x86)\Steam\steamapps\common\Monster Hunter World"
        End If
        If String.IsNullOrEmpty(txtRootFolder.Text.Trim) Then
            MetroFramework.MetroMessageBox.Show(Me, "The file path can not be blank, resetting to default.", "Invalid File Name", MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtRootFolder.Text = "C:\Program Files (x86)\Steam\steamapps\common\Monster Hunter World"
        End If
    End Sub

    Private Sub frmSettings_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        frmMain.Enabled = False
        ' These checks only ever tick the boxes, so an unchecked box depends on how it starts out.
        If DarkModeEnabled = True Then
            chkDarkMode.Checked = True
        End If
        If targetWeaponIDFieldEnabled = True Then
            chkTargetWeaponIDField.Checked = True
        End If
    End Sub

    Private Sub cmdResetSettings_Click(sender As Object, e As EventArgs) Handles cmdResetSettings.Click
        txtRootFolder.Text = System.Environment.GetFolderPath(Environment.SpecialFolder.UserProfile) & "\Desktop"
        txtRootFolder.Text = "C:\Program Files (x86)\Steam\steamapps\common\Monster Hunter World"
        ' The themes on both forms, the flags and the checkboxes are reset together, so the click
        ' handlers below stay in step with what is shown.
        frmMain.MetroStyleManager1.Theme = MetroFramework.MetroThemeStyle.Light
        MetroStyleManager2.Theme = MetroFramework.MetroThemeStyle.Light
        DarkModeEnabled = False
        chkDarkMode.Checked = False
        targetWeaponIDFieldEnabled = False
        chkTargetWeaponIDField.Checked = False
    End Sub

    Private Sub cmdSaveAndClose_Click(sender As Object, e As EventArgs) Handles cmdSaveAndClose.Click
        Me.Close()
    End Sub

    Private Sub chkDarkMode_Click(sender As Object, e As EventArgs) Handles chkDarkMode.Click
        ' Toggles on the shared flag rather than on chkDarkMode.Checked; the two agree because
        ' Shown and the reset copy the flag onto the box.
        If DarkModeEnabled = False Then
            DarkModeEnabled = True
            frmMain.MetroStyleManager1.Theme = MetroFramework.MetroThemeStyle.Dark
            MetroStyleManager2.Theme = MetroFramework.MetroThemeStyle.Dark
        Else
            frmMain.MetroStyleManager1.Theme = MetroFramework.MetroThemeStyle.Light
            MetroStyleManager2.Theme = MetroFramework.MetroThemeStyle.Light
            DarkModeEnabled = False
        End If
    End Sub

    Private Sub frmSettings_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Because this runs after FormClosing's check, the path saved here is either an existing
        ' directory or the default.
        rootPath = txtRootFolder.Text
        SaveSettings()
        frmMain.FocusMe()
    End Sub

    Private Sub cmdBrowseFolders_Click(sender As Object, e As EventArgs) Handles cmdBrowseFolders.Click
        Using fbd As OpenFolderDialog = New OpenFolderDialog()
            Dim result As DialogResult = fbd.ShowDialog(Me)
            ' Cancelling the dialog leaves the current text as it is.
            If result = Windows.Forms.DialogResult.OK Then
                txtRootFolder.Text = fbd.Folder

            End If
        End Using
    End Sub

    ''' <summary>
    ''' Quotes around a pasted path are stripped, so "C:\Games\MHW" becomes C:\Games\MHW and can pass
    ''' DirectoryExists; spaces and apostrophes typed inside a path stay.
    ''' </summary>
    Private Sub txtRootFolder_TextChanged(sender As Object, e As EventArgs) Handles txtRootFolder.TextChanged
        Dim tmp As String
        tmp = txtRootFolder.Text
        ' Example: 'C:\Games' becomes C:\Games, but C:\Bob's starts with C, so its apostrophe is
        ' kept; any other double quotes are removed on the next line.
        If tmp.StartsWith("'") OrElse tmp.StartsWith("""") Then tmp = tmp.Trim("'"c, """"c).Trim()
        tmp = tmp.Replace("""", "")
        ' Assigning Text raises this handler again, but the second pass finds nothing left to
        ' strip.
        txtRootFolder.Text = tmp
    End Sub

    Private Sub chkTargetWeaponIDField_Click(sender As Object, e As EventArgs) Handles chkTargetWeaponIDField.Click
        If targetWeaponIDFieldEnabled = False Then
            targetWeaponIDFieldEnabled = True
            ' The main form's field is enabled or disabled right away, in step with the flag.
            frmMain.txtTargetWeaponID.Enabled = True
        Else
            targetWeaponIDFieldEnabled = False
            frmMain.txtTargetWeaponID.Enabled = False
        End If
    End Sub
End Class
