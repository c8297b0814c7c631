Imports PureComponents.Navigator

''' <summary>
''' Checks that the options dialog stores settings on OK and discards them on Cancel.
''' CreateOptionsDialog fills a new dialog from the stored settings, and ApplyOptions acts on the
''' dialog result. Also checks the About text and that the help page sits in the program's folder.
''' </summary>
Public Class ToolsTests

    <Fact>
    Public Sub OptionsOkStoresTheSettingsAndCancelKeepsThem()
        Using form As MainForm = OpenForm()
            Using dialog As OptionsDialog = form.CreateOptionsDialog()
                ' The combo box index is set from the NavStyle enum value, so the list's order
                ' must match the enum.
                dialog.cboNavStyle.SelectedIndex = MainForm.NavStyle.Ocean
                dialog.chkIncludeHeaders.Checked = True
                dialog.nudTextIndent.Value = 40
                form.ApplyOptions(dialog, DialogResult.OK)
            End Using
            Dim oceanColor As Color = NavigatorOf(form).BackColor
            ' Ocean must colour the navigator with something other than the default window colour.
            Assert.NotEqual(SystemColors.Window, oceanColor)

            Using dialog As OptionsDialog = form.CreateOptionsDialog()
                ' A fresh dialog shows the stored settings, which proves OK saved all three
                ' values.
                Assert.Equal("Ocean", dialog.cboNavStyle.Text)
                Assert.True(dialog.chkIncludeHeaders.Checked)
                Assert.Equal(40D, dialog.nudTextIndent.Value)
                dialog.cboNavStyle.SelectedIndex = MainForm.NavStyle.SkyDark
                ' Cancel must leave the navigator's colour as it was, even though the dialog holds
                ' a different style.
                form.ApplyOptions(dialog, DialogResult.Cancel)
            End Using
            Assert.Equal(oceanColor, NavigatorOf(form).BackColor)
        End Using
    End Sub

    <Fact>
    Public Sub AboutShowsTheProgramsTitleAndVersion()
        Using form As MainForm = OpenForm()
            Assert.StartsWith("WriterPad 1.0.0", form.AboutText())
        End Using
    End Sub

    <Fact>
    Public Sub HelpPageShipsBesideTheProgram()
        Using form As MainForm = OpenForm()
            form.ContentsToolStripMenuItem.PerformClick()
            ' The help page file must sit in the test run's base directory, next to the program.
            Assert.True(IO.File.Exists(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "WriterPad.htm")))
        End Using
    End Sub

End Class
