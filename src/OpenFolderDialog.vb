''' <summary>
''' Lets the user pick a folder and gives its path in Folder.
''' </summary>
Public Class OpenFolderDialog
    Implements IDisposable
    Private ReadOnly dialog As New FolderBrowserDialog
    Public Property Folder As String

    Public Function ShowDialog(owner As IWin32Window) As DialogResult
        Dim result As DialogResult = dialog.ShowDialog(owner)
        Folder = dialog.SelectedPath
        Return result
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        dialog.Dispose()
    End Sub
End Class
