Imports PureComponents.Navigator

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Created in MainForm_Load rather than by the designer. Because the field is WithEvents,
    ''' assigning it there hooks the Handles clauses for AfterSelect, NodeMouseClick and MouseUp.
    ''' Its top-level nodes are Group objects and their children are Node objects, and each one's
    ''' Tag holds the data id that ShowProject stored.
    ''' </summary>
    Protected WithEvents Navigator1 As PureComponents.Navigator.Navigator

#Region " Methods "

    ''' <summary>
    ''' Prints the section held in _clickedGroup, which NodeMouseClick or AfterSelect set. It
    ''' follows the same rebuild-per-page and offset scheme as PrintNode1_PrintPage, with checkPrint
    ''' carrying the offset from one page to the next.
    ''' </summary>
    Private Sub PrintGroup1_PrintPage(ByVal sender As Object, _
    ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintGroup1.PrintPage
        ' The box is rebuilt from the same section on every page, so the stored offset points into
        ' identical text as long as the section is not edited during the job.
        Dim box As RichTextBoxAdvanced = Me.GetGroupContentBoxed(Me._clickedGroup, Me._includeHeaders)

        ' The returned offset becomes the start of the next page.
        Me.checkPrint = box.Print(Me.checkPrint, box.TextLength, e)

        ' Setting HasMorePages to True makes the PrintDocument raise PrintPage again. False ends
        ' the job.
        If Me.checkPrint < box.TextLength Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If
    End Sub

    ''' <summary>
    ''' All three documents share this handler and the single checkPrint field, so each job starts
    ''' at offset zero no matter which document last printed.
    ''' </summary>
    Private Sub PrintNode1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintNode1.BeginPrint, PrintGroup1.BeginPrint, PrintDocument1.BeginPrint

        ' What is printed includes the editor's latest text.
        Me.StoreContent()

        ' Without this reset, a new print job would begin where the last one stopped.
        Me.checkPrint = 0

    End Sub

    ''' <summary>
    ''' When the job comes from the item context menu, the right-click has already made that item
    ''' SelectedNode (see NodeMouseClick), so the item printed is the one clicked.
    ''' </summary>
    Private Sub PrintNode1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintNode1.PrintPage

        ' The box is rebuilt on every page, so the offset stays valid only while the selected
        ' node's content is unchanged.
        Dim box As RichTextBoxAdvanced = Me.GetNodeContentBoxed(Me.Navigator1.SelectedNode, Me._includeHeaders)

        ' Prints from the offset as far as the page holds. For example, 5000 characters at 1800
        ' per page stop at 1800, 3600 and 5000.
        Me.checkPrint = box.Print(Me.checkPrint, box.TextLength, e)

        ' More pages are requested only while text is left past the offset.
        If Me.checkPrint < box.TextLength Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If

    End Sub

    Private Sub PageSetupToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PageSetupToolStripMenuItem.Click
        Me.PageSetupDialog1.ShowDialog()
    End Sub

    ''' <summary>
    ''' Prints the whole project through PrintDocument1, whose PrintPage handler walks every
    ''' section.
    ''' </summary>
    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click, PrintToolStripButton1.Click
        ' Choosing Cancel in the dialog prints nothing.
        If Me.PrintDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ' Mono's print preview leaves its own controller on the document.
            Me.PrintDocument1.PrintController = New System.Drawing.Printing.StandardPrintController()
            ' Print raises BeginPrint, which stores the editor text and resets the offset. It then
            ' raises PrintPage until a handler sets HasMorePages to False.
            Me.PrintDocument1.Print()
        End If
    End Sub

    Private Sub PrintPreviewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintPreviewToolStripMenuItem.Click

        ' The preview drives the same BeginPrint and PrintPage cycle as a real print, so the
        ' offset reset applies here too.
        Me.PrintPreviewDialog1.ShowDialog()

    End Sub

#Region " Printing "

    ''' <summary>
    ''' Prints all sections and their items in order. The box is rebuilt for each page, just as in
    ''' the section and item handlers.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim box As RichTextBoxAdvanced = Me.GetContentBoxed(Me._projectData.Groups, Me._includeHeaders)

        Me.checkPrint = box.Print(Me.checkPrint, box.TextLength, e)

        ' Uses the same stop rule as the section and item handlers, written as one assignment.
        e.HasMorePages = Me.checkPrint < box.TextLength
    End Sub

    ''' <summary>
    ''' Prints a section or an item after the user has confirmed a print dialog for it.
    ''' </summary>
    Private Sub PrintWithDialog(ByVal document As System.Drawing.Printing.PrintDocument)
        ' The dialog is disposed when the Using block ends. Setting its Document links the printer
        ' the user picks to the document that will print.
        Using dialog As New PrintDialog()
            dialog.Document = document
            ' Asks for the newer style of the Windows print dialog.
            dialog.UseEXDialog = True
            ' Passing Me makes the form the dialog's owner. Only OK starts the job, which then
            ' runs through the document's BeginPrint and PrintPage handlers.
            If dialog.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
                document.Print()
            End If
        End Using
    End Sub

    ''' <summary>
    ''' A box holding the item's text, after its caption when includeHeaders is True.
    ''' </summary>
    Friend Function GetNodeContentBoxed(ByVal node As Node, ByVal includeHeaders As Boolean) As RichTextBoxAdvanced
        ' Each call returns a new box that the caller owns.
        Dim box As New RichTextBoxAdvanced()
        ' The node must not be Nothing. Its Tag is the item id set by ShowProject, and NodeData
        ' looks up the item by that id.
        AppendContent(box, New NodeData(Me._projectData, CInt(node.Tag)), includeHeaders)
        Return box
    End Function

    ''' <summary>
    ''' A box holding the text of each of the section's items in order.
    ''' </summary>
    Friend Function GetGroupContentBoxed(ByVal group As Group, ByVal includeHeaders As Boolean) As RichTextBoxAdvanced
        ' Wrapping the single section in an array lets it go through the same loop that prints or
        ' exports the whole project.
        Return Me.GetContentBoxed({New GroupData(Me._projectData, CInt(group.Tag))}, includeHeaders)
    End Function

    ''' <summary>
    ''' A box holding the text of each item of the given sections, sections and items in order.
    ''' </summary>
    Private Function GetContentBoxed(ByVal groups As IEnumerable(Of GroupData), ByVal includeHeaders As Boolean) As RichTextBoxAdvanced
        Dim box As New RichTextBoxAdvanced()
        ' The output order is the enumeration order of the sections, and within each section the
        ' order of its Nodes list.
        For Each groupData As GroupData In groups
            For Each nodeData As NodeData In groupData.Nodes
                ' Items are appended one after another, so the separator logic in AppendContent
                ' decides how items are spaced.
                AppendContent(box, nodeData, includeHeaders)
            Next
        Next
        Return box
    End Function

    ''' <summary>
    ''' Adds an item's text to the end of the box on a line of its own, after its caption when
    ''' includeHeaders is True.
    ''' </summary>
    Private Shared Sub AppendContent(ByVal box As RichTextBoxAdvanced, ByVal nodeData As NodeData, ByVal includeHeaders As Boolean)
        ' Setting an empty selection at the end makes each insertion below append to the text
        ' instead of replacing part of it.
        box.Select(box.TextLength, 0)
        ' When the text already ends in a line feed, that line feed is selected, so the separator
        ' written next replaces it rather than adding a second one.
        If box.Text.EndsWith(ControlChars.Lf) Then
            ' Mono writes no \par into Rtf for the line end that inserted RTF leaves, but does for a typed one.
            box.Select(box.TextLength - 1, 1)
        End If
        ' The effect is exactly one line break between items. For example, "A" becomes "A\n", and
        ' "A\n" left by inserted RTF stays "A\n". The first item in an empty box gets no leading
        ' break.
        If box.TextLength > 0 Then
            box.SelectedText = ControlChars.Lf
        End If
        If includeHeaders Then
            ' The caption is inserted as plain text, with its own line end, just before the item's
            ' RTF.
            box.SelectedText = nodeData.Caption & ControlChars.Lf
        End If
        ' Items with empty Content, such as new items (see AddNodeToolStripButton_Click), add
        ' nothing after their caption.
        If nodeData.Content.Length > 0 Then
            ' Content is the RTF that StoreContent took from the editor, inserted with its
            ' formatting.
            box.SelectedRtf = nodeData.Content
        End If
    End Sub

