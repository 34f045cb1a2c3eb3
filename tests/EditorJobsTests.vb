Imports System.ComponentModel
Imports System.IO
Imports System.Reflection
Imports System.Text
Imports System.Windows.Forms
Imports Xunit

Public Class EditorJobsTests

    ' Raises FileOk as the dialog does once the user confirms a file name.
    Private Shared Sub ConfirmFile(dialog As FileDialog, path As String)
        dialog.FileName = path
        ' OnFileOk is protected, so it is invoked through reflection with a fresh CancelEventArgs,
        ' which raises FileOk and runs the editor's handler without ever showing the dialog.
        GetType(FileDialog).GetMethod("OnFileOk", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(dialog, {New CancelEventArgs()})
    End Sub

    <Fact>
    Public Sub StartCreatesTheEditorAsMainForm()
        Dim app As New My.MyApplication()
        Dim flags = BindingFlags.NonPublic Or BindingFlags.Instance
        ' OnCreateMainForm is the application framework step that assigns MainForm at startup, so
        ' calling it directly checks that step without starting the message loop.
        GetType(My.MyApplication).GetMethod("OnCreateMainForm", flags).Invoke(app, Nothing)
        Dim mainForm = CType(GetType(My.MyApplication).GetProperty("MainForm", flags).GetValue(app), Form)
        Assert.IsType(Of frmEditor)(mainForm)
        Assert.Equal("Very Basic Text Editor", mainForm.Text)
        mainForm.Dispose()
    End Sub

    <Fact>
    Public Sub OpenReplacesTheWholeTextWithTheFile()
        Dim path = IO.Path.GetTempFileName()
        ' The text mixes CRLF, a bare LF and non-ASCII characters, so the assertion fails if
        ' loading changes line endings or decodes with something other than UTF-8.
        Dim content = "first line" & vbCrLf & "zweite Zeile: äöü ß € —" & vbLf & "last"
        File.WriteAllText(path, content, New UTF8Encoding(False))
        Using editor As New frmEditor()
            editor.txtEditorWindow.Text = "text typed before opening"
            ConfirmFile(editor.OpenFileDialog1, path)
            Assert.Equal(content, editor.txtEditorWindow.Text)
        End Using
        File.Delete(path)
    End Sub

    <Fact>
    Public Sub SaveReplacesTheFileWithTheTextAsUtf8()
        Dim path = IO.Path.GetTempFileName()
        ' The 500 bytes are longer than the new content, so any old bytes left after saving would
        ' show up in the byte comparison.
        File.WriteAllText(path, New String("x"c, 500))
        Dim content = "one" & vbCrLf & "zwei: äöü ß €"
        Using editor As New frmEditor()
            editor.txtEditorWindow.Text = content
            ConfirmFile(editor.SaveFileDialog1, path)
        End Using
        ' The expected bytes are UTF-8 with no byte order mark, so a saved BOM or any other
        ' encoding fails the comparison.
        Assert.Equal(New UTF8Encoding(False).GetBytes(content), File.ReadAllBytes(path))
        File.Delete(path)
    End Sub

    <Fact>
    Public Sub CancellingEitherDialogChangesNothing()
        Dim path = IO.Path.GetTempFileName()
        File.WriteAllText(path, "held before")
        Using editor As New frmEditor()
            ' The form is shown because PerformClick raises Click only when the button can be
            ' selected.
            editor.Show()
            editor.txtEditorWindow.Text = "typed"
            ' Both dialogs already name the held file, so a cancel that still acted on FileName
            ' would load or overwrite it.
            editor.OpenFileDialog1.FileName = path
            editor.SaveFileDialog1.FileName = path
            For Each button In {editor.cmdOpenFile, editor.cmdSaveFile}
                Dim shown = False
                ' Closes the dialog that the click shows, as the user's Cancel does.
                Dim cancel As EventHandler =
                    Sub()
                        For Each dialogForm As Form In Application.OpenForms
                            If dialogForm IsNot editor AndAlso dialogForm.Visible Then
                                shown = True
                                dialogForm.Close()
                                Exit For
                            End If
                        Next
                    End Sub
                ' The handler is attached only around the click, so it runs during the modal loop
                ' that the click's dialog starts.
                AddHandler Application.Idle, cancel
                button.PerformClick()
                RemoveHandler Application.Idle, cancel
                ' This proves a dialog really opened, so the later checks can't pass merely
                ' because the click did nothing.
                Assert.True(shown)
            Next
            Assert.Equal("typed", editor.txtEditorWindow.Text)
        End Using
        Assert.Equal("held before", File.ReadAllText(path))
        File.Delete(path)
    End Sub
End Class
