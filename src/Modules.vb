''' <summary>
''' Keeps the tool's settings in settings.ini beside the executable and installs a weapon mod under
''' a different weapon ID. The settings live in three module fields: ReadSettings fills them from
''' the file, ResetSettings writes defaults and then reloads them, and SaveSettings writes them
''' back. rootPath from those settings is where installs go. AnalyzeMod finds the mod's type and ID
''' folders through frmMain's directoryList. For each ID folder it calls CopyFromMod to copy the mod
''' into TEMP, then RenameFiles, which renames it to the target ID and calls CopyToNativePC to
''' install it and remove TEMP.
''' </summary>
Module Modules
    ''' <summary>
    ''' Install root from the ROOTPATH line; CopyToNativePC writes into its nativePC subfolder. It
    ''' is never cleared before a read, so a file with no ROOTPATH line keeps any earlier value.
    ''' </summary>
    Public rootPath As String
    ''' <summary>
    ''' Mirrors the DARKMODE line and is written back by SaveSettings as TRUE or FALSE.
    ''' </summary>
    Public DarkModeEnabled As Boolean
    ''' <summary>
    ''' Mirrors the TARGETWEAPONID line and is written back by SaveSettings as TRUE or FALSE.
    ''' </summary>
    Public targetWeaponIDFieldEnabled As Boolean
    ''' <summary>
    ''' Reads settings.ini line by line into the module fields, and for TRUE values also sets the
    ''' matching controls on frmSettings and frmMain. Keys match by exact, case-sensitive prefix,
    ''' and only the exact text TRUE counts as true, so DARKMODE=true reads as FALSE. Unknown lines
    ''' are ignored. A missing file or an empty path calls ResetSettings, which writes defaults and
    ''' calls this method again.
    ''' </summary>
    Public Sub ReadSettings()
        If My.Computer.FileSystem.FileExists(Application.StartupPath & "\settings.ini") Then
            Dim reader As IO.StreamReader = My.Computer.FileSystem.OpenTextFileReader(Application.StartupPath & "\settings.ini", System.Text.Encoding.UTF8)
            ' The first line is read and discarded. ResetSettings and SaveSettings both write a
            ' blank line there, so a key placed on the first line would never be seen.
            Dim line As String = reader.ReadLine
            Do
                line = reader.ReadLine
                If line IsNot Nothing Then
                    ' Substring(9) keeps everything after the nine-character prefix.
                    ' ROOTPATH=D:\Games gives D:\Games, and a bare ROOTPATH= gives an empty
                    ' string, which triggers the reset below.
                    If line.StartsWith("ROOTPATH=") Then
                        'Finds the value of ROOTPATH= in settings.ini
                        rootPath = line.Substring(9)
                    End If
                    If line IsNot Nothing Then
                        If line.StartsWith("DARKMODE=") Then
                            'Finds the value of DARKMODE= in settings.ini
                            If line.Substring(9) = "TRUE" Then
                                'Enables dark mode if the value is true
                                DarkModeEnabled = True
                                ' Turning dark mode on also ticks the settings check box and
                                ' switches the style managers of both forms so they show the
                                ' loaded state; the FALSE branch only clears the flag.
                                frmSettings.chkDarkMode.Checked = True
                                frmMain.MetroStyleManager1.Theme = MetroFramework.MetroThemeStyle.Dark
                                frmSettings.MetroStyleManager2.Theme = MetroFramework.MetroThemeStyle.Dark
                            Else
                                'Disables dark mode by default or if the value is false
                                DarkModeEnabled = False
                            End If
                        End If
                        ' TARGETWEAPONID= is fifteen characters long, hence Substring(15).
                        If line.StartsWith("TARGETWEAPONID=") Then
                            'Finds the value of TARGETWEAPONID= in settings.ini
                            If line.Substring(15) = "TRUE" Then
                                'If true enables the adjacent TextBox
                                targetWeaponIDFieldEnabled = True
                                frmSettings.chkTargetWeaponIDField.Checked = True
                                ' The target ID text box on frmMain is only enabled here; the
                                ' FALSE branch leaves it as it is.
                                frmMain.txtTargetWeaponID.Enabled = True
                            Else
                                'If false does not enable the adjacent TextBox
                                targetWeaponIDFieldEnabled = False
                            End If
                        End If
                    End If
                End If
            Loop Until line Is Nothing
            reader.Close()
            ' In Visual Basic a Nothing string equals "", so this runs both when no ROOTPATH line
            ' set a value and when the value was empty. ResetSettings rewrites the file and calls
            ' ReadSettings again, which loads the default path.
            If rootPath = "" Then
                MetroFramework.MetroMessageBox.Show(frmMain, "Settings file is invalid, resetting.", "Invalid Settings", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ResetSettings()
            End If
            ' Checked again after the nested read done by the reset; if the path is still empty,
            ' the reset is repeated and this call ends.
            If rootPath = "" Then 'If it is still null
                MetroFramework.MetroMessageBox.Show(frmMain, "Settings file is invalid, resetting.", "Invalid Settings", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ResetSettings()
                Exit Sub
            End If
        Else
            ' With no file, the defaults are written and then read back by the nested ReadSettings
            ' call, so the fields end up set from the new file.
            MetroFramework.MetroMessageBox.Show(frmMain, "Settings file not found, a new one has been generated at " & Application.StartupPath & "\settings.ini", "Settings Not Found", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ResetSettings()
        End If
    End Sub

    ''' <summary>
    ''' Writes the default settings in the layout ReadSettings expects, then calls ReadSettings so
    ''' the fields and forms match the file. ReadSettings calls this method on a missing or invalid
    ''' file, so the two call into each other once per reset.
    ''' </summary>
    Public Sub ResetSettings()
        'Kill settings.ini
        System.IO.File.WriteAllText(Application.StartupPath & "\settings.ini", "")
        'Recreate settings.ini
        Dim output As IO.StreamWriter = My.Computer.FileSystem.OpenTextFileWriter(Application.StartupPath & "\settings.ini", True)
        ' WriteAllText with an empty string creates or empties the file, so the append-mode writer
        ' starts from nothing. The blank first line is needed because ReadSettings skips line one.
        output.WriteLine("")
        output.WriteLine("ROOTPATH=" & "C:\Program Files (x86)\Steam\steamapps\common\Monster Hunter World")
        output.WriteLine("DARKMODE=FALSE")
        output.WriteLine("TARGETWEAPONID=FALSE")
        output.Close()
        'Redefine the variables in Modules.vb
        ReadSettings()
    End Sub

    ''' <summary>
    ''' Writes the current field values back in the same layout, blank line first, without reading
    ''' them back. Nothing here reads the form controls, so callers must set the fields before
    ''' calling.
    ''' </summary>
    Public Sub SaveSettings()
        'Kill settings.ini
        System.IO.File.WriteAllText(Application.StartupPath & "\settings.ini", "")
        'Recreate settings.ini
        Dim output As IO.StreamWriter = My.Computer.FileSystem.OpenTextFileWriter(Application.StartupPath & "\settings.ini", True)
        output.WriteLine("")
        output.WriteLine("ROOTPATH=" & rootPath)
        If DarkModeEnabled = True Then
            output.WriteLine("DARKMODE=TRUE")
        Else
            output.WriteLine("DARKMODE=FALSE")
        End If
        If targetWeaponIDFieldEnabled = True Then
            output.WriteLine("TARGETWEAPONID=TRUE")
        Else
            output.WriteLine("TARGETWEAPONID=FALSE")
        End If
        output.Close()
    End Sub

    ''' <summary>
    ''' Checks that the mod path typed in frmMain has a wp folder, picks its weapon type, and
    ''' installs each ID folder under it. targetWeaponType must equal the mod's type folder name
    ''' exactly, and targetWeaponID becomes the new folder and file ID. frmMain.directoryList serves
    ''' as scratch storage: it first holds type folders, then ID folders, and its old contents are
    ''' lost.
    ''' </summary>
    Public Sub AnalyzeMod(targetWeaponID As String, targetWeaponType As String)
        If IO.Directory.Exists(frmMain.txtModNativePCPath.Text) Then
            'Clear directoryList
            frmMain.directoryList.Items.Clear()
            Dim modDir As String = frmMain.txtModNativePCPath.Text
            'Populate directoryList with weapon types
            If IO.Directory.Exists(modDir & "\wp") Then
                Try
                    ' Only the folder names are kept. GetDirectories can throw on a folder the
                    ' process may not enter, and the message below reports that.
                    For Each subMod3FolderName As String In IO.Directory.GetDirectories(modDir & "\wp", "*")
                        frmMain.directoryList.Items.Add(IO.Path.GetFileName(subMod3FolderName))
                    Next
                Catch ex As Exception
                    MetroFramework.MetroMessageBox.Show(frmMain, ex.Message & "  Move your mod files to the desktop or somewhere with no system folders.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End Try
                ' Only the first weapon type folder, in the order GetDirectories returned them, is
                ' processed; any other type folder in the mod is ignored. The list is then reused
                ' for that type's ID folders. With no type folder listed, weaponType stays Nothing
                ' and the type folder is reported missing.
                If frmMain.directoryList.Items.Count > 0 Then frmMain.directoryList.SelectedIndex = 0
                Dim weaponType As String = frmMain.directoryList.SelectedItem
                ' SelectedItem is Nothing when the list is empty, and a Nothing string equals ""
                ' in Visual Basic, so that case takes the missing-folder branch.
                If weaponType <> "" AndAlso IO.Directory.Exists(modDir & "\wp\" & weaponType) Then
                    frmMain.directoryList.Items.Clear()
                    For Each subMod3FolderName As String In IO.Directory.GetDirectories(modDir & "\wp\" & weaponType, "*")
                        frmMain.directoryList.Items.Add(IO.Path.GetFileName(subMod3FolderName))
                    Next
                    Dim shortenedSubMod3Folder As String
                    For Each subMod3FolderName As Object In frmMain.directoryList.Items
                        shortenedSubMod3Folder = subMod3FolderName.ToString
                        ' The last three characters of the name are tested against Like "0??",
                        ' which means a zero followed by any two characters; names shorter than
                        ' three never match. For example, 1012 gives 012 and matches, while 1120
                        ' gives 120 and is skipped.
                        If shortenedSubMod3Folder.Length > 3 Then
                            shortenedSubMod3Folder = shortenedSubMod3Folder.Substring(shortenedSubMod3Folder.Length - 3)
                        End If
                        If shortenedSubMod3Folder Like "0??" Then
                            ' Each matching folder gets its own copy, rename and install pass with
                            ' the same targetWeaponID. With several matches, later passes install
                            ' into the same target folder and overwrite same-named files.
                            shortenedSubMod3Folder = subMod3FolderName.ToString 'Set this to the full directory value
                            Try
                                ' TEMP is removed before the type check, so a refused type still
                                ' leaves no TEMP from an earlier run.
                                If IO.Directory.Exists(My.Application.Info.DirectoryPath & "\TEMP") Then
                                    IO.Directory.Delete(My.Application.Info.DirectoryPath & "\TEMP", True)
                                End If
                            Catch ex As Exception
                                MetroFramework.MetroMessageBox.Show(frmMain, "An error occured while trying to delete the TEMP folder before copying. Close the TEMP folder if it is open." & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            End Try
                            'The root mod directory seems to be valid, check if the weaponType matches what is selected in the combobox.
                            If weaponType = targetWeaponType Then
                                'If true, continue as normal
                                CopyFromMod()
                                ' The full folder name goes in as the source ID. RenameFiles needs
                                ' at least three characters, which the Like test guarantees.
                                RenameFiles(weaponType, shortenedSubMod3Folder, targetWeaponID)
                            Else
                                'If false, warn the user (this is highly unlikely to be possible)
                                MetroFramework.MetroMessageBox.Show(frmMain, "Attempted to replace " & weaponType & " with " & targetWeaponType & ". This is currently unsupported.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            End If
                        End If
                    Next
                Else
                    MetroFramework.MetroMessageBox.Show(frmMain, "The weapon type folder was not found, are all of the files there?", "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            Else
                MetroFramework.MetroMessageBox.Show(frmMain, "The wp folder was not found, is this not a weapon mod?", "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
        Else
            MetroFramework.MetroMessageBox.Show(frmMain, "Mod nativePC directory not found. Verify the path is correct.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Copies the whole mod nativePC folder, not just wp, into a fresh TEMP so the renames never
    ''' touch the mod's own files. CopyDirectory copies the contents, so TEMP\wp mirrors the mod's
    ''' wp. A failure is only shown, and AnalyzeMod still goes on to RenameFiles.
    ''' </summary>
    Private Sub CopyFromMod()
        Try
            If IO.Directory.Exists(My.Application.Info.DirectoryPath & "\TEMP") Then
                IO.Directory.Delete(My.Application.Info.DirectoryPath & "\TEMP", True)
            End If
            ' TEMP is made in the application folder, where the copy and the renames use it.
            MkDir(My.Application.Info.DirectoryPath & "\TEMP")
            My.Computer.FileSystem.CopyDirectory(frmMain.txtModNativePCPath.Text, My.Application.Info.DirectoryPath & "\TEMP", True)
        Catch ex As Exception
            MetroFramework.MetroMessageBox.Show(frmMain, "An error occured in copying files from the mod to the temp directory." & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Renames the copied files of one ID folder in TEMP from the source ID to the target ID, then
    ''' renames the folder and installs it. Files named after the whole ID take the whole target ID.
    ''' Files with a prefix (the type name plus _r, saya or sld) keep the prefix and take only the
    ''' last three characters. Each rename is skipped when its file is absent, so a mod needs only
    ''' the files it uses.
    ''' </summary>
    Private Sub RenameFiles(weaponType As String, weaponID As String, targetWeaponID As String)
        ' weaponID has at least three characters because AnalyzeMod only passes names matching
        ' Like "0??"; a shorter one would make Substring throw.
        Dim weaponIDTruncated As String = weaponID.Substring(weaponID.Length - 3)
        ' For source 1012 and target 1045 the truncations are 012 and 045. So 1012.mod3 becomes
        ' 1045.mod3, and type_r012.mod3 in a folder named type becomes type_r045.mod3. A target of
        ' three characters or fewer is used whole.
        Dim targetWeaponIDTruncated As String = If(targetWeaponID.Length > 3, targetWeaponID.Substring(targetWeaponID.Length - 3), targetWeaponID)
        Try
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\TEMP\wp\" & weaponType & "\" & weaponID & "\mod\" & weaponID & ".mod3") Then
                My.Computer.FileSystem.RenameFile(My.Application.Info.DirectoryPath & "\TEMP\wp\" & weaponType & "\" & weaponID & "\mod\" & weaponID & ".mod3", targetWeaponID & ".mod3")
            End If
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\TEMP\wp\" & weaponType & "\" & weaponID & "\mod\" & weaponID & ".evwp") Then
                My.Computer.FileSystem.RenameFile(My.Application.Info.DirectoryPath & "\TEMP\wp\" & weaponType & "\" & weaponID & "\mod\" & weaponID & ".evwp", targetWeaponID & ".evwp")
            End If
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\TEMP\wp\" & weaponType & "\" & weaponID & "\mod\" & weaponID & ".mrl3") Then
                My.Computer.FileSystem.RenameFile(My.Application.Info.DirectoryPath & "\TEMP\wp\" & weaponType & "\" & weaponID & "\mod\" & weaponID & ".mrl3", targetWeaponID & ".mrl3")
            End If
            ' Unlike the other files, the .epv3 file sits in the epv subfolder, not in mod.
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\TEMP\wp\" & weaponType & "\" & weaponID & "\epv\" & weaponID & ".epv3") Then
                My.Computer.FileSystem.RenameFile(My.Application.Info.DirectoryPath & "\TEMP\wp\" & weaponType & "\" & weaponID & "\epv\" & weaponID & ".epv3", targetWeaponID & ".epv3")
            End If
            'Weapon mod
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\TEMP\wp\" & weaponType & "\" & weaponID & "\mod\" & weaponType & "_r" & weaponIDTruncated & ".mod3") Then
                My.Computer.FileSystem.RenameFile(My.Application.Info.DirectoryPath & "\TEMP\wp\" & weaponType & "\" & weaponID & "\mod\" & weaponType & "_r" & weaponIDTruncated & ".mod3", weaponType & "_r" & targetWeaponIDTruncated & ".mod3")
            End If
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\TEMP\wp\" & weaponType & "\" & weaponID & "\mod\" & weaponType & "_r" & weaponIDTruncated & ".evwp") Then
                My.Computer.FileSystem.RenameFile(My.Application.Info.DirectoryPath & "\TEMP\wp\" & weaponType & "\" & weaponID & "\mod\" & weaponType & "_r" & weaponIDTruncated & ".evwp", weaponType & "_r" & targetWeaponIDTruncated & ".evwp")
            End If
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\TEMP\wp\" & weaponType & "\" & weaponID & "\mod\" & weaponType & "_r" & weaponIDTruncated & ".mrl3") Then
                My.Computer.FileSystem.RenameFile(My.Application.Info.DirectoryPath & "\TEMP\wp\" & weaponType & "\" & weaponID & "\mod\" & weaponType & "_r" & weaponIDTruncated & ".mrl3", weaponType & "_r" & targetWeaponIDTruncated & ".mrl3")
            End If
            'Saya skin mod
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\TEMP\wp\" & weaponType & "\" & weaponID & "\mod\saya" & weaponIDTruncated & ".mod3") Then
                My.Computer.FileSystem.RenameFile(My.Application.Info.DirectoryPath & "\TEMP\wp\" & weaponType & "\" & weaponID & "\mod\saya" & weaponIDTruncated & ".mod3", "saya" & targetWeaponIDTruncated & ".mod3")
            End If
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\TEMP\wp\" & weaponType & "\" & weaponID & "\mod\saya" & weaponIDTruncated & ".evwp") Then
                My.Computer.FileSystem.RenameFile(My.Application.Info.DirectoryPath & "\TEMP\wp\" & weaponType & "\" & weaponID & "\mod\saya" & weaponIDTruncated & ".evwp", "saya" & targetWeaponIDTruncated & ".evwp")
            End If
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\TEMP\wp\" & weaponType & "\" & weaponID & "\mod\saya" & weaponIDTruncated & ".mrl3") Then
                My.Computer.FileSystem.RenameFile(My.Application.Info.DirectoryPath & "\TEMP\wp\" & weaponType & "\" & weaponID & "\mod\saya" & weaponIDTruncated & ".mrl3", "saya" & targetWeaponIDTruncated & ".mrl3")
            End If
            'Decorations
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\TEMP\wp\" & weaponType & "\" & weaponID & "\mod\" & weaponID & ".ccl") Then
                My.Computer.FileSystem.RenameFile(My.Application.Info.DirectoryPath & "\TEMP\wp\" & weaponType & "\" & weaponID & "\mod\" & weaponID & ".ccl", targetWeaponID & ".ccl")
            End If
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\TEMP\wp\" & weaponType & "\" & weaponID & "\mod\" & weaponID & ".ctc") Then
                My.Computer.FileSystem.RenameFile(My.Application.Info.DirectoryPath & "\TEMP\wp\" & weaponType & "\" & weaponID & "\mod\" & weaponID & ".ctc", targetWeaponID & ".ctc")
            End If
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\TEMP\wp\" & weaponType & "\" & weaponID & "\mod\" & weaponID & "_off_deco.ctc") Then
                My.Computer.FileSystem.RenameFile(My.Application.Info.DirectoryPath & "\TEMP\wp\" & weaponType & "\" & weaponID & "\mod\" & weaponID & "_off_deco.ctc", targetWeaponID & "_off_deco.ctc")
            End If
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\TEMP\wp\" & weaponType & "\" & weaponID & "\mod\" & weaponID & "_on_deco.ctc") Then
                My.Computer.FileSystem.RenameFile(My.Application.Info.DirectoryPath & "\TEMP\wp\" & weaponType & "\" & weaponID & "\mod\" & weaponID & "_on_deco.ctc", targetWeaponID & "_on_deco.ctc")
            End If
            'Saya skin decorations
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\TEMP\wp\" & weaponType & "\" & weaponID & "\mod\sld" & weaponIDTruncated & ".mod3") Then
                My.Computer.FileSystem.RenameFile(My.Application.Info.DirectoryPath & "\TEMP\wp\" & weaponType & "\" & weaponID & "\mod\sld" & weaponIDTruncated & ".mod3", "sld" & targetWeaponIDTruncated & ".mod3")
            End If
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\TEMP\wp\" & weaponType & "\" & weaponID & "\mod\sld" & weaponIDTruncated & ".evwp") Then
                My.Computer.FileSystem.RenameFile(My.Application.Info.DirectoryPath & "\TEMP\wp\" & weaponType & "\" & weaponID & "\mod\sld" & weaponIDTruncated & ".evwp", "sld" & targetWeaponIDTruncated & ".evwp")
            End If
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\TEMP\wp\" & weaponType & "\" & weaponID & "\mod\sld" & weaponIDTruncated & ".mrl3") Then
                My.Computer.FileSystem.RenameFile(My.Application.Info.DirectoryPath & "\TEMP\wp\" & weaponType & "\" & weaponID & "\mod\sld" & weaponIDTruncated & ".mrl3", "sld" & targetWeaponIDTruncated & ".mrl3")
            End If
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\TEMP\wp\" & weaponType & "\" & weaponID & "\mod\sld" & weaponIDTruncated & "_off_deco.ctc") Then
                My.Computer.FileSystem.RenameFile(My.Application.Info.DirectoryPath & "\TEMP\wp\" & weaponType & "\" & weaponID & "\mod\sld" & weaponIDTruncated & "_off_deco.ctc", "sld" & targetWeaponIDTruncated & "_off_deco.ctc")
            End If
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\TEMP\wp\" & weaponType & "\" & weaponID & "\mod\sld" & weaponIDTruncated & "_on_deco.ctc") Then
                My.Computer.FileSystem.RenameFile(My.Application.Info.DirectoryPath & "\TEMP\wp\" & weaponType & "\" & weaponID & "\mod\sld" & weaponIDTruncated & "_on_deco.ctc", "sld" & targetWeaponIDTruncated & "_on_deco.ctc")
            End If
            ' The folder is renamed last because every file path above goes through the old folder
            ' name; it takes the whole target ID. An exception in any earlier rename skips this
            ' step and the install, and TEMP is left in place.
            My.Computer.FileSystem.RenameDirectory(My.Application.Info.DirectoryPath & "\TEMP\wp\" & weaponType & "\" & weaponID, targetWeaponID)
            CopyToNativePC(weaponType, targetWeaponID)
        Catch ex As Exception
            MetroFramework.MetroMessageBox.Show(frmMain, "An error occured somewhere in renaming files in the temp directory." & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Merges TEMP\wp into rootPath\nativePC\wp, overwriting files of the same name, reports the
    ''' result and then removes TEMP.
    ''' </summary>
    Private Sub CopyToNativePC(weaponType As String, targetWeaponID As String)
        Try
            If Not IO.Directory.Exists(rootPath & "\nativePC") Then
                MkDir(rootPath & "\nativePC")
            End If
            ' All of TEMP\wp is copied, so any other ID folders from the mod, still under their
            ' original names, are installed too.
            My.Computer.FileSystem.CopyDirectory(My.Application.Info.DirectoryPath & "\TEMP\wp", rootPath & "\nativePC\wp", True)
        Catch ex As Exception
            MetroFramework.MetroMessageBox.Show(frmMain, "An error occured while copying files from TEMP to MHW. " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
        ' Success is judged only by the whole-ID .mod3 in the renamed folder. This message appears
        ' even if the copy above failed, and a mod without that file is reported as failed.
        If My.Computer.FileSystem.FileExists(rootPath & "\nativePC\wp\" & weaponType & "\" & targetWeaponID & "\mod\" & targetWeaponID & ".mod3") Then
            MetroFramework.MetroMessageBox.Show(frmMain, "Weapon replaced successfully.", "Install Successful", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MetroFramework.MetroMessageBox.Show(frmMain, "The weapon replacement failed.", "Install Failed", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        'Delete the TEMP folder so that it does not confuse MHW/other programs
        Try
            ' TEMP is removed whatever the outcome, so the next install starts from a fresh copy.
            IO.Directory.Delete(My.Application.Info.DirectoryPath & "\TEMP", True)
        Catch ex As Exception
            MetroFramework.MetroMessageBox.Show(frmMain, "An error occurred while attemping to delete TEMP. " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
End Module
