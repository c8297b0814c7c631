Imports PureComponents.Navigator

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Opens MainForm as the program does and gives a test its parts.
''' </summary>
Friend Module FormTests

    ''' <summary>
    ''' Show raises the form's Load, and DoEvents lets pending messages run before a test touches
    ''' the form.
    ''' </summary>
    Friend Function OpenForm() As MainForm
        Dim form As New MainForm()
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    Friend Function NavigatorOf(ByVal form As MainForm) As Navigator
        ' Single throws unless Panel1 holds exactly one Navigator.
        Return form.Split1.Panel1.Controls.OfType(Of Navigator)().Single()
    End Function

    ''' <summary>
    ''' The navigator's sections and items as "Section: Item, Item" lines.
    ''' </summary>
    Friend Function Outline(ByVal form As MainForm) As String
        ' The result joins the groups with "|", writing each group's text, then ":", then its node
        ' texts joined by ","; for example "Section1:Item1,Item2|Section2:Item1".
        Return String.Join("|", NavigatorOf(form).Nodes.Cast(Of TreeNode)().Select(
            Function(group) group.Text & ":" & String.Join(",", group.Nodes.Cast(Of TreeNode)().Select(Function(node) node.Text))))
    End Function

    Friend Sub Pick(ByVal form As MainForm, ByVal groupIndex As Integer, ByVal nodeIndex As Integer)
        Dim navigator As Navigator = NavigatorOf(form)
        ' CType throws InvalidCastException if the child is not a Node. Setting SelectedNode on
        ' the shown tree raises its selection events, as a pick in the tree would.
        navigator.SelectedNode = CType(navigator.Nodes(groupIndex).Nodes(nodeIndex), Node)
    End Sub

End Module

''' <summary>
''' Checks the state straight after opening: the default project's only item is picked, the editor
''' is empty and enabled, and the title and word count show their starting values.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub OpensWithTheDefaultProjectAndItsFirstItemPicked()
        Using form As MainForm = OpenForm()
            Assert.Equal("Section1:Item1", Outline(form))
            Assert.Equal("Item1", NavigatorOf(form).SelectedNode.Text)
            Assert.True(form.ContentBox.Enabled)
            Assert.Equal(String.Empty, form.ContentBox.Text)
            Assert.Equal("Untitled Project - WriterPad", form.Text)
            Assert.Equal("0 words", form.WordCountStatusLabel.Text)
        End Using
    End Sub

End Class