#End Region

#Region " Start "

    ''' <summary>
    ''' The order matters here. Navigator1 and ContentBox must exist before ApplyNavStyle and
    ''' LoadProject, because both of those use them.
    ''' </summary>
    Private Sub MainForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me._applicationTitle = My.Application.Info.Title
        ' Filter index 1 is projects and index 2 is templates. OpenFile and AskSaveFileName
        ' callers pass these numbers.
        Me._fileFilter = "WriterPad Projects (*.wpd)|*.wpd|WriterPad Templates (*.wpt)|*.wpt"
        ' Export decides the format from the file extension, not from the filter index the user
        ' picks.
        Me._exportFilter = "Rich Text Format (*.rtf)|*.rtf|Plain Text (*.txt)|*.txt"
        ' The step used by every indent command, in the units of RichTextBox.SelectionIndent.
        Me._textIndent = 20

        Me.Navigator1 = New Navigator()
        Me.Navigator1.Dock = DockStyle.Fill
        ' Keeps the picked item highlighted while focus is in the editor.
        Me.Navigator1.HideSelection = False
        Me.Split1.Panel1.Controls.Add(Me.Navigator1)
        ' In front of NavigatorToolStrip, so that it fills the room above the tool strip.
        Me.Navigator1.BringToFront()

        ' Each menu item reuses the handler of the matching Edit command. Those handlers ignore
        ' sender, so a MenuItem sender works.
        Me.ContentBoxMenu = New ContextMenu(New MenuItem() { _
            New MenuItem("Cut", AddressOf Me.CutToolStripMenuItem_Click), _
            New MenuItem("Copy", AddressOf Me.CopyToolStripMenuItem_Click), _
            New MenuItem("Paste", AddressOf Me.PasteToolStripMenuItem_Click), _
            New MenuItem("Select All", AddressOf Me.SelectAllToolStripMenuItem_Click)})
        ' Assigning ContentBox hooks its Handles clauses for TextChanged and SelectionChanged.
        Me.ContentBox = New RichTextBoxAdvanced()
        Me.ContentBox.Dock = DockStyle.Fill
        Me.ContentBox.ContextMenu = Me.ContentBoxMenu
        Me.Split1.Panel2.Controls.Add(Me.ContentBox)

        ' Rename reads _selectedNode, which the right-click has already set. InputBox returns an
        ' empty string on Cancel, and RenameNode ignores an empty name.
        Me.NodeMenu = New ContextMenu(New MenuItem() { _
            New MenuItem("Rename...", Sub(item, args) Me.RenameNode(InputBox("Item name:", Me._applicationTitle, Me._selectedNode.Text))), _
            New MenuItem("Print Item...", Sub(item, args) Me.PrintWithDialog(Me.PrintNode1)), _
            New MenuItem("Remove Item", AddressOf Me.RemoveNodeToolStripButton_Click)})
        ' Every command here acts on _clickedGroup, which NodeMouseClick sets before it shows this
        ' menu.
        Me.GroupMenu = New ContextMenu(New MenuItem() { _
            New MenuItem("Add Item", AddressOf Me.AddNodeToolStripButton_Click), _
            New MenuItem("Rename...", Sub(item, args) Me.RenameGroup(InputBox("Section name:", Me._applicationTitle, Me._clickedGroup.Text))), _
            New MenuItem("Print Section...", Sub(item, args) Me.PrintWithDialog(Me.PrintGroup1)), _
            New MenuItem("Remove Section", AddressOf Me.RemoveGroupToolStripButton_Click)})
        ' Shown by Navigator1_MouseUp when the right-click lands on empty space.
        Me.NavigatorMenu = New ContextMenu(New MenuItem() { _
            New MenuItem("Add Section", AddressOf Me.AddGroupToolStripButton_Click)})

        ' Must run before LoadProject, because ShowProject assigns _navTheme to the navigator.
        Me.ApplyNavStyle()
        ' The form starts with a new, empty project and no file.
        Me.LoadProject(New ProjectData())
    End Sub

    Private Sub MainForm_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' Closing stops when the user picks Cancel or backs out of Save As.
        e.Cancel = Not Me.CanDiscardProject()
    End Sub

#End Region

