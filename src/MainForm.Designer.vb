Partial Class MainForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NewFromTemplateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveAsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveAsTemplateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExportDocumentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.PageSetupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintPreviewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UndoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RedoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.CutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PasteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripSeparator
        Me.FindReplaceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FindNextToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.SelectAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FormatToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FontToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BoldToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ItalicToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UnderlineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TextCaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UPPERCASEToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.LowercaseToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.SentenceCaseToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.TitleCaseToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.TextAlignToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AlignLeftToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.AlignCenterToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.AlignRightToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.IndentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.IncreaseIndentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DecreaseIndentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator
        Me.HangingIndentToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.FirstlineIndentToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripSeparator
        Me.ClearAllIndentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BulletsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator
        Me.FixSpacesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator
        Me.ClearAllFormattingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CustomizeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.IndexToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SearchToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ProjectInfoToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.WordCountStatusLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.Split1 = New System.Windows.Forms.SplitContainer
        Me.NavigatorToolStrip = New System.Windows.Forms.ToolStrip
        Me.AddGroupToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.RemoveGroupToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.AddNodeToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.RemoveNodeToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.ProjectInfoToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.FormatToolStrip = New System.Windows.Forms.ToolStrip
        Me.FontToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.BoldToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ItalicToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.UnderlineToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.TextCaseToolStripDropDownButton = New System.Windows.Forms.ToolStripDropDownButton
        Me.UPPERCASEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LowercaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SentenceCaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TitleCaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.TextAlignToolStripDropDownButton = New System.Windows.Forms.ToolStripDropDownButton
        Me.AlignLeftToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AlignCenterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AlignRightToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.IncreaseIndentToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.DecreaseIndentToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.IndentToolStripDropDownButton = New System.Windows.Forms.ToolStripDropDownButton
        Me.IndentLeftToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.IndentRightToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.IndentBothToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HangingIndentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FirstlineIndentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.ClearIndentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BulletsToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.MainToolStrip = New System.Windows.Forms.ToolStrip
        Me.NewToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.OpenToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.SaveToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.PrintToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.toolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.CutToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.CopyToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.PasteToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator
        Me.UndoToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.RedoToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator
        Me.FindToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.toolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.HelpToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.FontDialog1 = New System.Windows.Forms.FontDialog
        Me.ToolStripPanel = New System.Windows.Forms.FlowLayoutPanel
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog
        Me.PrintGroup1 = New System.Drawing.Printing.PrintDocument
        Me.PrintNode1 = New System.Drawing.Printing.PrintDocument
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.Split1.Panel1.SuspendLayout()
        Me.Split1.SuspendLayout()
        Me.NavigatorToolStrip.SuspendLayout()
        Me.FormatToolStrip.SuspendLayout()
        Me.MainToolStrip.SuspendLayout()
        Me.ToolStripPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.EditToolStripMenuItem, Me.FormatToolStripMenuItem, Me.ToolsToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(568, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripMenuItem, Me.NewFromTemplateToolStripMenuItem, Me.OpenToolStripMenuItem, Me.toolStripSeparator, Me.SaveToolStripMenuItem, Me.SaveAsToolStripMenuItem, Me.SaveAsTemplateToolStripMenuItem, Me.ExportDocumentToolStripMenuItem, Me.toolStripSeparator1, Me.PageSetupToolStripMenuItem, Me.PrintToolStripMenuItem, Me.PrintPreviewToolStripMenuItem, Me.toolStripSeparator2, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'NewToolStripMenuItem
        '
        Me.NewToolStripMenuItem.Image = My.Resources.Resources.NewDocumentHS
        Me.NewToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NewToolStripMenuItem.Name = "NewToolStripMenuItem"
        Me.NewToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.NewToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.NewToolStripMenuItem.Text = "&New"
        '
        'NewFromTemplateToolStripMenuItem
        '
        Me.NewFromTemplateToolStripMenuItem.Name = "NewFromTemplateToolStripMenuItem"
        Me.NewFromTemplateToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.NewFromTemplateToolStripMenuItem.Text = "Ne&w from Template..."
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Image = My.Resources.Resources.openfolderHS
        Me.OpenToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.OpenToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.OpenToolStripMenuItem.Text = "&Open..."
        Me.OpenToolStripMenuItem.ToolTipText = "Open project..."
        '
        'toolStripSeparator
        '
        Me.toolStripSeparator.Name = "toolStripSeparator"
        Me.toolStripSeparator.Size = New System.Drawing.Size(186, 6)
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.Image = My.Resources.Resources.saveHS
        Me.SaveToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.SaveToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.SaveToolStripMenuItem.Text = "&Save"
        Me.SaveToolStripMenuItem.ToolTipText = "Save current project..."
        '
        'SaveAsToolStripMenuItem
        '
        Me.SaveAsToolStripMenuItem.Name = "SaveAsToolStripMenuItem"
        Me.SaveAsToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.SaveAsToolStripMenuItem.Text = "Save &As..."
        Me.SaveAsToolStripMenuItem.ToolTipText = "Save current project as new file..."
        '
        'SaveAsTemplateToolStripMenuItem
        '
        Me.SaveAsTemplateToolStripMenuItem.Name = "SaveAsTemplateToolStripMenuItem"
        Me.SaveAsTemplateToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.SaveAsTemplateToolStripMenuItem.Text = "Save As &Template..."
        Me.SaveAsTemplateToolStripMenuItem.ToolTipText = "Save current project as project template..."
        '
        'ExportDocumentToolStripMenuItem
        '
        Me.ExportDocumentToolStripMenuItem.Name = "ExportDocumentToolStripMenuItem"
        Me.ExportDocumentToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.ExportDocumentToolStripMenuItem.Text = "&Export Document..."
        '
        'toolStripSeparator1
        '
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        Me.toolStripSeparator1.Size = New System.Drawing.Size(186, 6)
        '
        'PageSetupToolStripMenuItem
        '
        Me.PageSetupToolStripMenuItem.Image = My.Resources.Resources.PrintSetupHS
        Me.PageSetupToolStripMenuItem.Name = "PageSetupToolStripMenuItem"
        Me.PageSetupToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.PageSetupToolStripMenuItem.Text = "Page Setup..."
        '
        'PrintToolStripMenuItem
        '
        Me.PrintToolStripMenuItem.Image = My.Resources.Resources.PrintHS
        Me.PrintToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        Me.PrintToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.PrintToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.PrintToolStripMenuItem.Text = "&Print..."
        Me.PrintToolStripMenuItem.ToolTipText = "Print current project..."
        '
        'PrintPreviewToolStripMenuItem
        '
        Me.PrintPreviewToolStripMenuItem.Image = My.Resources.Resources.PrintPreviewHS
        Me.PrintPreviewToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrintPreviewToolStripMenuItem.Name = "PrintPreviewToolStripMenuItem"
        Me.PrintPreviewToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.PrintPreviewToolStripMenuItem.Text = "Print Pre&view..."
        Me.PrintPreviewToolStripMenuItem.ToolTipText = "Preview of project printing..."
        '
        'toolStripSeparator2
        '
        Me.toolStripSeparator2.Name = "toolStripSeparator2"
        Me.toolStripSeparator2.Size = New System.Drawing.Size(186, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys)
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.ExitToolStripMenuItem.Text = "E&xit"
        Me.ExitToolStripMenuItem.ToolTipText = "Exit WriterPad"
        '
        'EditToolStripMenuItem
        '
        Me.EditToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UndoToolStripMenuItem, Me.RedoToolStripMenuItem, Me.toolStripSeparator3, Me.CutToolStripMenuItem, Me.CopyToolStripMenuItem, Me.PasteToolStripMenuItem, Me.DeleteToolStripMenuItem, Me.ToolStripMenuItem8, Me.FindReplaceToolStripMenuItem, Me.FindNextToolStripMenuItem, Me.toolStripSeparator4, Me.SelectAllToolStripMenuItem})
        Me.EditToolStripMenuItem.Name = "EditToolStripMenuItem"
        Me.EditToolStripMenuItem.Size = New System.Drawing.Size(39, 20)
        Me.EditToolStripMenuItem.Text = "&Edit"
        '
        'UndoToolStripMenuItem
        '
        Me.UndoToolStripMenuItem.Image = My.Resources.Resources.Edit_UndoHS
        Me.UndoToolStripMenuItem.Name = "UndoToolStripMenuItem"
        Me.UndoToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.UndoToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.UndoToolStripMenuItem.Text = "&Undo"
        '
        'RedoToolStripMenuItem
        '
        Me.RedoToolStripMenuItem.Image = My.Resources.Resources.Edit_RedoHS
        Me.RedoToolStripMenuItem.Name = "RedoToolStripMenuItem"
        Me.RedoToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys)
        Me.RedoToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.RedoToolStripMenuItem.Text = "&Redo"
        '
        'toolStripSeparator3
        '
        Me.toolStripSeparator3.Name = "toolStripSeparator3"
        Me.toolStripSeparator3.Size = New System.Drawing.Size(183, 6)
        '
        'CutToolStripMenuItem
        '
        Me.CutToolStripMenuItem.Image = My.Resources.Resources.CutHS
        Me.CutToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CutToolStripMenuItem.Name = "CutToolStripMenuItem"
        Me.CutToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.CutToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.CutToolStripMenuItem.Text = "Cu&t"
        '
        'CopyToolStripMenuItem
        '
        Me.CopyToolStripMenuItem.Image = My.Resources.Resources.CopyHS
        Me.CopyToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CopyToolStripMenuItem.Name = "CopyToolStripMenuItem"
        Me.CopyToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.CopyToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.CopyToolStripMenuItem.Text = "&Copy"
        '
        'PasteToolStripMenuItem
        '
        Me.PasteToolStripMenuItem.Image = My.Resources.Resources.PasteHS
        Me.PasteToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PasteToolStripMenuItem.Name = "PasteToolStripMenuItem"
        Me.PasteToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.PasteToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.PasteToolStripMenuItem.Text = "&Paste"
        '
        'DeleteToolStripMenuItem
        '
        Me.DeleteToolStripMenuItem.Image = My.Resources.Resources.DeleteHS
        Me.DeleteToolStripMenuItem.Name = "DeleteToolStripMenuItem"
        Me.DeleteToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.DeleteToolStripMenuItem.Text = "Delete"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(183, 6)
        '
        'FindReplaceToolStripMenuItem
        '
        Me.FindReplaceToolStripMenuItem.Enabled = False
        Me.FindReplaceToolStripMenuItem.Image = My.Resources.Resources.FindHS
        Me.FindReplaceToolStripMenuItem.Name = "FindReplaceToolStripMenuItem"
        Me.FindReplaceToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.H), System.Windows.Forms.Keys)
        Me.FindReplaceToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.FindReplaceToolStripMenuItem.Text = "Find/Replace"
        '
        'FindNextToolStripMenuItem
        '
        Me.FindNextToolStripMenuItem.Enabled = False
        Me.FindNextToolStripMenuItem.Image = My.Resources.Resources.FindNextHS
        Me.FindNextToolStripMenuItem.Name = "FindNextToolStripMenuItem"
        Me.FindNextToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F3
        Me.FindNextToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.FindNextToolStripMenuItem.Text = "Find Next"
        '
        'toolStripSeparator4
        '
        Me.toolStripSeparator4.Name = "toolStripSeparator4"
        Me.toolStripSeparator4.Size = New System.Drawing.Size(183, 6)
        '
        'SelectAllToolStripMenuItem
        '
        Me.SelectAllToolStripMenuItem.Name = "SelectAllToolStripMenuItem"
        Me.SelectAllToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.SelectAllToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.SelectAllToolStripMenuItem.Text = "Select &All"
        '
        'FormatToolStripMenuItem
        '
        Me.FormatToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FontToolStripMenuItem, Me.BoldToolStripMenuItem, Me.ItalicToolStripMenuItem, Me.UnderlineToolStripMenuItem, Me.TextCaseToolStripMenuItem, Me.ToolStripMenuItem2, Me.TextAlignToolStripMenuItem, Me.IndentsToolStripMenuItem, Me.BulletsToolStripMenuItem, Me.ToolStripMenuItem3, Me.ToolStripMenuItem4, Me.FixSpacesToolStripMenuItem, Me.ToolStripMenuItem5, Me.ClearAllFormattingToolStripMenuItem})
        Me.FormatToolStripMenuItem.Name = "FormatToolStripMenuItem"
        Me.FormatToolStripMenuItem.Size = New System.Drawing.Size(57, 20)
        Me.FormatToolStripMenuItem.Text = "Format"
        '
        'FontToolStripMenuItem
        '
        Me.FontToolStripMenuItem.Image = My.Resources.Resources.FontHS
        Me.FontToolStripMenuItem.Name = "FontToolStripMenuItem"
        Me.FontToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.FontToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.FontToolStripMenuItem.Text = "Font"
        '
        'BoldToolStripMenuItem
        '
        Me.BoldToolStripMenuItem.Image = My.Resources.Resources.boldhs
        Me.BoldToolStripMenuItem.Name = "BoldToolStripMenuItem"
        Me.BoldToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.BoldToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.BoldToolStripMenuItem.Text = "Bold"
        '
        'ItalicToolStripMenuItem
        '
        Me.ItalicToolStripMenuItem.Image = My.Resources.Resources.ItalicHS
        Me.ItalicToolStripMenuItem.Name = "ItalicToolStripMenuItem"
        Me.ItalicToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.I), System.Windows.Forms.Keys)
        Me.ItalicToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.ItalicToolStripMenuItem.Text = "Italic"
        '
        'UnderlineToolStripMenuItem
        '
        Me.UnderlineToolStripMenuItem.Name = "UnderlineToolStripMenuItem"
        Me.UnderlineToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.U), System.Windows.Forms.Keys)
        Me.UnderlineToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.UnderlineToolStripMenuItem.Text = "Underline"
        '
        'TextCaseToolStripMenuItem
        '
        Me.TextCaseToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UPPERCASEToolStripMenuItem1, Me.LowercaseToolStripMenuItem1, Me.SentenceCaseToolStripMenuItem1, Me.TitleCaseToolStripMenuItem1})
        Me.TextCaseToolStripMenuItem.Image = My.Resources.Resources.textcase
        Me.TextCaseToolStripMenuItem.Name = "TextCaseToolStripMenuItem"
        Me.TextCaseToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.TextCaseToolStripMenuItem.Text = "Text Case"
        '
        'UPPERCASEToolStripMenuItem1
        '
        Me.UPPERCASEToolStripMenuItem1.Name = "UPPERCASEToolStripMenuItem1"
        Me.UPPERCASEToolStripMenuItem1.Size = New System.Drawing.Size(148, 22)
        Me.UPPERCASEToolStripMenuItem1.Text = "UPPERCASE"
        '
        'LowercaseToolStripMenuItem1
        '
        Me.LowercaseToolStripMenuItem1.Name = "LowercaseToolStripMenuItem1"
        Me.LowercaseToolStripMenuItem1.Size = New System.Drawing.Size(148, 22)
        Me.LowercaseToolStripMenuItem1.Text = "lowercase"
        '
        'SentenceCaseToolStripMenuItem1
        '
        Me.SentenceCaseToolStripMenuItem1.Name = "SentenceCaseToolStripMenuItem1"
        Me.SentenceCaseToolStripMenuItem1.Size = New System.Drawing.Size(148, 22)
        Me.SentenceCaseToolStripMenuItem1.Text = "Sentence case"
        '
        'TitleCaseToolStripMenuItem1
        '
        Me.TitleCaseToolStripMenuItem1.Name = "TitleCaseToolStripMenuItem1"
        Me.TitleCaseToolStripMenuItem1.Size = New System.Drawing.Size(148, 22)
        Me.TitleCaseToolStripMenuItem1.Text = "Title Case"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(177, 6)
        '
        'TextAlignToolStripMenuItem
        '
        Me.TextAlignToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AlignLeftToolStripMenuItem1, Me.AlignCenterToolStripMenuItem1, Me.AlignRightToolStripMenuItem1})
        Me.TextAlignToolStripMenuItem.Name = "TextAlignToolStripMenuItem"
        Me.TextAlignToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.TextAlignToolStripMenuItem.Text = "Text Align"
        '
        'AlignLeftToolStripMenuItem1
        '
        Me.AlignLeftToolStripMenuItem1.Image = My.Resources.Resources.text_align_left
        Me.AlignLeftToolStripMenuItem1.Name = "AlignLeftToolStripMenuItem1"
        Me.AlignLeftToolStripMenuItem1.Size = New System.Drawing.Size(140, 22)
        Me.AlignLeftToolStripMenuItem1.Text = "Align Left"
        '
        'AlignCenterToolStripMenuItem1
        '
        Me.AlignCenterToolStripMenuItem1.Image = My.Resources.Resources.text_align_center
        Me.AlignCenterToolStripMenuItem1.Name = "AlignCenterToolStripMenuItem1"
        Me.AlignCenterToolStripMenuItem1.Size = New System.Drawing.Size(140, 22)
        Me.AlignCenterToolStripMenuItem1.Text = "Align Center"
        '
        'AlignRightToolStripMenuItem1
        '
        Me.AlignRightToolStripMenuItem1.Image = My.Resources.Resources.text_align_right
        Me.AlignRightToolStripMenuItem1.Name = "AlignRightToolStripMenuItem1"
        Me.AlignRightToolStripMenuItem1.Size = New System.Drawing.Size(140, 22)
        Me.AlignRightToolStripMenuItem1.Text = "Align Right"
        '
        'IndentsToolStripMenuItem
        '
        Me.IndentsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.IncreaseIndentToolStripMenuItem, Me.DecreaseIndentToolStripMenuItem, Me.ToolStripMenuItem6, Me.HangingIndentToolStripMenuItem1, Me.FirstlineIndentToolStripMenuItem1, Me.ToolStripMenuItem7, Me.ClearAllIndentsToolStripMenuItem})
        Me.IndentsToolStripMenuItem.Name = "IndentsToolStripMenuItem"
        Me.IndentsToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.IndentsToolStripMenuItem.Text = "Indents"
        '
        'IncreaseIndentToolStripMenuItem
        '
        Me.IncreaseIndentToolStripMenuItem.Image = My.Resources.Resources.IndentHS
        Me.IncreaseIndentToolStripMenuItem.Name = "IncreaseIndentToolStripMenuItem"
        Me.IncreaseIndentToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Tab), System.Windows.Forms.Keys)
        Me.IncreaseIndentToolStripMenuItem.Size = New System.Drawing.Size(244, 22)
        Me.IncreaseIndentToolStripMenuItem.Text = "Increase Indent"
        '
        'DecreaseIndentToolStripMenuItem
        '
        Me.DecreaseIndentToolStripMenuItem.Image = My.Resources.Resources.OutdentHS
        Me.DecreaseIndentToolStripMenuItem.Name = "DecreaseIndentToolStripMenuItem"
        Me.DecreaseIndentToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.Tab), System.Windows.Forms.Keys)
        Me.DecreaseIndentToolStripMenuItem.Size = New System.Drawing.Size(244, 22)
        Me.DecreaseIndentToolStripMenuItem.Text = "Decrease Indent"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(241, 6)
        '
        'HangingIndentToolStripMenuItem1
        '
        Me.HangingIndentToolStripMenuItem1.Name = "HangingIndentToolStripMenuItem1"
        Me.HangingIndentToolStripMenuItem1.Size = New System.Drawing.Size(244, 22)
        Me.HangingIndentToolStripMenuItem1.Text = "Hanging Indent"
        '
        'FirstlineIndentToolStripMenuItem1
        '
        Me.FirstlineIndentToolStripMenuItem1.Name = "FirstlineIndentToolStripMenuItem1"
        Me.FirstlineIndentToolStripMenuItem1.Size = New System.Drawing.Size(244, 22)
        Me.FirstlineIndentToolStripMenuItem1.Text = "Firstline Indent"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(241, 6)
        '
        'ClearAllIndentsToolStripMenuItem
        '
        Me.ClearAllIndentsToolStripMenuItem.Name = "ClearAllIndentsToolStripMenuItem"
        Me.ClearAllIndentsToolStripMenuItem.Size = New System.Drawing.Size(244, 22)
        Me.ClearAllIndentsToolStripMenuItem.Text = "Clear All Indents"
        '
        'BulletsToolStripMenuItem
        '
        Me.BulletsToolStripMenuItem.Image = My.Resources.Resources.List_BulletsHS
        Me.BulletsToolStripMenuItem.Name = "BulletsToolStripMenuItem"
        Me.BulletsToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.BulletsToolStripMenuItem.Text = "Bullets"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(177, 6)
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(177, 6)
        '
        'FixSpacesToolStripMenuItem
        '
        Me.FixSpacesToolStripMenuItem.Name = "FixSpacesToolStripMenuItem"
        Me.FixSpacesToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.FixSpacesToolStripMenuItem.Text = "Fix Spaces"
        Me.FixSpacesToolStripMenuItem.ToolTipText = "Change double spaces to single"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(177, 6)
        '
        'ClearAllFormattingToolStripMenuItem
        '
        Me.ClearAllFormattingToolStripMenuItem.Name = "ClearAllFormattingToolStripMenuItem"
        Me.ClearAllFormattingToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.ClearAllFormattingToolStripMenuItem.Text = "Clear All Formatting"
        Me.ClearAllFormattingToolStripMenuItem.Visible = False
        '
        'ToolsToolStripMenuItem
        '
        Me.ToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CustomizeToolStripMenuItem, Me.OptionsToolStripMenuItem})
        Me.ToolsToolStripMenuItem.Name = "ToolsToolStripMenuItem"
        Me.ToolsToolStripMenuItem.Size = New System.Drawing.Size(48, 20)
        Me.ToolsToolStripMenuItem.Text = "&Tools"
        '
        'CustomizeToolStripMenuItem
        '
        Me.CustomizeToolStripMenuItem.Name = "CustomizeToolStripMenuItem"
        Me.CustomizeToolStripMenuItem.Size = New System.Drawing.Size(130, 22)
        Me.CustomizeToolStripMenuItem.Text = "&Customize"
        Me.CustomizeToolStripMenuItem.Visible = False
        '
        'OptionsToolStripMenuItem
        '
        Me.OptionsToolStripMenuItem.Image = My.Resources.Resources.preferences
        Me.OptionsToolStripMenuItem.Name = "OptionsToolStripMenuItem"
        Me.OptionsToolStripMenuItem.Size = New System.Drawing.Size(130, 22)
        Me.OptionsToolStripMenuItem.Text = "&Options..."
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContentsToolStripMenuItem, Me.IndexToolStripMenuItem, Me.SearchToolStripMenuItem, Me.toolStripSeparator5, Me.AboutToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "&Help"
        '
        'ContentsToolStripMenuItem
        '
        Me.ContentsToolStripMenuItem.Name = "ContentsToolStripMenuItem"
        Me.ContentsToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.ContentsToolStripMenuItem.Text = "&Contents"
        '
        'IndexToolStripMenuItem
        '
        Me.IndexToolStripMenuItem.Name = "IndexToolStripMenuItem"
        Me.IndexToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.IndexToolStripMenuItem.Text = "&Index"
        '
        'SearchToolStripMenuItem
        '
        Me.SearchToolStripMenuItem.Enabled = False
        Me.SearchToolStripMenuItem.Name = "SearchToolStripMenuItem"
        Me.SearchToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.SearchToolStripMenuItem.Text = "&Search"
        '
        'toolStripSeparator5
        '
        Me.toolStripSeparator5.Name = "toolStripSeparator5"
        Me.toolStripSeparator5.Size = New System.Drawing.Size(119, 6)
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.AboutToolStripMenuItem.Text = "&About..."
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProjectInfoToolStripStatusLabel, Me.WordCountStatusLabel})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 424)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(568, 22)
        Me.StatusStrip1.TabIndex = 1
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ProjectInfoToolStripStatusLabel
        '
        Me.ProjectInfoToolStripStatusLabel.Margin = New System.Windows.Forms.Padding(0, 3, 72, 2)
        Me.ProjectInfoToolStripStatusLabel.Name = "ProjectInfoToolStripStatusLabel"
        Me.ProjectInfoToolStripStatusLabel.Size = New System.Drawing.Size(68, 17)
        Me.ProjectInfoToolStripStatusLabel.Text = "Project Info"
        Me.ProjectInfoToolStripStatusLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'WordCountStatusLabel
        '
        Me.WordCountStatusLabel.Name = "WordCountStatusLabel"
        Me.WordCountStatusLabel.Size = New System.Drawing.Size(413, 17)
        Me.WordCountStatusLabel.Spring = True
        Me.WordCountStatusLabel.Text = "-- words"
        Me.WordCountStatusLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Split1
        '
        Me.Split1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Split1.Location = New System.Drawing.Point(0, 52)
        Me.Split1.Name = "Split1"
        '
        'Split1.Panel1
        '
        Me.Split1.Panel1.Controls.Add(Me.NavigatorToolStrip)
        Me.Split1.Size = New System.Drawing.Size(568, 372)
        Me.Split1.SplitterDistance = 189
        Me.Split1.TabIndex = 2
        '
        'NavigatorToolStrip
        '
        Me.NavigatorToolStrip.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.NavigatorToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.NavigatorToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddGroupToolStripButton, Me.RemoveGroupToolStripButton, Me.ToolStripSeparator6, Me.AddNodeToolStripButton, Me.RemoveNodeToolStripButton, Me.ToolStripSeparator7, Me.ProjectInfoToolStripButton})
        Me.NavigatorToolStrip.Location = New System.Drawing.Point(0, 347)
        Me.NavigatorToolStrip.Name = "NavigatorToolStrip"
        Me.NavigatorToolStrip.Padding = New System.Windows.Forms.Padding(36, 0, 1, 0)
        Me.NavigatorToolStrip.Size = New System.Drawing.Size(189, 25)
        Me.NavigatorToolStrip.TabIndex = 1
        Me.NavigatorToolStrip.Text = "ToolStrip1"
        '
        'AddGroupToolStripButton
        '
        Me.AddGroupToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.AddGroupToolStripButton.Image = My.Resources.Resources.NewFolderHS
        Me.AddGroupToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AddGroupToolStripButton.Name = "AddGroupToolStripButton"
        Me.AddGroupToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.AddGroupToolStripButton.Text = "Add Section"
        '
        'RemoveGroupToolStripButton
        '
        Me.RemoveGroupToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.RemoveGroupToolStripButton.Image = My.Resources.Resources.DeleteFolderHS
        Me.RemoveGroupToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.RemoveGroupToolStripButton.Name = "RemoveGroupToolStripButton"
        Me.RemoveGroupToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.RemoveGroupToolStripButton.Text = "Remove Section"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'AddNodeToolStripButton
        '
        Me.AddNodeToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.AddNodeToolStripButton.Image = My.Resources.Resources.document_new
        Me.AddNodeToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AddNodeToolStripButton.Name = "AddNodeToolStripButton"
        Me.AddNodeToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.AddNodeToolStripButton.Text = "Add Item"
        '
        'RemoveNodeToolStripButton
        '
        Me.RemoveNodeToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.RemoveNodeToolStripButton.Image = My.Resources.Resources.document_delete
        Me.RemoveNodeToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.RemoveNodeToolStripButton.Name = "RemoveNodeToolStripButton"
        Me.RemoveNodeToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.RemoveNodeToolStripButton.Text = "Remove Item"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'ProjectInfoToolStripButton
        '
        Me.ProjectInfoToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ProjectInfoToolStripButton.Image = My.Resources.Resources.information
        Me.ProjectInfoToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ProjectInfoToolStripButton.Name = "ProjectInfoToolStripButton"
        Me.ProjectInfoToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.ProjectInfoToolStripButton.Text = "Project Information"
        Me.ProjectInfoToolStripButton.ToolTipText = "Project Information"
        '
        'FormatToolStrip
        '
        Me.FormatToolStrip.Dock = System.Windows.Forms.DockStyle.None
        Me.FormatToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FontToolStripButton, Me.BoldToolStripButton, Me.ItalicToolStripButton, Me.UnderlineToolStripButton, Me.TextCaseToolStripDropDownButton, Me.ToolStripSeparator10, Me.TextAlignToolStripDropDownButton, Me.IncreaseIndentToolStripButton, Me.DecreaseIndentToolStripButton, Me.IndentToolStripDropDownButton, Me.BulletsToolStripButton})
        Me.FormatToolStrip.Location = New System.Drawing.Point(260, 0)
        Me.FormatToolStrip.Name = "FormatToolStrip"
        Me.FormatToolStrip.Size = New System.Drawing.Size(266, 25)
        Me.FormatToolStrip.TabIndex = 1
        Me.FormatToolStrip.Text = "Formatting ToolStrip"
        '
        'FontToolStripButton
        '
        Me.FontToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.FontToolStripButton.Image = My.Resources.Resources.FontHS
        Me.FontToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.FontToolStripButton.Name = "FontToolStripButton"
        Me.FontToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.FontToolStripButton.Text = "Fo&nt"
        '
        'BoldToolStripButton
        '
        Me.BoldToolStripButton.CheckOnClick = True
        Me.BoldToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BoldToolStripButton.Image = My.Resources.Resources.boldhs
        Me.BoldToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BoldToolStripButton.Name = "BoldToolStripButton"
        Me.BoldToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.BoldToolStripButton.Text = "&Bold"
        '
        'ItalicToolStripButton
        '
        Me.ItalicToolStripButton.CheckOnClick = True
        Me.ItalicToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ItalicToolStripButton.Image = My.Resources.Resources.ItalicHS
        Me.ItalicToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ItalicToolStripButton.Name = "ItalicToolStripButton"
        Me.ItalicToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.ItalicToolStripButton.Text = "&Italic"
        '
        'UnderlineToolStripButton
        '
        Me.UnderlineToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.UnderlineToolStripButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.UnderlineToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.UnderlineToolStripButton.Name = "UnderlineToolStripButton"
        Me.UnderlineToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.UnderlineToolStripButton.Text = "&U"
        '
        'TextCaseToolStripDropDownButton
        '
        Me.TextCaseToolStripDropDownButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TextCaseToolStripDropDownButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UPPERCASEToolStripMenuItem, Me.LowercaseToolStripMenuItem, Me.SentenceCaseToolStripMenuItem, Me.TitleCaseToolStripMenuItem})
        Me.TextCaseToolStripDropDownButton.Image = My.Resources.Resources.textcase
        Me.TextCaseToolStripDropDownButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TextCaseToolStripDropDownButton.Name = "TextCaseToolStripDropDownButton"
        Me.TextCaseToolStripDropDownButton.Size = New System.Drawing.Size(29, 22)
        Me.TextCaseToolStripDropDownButton.Text = "Text Case..."
        Me.TextCaseToolStripDropDownButton.ToolTipText = "Text Case..."
        '
        'UPPERCASEToolStripMenuItem
        '
        Me.UPPERCASEToolStripMenuItem.Name = "UPPERCASEToolStripMenuItem"
        Me.UPPERCASEToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.UPPERCASEToolStripMenuItem.Text = "UPPERCASE"
        '
        'LowercaseToolStripMenuItem
        '
        Me.LowercaseToolStripMenuItem.Name = "LowercaseToolStripMenuItem"
        Me.LowercaseToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.LowercaseToolStripMenuItem.Text = "lowercase"
        '
        'SentenceCaseToolStripMenuItem
        '
        Me.SentenceCaseToolStripMenuItem.Name = "SentenceCaseToolStripMenuItem"
        Me.SentenceCaseToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.SentenceCaseToolStripMenuItem.Text = "Sentence case"
        '
        'TitleCaseToolStripMenuItem
        '
        Me.TitleCaseToolStripMenuItem.Name = "TitleCaseToolStripMenuItem"
        Me.TitleCaseToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.TitleCaseToolStripMenuItem.Text = "Title Case"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 25)
        '
        'TextAlignToolStripDropDownButton
        '
        Me.TextAlignToolStripDropDownButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TextAlignToolStripDropDownButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AlignLeftToolStripMenuItem, Me.AlignCenterToolStripMenuItem, Me.AlignRightToolStripMenuItem})
        Me.TextAlignToolStripDropDownButton.Image = My.Resources.Resources.text_align_left
        Me.TextAlignToolStripDropDownButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TextAlignToolStripDropDownButton.Name = "TextAlignToolStripDropDownButton"
        Me.TextAlignToolStripDropDownButton.Size = New System.Drawing.Size(29, 22)
        Me.TextAlignToolStripDropDownButton.Text = "Text Align..."
        Me.TextAlignToolStripDropDownButton.ToolTipText = "Text Align..."
        '
        'AlignLeftToolStripMenuItem
        '
        Me.AlignLeftToolStripMenuItem.Image = My.Resources.Resources.text_align_left
        Me.AlignLeftToolStripMenuItem.Name = "AlignLeftToolStripMenuItem"
        Me.AlignLeftToolStripMenuItem.Size = New System.Drawing.Size(140, 22)
        Me.AlignLeftToolStripMenuItem.Text = "Align Left"
        '
        'AlignCenterToolStripMenuItem
        '
        Me.AlignCenterToolStripMenuItem.Image = My.Resources.Resources.text_align_center
        Me.AlignCenterToolStripMenuItem.Name = "AlignCenterToolStripMenuItem"
        Me.AlignCenterToolStripMenuItem.Size = New System.Drawing.Size(140, 22)
        Me.AlignCenterToolStripMenuItem.Text = "Align Center"
        '
        'AlignRightToolStripMenuItem
        '
        Me.AlignRightToolStripMenuItem.Image = My.Resources.Resources.text_align_right
        Me.AlignRightToolStripMenuItem.Name = "AlignRightToolStripMenuItem"
        Me.AlignRightToolStripMenuItem.Size = New System.Drawing.Size(140, 22)
        Me.AlignRightToolStripMenuItem.Text = "Align Right"
        '
        'IncreaseIndentToolStripButton
        '
        Me.IncreaseIndentToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.IncreaseIndentToolStripButton.Image = My.Resources.Resources.IndentHS
        Me.IncreaseIndentToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.IncreaseIndentToolStripButton.Name = "IncreaseIndentToolStripButton"
        Me.IncreaseIndentToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.IncreaseIndentToolStripButton.Text = "Increase Indent"
        '
        'DecreaseIndentToolStripButton
        '
        Me.DecreaseIndentToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.DecreaseIndentToolStripButton.Image = My.Resources.Resources.OutdentHS
        Me.DecreaseIndentToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.DecreaseIndentToolStripButton.Name = "DecreaseIndentToolStripButton"
        Me.DecreaseIndentToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.DecreaseIndentToolStripButton.Text = "Decrease Indent"
        '
        'IndentToolStripDropDownButton
        '
        Me.IndentToolStripDropDownButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.IndentToolStripDropDownButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.IndentLeftToolStripMenuItem, Me.IndentRightToolStripMenuItem, Me.IndentBothToolStripMenuItem, Me.HangingIndentToolStripMenuItem, Me.FirstlineIndentToolStripMenuItem, Me.ToolStripMenuItem1, Me.ClearIndentsToolStripMenuItem})
        Me.IndentToolStripDropDownButton.Image = My.Resources.Resources.PageWidthHS
        Me.IndentToolStripDropDownButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.IndentToolStripDropDownButton.Name = "IndentToolStripDropDownButton"
        Me.IndentToolStripDropDownButton.Size = New System.Drawing.Size(29, 22)
        Me.IndentToolStripDropDownButton.Text = "Text Indents..."
        Me.IndentToolStripDropDownButton.ToolTipText = "Text Indents..."
        '
        'IndentLeftToolStripMenuItem
        '
        Me.IndentLeftToolStripMenuItem.Image = CType(resources.GetObject("IndentLeftToolStripMenuItem.Image"), System.Drawing.Image)
        Me.IndentLeftToolStripMenuItem.Name = "IndentLeftToolStripMenuItem"
        Me.IndentLeftToolStripMenuItem.Size = New System.Drawing.Size(157, 22)
        Me.IndentLeftToolStripMenuItem.Text = "Indent Left"
        '
        'IndentRightToolStripMenuItem
        '
        Me.IndentRightToolStripMenuItem.Name = "IndentRightToolStripMenuItem"
        Me.IndentRightToolStripMenuItem.Size = New System.Drawing.Size(157, 22)
        Me.IndentRightToolStripMenuItem.Text = "Indent Right"
        '
        'IndentBothToolStripMenuItem
        '
        Me.IndentBothToolStripMenuItem.Name = "IndentBothToolStripMenuItem"
        Me.IndentBothToolStripMenuItem.Size = New System.Drawing.Size(157, 22)
        Me.IndentBothToolStripMenuItem.Text = "Indent Both"
        '
        'HangingIndentToolStripMenuItem
        '
        Me.HangingIndentToolStripMenuItem.Name = "HangingIndentToolStripMenuItem"
        Me.HangingIndentToolStripMenuItem.Size = New System.Drawing.Size(157, 22)
        Me.HangingIndentToolStripMenuItem.Text = "Hanging Indent"
        '
        'FirstlineIndentToolStripMenuItem
        '
        Me.FirstlineIndentToolStripMenuItem.Name = "FirstlineIndentToolStripMenuItem"
        Me.FirstlineIndentToolStripMenuItem.Size = New System.Drawing.Size(157, 22)
        Me.FirstlineIndentToolStripMenuItem.Text = "Firstline Indent"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(154, 6)
        '
        'ClearIndentsToolStripMenuItem
        '
        Me.ClearIndentsToolStripMenuItem.Name = "ClearIndentsToolStripMenuItem"
        Me.ClearIndentsToolStripMenuItem.Size = New System.Drawing.Size(157, 22)
        Me.ClearIndentsToolStripMenuItem.Text = "Clear Indents"
        '
        'BulletsToolStripButton
        '
        Me.BulletsToolStripButton.CheckOnClick = True
        Me.BulletsToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BulletsToolStripButton.Image = My.Resources.Resources.List_BulletsHS
        Me.BulletsToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BulletsToolStripButton.Name = "BulletsToolStripButton"
        Me.BulletsToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.BulletsToolStripButton.Text = "Bullets"
        '
        'MainToolStrip
        '
        Me.MainToolStrip.Dock = System.Windows.Forms.DockStyle.None
        Me.MainToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripButton1, Me.OpenToolStripButton1, Me.SaveToolStripButton1, Me.PrintToolStripButton1, Me.toolStripSeparator8, Me.CutToolStripButton, Me.CopyToolStripButton, Me.PasteToolStripButton, Me.ToolStripSeparator11, Me.UndoToolStripButton, Me.RedoToolStripButton, Me.ToolStripSeparator12, Me.FindToolStripButton, Me.toolStripSeparator9, Me.HelpToolStripButton1})
        Me.MainToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.MainToolStrip.Name = "MainToolStrip"
        Me.MainToolStrip.Size = New System.Drawing.Size(260, 25)
        Me.MainToolStrip.Stretch = True
        Me.MainToolStrip.TabIndex = 3
        Me.MainToolStrip.Text = "Main ToolStrip"
        '
        'NewToolStripButton1
        '
        Me.NewToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.NewToolStripButton1.Image = My.Resources.Resources.NewDocumentHS
        Me.NewToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NewToolStripButton1.Name = "NewToolStripButton1"
        Me.NewToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.NewToolStripButton1.Text = "&New"
        '
        'OpenToolStripButton1
        '
        Me.OpenToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.OpenToolStripButton1.Image = My.Resources.Resources.openfolderHS
        Me.OpenToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.OpenToolStripButton1.Name = "OpenToolStripButton1"
        Me.OpenToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.OpenToolStripButton1.Text = "&Open"
        '
        'SaveToolStripButton1
        '
        Me.SaveToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SaveToolStripButton1.Image = My.Resources.Resources.saveHS
        Me.SaveToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SaveToolStripButton1.Name = "SaveToolStripButton1"
        Me.SaveToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.SaveToolStripButton1.Text = "&Save"
        '
        'PrintToolStripButton1
        '
        Me.PrintToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PrintToolStripButton1.Image = My.Resources.Resources.PrintHS
        Me.PrintToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrintToolStripButton1.Name = "PrintToolStripButton1"
        Me.PrintToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.PrintToolStripButton1.Text = "&Print"
        '
        'toolStripSeparator8
        '
        Me.toolStripSeparator8.Name = "toolStripSeparator8"
        Me.toolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'CutToolStripButton
        '
        Me.CutToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CutToolStripButton.Image = My.Resources.Resources.CutHS
        Me.CutToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CutToolStripButton.Name = "CutToolStripButton"
        Me.CutToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.CutToolStripButton.Text = "Cu&t"
        '
        'CopyToolStripButton
        '
        Me.CopyToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CopyToolStripButton.Image = My.Resources.Resources.CopyHS
        Me.CopyToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CopyToolStripButton.Name = "CopyToolStripButton"
        Me.CopyToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.CopyToolStripButton.Text = "&Copy"
        '
        'PasteToolStripButton
        '
        Me.PasteToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PasteToolStripButton.Image = My.Resources.Resources.PasteHS
        Me.PasteToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PasteToolStripButton.Name = "PasteToolStripButton"
        Me.PasteToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.PasteToolStripButton.Text = "&Paste"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 25)
        '
        'UndoToolStripButton
        '
        Me.UndoToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.UndoToolStripButton.Image = My.Resources.Resources.Edit_UndoHS
        Me.UndoToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.UndoToolStripButton.Name = "UndoToolStripButton"
        Me.UndoToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.UndoToolStripButton.Text = "Undo"
        Me.UndoToolStripButton.ToolTipText = "Undo"
        '
        'RedoToolStripButton
        '
        Me.RedoToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.RedoToolStripButton.Image = My.Resources.Resources.Edit_RedoHS
        Me.RedoToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.RedoToolStripButton.Name = "RedoToolStripButton"
        Me.RedoToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.RedoToolStripButton.Text = "&Redo"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(6, 25)
        '
        'FindToolStripButton
        '
        Me.FindToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.FindToolStripButton.Enabled = False
        Me.FindToolStripButton.Image = My.Resources.Resources.FindHS
        Me.FindToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.FindToolStripButton.Name = "FindToolStripButton"
        Me.FindToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.FindToolStripButton.Text = "&Find"
        '
        'toolStripSeparator9
        '
        Me.toolStripSeparator9.Name = "toolStripSeparator9"
        Me.toolStripSeparator9.Size = New System.Drawing.Size(6, 25)
        Me.toolStripSeparator9.Visible = False
        '
        'HelpToolStripButton1
        '
        Me.HelpToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.HelpToolStripButton1.Image = My.Resources.Resources.Help
        Me.HelpToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.HelpToolStripButton1.Name = "HelpToolStripButton1"
        Me.HelpToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.HelpToolStripButton1.Text = "He&lp"
        Me.HelpToolStripButton1.Visible = False
        '
        'FontDialog1
        '
        Me.FontDialog1.FontMustExist = True
        Me.FontDialog1.ShowApply = True
        Me.FontDialog1.ShowColor = True
        Me.FontDialog1.ShowHelp = True
        '
        'ToolStripPanel
        '
        Me.ToolStripPanel.AllowDrop = True
        Me.ToolStripPanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToolStripPanel.AutoSize = True
        Me.ToolStripPanel.Controls.Add(Me.MainToolStrip)
        Me.ToolStripPanel.Controls.Add(Me.FormatToolStrip)
        Me.ToolStripPanel.Location = New System.Drawing.Point(0, 24)
        Me.ToolStripPanel.Name = "ToolStripPanel"
        Me.ToolStripPanel.Size = New System.Drawing.Size(565, 25)
        Me.ToolStripPanel.TabIndex = 4
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'PrintDialog1
        '
        Me.PrintDialog1.Document = Me.PrintDocument1
        Me.PrintDialog1.UseEXDialog = True
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Document = Me.PrintDocument1
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'PageSetupDialog1
        '
        Me.PageSetupDialog1.Document = Me.PrintDocument1
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(568, 446)
        Me.Controls.Add(Me.ToolStripPanel)
        Me.Controls.Add(Me.Split1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.HelpButton = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "MainForm"
        Me.Text = "WriterPad"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Split1.Panel1.ResumeLayout(False)
        Me.Split1.Panel1.PerformLayout()
        Me.Split1.ResumeLayout(False)
        Me.NavigatorToolStrip.ResumeLayout(False)
        Me.NavigatorToolStrip.PerformLayout()
        Me.FormatToolStrip.ResumeLayout(False)
        Me.FormatToolStrip.PerformLayout()
        Me.MainToolStrip.ResumeLayout(False)
        Me.MainToolStrip.PerformLayout()
        Me.ToolStripPanel.ResumeLayout(False)
        Me.ToolStripPanel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
