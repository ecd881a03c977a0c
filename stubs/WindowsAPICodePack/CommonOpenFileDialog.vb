' Stands in for Microsoft.WindowsAPICodePack (Windows API Code Pack): the folder picker
' CommonOpenFileDialog, handing on to the Windows Forms FolderBrowserDialog.
Namespace Microsoft.WindowsAPICodePack.Dialogs

    Public Enum CommonFileDialogResult
        None = 0
        Ok = 1
        Cancel = 2
    End Enum

    Public Class CommonOpenFileDialog
        Public Property InitialDirectory As String
        Public Property IsFolderPicker As Boolean
        Public Property FileName As String

        Public Function ShowDialog() As CommonFileDialogResult
            ' Only the folder picker (IsFolderPicker = True) is used by the program.
            Using d As New FolderBrowserDialog()
                If IO.Directory.Exists(InitialDirectory) Then d.SelectedPath = InitialDirectory
                If d.ShowDialog() <> DialogResult.OK Then Return CommonFileDialogResult.Cancel
                FileName = d.SelectedPath
            End Using
            Return CommonFileDialogResult.Ok
        End Function
    End Class

End Namespace
