''' <summary>
''' Drives MainForm's editing commands through their menu items and toolbar buttons, then checks the
''' editor box's text, selection, style and alignment. Each test opens a fresh form with
''' OpenWithText or OpenForm and disposes it through Using. Several tests first add, pick or remove
''' navigator items with Pick and the Add/Remove buttons, then check that styling still reaches the
''' text shown afterwards.
''' </summary>
Public Class EditTests

    ''' <summary>
    ''' The form is already shown when Text is set, so the text goes into the item picked at start
    ''' and carries no formatting.
    ''' </summary>
    Private Shared Function OpenWithText(ByVal text As String) As MainForm
        Dim form As MainForm = OpenForm()
        form.ContentBox.Text = text
        Return form
    End Function

    <Fact>
    Public Sub DeleteRemovesTheSelectionAndUndoBringsItBack()
        Using form As MainForm = OpenWithText("Hello world")
            form.SelectAllToolStripMenuItem.PerformClick()
            ' "Hello world" is 11 characters long, so Select All must cover all of it.
            Assert.Equal(11, form.ContentBox.SelectionLength)
            ' The range 0 to 6 takes in "Hello " with its space, leaving "world" after the delete.
            form.ContentBox.Select(0, 6)
            form.DeleteToolStripMenuItem.PerformClick()
            Assert.Equal("world", form.ContentBox.Text)
            form.UndoToolStripButton.PerformClick()
            Assert.Equal("Hello world", form.ContentBox.Text)
        End Using
    End Sub

    <Fact>
    Public Sub SelectAllWithTheCaretOnAnEmptyLastLine()
        ' The text ends with a line feed, so putting the caret at TextLength leaves it on an empty
        ' last line. The assert checks only the start, so it holds whether or not the selection
        ' includes the trailing break.
        Using form As MainForm = OpenWithText("Hello" & vbLf)
            form.ContentBox.Select(form.ContentBox.TextLength, 0)
            form.SelectAllToolStripMenuItem.PerformClick()
            Assert.StartsWith("Hello", form.ContentBox.SelectedText)
        End Using
    End Sub

    <Fact>
    Public Sub BoldTogglesAndKeepsItalic()
        Using form As MainForm = OpenWithText("Hello world")
            form.ContentBox.Select(0, 5)
            form.ItalicToolStripMenuItem.PerformClick()
            ' Italic is set first, so getting Bold Or Italic proves that Bold adds to the present
            ' style instead of replacing it.
            form.BoldToolStripButton.PerformClick()
            Assert.Equal(FontStyle.Bold Or FontStyle.Italic, form.ContentBox.SelectionFont.Style)
            Assert.True(form.BoldToolStripButton.Checked)
            ' The second toggle goes through the menu item, yet the button's Checked state must
            ' follow it.
            form.BoldToolStripMenuItem.PerformClick()
            Assert.Equal(FontStyle.Italic, form.ContentBox.SelectionFont.Style)
            Assert.False(form.BoldToolStripButton.Checked)
        End Using
    End Sub

    <Fact>
    Public Sub StyleWorksAfterASelectionSetInCodeAndANewTextShown()
        Using form As MainForm = OpenWithText("hello world")
            ' The new item is picked and receives "hi". Pick(0,0) then shows "hello world" again.
            form.AddNodeToolStripButton.PerformClick()
            form.ContentBox.Text = "hi"
            Pick(form, 0, 0)
            ' The value 11 is the length of "hello world". This selection, made in code, is left
            ' in place when the next pick shows the two-character "hi", and Bold must still work
            ' there.
            form.ContentBox.Select(0, 11)
            Pick(form, 0, 1)
            form.BoldToolStripMenuItem.PerformClick()
            Assert.True(form.BoldToolStripButton.Checked)

            ' Removing the last item empties the editor.
            form.RemoveNodeToolStripButton.PerformClick()
            ' An 11-character selection is set in code again before the second removal, so Italic
            ' must work even after that selection is followed by emptying the editor.
            form.ContentBox.Select(0, 11)
            form.RemoveNodeToolStripButton.PerformClick()
            form.ItalicToolStripButton.PerformClick()
            Assert.True(form.ItalicToolStripButton.Checked)
        End Using
    End Sub

    <Fact>
    Public Sub StyleWorksAfterUndoOfACaseCommand()
        Using form As MainForm = OpenForm()
            ' Setting SelectedText on an empty editor inserts the text at the caret instead of
            ' assigning Text.
            form.ContentBox.SelectedText = "Hello World"
            form.SelectAllToolStripMenuItem.PerformClick()
            form.LowercaseToolStripMenuItem.PerformClick()
            ' Bold is applied only after the case change has been undone, so it must still check
            ' the button.
            form.UndoToolStripMenuItem.PerformClick()
            form.BoldToolStripMenuItem.PerformClick()
            Assert.True(form.BoldToolStripButton.Checked)
        End Using
    End Sub

    <Fact>
    Public Sub CaseCommandsChangeTheSelectionAndKeepItSelected()
        Using form As MainForm = OpenWithText("the FIRST one. and the second? yes")
            ' Each command runs on the previous command's output. Sentence case capitalises the
            ' first letter of the text and the first letter after ". " and "? ", and lowercases
            ' the rest: "the FIRST one. and the second? yes" becomes "The first one. And the
            ' second? Yes". Title case capitalises every word.
            Dim commands As New Dictionary(Of ToolStripMenuItem, String) From {
                {form.UPPERCASEToolStripMenuItem, "THE FIRST ONE. AND THE SECOND? YES"},
                {form.LowercaseToolStripMenuItem1, "the first one. and the second? yes"},
                {form.SentenceCaseToolStripMenuItem, "The first one. And the second? Yes"},
                {form.TitleCaseToolStripMenuItem1, "The First One. And The Second? Yes"}}
            For Each command As KeyValuePair(Of ToolStripMenuItem, String) In commands
                form.ContentBox.SelectAll()
                command.Key.PerformClick()
                Assert.Equal(command.Value, form.ContentBox.Text)
                ' SelectedText must equal the whole new text, so the command leaves all of the
                ' changed text selected.
                Assert.Equal(command.Value, form.ContentBox.SelectedText)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub ClickBelowTheTextAfterFixSpacesOnAnItemShownAgain()
        ' Each double space becomes single, so the 17-character text shrinks to the 15-character
        ' "Then rain fell.", and positions near the old end no longer exist.
        Using form As MainForm = OpenWithText("Then  rain  fell.")
            form.AddNodeToolStripButton.PerformClick()
            Pick(form, 0, 0)
            form.FixSpacesToolStripMenuItem.PerformClick()
            ' The point (5, Height - 5) is at the box's lower left, below the single line of text.
            Dim click As New MouseEventArgs(MouseButtons.Left, 1, 5, form.ContentBox.Height - 5, 0)
            For Each handler As String In {"OnMouseDown", "OnMouseUp"}
                ' OnMouseDown and OnMouseUp are protected members of Control, so they are reached
                ' by reflection with Instance and NonPublic. Invoking them on ContentBox runs the
                ' box's own overrides, as a real click would, without moving the pointer.
                GetType(Control).GetMethod(handler, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(form.ContentBox, {click})
            Next
            form.BoldToolStripButton.PerformClick()
            Assert.True(form.BoldToolStripButton.Checked)
        End Using
    End Sub

    <Fact>
    Public Sub AlignmentIsSetOnTheSelection()
        Using form As MainForm = OpenWithText("Hello")
            ' No selection is made, so the command must act on the paragraph at the caret.
            form.AlignCenterToolStripMenuItem.PerformClick()
            Assert.Equal(HorizontalAlignment.Center, form.ContentBox.SelectionAlignment)
            form.AlignRightToolStripMenuItem1.PerformClick()
            Assert.Equal(HorizontalAlignment.Right, form.ContentBox.SelectionAlignment)
        End Using
    End Sub

    <Fact>
    Public Sub FixSpacesLeavesOneSpaceForEachRun()
        ' A run of two spaces and a run of five each shrink to one space, and the single space
        ' before "d" stays.
        Using form As MainForm = OpenWithText("a  b     c d")
            form.FixSpacesToolStripMenuItem.PerformClick()
            Assert.Equal("a b c d", form.ContentBox.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ClearAllFormattingGivesTheSelectionTheEditorsFont()
        Using form As MainForm = OpenWithText("Hello")
            form.ContentBox.SelectAll()
            ' Font, colour and alignment are each changed, so each assert below checks one reset:
            ' the font back to the box's Font, the colour back to ForeColor and the alignment back
            ' to Left.
            form.ContentBox.SelectionFont = New Font(form.ContentBox.Font.FontFamily, 20, FontStyle.Bold)
            form.ContentBox.SelectionColor = Color.Red
            form.ContentBox.SelectionAlignment = HorizontalAlignment.Center
            form.ClearAllFormattingToolStripMenuItem.PerformClick()
            Assert.Equal(form.ContentBox.Font, form.ContentBox.SelectionFont)
            Assert.Equal(form.ContentBox.ForeColor, form.ContentBox.SelectionColor)
            Assert.Equal(HorizontalAlignment.Left, form.ContentBox.SelectionAlignment)
        End Using
    End Sub

    <Fact>
    Public Sub FindSelectsTheNextMatchAndReplaceChangesEveryMatch()
        Using form As MainForm = OpenWithText("one two one two")
            ' An empty replacement only finds. In "one two one two" the first "two" starts at
            ' index 4 and the second at 12, so the second call searches on from the current match.
            form.FindReplace("two", String.Empty)
            Assert.Equal(4, form.ContentBox.SelectionStart)
            form.FindReplace("two", String.Empty)
            Assert.Equal(12, form.ContentBox.SelectionStart)
            ' A non-empty replacement changes every "one" in a single call, not just the next
            ' match.
            form.FindReplace("one", "three")
            Assert.Equal("three two three two", form.ContentBox.Text)
        End Using
    End Sub

End Class
