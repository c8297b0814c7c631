Imports PureComponents.Navigator

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    Protected WithEvents Navigator1 As PureComponents.Navigator.Navigator

#Region " Methods "

    Private Sub PrintGroup1_PrintPage(ByVal sender As Object, _
    ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintGroup1.PrintPage
        Dim box As RichTextBoxAdvanced = Me.GetGroupContentBoxed(Me._clickedGroup, Me._includeHeaders)

        Me.checkPrint = box.Print(Me.checkPrint, box.TextLength, e)

        If Me.checkPrint < box.TextLength Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If
    End Sub

    Private Sub PrintNode1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintNode1.BeginPrint

        ' Without this reset, a new node print job would begin where the last one stopped.
        Me.checkPrint = 0

    End Sub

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

    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click, PrintToolStripButton1.Click
        If Me.PrintDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Me.PrintDocument1.Print()
        End If
    End Sub

    Private Sub PrintPreviewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintPreviewToolStripMenuItem.Click

        Me.PrintPreviewDialog1.ShowDialog()

    End Sub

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
