''' <summary>
''' Asks for an .rtf path and gives it to the active document window as file name and title before
''' calling its FileSave, which then writes at once instead of asking again.
''' </summary>
Public Class FileHandler
    Public Shared Sub FileSaveAs()
        Dim ChildForm As frmMDIChild26Q = CType(frmMDIParent.ActiveMdiChild, frmMDIChild26Q)
        Dim SaveDialog As New SaveFileDialog
        SaveDialog.Filter = "Rich Text Format (*.rtf)|*.rtf"
        If SaveDialog.ShowDialog() = DialogResult.OK Then
            ChildForm.FileName = SaveDialog.FileName
            ChildForm.Text = IO.Path.GetFileNameWithoutExtension(SaveDialog.FileName)
            ChildForm.FileSave()
        End If
    End Sub
End Class
