Imports PureComponents.Navigator

''' <summary>
''' Drives the main form through its toolbar buttons and its rename and store methods, then checks
''' the navigator tree, the editor box and the status labels. A new form starts with one section
''' that holds one item, as the first outlines show. Outline renders the tree as "Section:Item"
''' pairs joined by "|". ProjectDataTests works on the data classes directly, without a form.
''' </summary>
Public Class NavigatorTests

    <Fact>
    Public Sub EachItemKeepsItsOwnTextWhenAnotherIsPicked()
        Using form As MainForm = OpenForm()
            ' The first item is selected when the form opens. Adding an item selects "Item2" and
            ' clears the editor.
            form.ContentBox.Text = "first text"
            form.AddNodeToolStripButton.PerformClick()
            Assert.Equal("Item2", NavigatorOf(form).SelectedNode.Text)
            Assert.Equal(String.Empty, form.ContentBox.Text)
            form.ContentBox.Text = "second text"

            ' Going back to the first item must bring back the text typed before the switch, so
            ' the editor's text is kept per item when another item is picked. TrimEnd makes the
            ' check compare the words without any trailing whitespace.
            Pick(form, 0, 0)
            Assert.Equal("first text", form.ContentBox.Text.TrimEnd())
            Pick(form, 0, 1)
            Assert.Equal("second text", form.ContentBox.Text.TrimEnd())
        End Using
    End Sub

    <Fact>
    Public Sub SectionsAndItemsAreAddedAndRemoved()
        Using form As MainForm = OpenForm()
            form.AddGroupToolStripButton.PerformClick()
            ' A new section is created empty. Its "Section2:" entry has nothing after the colon.
            Assert.Equal("Section1:Item1|Section2:", Outline(form))

            ' The new section is the current one, so the new item goes there and is picked.
            form.AddNodeToolStripButton.PerformClick()
            Assert.Equal("Section1:Item1|Section2:Item1", Outline(form))
            Assert.Same(NavigatorOf(form).Nodes(1).Nodes(0), NavigatorOf(form).SelectedNode)

            ' Removing the current section also removes its item. The selection then moves to the
            ' item of the remaining section.
            form.RemoveGroupToolStripButton.PerformClick()
            Assert.Equal("Section1:Item1", Outline(form))
            Assert.Equal("Item1", NavigatorOf(form).SelectedNode.Text)

            ' After the last item is removed nothing is selected, so the editor is disabled and
            ' emptied.
            form.RemoveNodeToolStripButton.PerformClick()
            Assert.Equal("Section1:", Outline(form))
            Assert.False(form.ContentBox.Enabled)
            Assert.Equal(String.Empty, form.ContentBox.Text)
        End Using
    End Sub

    <Fact>
    Public Sub RenamingStoresTheNewNamesAndIgnoresAnEmptyOne()
        Using form As MainForm = OpenForm()
            ' Both renames act on the current section and item. The later empty name is ignored,
            ' so "Scene" remains.
            form.RenameGroup("Opening")
            form.RenameNode("Scene")
            form.RenameNode(String.Empty)

            ' Adding a section fills the navigator again from the project's data.
            form.AddGroupToolStripButton.PerformClick()
            ' The rebuilt outline shows "Opening:Scene", which proves the renames reached the
            ' project's data and not just the tree.
            Assert.Equal("Opening:Scene|Section2:", Outline(form))
        End Using
    End Sub

    <Fact>
    Public Sub ProjectInformationIsStoredAndShown()
        Using form As MainForm = OpenForm()
            form.StoreProjectInfo("Novel", "Ann Writer")
            ' The title reads "<title> - WriterPad" and the status label reads "<title> by
            ' <author>".
            Assert.Equal("Novel - WriterPad", form.Text)
            Assert.Equal("Novel by Ann Writer", form.ProjectInfoToolStripStatusLabel.Text)
        End Using
    End Sub

    <Fact>
    Public Sub WordCountFollowsTyping()
        Using form As MainForm = OpenForm()
            ' The double space and the line feed each count as one separator, so no empty words
            ' are counted and the result is 3.
            form.ContentBox.Text = "one  two" & vbLf & "three"
            Assert.Equal("3 words", form.WordCountStatusLabel.Text)
        End Using
    End Sub

End Class

''' <summary>
''' Tests ProjectData with its section and item rows, without any form. A new ProjectData already
''' holds one section, with id 1 as the later test shows, and one item.
''' </summary>
Public Class ProjectDataTests

    <Fact>
    Public Sub NewRowsGetTheNextId()
        Dim projectData As New ProjectData()
        ' Each table already holds a default row, so the first new section and the first new item
        ' both get id 2.
        Assert.Equal(2, New GroupData(projectData).GroupId)
        Assert.Equal(2, New NodeData(projectData).NodeId)
    End Sub

    <Fact>
    Public Sub DeletingASectionTakesItsItems()
        Dim projectData As New ProjectData()
        Dim section As GroupData = projectData.Groups(0)
        ' Deleting a section also deletes its items. Select() with no filter returns every row of
        ' the item table, so a length of 0 means none are left.
        section.Delete()
        Assert.Empty(projectData.Groups)
        Assert.Equal(0, projectData.NodeDataTable.Select().Length)
    End Sub

    <Fact>
    Public Sub ACopyIsEditedApartFromTheProject()
        Dim projectData As New ProjectData()
        ' Changes to the copy's title and sections must leave the original's "Untitled Project"
        ' title and its single section as they were.
        Dim copy As ProjectData = projectData.Copy()
        copy.Title = "Copy"
        copy.Groups(0).Delete()
        Assert.Equal("Untitled Project", projectData.Title)
        Assert.Equal(1, projectData.Groups.Count)
    End Sub

    <Fact>
    Public Sub ItemsComeBackInIndexOrder()
        Dim projectData As New ProjectData()
        ' Items are added out of order, 5 before 2, but Nodes returns them sorted by Index. The
        ' default "Item1" sorts first, so its index is below 2.
        For Each index As Integer In {5, 2}
            Dim nodeData As New NodeData(projectData)
            nodeData.GroupId = 1
            nodeData.Index = index
            nodeData.Caption = "At" & index
        Next
        Assert.Equal({"Item1", "At2", "At5"}, projectData.Groups(0).Nodes.Select(Function(node) node.Caption))
    End Sub

End Class
