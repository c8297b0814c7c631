' Holds the state of a Windows Form, declared as a designer-generated partial class: title and
' filter strings, a navigator theme and style, project data, six change or deletion flags, mouse
' and drag-drop state, a selected node, a rich text box and four context menus. The only code
' shown is Dispose, which releases the designer's component container before handing off to the
' base form.
Imports PureComponents.Navigator

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Private _applicationTitle As String
    Private _fileFilter As String
    Private _exportFilter As String

    Private _textIndent As Integer

    Private _navTheme As NavigatorTheme
    Private _navStyle As NavStyle
    Private _includeHeaders As Boolean

    Private _projectData As ProjectData

    Private _appChanged As Boolean
    Private _groupChanged As Boolean
    Private _nodeChanged As Boolean
    Private _contentChanged As Boolean
    Private _groupDeleted As Boolean
    Private _nodeDeleted As Boolean

    Private _mouseDown As Boolean
    Private _dragDropHandled As Boolean
    Private _clickedGroup As Group

    Friend WithEvents ContentBox As RichTextBoxAdvanced

    Friend WithEvents NodeMenu As System.Windows.Forms.ContextMenu
    Friend WithEvents GroupMenu As System.Windows.Forms.ContextMenu
    Friend WithEvents NavigatorMenu As System.Windows.Forms.ContextMenu
    Friend WithEvents ContentBoxMenu As System.Windows.Forms.ContextMenu

    Private _selectedNode As Node

    Private checkPrint As Integer

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit dispose, and only if the container
        ' was ever created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs on both paths, whatever the value of disposing, so the base form always does its
        ' own cleanup.
        MyBase.Dispose(disposing)
    End Sub

End Class
