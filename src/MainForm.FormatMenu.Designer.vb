Partial Class MainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents BoldToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItalicToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UnderlineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BulletsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IndentsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TextAlignToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextCaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FixSpacesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ClearAllFormattingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IncreaseIndentToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DecreaseIndentToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HangingIndentToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FirstlineIndentToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ClearAllIndentsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlignLeftToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlignCenterToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlignRightToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UPPERCASEToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LowercaseToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SentenceCaseToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TitleCaseToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewFromTemplateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FindReplaceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FindNextToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ProjectInfoToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ProjectInfoToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents PageSetupToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintGroup1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintNode1 As System.Drawing.Printing.PrintDocument
End Class
