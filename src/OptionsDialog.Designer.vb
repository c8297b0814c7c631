<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OptionsDialog
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.lblNavStyle = New System.Windows.Forms.Label
        Me.cboNavStyle = New System.Windows.Forms.ComboBox
        Me.chkIncludeHeaders = New System.Windows.Forms.CheckBox
        Me.lblTextIndent = New System.Windows.Forms.Label
        Me.nudTextIndent = New System.Windows.Forms.NumericUpDown
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.nudTextIndent, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(156, 150)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        '
        'lblNavStyle
        '
        Me.lblNavStyle.AutoSize = True
        Me.lblNavStyle.Location = New System.Drawing.Point(13, 13)
        Me.lblNavStyle.Name = "lblNavStyle"
        Me.lblNavStyle.TabIndex = 2
        Me.lblNavStyle.Text = "Navigator style"
        '
        'cboNavStyle
        '
        Me.cboNavStyle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboNavStyle.Location = New System.Drawing.Point(16, 30)
        Me.cboNavStyle.Name = "cboNavStyle"
        Me.cboNavStyle.Size = New System.Drawing.Size(200, 21)
        Me.cboNavStyle.TabIndex = 3
        '
        'chkIncludeHeaders
        '
        Me.chkIncludeHeaders.AutoSize = True
        Me.chkIncludeHeaders.Location = New System.Drawing.Point(16, 64)
        Me.chkIncludeHeaders.Name = "chkIncludeHeaders"
        Me.chkIncludeHeaders.TabIndex = 4
        Me.chkIncludeHeaders.Text = "Print and export item captions as headers"
        '
        'lblTextIndent
        '
        Me.lblTextIndent.AutoSize = True
        Me.lblTextIndent.Location = New System.Drawing.Point(13, 97)
        Me.lblTextIndent.Name = "lblTextIndent"
        Me.lblTextIndent.TabIndex = 5
        Me.lblTextIndent.Text = "Indent step (pixels)"
        '
        'nudTextIndent
        '
        Me.nudTextIndent.Location = New System.Drawing.Point(16, 114)
        Me.nudTextIndent.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.nudTextIndent.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudTextIndent.Name = "nudTextIndent"
        Me.nudTextIndent.Size = New System.Drawing.Size(80, 20)
        Me.nudTextIndent.TabIndex = 6
        Me.nudTextIndent.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'OptionsDialog
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(314, 191)
        Me.Controls.Add(Me.nudTextIndent)
        Me.Controls.Add(Me.lblTextIndent)
        Me.Controls.Add(Me.chkIncludeHeaders)
        Me.Controls.Add(Me.cboNavStyle)
        Me.Controls.Add(Me.lblNavStyle)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "OptionsDialog"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Options"
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.nudTextIndent, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents lblNavStyle As System.Windows.Forms.Label
    Friend WithEvents cboNavStyle As System.Windows.Forms.ComboBox
    Friend WithEvents chkIncludeHeaders As System.Windows.Forms.CheckBox
    Friend WithEvents lblTextIndent As System.Windows.Forms.Label
    Friend WithEvents nudTextIndent As System.Windows.Forms.NumericUpDown

End Class
