''' <summary>
''' Checks how the main window loads, searches and picks from WeaponIDTable.csv. The constructor
''' writes the shared three-row table afresh for each test and starts with ROOTPATH at the test
''' folder. ShownIDs reads column 1, the weapon ID, from the grid's real rows. Search types text and
''' raises a Return key press.
''' </summary>
Public Class WeaponTableTests
    Private ReadOnly Missing As String = "Weapon ID Table Missing: Could not find WeaponIDTable.csv"

    Sub New()
        File.WriteAllLines("WeaponIDTable.csv", Table)
        Run(Sub() Start(vbCrLf & "ROOTPATH=" & Folder))
    End Sub

    Private Function ShownIDs() As Object()
        Return Main.DataGrid.Rows.Cast(Of DataGridViewRow).Where(Function(row) Not row.IsNewRow).Select(Function(row) row.Cells(1).Value).ToArray
    End Function

    Private Sub Search(text As String)
        Main.txtSearchBox.Text = text
        ' The search runs on a Return key press, not on each change of the text.
        Raise(Main.txtSearchBox, "OnKeyPress", New KeyPressEventArgs(ChrW(Keys.Return)))
    End Sub

    <Fact>
    Sub RefreshReloadsTheTable()
        Run(Sub()
                File.AppendAllLines("WeaponIDTable.csv", {"bow,bow008,Chrome Bow,Single,bow008,"})
                Main.cmdRefresh.PerformClick()
                ' The appended row appears last after a refresh. Deleting the file and refreshing
                ' again must show the missing-table message.
                Assert.Equal({"swd012", "axe020", "swd033", "bow008"}, ShownIDs())
                File.Delete("WeaponIDTable.csv")
                Main.cmdRefresh.PerformClick()
                Assert.Equal({Missing}, Messages)
            End Sub)
    End Sub

    <Fact>
    Sub SearchShowsTheRowsWhoseLineHoldsTheText()
        Run(Sub()
                ' The match is case-sensitive, as "sword" finds nothing, and it covers the whole
                ' line, as "swd" matches the type column. An empty search shows every row.
                Search("Sword")
                Assert.Equal({"swd012"}, ShownIDs())
                Search("sword")
                Assert.Empty(ShownIDs())
                Search("swd")
                Assert.Equal({"swd012", "swd033"}, ShownIDs())
                Search("")
                Assert.Equal({"swd012", "axe020", "swd033"}, ShownIDs())
                Search("Axe")
                ' With the file gone, the search reports it and the grid keeps the rows of the
                ' previous search (axe020).
                File.Delete("WeaponIDTable.csv")
                Search("Sword")
                Assert.Equal({Missing}, Messages)
                Assert.Equal({"axe020"}, ShownIDs())
            End Sub)
    End Sub

    <Fact>
    Sub ClickingARowSelectsItsWeapon()
        Run(Sub()
                ClickRow(1)
                ' Row 1 is a Combined weapon, which shows both warning labels; row 2 is Single,
                ' which hides them.
                Assert.Equal({"axe020", "Hunter Axe", "axe"}, {Main.txtTargetWeaponID.Text, Main.txtTargetWeaponName.Text, Main.txtTargetWeaponType.Text})
                Assert.True(Main.lblCombinedWarning1.Visible And Main.lblCombinedWarning2.Visible)
                ClickRow(2)
                Assert.Equal("swd033", Main.txtTargetWeaponID.Text)
                Assert.False(Main.lblCombinedWarning1.Visible Or Main.lblCombinedWarning2.Visible)
            End Sub)
    End Sub

    <Fact>
    Sub ModPathIsBrowsedOrTypedWithoutQuotes()
        Run(Sub()
                Main.cmdBrowseModNativePC.PerformClick()
                Assert.Equal(Environment.GetFolderPath(Environment.SpecialFolder.Personal), Main.txtModNativePCPath.Text)
                ' Quotes around a typed path are stripped as the text is set.
                Main.txtModNativePCPath.Text = "'" & Folder & """"
                Assert.Equal(Folder, Main.txtModNativePCPath.Text)
            End Sub)
    End Sub
End Class
