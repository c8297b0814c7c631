' Dialog that reports OK or Cancel to its caller and, on load, fills a blank or "Unknown" author
' with the current user's name.
Imports System.Security.Principal

Public Class ProjectDialog

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' ShowDialog returns this value, so the caller can tell whether to read the fields.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub ProjectDialog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' An author the caller set beforehand is kept.
        If txtAuthor.Text.Length = 0 Or txtAuthor.Text = "Unknown" Then
            txtAuthor.Text = GetUserName()
        End If

    End Sub
    ' Get the current users name as Author
    Private Shared Function GetUserName() As String

        If TypeOf (My.User.CurrentPrincipal) Is WindowsPrincipal Then

            Dim parts() As String = Split(My.User.Name, "\")
            Return parts(1)
        Else
            Return My.User.Name
        End If
    End Function
End Class
