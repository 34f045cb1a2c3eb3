''' <summary>
''' Loads and saves the editor text box as whole files through two dialogs. The buttons only show
''' the dialogs, and the reading or writing happens in each dialog's FileOk handler, which runs only
''' after a file name is confirmed, so cancelling leaves both the text and the disk unchanged.
''' </summary>
Public Class frmEditor




    Private Sub cmdSaveFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSaveFile.Click
        Me.SaveFileDialog1.ShowDialog()
    End Sub

    Private Sub SaveFileDialog1_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles SaveFileDialog1.FileOk
        ' This StreamWriter constructor overwrites any existing file rather than appending, and
        ' Using closes the file even if Write throws.
        Using writer As New IO.StreamWriter(SaveFileDialog1.FileName)
            writer.Write(txtEditorWindow.Text)
        End Using

    End Sub

    Private Sub cmdOpenFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpenFile.Click
        Me.OpenFileDialog1.ShowDialog()
    End Sub

    Private Sub OpenFileDialog1_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk
        Using reader As New IO.StreamReader(OpenFileDialog1.FileName)
            ' The file's entire contents replace whatever text was in the editor.
            txtEditorWindow.Text = reader.ReadToEnd()
        End Using
    End Sub

    Private Sub frmEditor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
