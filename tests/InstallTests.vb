''' <summary>
''' Drives the main window's Replace Selected Weapon button against a throwaway game folder, then
''' checks the files it installs and the message boxes it shows. For every test, the constructor
''' rebuilds an install folder with a copy of the game executable, writes the shared three-row
''' weapon table and starts the program with ROOTPATH at that game folder. MakeMod lays out a mod
''' whose files each hold their own relative path, so an assertion can tell which source file ended
''' up under which installed name. Replace clicks a row, types the mod path and presses the button,
''' all inside Ui.Run on the forms' thread.
''' </summary>
Public Class InstallTests
    Private ReadOnly Root As String = Path.Combine(Folder, "install")
    Private ReadOnly Game As String = Path.Combine(Root, "game")
    ''' <summary>
    ''' Row 0 of the shared table is swd012, so a good install is expected under
    ''' nativePC/wp/swd/swd012 of the game folder.
    ''' </summary>
    Private ReadOnly Installed As String = Path.Combine(Game, "nativePC/wp/swd/swd012")
    Private ReadOnly Success As String = "Install Successful: Weapon replaced successfully."

    ''' <summary>The mod file names of each rename family, {0} the full ID and {1} its last three characters.</summary>
    Private ReadOnly Families As String() = {
        "mod/{0}.mod3", "mod/{0}.evwp", "mod/{0}.mrl3", "epv/{0}.epv3",
        "mod/swd_r{1}.mod3", "mod/swd_r{1}.evwp", "mod/swd_r{1}.mrl3",
        "mod/saya{1}.mod3", "mod/saya{1}.evwp", "mod/saya{1}.mrl3",
        "mod/{0}.ccl", "mod/{0}.ctc", "mod/{0}_off_deco.ctc", "mod/{0}_on_deco.ctc",
        "mod/sld{1}.mod3", "mod/sld{1}.evwp", "mod/sld{1}.mrl3", "mod/sld{1}_off_deco.ctc", "mod/sld{1}_on_deco.ctc"}

    Sub New()
        ' xUnit builds a new instance for each test, so deleting the whole install folder here
        ' clears whatever an earlier test installed.
        If Directory.Exists(Root) Then Directory.Delete(Root, True)
        Directory.CreateDirectory(Game)
        ' Only Game gets the executable; ReplaceRefusesWhatItCannotInstall points rootPath at
        ' Root, which lacks it, and expects the root-folder-missing message.
        File.Copy(Path.Combine(Folder, "MonsterHunterWorld.exe"), Path.Combine(Game, "MonsterHunterWorld.exe"))
        File.WriteAllLines("WeaponIDTable.csv", Table)
        ' The leading CRLF leaves line one empty, because the program never reads the first
        ' settings line.
        Run(Sub() Start(vbCrLf & "ROOTPATH=" & Game))
    End Sub

    ''' <summary>Makes a mod's nativePC folder holding the given files, each holding its own name.</summary>
    Private Function MakeMod(ParamArray files As String()) As String
        Dim nativePC As String = Path.Combine(Root, "mod/nativePC")
        Directory.CreateDirectory(nativePC)
        For Each name In files
            ' Creating each file's parent lets names carry nested paths such as
            ' wp/swd/swd045/mod/swd045.mod3, and writing the name as content lets a test see which
            ' source an installed file came from.
            Directory.CreateDirectory(Path.GetDirectoryName(Path.Combine(nativePC, name)))
            File.WriteAllText(Path.Combine(nativePC, name), name)
        Next
        Return nativePC
    End Function

    ''' <summary>Picks the table's row, gives the mod path and presses Replace Selected Weapon.</summary>
    Private Sub Replace(modPath As String, Optional row As Integer = 0)
        ClickRow(row)
        Main.txtModNativePCPath.Text = modPath
        Main.cmdReplaceWeapon.PerformClick()
    End Sub

    <Fact>
    Sub ReplaceInstallsTheModUnderTheSelectedID()
        Run(Sub()
                ' A swd045 mod is put on row 0 (swd012), so mod/swd045.mod3 is expected as
                ' mod/swd012.mod3, still holding its source path. The source must remain
                ' afterwards, and no TEMP folder may be left in the working folder.
                Dim modPath As String = MakeMod("wp/swd/swd045/mod/swd045.mod3")
                Replace(modPath)
                Assert.Equal({Success}, Messages)
                Assert.Equal("wp/swd/swd045/mod/swd045.mod3", File.ReadAllText(Path.Combine(Installed, "mod/swd012.mod3")))
                Assert.True(File.Exists(Path.Combine(modPath, "wp/swd/swd045/mod/swd045.mod3")))
                Assert.False(Directory.Exists(Path.Combine(Folder, "TEMP")))
                Messages.Clear()
                ' A second install, run from Root where a TEMP folder already exists, must still
                ' succeed. The Finally restores Folder as the working directory because the
                ' relative WeaponIDTable.csv depends on it.
                Directory.CreateDirectory(Path.Combine(Root, "TEMP"))
                Directory.SetCurrentDirectory(Root)
                Try
                    Replace(modPath)
                Finally
                    Directory.SetCurrentDirectory(Folder)
                End Try
                Assert.Equal({Success}, Messages)
            End Sub)
    End Sub

    <Fact>
    Sub EachRenameFamilyTakesTheTargetID()
        Run(Sub()
                ' Each family is built for source ID x_045 (last three characters 045) under
                ' wp/swd/x_045. Afterwards the game must hold exactly the same names formatted
                ' with swd012 and 012, for example swd_r{1}.mod3 becoming swd_r012.mod3, compared
                ' in sorted order.
                Replace(MakeMod(Families.Select(Function(name) "wp/swd/x_045/" & String.Format(name, "x_045", "045")).ToArray))
                Assert.Equal({Success}, Messages)
                Assert.Equal(Families.Select(Function(name) String.Format(name, "swd012", "012")).OrderBy(Function(name) name),
                             Directory.GetFiles(Installed, "*", SearchOption.AllDirectories).Select(Function(file) file.Substring(Installed.Length + 1)).OrderBy(Function(name) name))
            End Sub)
    End Sub

    <Fact>
    Sub OnlyFoldersEndingInZeroAndTwoCharactersAreReplaced()
        Run(Sub()
                Replace(MakeMod("wp/swd/swd045/mod/swd045.mod3", "wp/swd/swd145/mod/swd145.mod3", "wp/swd/45/mod/45.mod3"))
                Assert.Equal({Success}, Messages)
                ' swd145's last three characters do not start with 0, so it is expected to be
                ' copied unchanged under its own ID folder.
                Assert.True(File.Exists(Path.Combine(Game, "nativePC/wp/swd/swd145/mod/swd145.mod3")))
            End Sub)
    End Sub

    <Fact>
    Sub AModOfAnotherTypeIsRefused()
        Run(Sub()
                ' Row 1 is axe020, whose type differs from the mod's swd folder. The refusal must
                ' come before anything is copied, so nativePC is never created.
                Replace(MakeMod("wp/swd/swd045/mod/swd045.mod3"), row:=1)
                Assert.Equal({"Error: Attempted to replace swd with axe. This is currently unsupported."}, Messages)
                Assert.False(Directory.Exists(Path.Combine(Game, "nativePC")))
            End Sub)
    End Sub

    <Fact>
    Sub AModWithoutAFullIDModelReportsFailure()
        Run(Sub()
                ' The mod holds only the short swd_r model, without swd045.mod3. The failure
                ' message is expected, yet swd_r012.mod3 is still installed, so the check comes
                ' after copying.
                Replace(MakeMod("wp/swd/swd045/mod/swd_r045.mod3"))
                Assert.Equal({"Install Failed: The weapon replacement failed."}, Messages)
                Assert.True(File.Exists(Path.Combine(Installed, "mod/swd_r012.mod3")))
            End Sub)
    End Sub

    <Fact>
    Sub ReplaceRefusesWhatItCannotInstall()
        Run(Sub()
                ' Pressing the button with no row picked comes first. Each later call breaks one
                ' more condition, and the five messages must arrive in exactly this order.
                Main.cmdReplaceWeapon.PerformClick()
                rootPath = Root
                Replace(Game)
                rootPath = Game
                ' A mod path that does not exist, then the game folder itself, which has no wp
                ' folder, then a wp folder with no swd type folder inside.
                Replace(Path.Combine(Root, "no such mod"))
                Replace(Game)
                Directory.CreateDirectory(Path.Combine(Game, "wp"))
                Replace(Game)
                Assert.Equal({"Select a Weapon to Replace: You must select a weapon to replace.",
                              "MHW Root Folder Missing: The Monster Hunter World root directory could not be found. Open settings and verify the path.",
                              "Error: Mod nativePC directory not found. Verify the path is correct.",
                              "Error: The wp folder was not found, is this not a weapon mod?",
                              "Error: The weapon type folder was not found, are all of the files there?"}, Messages)
            End Sub)
    End Sub
End Class
