Imports WriterPad.ProjectData

Public Class FileTests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets its own folder under the temp path with a random name, because xUnit builds a
    ''' new instance for each test.
    ''' </summary>
    Private ReadOnly _folder As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())

    Public Sub New()
        IO.Directory.CreateDirectory(Me._folder)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The recursive delete removes every file the test wrote, together with the folder itself.
        IO.Directory.Delete(Me._folder, True)
    End Sub

    Private Function PathOf(ByVal name As String) As String
        Return IO.Path.Combine(Me._folder, name)
    End Function

    <Fact>
    Public Sub SavedProjectOpensWithItsSectionsTextAndPickedItem()
        Dim file As String = PathOf("book.wpd")
        Using form As MainForm = OpenForm()
            form.ContentBox.Text = "chapter one"
            ' The new section comes with its own Item1, which is picked, so "chapter two" lands in
            ' Section2.
            form.AddGroupToolStripButton.PerformClick()
            form.AddNodeToolStripButton.PerformClick()
            form.ContentBox.Text = "chapter two"
            form.DoFileAction(FileAction.SaveAs, file)

            form.DoFileAction(FileAction.Open, file)
            Assert.Equal("Section1:Item1|Section2:Item1", Outline(form))
            ' The item that was picked when the project was saved must be picked again on open.
            ' TrimEnd below ignores trailing whitespace in the text read back.
            Assert.Same(NavigatorOf(form).Nodes(1).Nodes(0), NavigatorOf(form).SelectedNode)
            Assert.Equal("chapter two", form.ContentBox.Text.TrimEnd())
            Pick(form, 0, 0)
            Assert.Equal("chapter one", form.ContentBox.Text.TrimEnd())
            Assert.Contains("book.wpd", form.Text)
        End Using
    End Sub

    <Fact>
    Public Sub NewProjectReplacesTheOpenOne()
        Using form As MainForm = OpenForm()
            form.AddGroupToolStripButton.PerformClick()
            form.ContentBox.Text = "old text"
            form.DoFileAction(FileAction.New, String.Empty)
            Assert.Equal("Section1:Item1", Outline(form))
            Assert.Equal(String.Empty, form.ContentBox.Text)
        End Using
    End Sub

    <Fact>
    Public Sub TemplateOpensAsAnUntitledProject()
        Dim template As String = PathOf("letter.wpt")
        Using form As MainForm = OpenForm()
            ' Saving first gives the project a file name. The check after SaveTemplate shows that
            ' writing a template does not change that name.
            form.DoFileAction(FileAction.Save, PathOf("letter.wpd"))
            form.ContentBox.Text = "Dear reader"
            form.SaveTemplate(template)
            Assert.Contains("letter.wpd", form.Text)

            form.DoFileAction(FileAction.Template, template)
            Assert.Equal("Dear reader", form.ContentBox.Text.TrimEnd())
            ' A template opens as a new project with no file name, whatever name the project had
            ' before.
            Assert.Equal("Untitled Project - WriterPad", form.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ExportWritesTheItemsInOrderWithHeadersWhenSet()
        Dim file As String = PathOf("book.txt")
        Using form As MainForm = OpenForm()
            form.ContentBox.Text = "alpha"
            form.AddNodeToolStripButton.PerformClick()
            form.ContentBox.Text = "beta"

            form.DoFileAction(FileAction.Export, file)
            ' Without headers, the export is each item's text in navigator order, one after
            ' another.
            Assert.Equal("alpha" & vbLf & "beta", IO.File.ReadAllText(file).TrimEnd())

            Using dialog As OptionsDialog = form.CreateOptionsDialog()
                dialog.chkIncludeHeaders.Checked = True
                ' The result OK is passed in directly, so the options are applied without showing
                ' the dialog.
                form.ApplyOptions(dialog, DialogResult.OK)
            End Using
            form.DoFileAction(FileAction.Export, file)
            Assert.Equal("Item1" & vbLf & "alpha" & vbLf & "Item2" & vbLf & "beta", IO.File.ReadAllText(file).TrimEnd())
            form.DoFileAction(FileAction.Export, PathOf("book.rtf"))
            Using box As New RichTextBox()
                box.LoadFile(PathOf("book.rtf"))
                ' RichTextBox.Text breaks lines with a line feed, so the RTF export compares
                ' against the same vbLf string, with the item captions as headers.
                Assert.Equal("Item1" & vbLf & "alpha" & vbLf & "Item2" & vbLf & "beta", box.Text.TrimEnd())
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub SavePromptCancelStopsTheCommandAndDontSaveGoesOn()
        Using form As MainForm = OpenForm()
            form.ContentBox.Text = "unsaved"
            ' The prompt's answer is passed in. Cancel must stop the command, while No lets it go
            ' on without saving and leaves the text as it was.
            Assert.False(form.CanDiscardProject(DialogResult.Cancel))
            Assert.True(form.CanDiscardProject(DialogResult.No))
            Assert.Equal("unsaved", form.ContentBox.Text)
        End Using
    End Sub

    <Fact>
    Public Sub SaveToNoFileIsRefused()
        Using form As MainForm = OpenForm()
            ' A missing path must raise ArgumentNullException, not write anything.
            Assert.Throws(Of ArgumentNullException)(Sub() form.DoFileAction(FileAction.Save, Nothing))
        End Using
    End Sub

End Class
