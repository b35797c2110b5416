' Loads a comma-separated weapon table into a grid, filters it by substring when Enter is pressed
' in the search box, copies a clicked row into the target weapon fields, and passes the chosen ID
' and type to AnalyzeMod once the game executable is found under rootPath. The load, refresh and
' search handlers each repeat the same read loop and share the fields below as scratch space.
' ReadSettings runs before the table loads, and rootPath is read here but never set.
Imports MetroFramework
Imports System.IO

Public Class frmMain
    ''' <summary>
    ''' A relative name, so it is resolved against the process's current directory rather than the
    ''' executable's folder.
    ''' </summary>
    Dim fName As String = "WeaponIDTable.csv"
    Dim TextLine As String = ""
    ''' <summary>
    ''' Holds only the most recent line and its fields; every read loop overwrites both.
    ''' </summary>
    Dim SplitLine() As String

    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim version = 1
        lblProgramVersion.Text = "Version " & version
        Call ReadSettings()

        Me.StyleManager = MetroStyleManager1

        If File.Exists(fName) = True Then

            Dim objReader As New System.IO.StreamReader(fName)
            ' Peek returns -1 at end of stream, so each line becomes exactly one grid row, blank
            ' lines included.
            Do While objReader.Peek() <> -1
                TextLine = objReader.ReadLine()
                ' A plain split with no quote handling: "Bow,12,Iron Bow,Combined" yields type,
                ' ID, name and model type in cells 0 to 3, but a comma inside a name splits it
                ' across extra cells.
                SplitLine = Split(TextLine, ",")
                DataGrid.Rows.Add(SplitLine)
            Loop
            objReader.Close()

        Else
            MetroMessageBox.Show(Me, "Could not find WeaponIDTable.csv", "Weapon ID Table Missing", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If
    End Sub

    Private Sub cmdOpenSettings_Click(sender As Object, e As EventArgs) Handles cmdOpenSettings.Click
        frmSettings.Show()
    End Sub

    ''' <summary>
    ''' Brings the main window to the front with the focus, once the settings window has closed.
    ''' </summary>
    Public Sub FocusMe()
        Me.BringToFront()
        Me.Focus()
    End Sub

    Private Sub frmMain_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        End
    End Sub

    Private Sub cmdRefresh_Click(sender As Object, e As EventArgs) Handles cmdRefresh.Click
        ' Cleared first so that reloading does not append a second copy of every row.
        DataGrid.Rows.Clear()

        If File.Exists(fName) = True Then

            Dim objReader As New System.IO.StreamReader(fName)
            Do While objReader.Peek() <> -1
                TextLine = objReader.ReadLine()
                SplitLine = Split(TextLine, ",")
                DataGrid.Rows.Add(SplitLine)
            Loop
            objReader.Close()

        Else
            MetroMessageBox.Show(Me, "Could not find WeaponIDTable.csv", "Weapon ID Table Missing", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub txtSearchBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSearchBox.KeyPress
        ' Only Enter runs the filter; other keys reach the text box unchanged.
        If e.KeyChar = ChrW(Keys.Return) Then

            If txtSearchBox.Text <> "" Then

                If File.Exists(fName) = True Then
                    Dim objReader As New System.IO.StreamReader(fName)

                    DataGrid.Rows.Clear()

                    Do While objReader.Peek() <> -1
                        TextLine = objReader.ReadLine()

                        ' Case-sensitive match anywhere in the raw line, so "12" also matches IDs
                        ' such as 120 and any name or type containing 12.
                        If TextLine.Contains(txtSearchBox.Text) Then
                            SplitLine = Split(TextLine, ",")
                            DataGrid.Rows.Add(SplitLine)
                        End If
                    Loop
                    objReader.Close()

                Else
                    MetroMessageBox.Show(Me, "Could not find WeaponIDTable.csv", "Weapon ID Table Missing", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            Else

                ' An empty search box reloads the full table, which acts as a reset of the filter.
                If File.Exists(fName) = True Then

                    Dim objReader As New System.IO.StreamReader(fName)

                    DataGrid.Rows.Clear()

                    Do While objReader.Peek() <> -1
                        TextLine = objReader.ReadLine()
                        SplitLine = Split(TextLine, ",")
                        DataGrid.Rows.Add(SplitLine)
                    Loop
                    objReader.Close()

                Else
                    MetroMessageBox.Show(Me, "Could not find WeaponIDTable.csv", "Weapon ID Table Missing", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            End If

            ' Marks Enter as handled so the text box does not process the key itself.
            e.Handled = True

        End If
    End Sub

    Private Sub cmdBrowseModNativePC_Click(sender As Object, e As EventArgs) Handles cmdBrowseModNativePC.Click
        ' The Using block disposes the dialog whether or not a folder was chosen.
        Using dialog As New OpenFolderDialog

            If dialog.ShowDialog(Me) = DialogResult.OK Then
                txtModNativePCPath.Text = dialog.Folder
            End If
        End Using
    End Sub

    Private Sub txtModNativePCPath_TextChanged(sender As Object, e As EventArgs) Handles txtModNativePCPath.TextChanged
        Dim inputText As String = txtModNativePCPath.Text

        ' Strips quotes around pasted paths: "C:\mod\nativePC" becomes C:\mod\nativePC, while typed
        ' spaces and apostrophes stay. Setting Text raises this event again, but the second pass
        ' changes nothing, so it stops.
        If inputText.StartsWith("'") OrElse inputText.StartsWith("""") Then inputText = inputText.Trim("'"c, """"c).Trim
        ' After any outer quotes are trimmed, double quotes left inside the path are removed as
        ' well.
        inputText = inputText.Replace("""", "")

        txtModNativePCPath.Text = inputText
    End Sub

    Private Sub cmdReplaceWeapon_Click(sender As Object, e As EventArgs) Handles cmdReplaceWeapon.Click

        ' Only the ID is required; an empty type is still passed on to AnalyzeMod.
        If txtTargetWeaponID.Text <> "" Then

            If My.Computer.FileSystem.FileExists(rootPath + "\MonsterHunterWorld.exe") = True Then

                Call AnalyzeMod(txtTargetWeaponID.Text, txtTargetWeaponType.Text)

            Else
                MetroMessageBox.Show(Me, "The Monster Hunter World root directory could not be found. Open settings and verify the path.", "MHW Root Folder Missing", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Else
            MetroMessageBox.Show(Me, "You must select a weapon to replace.", "Select a Weapon to Replace", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    Private Sub DataGrid_CellMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGrid.CellMouseClick
        Dim row As DataGridViewRow

        ' A row with fewer fields leaves cells without a value: a missing name or model type shows
        ' blank, while a missing ID makes ToString throw, and the empty Catch ignores that click.
        Try
            ' Clicks on the column header report row index -1 and are ignored.
            If e.RowIndex >= 0 Then

                row = Me.DataGrid.Rows(e.RowIndex)

                txtTargetWeaponID.Text = row.Cells(1).Value.ToString
                txtTargetWeaponName.Text = CStr(row.Cells(2).Value)
                txtTargetWeaponType.Text = row.Cells(0).Value.ToString

                ' An exact, case-sensitive match on the fourth column shows both warning labels
                ' together; any other value hides both.
                If CStr(row.Cells(3).Value) = "Combined" Then
                    lblCombinedWarning1.Visible = True
                    lblCombinedWarning2.Visible = True

                Else
                    lblCombinedWarning1.Visible = False
                    lblCombinedWarning2.Visible = False
                End If

            End If

        Catch

        End Try
    End Sub
End Class
