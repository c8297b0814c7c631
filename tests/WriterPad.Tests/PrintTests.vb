Imports System.Drawing.Printing
Imports PureComponents.Navigator

''' <summary>
''' Prints the form's print documents, and the editor's own Print method, to a preview controller
''' and counts the pages, so no printer is needed. Tests check that long text spreads over several
''' pages. They also check that printing twice gives the same count, that an item prints fewer pages
''' than its section, and that page breaks fall only at line ends or spaces.
''' </summary>
Public Class PrintTests

    ''' <summary>
    ''' 150 lines of about 70 characters each, joined by line feeds. This is long enough to overflow
    ''' several pages.
    ''' </summary>
    Private Shared ReadOnly LongText As String = String.Join(vbLf, Enumerable.Range(1, 150).Select(Function(line) "Line " & line & " of a text that is long enough to fill several pages"))

    ''' <summary>
    ''' Prints the document to a preview and returns its page count.
    ''' </summary>
    Private Shared Function PreviewPages(ByVal document As PrintDocument) As Integer
        ' PreviewPrintController renders each page to an image. GetPreviewPageInfo returns one
        ' entry per rendered page.
        Dim controller As New PreviewPrintController()
        document.PrintController = controller
        document.Print()
        Return controller.GetPreviewPageInfo().Length
    End Function

    <Fact>
    Public Sub ProjectPrintsEveryItemIncludingTheEditorsLatestText()
        Using form As MainForm = OpenForm()
            Assert.Equal(1, PreviewPages(form.PrintDocument1))
            ' The page count rises right after typing, with no switch of item, so the printout
            ' uses the editor's current text.
            form.ContentBox.Text = LongText
            Dim pages As Integer = PreviewPages(form.PrintDocument1)
            Assert.True(pages > 1)
            ' A second print must give the same count. This shows the print position restarts at
            ' each print rather than carrying on from the last one.
            Assert.Equal(pages, PreviewPages(form.PrintDocument1))
        End Using
    End Sub

    <Fact>
    Public Sub SectionPrintsItsItemsAndStartsAgainOnEachPrint()
        Using form As MainForm = OpenForm()
            form.ContentBox.Text = LongText
            ' Two items each hold the long text. The section therefore needs more than two pages,
            ' while a single item needs fewer.
            form.AddNodeToolStripButton.PerformClick()
            form.ContentBox.Text = LongText
            Dim pages As Integer = PreviewPages(form.PrintGroup1)
            Assert.True(pages > 2)
            Assert.Equal(pages, PreviewPages(form.PrintGroup1))
            Assert.True(PreviewPages(form.PrintNode1) < pages)
        End Using
    End Sub

    <Fact>
    Public Sub PagesFollowOnAtLineEndsWithoutLosingText()
        Dim box As New RichTextBoxAdvanced()
        box.Text = LongText
        Using page As New Bitmap(850, 1100), graphics As Graphics = Drawing.Graphics.FromImage(page)
            ' The margin box is 650 by 300 pixels on an 850 by 1100 page. Its small height forces
            ' many pages.
            Dim e As New PrintPageEventArgs(graphics, New Rectangle(100, 100, 650, 300), New Rectangle(0, 0, 850, 1100), New PageSettings())
            Dim printed As Integer = 0
            Dim pages As Integer = 0
            Do While printed < box.TextLength
                ' Print fills one page starting at "printed" and returns the index of the next
                ' unprinted character. The loop feeds that index back in until the whole text is
                ' printed.
                Dim nextChar As Integer = box.Print(printed, box.TextLength, e)
                Assert.True(nextChar > printed)
                ' A page may end only at the end of the text or just after a line feed or a space,
                ' so no word is split across pages.
                Assert.True(nextChar = box.TextLength OrElse box.Text(nextChar - 1) = vbLf OrElse box.Text(nextChar - 1) = " "c)
                printed = nextChar
                pages += 1
            Loop
            Assert.Equal(box.TextLength, printed)
            Assert.True(pages > 5)
        End Using
    End Sub

    <Fact>
    Public Sub CaptionsHeadTheTextOnlyWhenHeadersAreAsked()
        Using form As MainForm = OpenForm()
            form.ContentBox.Text = "alpha"
            form.AddNodeToolStripButton.PerformClick()
            form.ContentBox.Text = "beta"
            form.PrintNode1.PrintController = New PreviewPrintController()
            form.PrintNode1.Print()

            Dim node As Node = NavigatorOf(form).SelectedNode
            ' With headers off, the boxed content is only the item's text. With headers on, the
            ' caption comes first on its own line.
            Assert.Equal("beta", form.GetNodeContentBoxed(node, False).Text.TrimEnd())
            Assert.Equal("Item2" & vbLf & "beta", form.GetNodeContentBoxed(node, True).Text.TrimEnd())
            Dim group As Group = CType(node.Parent, Group)
            ' A section's boxed content joins each item's caption and text in item order, with
            ' line feeds between them.
            Assert.Equal("Item1" & vbLf & "alpha" & vbLf & "Item2" & vbLf & "beta", form.GetGroupContentBoxed(group, True).Text.TrimEnd())
        End Using
    End Sub

End Class
