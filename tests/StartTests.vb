''' <summary>
''' Starts the program with the repository's weapon table and no settings.ini. It expects a notice
''' that a new file was generated, one grid row per table line, the version label and a settings
''' file with default values.
''' </summary>
Public Class StartTests
    <Fact>
    Sub MainWindowComesUpWithTheTableAndDefaultSettings()
        Run(Sub()
                ' The repository table sits four folders above the test output folder and replaces
                ' the test table.
                File.Copy(Path.Combine(Folder, "../../../../src/WeaponIDTable.csv"), "WeaponIDTable.csv", True)
                Start()
                Assert.Equal({"Settings Not Found: Settings file not found, a new one has been generated at " & Application.StartupPath & "\settings.ini"}, Messages)
                Dim rows = File.ReadAllLines("WeaponIDTable.csv")
                ' The row count leaves out the grid's empty new-row placeholder.
                Assert.Equal(rows.Length, Main.DataGrid.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
                ' Row 0's cell values must equal the first CSV line split on commas, in order.
                Assert.Equal(rows(0).Split(","c), Main.DataGrid.Rows(0).Cells.Cast(Of DataGridViewCell).Select(Function(c) c.Value))
                Assert.Equal("Version 1", Main.lblProgramVersion.Text)
                Assert.Equal({"", "ROOTPATH=C:\Program Files (x86)\Steam\steamapps\common\Monster Hunter World", "DARKMODE=FALSE", "TARGETWEAPONID=FALSE"}, File.ReadAllLines(SettingsFile))
            End Sub)
    End Sub
End Class