#Region " Sections and items "

    ''' <summary>
    ''' Makes the project the open one: the navigator shows it, its last picked item is picked and
    ''' nothing counts as changed.
    ''' </summary>
    Private Sub LoadProject(ByVal projectData As ProjectData)
        ' _selectedNode is cleared before the tree is rebuilt. Otherwise the StoreContent call in
        ' AfterSelect could write the previous project's editor text into an item of the new
        ' project.
        Me._projectData = projectData
        Me._selectedNode = Nothing
        Me.ShowProject(projectData.LastSelectedNodeId)
        ' Called after ShowProject, because showing the picked item raises TextChanged and would
        ' otherwise leave the project marked as changed.
        Me.ClearChangeFlags()
        Me.ShowProjectInfo()
    End Sub

    ''' <summary>
    ''' Fills the navigator with the sections and their items in Index order and picks the item
    ''' with the given id, or else the first item.
    ''' </summary>
    Private Sub ShowProject(ByVal nodeId As Integer)
        ' selected takes the first item seen, and any item whose id equals nodeId replaces it. For
        ' example, items 4, 7 and 9 with nodeId 9 end on 9. With nodeId 5 they stay on 4.
        Dim selected As Node = Nothing

        ' BeginUpdate and EndUpdate keep the tree from redrawing on every added node.
        Me.Navigator1.BeginUpdate()
        ' After Clear, _selectedNode may still point at a removed node. StoreContent reads only
        ' its Tag id, so the editor text still reaches the right item when AfterSelect fires.
        Me.Navigator1.Nodes.Clear()
        For Each groupData As GroupData In Me._projectData.Groups
            Dim group As New Group(groupData.Text)
            group.Tag = groupData.GroupId
            For Each nodeData As NodeData In groupData.Nodes
                Dim node As New Node(nodeData.Caption)
                node.Tag = nodeData.NodeId
                group.Nodes.Add(node)
                If selected Is Nothing OrElse nodeData.NodeId = nodeId Then
                    selected = node
                End If
            Next
            Me.Navigator1.Nodes.Add(group)
        Next
        ' Every section is opened so that all items are visible.
        Me.Navigator1.ExpandAll()
        Me.Navigator1.EndUpdate()
        ' The theme is assigned again after each rebuild, so the new nodes are drawn with it.
        Me.Navigator1.Theme = Me._navTheme

        ' With no items in the project there is no place to store text, so the editor is turned
        ' off.
        Me.ContentBox.Enabled = selected IsNot Nothing
        If selected Is Nothing Then
            Me._selectedNode = Nothing
            Me.ContentBox.Select(0, 0)
            ' Clear raises TextChanged. Because _selectedNode is Nothing, StoreContent will not
            ' write that empty text anywhere.
            Me.ContentBox.Clear()
        Else
            ' The assignment raises AfterSelect, which stores the text of the item left behind and
            ' loads this item's text.
            Me.Navigator1.SelectedNode = selected
        End If
    End Sub

    ''' <summary>
    ''' Keeps the text of the item left behind and shows the picked item's text.
    ''' </summary>
    Private Sub Navigator1_AfterSelect(ByVal sender As Object, ByVal e As TreeViewEventArgs) Handles Navigator1.AfterSelect
        ' Must run while _selectedNode still names the item being left. Swapping this line with
        ' the next would write the old text into the new item.
        Me.StoreContent()
        Me._selectedNode = Me.Navigator1.SelectedNode
        ' Keeps _clickedGroup in step with the picked item, so Add Item and Remove Section act on
        ' that item's section.
        Me._clickedGroup = CType(Me._selectedNode.Parent, Group)

        ' Content is the item's stored RTF, and it is empty for an item that was never edited.
        Dim content As String = New NodeData(Me._projectData, Me.SelectedNodeId()).Content
        ' Under Mono, a selection left from the last text breaks SelectionFont on the new one.
        Me.ContentBox.Select(0, 0)
        If content.Length = 0 Then
            Me.ContentBox.Clear()
        Else
            Me.ContentBox.Rtf = content
        End If
        ' The count is refreshed for the newly shown text.
        Me.UpdateWordCount()
        ' Loading Rtf or clearing the box raises TextChanged, which sets the flag. Resetting it
        ' here means that just viewing an item is not counted as an edit.
        Me._contentChanged = False
    End Sub

    ''' <summary>
    ''' Writes the editor's text into the picked item when it has changed since the item was shown.
    ''' </summary>
    Private Sub StoreContent()
        ' Nothing is written when the text is unchanged, and nothing when no item is picked, as
        ' after a load or a removal.
        If Me._contentChanged AndAlso Me._selectedNode IsNot Nothing Then
            ' The item is looked up by its id on each call. No copy of the item data is kept on
            ' the form.
            Dim nodeData As New NodeData(Me._projectData, Me.SelectedNodeId())
            nodeData.Content = Me.ContentBox.Rtf
        End If
    End Sub

    ''' <summary>
    ''' -1 means no item is picked. ShowProject then falls back to the first item, and WriteProject
    ''' stores -1 as the last picked id.
    ''' </summary>
    Private Function SelectedNodeId() As Integer
        If Me._selectedNode Is Nothing Then
            Return -1
        End If
        Return CInt(Me._selectedNode.Tag)
    End Function

    ''' <summary>
    ''' A left click on a section only records it. A left click on an item is handled by normal
    ''' selection and AfterSelect.
    ''' </summary>
    Private Sub Navigator1_NodeMouseClick(ByVal sender As Object, ByVal e As TreeNodeMouseClickEventArgs) Handles Navigator1.NodeMouseClick
        If TypeOf e.Node Is Group Then
            Me._clickedGroup = CType(e.Node, Group)
            If e.Button = MouseButtons.Right Then
                Me.GroupMenu.Show(Me.Navigator1, e.Location)
            End If
        ElseIf e.Button = MouseButtons.Right Then
            ' A right-click on an item selects it first, which raises AfterSelect, so the menu
            ' commands act on the item that was clicked.
            Me.Navigator1.SelectedNode = CType(e.Node, Node)
            Me.NodeMenu.Show(Me.Navigator1, e.Location)
        End If
    End Sub

    Private Sub Navigator1_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Navigator1.MouseUp
        ' NodeMouseClick covers clicks on nodes, so this menu appears only for clicks on empty
        ' space.
        If e.Button = MouseButtons.Right AndAlso Me.Navigator1.GetNodeAt(e.Location) Is Nothing Then
            Me.NavigatorMenu.Show(Me.Navigator1, e.Location)
        End If
    End Sub

    Private Sub AddGroupToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddGroupToolStripButton.Click
        Dim groups As List(Of GroupData) = Me._projectData.Groups
        Dim groupData As New GroupData(Me._projectData)
        groupData.ProjectId = Me._projectData.ProjectId
        ' The new Index is one more than the last section's, or 0 when there are none. For
        ' example, if the last Index is 4, the new one is 5 and it is named "Section6".
        groupData.Index = If(groups.Count = 0, 0, groups(groups.Count - 1).Index + 1)
        groupData.Text = "Section" & (groupData.Index + 1)
        Me._groupChanged = True

        ' Passing the picked item's id keeps it picked after the rebuild.
        Me.ShowProject(Me.SelectedNodeId())
        ' The last navigator node is taken to be the new section, which holds while Groups lists
        ' it last. This makes the next Add Item go into the new section.
        Me._clickedGroup = CType(Me.Navigator1.Nodes(Me.Navigator1.Nodes.Count - 1), Group)
    End Sub

    ''' <summary>
    ''' Removes the section last clicked or holding the picked item, with its items.
    ''' </summary>
    Private Sub RemoveGroupToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveGroupToolStripButton.Click
        ' _clickedGroup is Nothing after a removal, until a click or a new selection sets it
        ' again.
        If Me._clickedGroup Is Nothing Then
            Return
        End If
        ' If the picked item is in the section being removed, it is forgotten. StoreContent then
        ' skips it, and ShowProject falls back to the first remaining item.
        If Me._selectedNode IsNot Nothing AndAlso Me._selectedNode.Parent Is Me._clickedGroup Then
            Me._selectedNode = Nothing
        End If
        Dim groupData As New GroupData(Me._projectData, CInt(Me._clickedGroup.Tag))
        groupData.Delete()
        ' When ShowProject picks an item, AfterSelect sets this again to that item's section.
        Me._clickedGroup = Nothing
        Me._groupDeleted = True

        Me.ShowProject(Me.SelectedNodeId())
    End Sub

    ''' <summary>
    ''' Adds an item at the end of the section last clicked or holding the picked item, and picks it.
    ''' </summary>
    Private Sub AddNodeToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddNodeToolStripButton.Click
        If Me._clickedGroup Is Nothing Then
            Return
        End If
        Dim groupData As New GroupData(Me._projectData, CInt(Me._clickedGroup.Tag))
        ' The new Index follows the same rule as for sections: last Index plus one, or 0 for an
        ' empty section.
        Dim nodes As List(Of NodeData) = groupData.Nodes
        Dim nodeData As New NodeData(Me._projectData)
        nodeData.GroupId = groupData.GroupId
        nodeData.Level = 0
        nodeData.Index = If(nodes.Count = 0, 0, nodes(nodes.Count - 1).Index + 1)
        nodeData.ParentId = -1
        ' The first item in a section gets Index 0 and the caption "Item1".
        nodeData.Caption = "Item" & (nodeData.Index + 1)
        ' The key joins the section's name and the caption, for example "Section1_Item1". It is
        ' set only here, so a later rename does not change it.
        nodeData.Key = groupData.Text & "_" & nodeData.Caption
        nodeData.Content = String.Empty
        Me._nodeChanged = True

        ' ShowProject picks the new item by its id, and AfterSelect then shows its empty text.
        Me.ShowProject(nodeData.NodeId)
    End Sub

    Private Sub RemoveNodeToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveNodeToolStripButton.Click
        If Me._selectedNode Is Nothing Then
            Return
        End If
        ' The data is looked up before _selectedNode is cleared, because SelectedNodeId reads it.
        Dim nodeData As New NodeData(Me._projectData, Me.SelectedNodeId())
        ' Cleared before the rebuild, so the StoreContent call in AfterSelect does not write into
        ' the deleted item.
        Me._selectedNode = Nothing
        nodeData.Delete()
        Me._nodeDeleted = True

        ' -1 picks the first remaining item. If none remain, the editor is left empty and turned
        ' off.
        Me.ShowProject(-1)
    End Sub

    ''' <summary>
    ''' Gives the clicked section the name that the user typed; an empty name changes nothing.
    ''' </summary>
    Friend Sub RenameGroup(ByVal text As String)
        ' Precondition: _clickedGroup is set, as it is when the section menu was shown. The data
        ' and the navigator are both updated because the tree is not rebuilt.
        If text.Length > 0 Then
            Dim groupData As New GroupData(Me._projectData, CInt(Me._clickedGroup.Tag))
            groupData.Text = text
            Me._clickedGroup.Text = text
            Me._groupChanged = True
        End If
    End Sub

    ''' <summary>
    ''' Gives the picked item the caption that the user typed; an empty caption changes nothing.
    ''' </summary>
    Friend Sub RenameNode(ByVal text As String)
        If text.Length > 0 Then
            ' Precondition: an item is picked. Both the stored caption and the tree label change,
            ' with no rebuild.
            Dim nodeData As New NodeData(Me._projectData, Me.SelectedNodeId())
            nodeData.Caption = text
            Me._selectedNode.Text = text
            Me._nodeChanged = True
        End If
    End Sub

    Private Sub ProjectInfoToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProjectInfoToolStripButton.Click
        ' The dates are only shown. Only the title and author are written back, and only on OK.
        Using dialog As New ProjectDialog()
            dialog.txtTitle.Text = Me._projectData.Title
            dialog.txtAuthor.Text = Me._projectData.Author
            dialog.dtpCreated.Value = Me._projectData.Created
            dialog.dtpUpdated.Value = Me._projectData.Updated
            If dialog.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
                Me.StoreProjectInfo(dialog.txtTitle.Text, dialog.txtAuthor.Text)
            End If
        End Using
    End Sub

    Friend Sub StoreProjectInfo(ByVal title As String, ByVal author As String)
        Me._projectData.Title = title
        Me._projectData.Author = author
        ' Marks the project as changed and then refreshes the captions.
        Me._appChanged = True
        Me.ShowProjectInfo()
    End Sub

    ''' <summary>
    ''' Shows the project's title and file name in the title bar, its title and author in the
    ''' status strip.
    ''' </summary>
    Private Sub ShowProjectInfo()
        If String.IsNullOrEmpty(Me._projectData.FileName) Then
            ' A project with no file, such as a new one or one from a template, shows no file name
            ' in parentheses.
            Me.Text = String.Format("{0} - {1}", Me._projectData.Title, Me._applicationTitle)
        Else
            ' For example, a project titled Draft in draft.wpd shows "Draft (draft.wpd) - "
            ' followed by the application title.
            Me.Text = String.Format("{0} ({1}) - {2}", Me._projectData.Title, Me._projectData.FileName, Me._applicationTitle)
        End If
        Me.ProjectInfoToolStripStatusLabel.Text = String.Format("{0} by {1}", Me._projectData.Title, Me._projectData.Author)
    End Sub

    Private Sub ContentBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContentBox.TextChanged
        ' Fires for typing and also for loads done in code. AfterSelect clears the flag after a
        ' load.
        Me._contentChanged = True
        Me.UpdateWordCount()
    End Sub

    Private Sub UpdateWordCount()
        ' Words are runs of characters between spaces, tabs, CR and LF, with empty runs dropped.
        ' So "a  b\n" counts 2, "well-known" counts 1 and empty text counts 0.
        Dim words() As String = Me.ContentBox.Text.Split(New Char() {" "c, ControlChars.Tab, ControlChars.Cr, ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries)
        Me.WordCountStatusLabel.Text = String.Format("{0} words", words.Length)
    End Sub

#End Region

#Region " Files "

    Private Function ProjectChanged() As Boolean
        ' True when any of the six form flags is set or the project reports changes of its own.
        Return Me._appChanged OrElse Me._groupChanged OrElse Me._nodeChanged OrElse Me._contentChanged _
            OrElse Me._groupDeleted OrElse Me._nodeDeleted OrElse Me._projectData.HasChanges
    End Function

    ''' <summary>
    ''' Only the form's flags are reset here. _projectData.HasChanges is left to ProjectData.
    ''' </summary>
    Private Sub ClearChangeFlags()
        Me._appChanged = False
        Me._groupChanged = False
        Me._nodeChanged = False
        Me._contentChanged = False
        Me._groupDeleted = False
        Me._nodeDeleted = False
    End Sub

    ''' <summary>
    ''' Asks whether a changed project is saved before it is closed. Returns False when the user
    ''' cancels, and the command then stops.
    ''' </summary>
    Private Function CanDiscardProject() As Boolean
        ' An unchanged project is given up without asking.
        If Not Me.ProjectChanged() Then
            Return True
        End If
        ' The answer is handled by the overload below, which takes the DialogResult directly.
        Return Me.CanDiscardProject(MessageBox.Show(String.Format("Save changes to {0}?", Me._projectData.Title), _
            Me._applicationTitle, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question))
    End Function

    Friend Function CanDiscardProject(ByVal answer As DialogResult) As Boolean
        Select Case answer
            Case System.Windows.Forms.DialogResult.Yes
                ' Returns SaveProject's result, so backing out of Save As cancels the command that
                ' asked.
                Return Me.SaveProject()
            Case System.Windows.Forms.DialogResult.No
                Return True
            Case Else
                ' Cancel, or any other result, stops the command.
                Return False
        End Select
    End Function

    Private Sub NewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripMenuItem.Click, NewToolStripButton1.Click
        If Me.CanDiscardProject() Then
            ' New needs no file, so the path is empty.
            Me.DoFileAction(ProjectData.FileAction.New, String.Empty)
        End If
    End Sub

    Private Sub NewFromTemplateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewFromTemplateToolStripMenuItem.Click
        ' Filter index 2 preselects the template file type.
        Me.OpenFile(ProjectData.FileAction.Template, 2)
    End Sub

    Private Sub OpenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click, OpenToolStripButton1.Click
        Me.OpenFile(ProjectData.FileAction.Open, 1)
    End Sub

    ''' <summary>
    ''' Opens a project, or a template (filter 2), that the user picks.
    ''' </summary>
    Private Sub OpenFile(ByVal action As ProjectData.FileAction, ByVal filterIndex As Integer)
        ' The current project is saved or given up before the file dialog opens, so it is handled
        ' even if the user then cancels the dialog.
        If Me.CanDiscardProject() Then
            Me.OpenFileDialog1.Filter = Me._fileFilter
            Me.OpenFileDialog1.FilterIndex = filterIndex
            ' Clearing FileName stops the previous choice from being suggested.
            Me.OpenFileDialog1.FileName = String.Empty
            If Me.OpenFileDialog1.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
                Me.DoFileAction(action, Me.OpenFileDialog1.FileName)
            End If
        End If
    End Sub

    Private Sub SaveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem.Click, SaveToolStripButton1.Click
        ' The result is ignored here, because no command waits on it.
        Me.SaveProject()
    End Sub

    Private Sub SaveAsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveAsToolStripMenuItem.Click
        Me.SaveProjectAs()
    End Sub

    Private Sub SaveAsTemplateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveAsTemplateToolStripMenuItem.Click
        ' Filter index 2 preselects the template type. The user can still choose any name.
        Dim filePath As String = Me.AskSaveFileName(Me._fileFilter, 2)
        If filePath IsNot Nothing Then
            Me.SaveTemplate(filePath)
        End If
    End Sub

    Private Sub ExportDocumentToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportDocumentToolStripMenuItem.Click
        Dim filePath As String = Me.AskSaveFileName(Me._exportFilter, 1)
        If filePath IsNot Nothing Then
            Me.DoFileAction(ProjectData.FileAction.Export, filePath)
        End If
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        ' Close raises FormClosing, which asks about unsaved changes.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Saves the project to its file, or through Save As when it has none yet. Returns False when
    ''' the user cancels.
    ''' </summary>
    Friend Function SaveProject() As Boolean
        ' New projects and projects from templates have no file path, so saving them goes through
        ' Save As.
        If String.IsNullOrEmpty(Me._projectData.FilePath) Then
            Return Me.SaveProjectAs()
        End If
        ' A failed write throws an exception rather than returning False.
        Me.DoFileAction(ProjectData.FileAction.Save, Me._projectData.FilePath)
        Return True
    End Function

    Private Function SaveProjectAs() As Boolean
        Dim filePath As String = Me.AskSaveFileName(Me._fileFilter, 1)
        If filePath Is Nothing Then
            Return False
        End If
        Me.DoFileAction(ProjectData.FileAction.SaveAs, filePath)
        Return True
    End Function

    ''' <summary>
    ''' Asks for the file to write, of the filter's type at filterIndex. Returns Nothing when the
    ''' user cancels.
    ''' </summary>
    Private Function AskSaveFileName(ByVal filter As String, ByVal filterIndex As Integer) As String
        ' The dialog is shared by Save As, Save As Template and Export, so the filter and its
        ' index are set on every call. FileName is left as it was.
        Me.SaveFileDialog1.Filter = filter
        Me.SaveFileDialog1.FilterIndex = filterIndex
        If Me.SaveFileDialog1.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
            Return Me.SaveFileDialog1.FileName
        End If
        ' Nothing, not an empty string, marks a cancel, and callers test for Nothing.
        Return Nothing
    End Function

    ''' <summary>
    ''' Carries out a file command on the file that the user chose (none for New): a template opens
    ''' as a new, untitled project, and Export writes the project as plain text to a .txt file, as
    ''' RTF to any other.
    ''' </summary>
    Friend Sub DoFileAction(ByVal action As ProjectData.FileAction, ByVal filePath As String)
        Try
            Select Case action
                Case ProjectData.FileAction.New
                    Me.LoadProject(New ProjectData())
                Case ProjectData.FileAction.Open
                    ' Reads the project from the chosen file.
                    Me.LoadProject(New ProjectData(filePath))
                Case ProjectData.FileAction.Template
                    Dim projectData As New ProjectData(filePath)
                    ' The template is detached from its file, so the first Save goes through Save
                    ' As and cannot overwrite the template. Its dates start at the time it is
                    ' opened.
                    projectData.FilePath = Nothing
                    projectData.FileName = Nothing
                    projectData.Created = Now
                    projectData.Updated = Now
                    Me.LoadProject(projectData)
                Case ProjectData.FileAction.Save, ProjectData.FileAction.SaveAs
                    ' The change flags are cleared only after the write returns, so a failed write
                    ' leaves the project marked as changed.
                    Me.WriteProject(filePath)
                    Me.ClearChangeFlags()
                    ' Refreshed so the title bar shows the project's file name as it stands after
                    ' the write.
                    Me.ShowProjectInfo()
                Case ProjectData.FileAction.Export
                    ' Stores the editor text first, so the export includes the latest edits.
                    Me.StoreContent()
                    ' The temporary box is disposed once it is written. Captions are included
                    ' according to the Include headers option.
                    Using box As RichTextBoxAdvanced = Me.GetContentBoxed(Me._projectData.Groups, Me._includeHeaders)
                        ' The extension is compared in lower case. So "Notes.TXT" is written as
                        ' plain text, while ".rtf", any other extension or no extension is written
                        ' as RTF.
                        If IO.Path.GetExtension(filePath).ToLower() = ".txt" Then
                            box.SaveFile(filePath, RichTextBoxStreamType.PlainText)
                        Else
                            box.SaveFile(filePath, RichTextBoxStreamType.RichText)
                        End If
                    End Using
            End Select
        Catch ex As Exception
            ' Throw with no argument rethrows the same exception with its stack trace, so errors
            ' reach the caller of DoFileAction.
            Throw
        End Try
    End Sub

    Private Sub WriteProject(ByVal filePath As String)
        ' Stores the editor text into the project before the file is written.
        Me.StoreContent()
        ' Lets LoadProject pick the same item the next time the file is opened. This is -1 when
        ' nothing is picked.
        Me._projectData.LastSelectedNodeId = Me.SelectedNodeId()
        Me._projectData.Updated = Now
        Me._projectData.SaveFile(filePath)
    End Sub

    ''' <summary>
    ''' Writes the project as a template; the project keeps its own file and its unsaved changes.
    ''' </summary>
    Friend Sub SaveTemplate(ByVal filePath As String)
        ' Saved before the write, because writing the template may point the project at the
        ' template file.
        Dim changed As Boolean = Me.ProjectChanged()
        Dim projectFilePath As String = Me._projectData.FilePath
        Dim projectFileName As String = Me._projectData.FileName

        Me.WriteProject(filePath)

        ' The project's own file path and name are restored, so a later Save still goes to the
        ' project's file.
        Me._projectData.FilePath = projectFilePath
        Me._projectData.FileName = projectFileName
        ' Folding the earlier state into _appChanged keeps ProjectChanged True afterwards if it
        ' was True before, even if the write reset the project's own HasChanges.
        Me._appChanged = changed
    End Sub

#End Region

#Region " Edit "

    Private Sub UndoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UndoToolStripMenuItem.Click, UndoToolStripButton.Click
        ' Undo changes the text, which raises TextChanged and so marks the item as changed.
        Me.ContentBox.Undo()
        ' Under Mono, a selection set in code outlives Undo and breaks SelectionFont.
        Me.ContentBox.Select(Me.ContentBox.SelectionStart, 0)
    End Sub

    Private Sub RedoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RedoToolStripMenuItem.Click, RedoToolStripButton.Click
        Me.ContentBox.Redo()
        ' Under Mono, the text that Redo brings back is not drawn until the box repaints.
        Me.ContentBox.Invalidate()
    End Sub

    Private Sub CutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CutToolStripMenuItem.Click, CutToolStripButton.Click
        ' Cut, paste and delete change the text and so set _contentChanged through TextChanged.
        ' The formatting commands below set the flag themselves.
        Me.ContentBox.Cut()
    End Sub

    Private Sub CopyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem.Click, CopyToolStripButton.Click
        Me.ContentBox.Copy()
    End Sub

    Private Sub PasteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripMenuItem.Click, PasteToolStripButton.Click
        Me.ContentBox.Paste()
    End Sub

    Private Sub DeleteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem.Click
        ' Deletes the selection. With an empty selection, nothing changes.
        Me.ContentBox.SelectedText = String.Empty
    End Sub

    Private Sub SelectAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectAllToolStripMenuItem.Click
        ' Under Mono, SelectAll selects nothing while the caret is on an empty last line.
        Me.ContentBox.Select(0, 0)
        Me.ContentBox.SelectAll()
    End Sub

    Private Sub FindReplaceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FindReplaceToolStripMenuItem.Click, FindToolStripButton.Click
        ' InputBox returns an empty string on Cancel, so cancelling and giving an empty search
        ' both end here.
        Dim findText As String = InputBox("Find what:", Me._applicationTitle)
        If findText.Length > 0 Then
            Me.FindReplace(findText, InputBox("Replace with (empty to find only):", Me._applicationTitle))
        End If
    End Sub

    ''' <summary>
    ''' Without a replacement, selects the next match after the caret; with one, replaces every
    ''' match.
    ''' </summary>
    Friend Sub FindReplace(ByVal findText As String, ByVal replaceText As String)
        ' The search starts just after the current selection, so repeated finds step forward. In
        ' "a b a" with the first "a" selected (0,1), the search starts at 1 and finds 4. The
        ' search is ordinal and case-sensitive, and it does not wrap around to the start.
        Dim index As Integer = Me.ContentBox.Text.IndexOf(findText, Me.ContentBox.SelectionStart + Me.ContentBox.SelectionLength, StringComparison.Ordinal)
        If replaceText.Length > 0 Then
            ' A replacement ignores the caret and covers the whole text. The returned count is not
            ' used here.
            Me.ReplaceAll(findText, replaceText)
        ElseIf index >= 0 Then
            Me.ContentBox.Select(index, findText.Length)
        Else
            MessageBox.Show(String.Format("""{0}"" was not found.", findText), Me._applicationTitle, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Replaces each match in the item's text, keeping the rest of its formatting, and returns
    ''' how many were replaced.
    ''' </summary>
    Private Function ReplaceAll(ByVal findText As String, ByVal replaceText As String) As Integer
        Dim count As Integer = 0
        ' The first search starts at the beginning of the text, whatever the caret position.
        Dim index As Integer = Me.ContentBox.Text.IndexOf(findText, StringComparison.Ordinal)
        Do While index >= 0
            Me.ContentBox.Select(index, findText.Length)
            ' Replacing through the selection keeps the formatting of the surrounding text. The
            ' new text takes the formatting at that point.
            Me.ContentBox.SelectedText = replaceText
            count += 1
            ' The next search starts after the inserted text, so matches inside the replacement
            ' are skipped. Replacing "a" with "aa" in "a a" matches at 0 and then at 3, giving "aa
            ' aa" and a count of 2.
            index = Me.ContentBox.Text.IndexOf(findText, index + replaceText.Length, StringComparison.Ordinal)
        Loop
        Return count
    End Function

#End Region

#Region " Format "

    Private Sub FontToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FontToolStripMenuItem.Click, FontToolStripButton.Click
        ' SelectionFont is Nothing when the selection mixes fonts. In that case the dialog starts
        ' from the box's font.
        Me.FontDialog1.Font = If(Me.ContentBox.SelectionFont, Me.ContentBox.Font)
        Me.FontDialog1.Color = Me.ContentBox.SelectionColor
        If Me.FontDialog1.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
            Me.ContentBox.SelectionFont = Me.FontDialog1.Font
            Me.ContentBox.SelectionColor = Me.FontDialog1.Color
            ' The flag is set here because a formatting change alone is not relied on to raise
            ' TextChanged.
            Me._contentChanged = True
        End If
    End Sub

    Private Sub BoldToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoldToolStripMenuItem.Click, BoldToolStripButton.Click
        Me.ToggleFontStyle(FontStyle.Bold)
    End Sub

    Private Sub ItalicToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItalicToolStripMenuItem.Click, ItalicToolStripButton.Click
        Me.ToggleFontStyle(FontStyle.Italic)
    End Sub

    Private Sub UnderlineToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnderlineToolStripMenuItem.Click, UnderlineToolStripButton.Click
        Me.ToggleFontStyle(FontStyle.Underline)
    End Sub

    ''' <summary>
    ''' Turns the style on or off for the selection and keeps its other styles.
    ''' </summary>
    Private Sub ToggleFontStyle(ByVal style As FontStyle)
        Dim font As Font = If(Me.ContentBox.SelectionFont, Me.ContentBox.Font)
        ' Xor flips only the requested style bit. For example, Bold plus Italic, Xor Bold, gives
        ' Italic.
        Me.ContentBox.SelectionFont = New Font(font, font.Style Xor style)
        Me._contentChanged = True
        ' The handler is called directly so the style buttons show the new state straight away.
        Me.ContentBox_SelectionChanged(Me.ContentBox, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' The tool strip's style buttons follow the selection.
    ''' </summary>
    Private Sub ContentBox_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContentBox.SelectionChanged
        ' Under Mono, a selection set in code outlives a click or key that moves the caret and breaks SelectionFont.
        If Me.ContentBox.SelectionLength = 0 Then
            Me.ContentBox.SelectionLength = 0
        End If
        ' With mixed fonts the buttons reflect the box's default font.
        Dim font As Font = If(Me.ContentBox.SelectionFont, Me.ContentBox.Font)
        Me.BoldToolStripButton.Checked = font.Bold
        Me.ItalicToolStripButton.Checked = font.Italic
        Me.UnderlineToolStripButton.Checked = font.Underline
        Me.BulletsToolStripButton.Checked = Me.ContentBox.SelectionBullet
    End Sub

    Private Sub UPPERCASEToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UPPERCASEToolStripMenuItem.Click, UPPERCASEToolStripMenuItem1.Click
        Me.ChangeCase(Function(text) text.ToUpper())
    End Sub

    Private Sub LowercaseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LowercaseToolStripMenuItem.Click, LowercaseToolStripMenuItem1.Click
        Me.ChangeCase(Function(text) text.ToLower())
    End Sub

    Private Sub SentenceCaseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SentenceCaseToolStripMenuItem.Click, SentenceCaseToolStripMenuItem1.Click
        Me.ChangeCase(AddressOf ToSentenceCase)
    End Sub

    Private Sub TitleCaseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TitleCaseToolStripMenuItem.Click, TitleCaseToolStripMenuItem1.Click
        ' Lowering the text first matters because ToTitleCase leaves all-capital words unchanged.
        ' So "NASA day" becomes "Nasa Day".
        Me.ChangeCase(Function(text) Globalization.CultureInfo.CurrentCulture.TextInfo.ToTitleCase(text.ToLower()))
    End Sub

    ''' <summary>
    ''' Converts the selected text and keeps it selected.
    ''' </summary>
    Private Sub ChangeCase(ByVal convert As Func(Of String, String))
        ' The selection is saved because assigning SelectedText leaves the caret after the new
        ' text with nothing selected.
        Dim start As Integer = Me.ContentBox.SelectionStart
        Dim length As Integer = Me.ContentBox.SelectionLength
        ' An empty selection converts an empty string and changes nothing.
        Me.ContentBox.SelectedText = convert(Me.ContentBox.SelectedText)
        ' Re-selects the same range, so the converted text stays selected.
        Me.ContentBox.Select(start, length)
    End Sub

    ''' <summary>
    ''' Lowers the text and raises the first letter or digit of each sentence, that is of the text
    ''' and after each ".", "!" or "?".
    ''' </summary>
    Private Shared Function ToSentenceCase(ByVal text As String) As String
        ' For example, "hi. 3 cats! ok" becomes "Hi. 3 cats! Ok". The digit 3 uses up that
        ' sentence's start, so "cats" stays lower case. Only the selection is seen, so a selection
        ' that starts mid-sentence still raises its first letter.
        Dim chars() As Char = text.ToLower().ToCharArray()
        Dim sentenceStart As Boolean = True
        For i As Integer = 0 To chars.Length - 1
            If Char.IsLetterOrDigit(chars(i)) Then
                If sentenceStart Then
                    chars(i) = Char.ToUpper(chars(i))
                End If
                sentenceStart = False
            ElseIf ".!?".IndexOf(chars(i)) >= 0 Then
                sentenceStart = True
            End If
        Next
        Return New String(chars)
    End Function

    Private Sub AlignLeftToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AlignLeftToolStripMenuItem.Click, AlignLeftToolStripMenuItem1.Click
        ' Like the other alignment commands, this applies to every paragraph the selection touches
        ' and marks the item as changed.
        Me.ContentBox.SelectionAlignment = HorizontalAlignment.Left
        Me._contentChanged = True
    End Sub

    Private Sub AlignCenterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AlignCenterToolStripMenuItem.Click, AlignCenterToolStripMenuItem1.Click
        Me.ContentBox.SelectionAlignment = HorizontalAlignment.Center
        Me._contentChanged = True
    End Sub

    Private Sub AlignRightToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AlignRightToolStripMenuItem.Click, AlignRightToolStripMenuItem1.Click
        Me.ContentBox.SelectionAlignment = HorizontalAlignment.Right
        Me._contentChanged = True
    End Sub

    Private Sub IncreaseIndentToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IncreaseIndentToolStripMenuItem.Click, IncreaseIndentToolStripButton.Click
        ' Adds one step to the left indent and keeps the other indents. With a step of 20, a left
        ' indent of 20 becomes 40.
        Me.SetIndents(Me.ContentBox.SelectionIndent + Me._textIndent, Me.ContentBox.SelectionRightIndent, Me.ContentBox.SelectionHangingIndent)
    End Sub

    Private Sub DecreaseIndentToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DecreaseIndentToolStripMenuItem.Click, DecreaseIndentToolStripButton.Click
        ' The left indent cannot drop below zero. With a step of 20, a left indent of 10 becomes
        ' 0.
        Me.SetIndents(Math.Max(0, Me.ContentBox.SelectionIndent - Me._textIndent), Me.ContentBox.SelectionRightIndent, Me.ContentBox.SelectionHangingIndent)
    End Sub

    Private Sub IndentLeftToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IndentLeftToolStripMenuItem.Click
        ' Indents the left side by one step and resets the right and hanging indents.
        Me.SetIndents(Me._textIndent, 0, 0)
    End Sub

    Private Sub IndentRightToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IndentRightToolStripMenuItem.Click
        Me.SetIndents(0, Me._textIndent, 0)
    End Sub

    Private Sub IndentBothToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IndentBothToolStripMenuItem.Click
        Me.SetIndents(Me._textIndent, Me._textIndent, 0)
    End Sub

    Private Sub HangingIndentToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HangingIndentToolStripMenuItem.Click, HangingIndentToolStripMenuItem1.Click
        ' The first line stays at the margin, and the other lines sit one step further in.
        Me.SetIndents(0, 0, Me._textIndent)
    End Sub

    Private Sub FirstlineIndentToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FirstlineIndentToolStripMenuItem.Click, FirstlineIndentToolStripMenuItem1.Click
        ' The first line is indented one step, and a hanging indent of minus one step brings the
        ' other lines back to 20 - 20 = 0.
        Me.SetIndents(Me._textIndent, 0, -Me._textIndent)
    End Sub

    Private Sub ClearIndentsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearIndentsToolStripMenuItem.Click, ClearAllIndentsToolStripMenuItem.Click
        Me.SetIndents(0, 0, 0)
    End Sub

    ''' <summary>
    ''' Sets the selection's left indent (of its first line), right indent and the indent of its
    ''' other lines against the first.
    ''' </summary>
    Private Sub SetIndents(ByVal left As Integer, ByVal right As Integer, ByVal hanging As Integer)
        ' In RichTextBox, SelectionHangingIndent is measured from the first line's left indent,
        ' which is why the first-line command passes a negative value.
        Me.ContentBox.SelectionIndent = left
        Me.ContentBox.SelectionRightIndent = right
        Me.ContentBox.SelectionHangingIndent = hanging
        Me._contentChanged = True
    End Sub

    Private Sub BulletsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BulletsToolStripMenuItem.Click, BulletsToolStripButton.Click
        ' Flips bullets according to the current selection's state, then updates the Bullets
        ' button.
        Me.ContentBox.SelectionBullet = Not Me.ContentBox.SelectionBullet
        Me._contentChanged = True
        Me.ContentBox_SelectionChanged(Me.ContentBox, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Every run of two or more spaces in the item's text becomes one space.
    ''' </summary>
    Private Sub FixSpacesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FixSpacesToolStripMenuItem.Click
        ' One pass can leave double spaces, so the loop runs until a pass replaces nothing. For "a
        ' b" the first pass gives "a  b" with 2 replacements, the second gives "a b" with 1, and
        ' the third finds none.
        Do While Me.ReplaceAll("  ", " ") > 0
        Loop
    End Sub

    Private Sub ClearAllFormattingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearAllFormattingToolStripMenuItem.Click
        ' Resets the selection to the box's default font and colour, left alignment, no bullets
        ' and no indents, then updates the style buttons.
        Me.ContentBox.SelectionFont = Me.ContentBox.Font
        Me.ContentBox.SelectionColor = Me.ContentBox.ForeColor
        Me.ContentBox.SelectionAlignment = HorizontalAlignment.Left
        Me.ContentBox.SelectionBullet = False
        Me.SetIndents(0, 0, 0)
        Me.ContentBox_SelectionChanged(Me.ContentBox, EventArgs.Empty)
    End Sub

#End Region

#Region " Tools and Help "

    Private Sub OptionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptionsToolStripMenuItem.Click, CustomizeToolStripMenuItem.Click
        Using dialog As OptionsDialog = Me.CreateOptionsDialog()
            ' The dialog's result is passed in, so ApplyOptions changes nothing unless the user
            ' chose OK.
            Me.ApplyOptions(dialog, dialog.ShowDialog(Me))
        End Using
    End Sub

    ''' <summary>
    ''' An Options dialog that shows the current settings.
    ''' </summary>
    Friend Function CreateOptionsDialog() As OptionsDialog
        Dim dialog As New OptionsDialog()
        ' GetNames lists names in value order, and the NavStyle values run from 0 to 10 without
        ' gaps, so combo index i is NavStyle i.
        dialog.cboNavStyle.Items.AddRange([Enum].GetNames(GetType(NavStyle)))
        dialog.cboNavStyle.SelectedIndex = Me._navStyle
        dialog.chkIncludeHeaders.Checked = Me._includeHeaders
        ' A NumericUpDown throws if Value falls outside its Minimum and Maximum, so _textIndent
        ' has to lie within the dialog's range.
        dialog.nudTextIndent.Value = Me._textIndent
        Return dialog
    End Function

    ''' <summary>
    ''' Stores the dialog's settings when the user chose OK.
    ''' </summary>
    Friend Sub ApplyOptions(ByVal dialog As OptionsDialog, ByVal result As DialogResult)
        If result = System.Windows.Forms.DialogResult.OK Then
            ' Casts the combo index back to NavStyle, relying on the same index-to-value match.
            Me._navStyle = CType(dialog.cboNavStyle.SelectedIndex, NavStyle)
            Me._includeHeaders = dialog.chkIncludeHeaders.Checked
            ' Changes only the step used by later indent commands. Indents already in the text
            ' stay as they are.
            Me._textIndent = CInt(dialog.nudTextIndent.Value)
            ' The new theme is applied to the navigator at once, without rebuilding the tree.
            Me.ApplyNavStyle()
        End If
    End Sub

    ''' <summary>
    ''' Gives the navigator the colours of the chosen style.
    ''' </summary>
    Private Sub ApplyNavStyle()
        Select Case Me._navStyle
            Case NavStyle.Ocean
                Me._navTheme = New NavigatorTheme(Color.AliceBlue, Color.Navy, Color.LightSkyBlue)
            Case NavStyle.ForestLight
                Me._navTheme = New NavigatorTheme(Color.Honeydew, Color.DarkGreen, Color.DarkSeaGreen)
            Case NavStyle.ForestDark
                Me._navTheme = New NavigatorTheme(Color.DarkGreen, Color.Honeydew, Color.ForestGreen)
            Case NavStyle.WoodLight
                Me._navTheme = New NavigatorTheme(Color.Cornsilk, Color.SaddleBrown, Color.BurlyWood)
            Case NavStyle.WoodDark
                Me._navTheme = New NavigatorTheme(Color.SaddleBrown, Color.Cornsilk, Color.Sienna)
            Case NavStyle.SunsetLight
                Me._navTheme = New NavigatorTheme(Color.SeaShell, Color.OrangeRed, Color.LightSalmon)
            Case NavStyle.SunsetDark
                Me._navTheme = New NavigatorTheme(Color.DarkRed, Color.SeaShell, Color.OrangeRed)
            Case NavStyle.SkyDark
                Me._navTheme = New NavigatorTheme(Color.MidnightBlue, Color.LightCyan, Color.RoyalBlue)
            Case NavStyle.SilverLight
                Me._navTheme = New NavigatorTheme(Color.WhiteSmoke, Color.DimGray, Color.Silver)
            Case NavStyle.SilverDark
                Me._navTheme = New NavigatorTheme(Color.DimGray, Color.WhiteSmoke, Color.Gray)
            Case Else
                ' Default, and any value outside the enum, uses the system window colours.
                Me._navTheme = New NavigatorTheme(SystemColors.Window, SystemColors.WindowText, SystemColors.Control)
        End Select
        Me.Navigator1.Theme = Me._navTheme
    End Sub

    Private Sub ContentsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContentsToolStripMenuItem.Click, HelpToolStripButton1.Click
        Me.ShowHelpPage(HelpNavigator.TableOfContents)
    End Sub

    Private Sub IndexToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IndexToolStripMenuItem.Click
        Me.ShowHelpPage(HelpNavigator.Index)
    End Sub

    Private Sub SearchToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SearchToolStripMenuItem.Click
        Me.ShowHelpPage(HelpNavigator.Find)
    End Sub

    ''' <summary>
    ''' Opens the help page shipped beside the program.
    ''' </summary>
    Private Sub ShowHelpPage(ByVal navigator As HelpNavigator)
        ' The help file is looked up in the program's startup folder, and the requested view is
        ' passed with it.
        Help.ShowHelp(Me, IO.Path.Combine(Application.StartupPath, "WriterPad.htm"), navigator)
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        MessageBox.Show(Me.AboutText(), "About " & Me._applicationTitle, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Friend Function AboutText() As String
        With My.Application.Info
            Return String.Format("{0} {1}{2}{3}{2}{4}", .Title, .Version, Environment.NewLine, .Copyright, .Description)
        End With
    End Function

#End Region

#End Region

#Region " Data "

    Protected Enum FileAction As Integer
        None = -1
        [New] = 0
        Template = 1
        Open = 2
        Save = 3
        SaveAs = 4
        Publish = 5
        Insert = 10
        Update = 11
        UpdateSilent = 12
    End Enum
    ''' <summary>
    ''' The values must stay 0 to 10, in this order. CreateOptionsDialog and ApplyOptions match
    ''' combo positions to these values, and ApplyNavStyle picks its colours from them.
    ''' </summary>
    Public Enum NavStyle As Integer
        [Default] = 0
        Ocean = 1
        ForestLight = 2
        ForestDark = 3
        WoodLight = 4
        WoodDark = 5
        SunsetLight = 6
        SunsetDark = 7
        SkyDark = 8
        SilverLight = 9
        SilverDark = 10
    End Enum

#End Region

End Class
