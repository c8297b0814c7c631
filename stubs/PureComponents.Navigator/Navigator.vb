' Stand-in for the commercial PureComponents.Navigator control library, which no package registry
' serves. It is a small TreeView that shows each Group with its Nodes and lets the user pick a Node,
' with only the members that WriterPad calls.

''' <summary>
''' Shows the groups (sections) with their nodes (items). Only nodes can be picked; a click on a
''' group opens or closes it.
''' </summary>
Public Class Navigator
    Inherits TreeView

    Private _theme As NavigatorTheme

    ''' <summary>
    ''' The picked node, or Nothing when none is picked.
    ''' </summary>
    Public Shadows Property SelectedNode() As Node
        Get
            Return TryCast(MyBase.SelectedNode, Node)
        End Get
        Set(ByVal value As Node)
            MyBase.SelectedNode = value
        End Set
    End Property

    ''' <summary>
    ''' The colours of the navigator and its groups; setting it again colours groups added since.
    ''' </summary>
    Public Property Theme() As NavigatorTheme
        Get
            Return Me._theme
        End Get
        Set(ByVal value As NavigatorTheme)
            Me._theme = value
            Me.BackColor = value.BackColor
            Me.ForeColor = value.ForeColor
            For Each group As TreeNode In Me.Nodes
                group.BackColor = value.GroupBackColor
            Next
        End Set
    End Property

    Protected Overrides Sub OnBeforeSelect(ByVal e As TreeViewCancelEventArgs)
        If TypeOf e.Node Is Group Then
            e.Cancel = True
        End If
        MyBase.OnBeforeSelect(e)
    End Sub

End Class

''' <summary>
''' A section of the navigator; its Nodes are the items.
''' </summary>
Public Class Group
    Inherits TreeNode

    Public Sub New(ByVal text As String)
        MyBase.New(text)
    End Sub

End Class

''' <summary>
''' An item of a group, the part that the user picks.
''' </summary>
Public Class Node
    Inherits TreeNode

    Public Sub New(ByVal text As String)
        MyBase.New(text)
    End Sub

End Class

''' <summary>
''' The colours that a navigator style gives the navigator and its groups.
''' </summary>
Public Class NavigatorTheme

    Public ReadOnly BackColor As Color
    Public ReadOnly ForeColor As Color
    Public ReadOnly GroupBackColor As Color

    Public Sub New(ByVal backColor As Color, ByVal foreColor As Color, ByVal groupBackColor As Color)
        Me.BackColor = backColor
        Me.ForeColor = foreColor
        Me.GroupBackColor = groupBackColor
    End Sub

End Class
