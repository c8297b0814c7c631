Imports System.Drawing.Printing

''' <summary>
''' The editor's rich text box, which can also print its text page by page.
''' </summary>
Public Class RichTextBoxAdvanced
    Inherits RichTextBox

    ''' <summary>
    ''' Draws the text from charFrom up to charTo into the page's margins, as many whole lines as
    ''' fit, and returns the index of the first character that was not printed.
    ''' </summary>
    Public Function Print(ByVal charFrom As Integer, ByVal charTo As Integer, ByVal e As PrintPageEventArgs) As Integer
        Try
            Dim text As String = Me.Text.Substring(charFrom, charTo - charFrom)
            Dim format As New StringFormat(StringFormatFlags.LineLimit)
            Dim charactersFitted As Integer
            Dim linesFilled As Integer

            e.Graphics.MeasureString(text, Me.Font, e.MarginBounds.Size, format, charactersFitted, linesFilled)
            e.Graphics.DrawString(text.Substring(0, charactersFitted), Me.Font, Brushes.Black, e.MarginBounds, format)

            Return charFrom + charactersFitted
        Catch ex As Exception
            Throw
        End Try
    End Function

End Class
