Imports System.Drawing.Printing

''' <summary>
''' Prints a text in Font, page after page, between the page's margins: each line is wrapped to the
''' margin width and a page takes as many lines as fit; the rest go on the next page.
''' </summary>
Public Class TextPrint
    Inherits PrintDocument

    Public Font As Font
    Private m_Text As String
    Private m_Lines() As String
    ''' <summary>The next line to print; set back to the first line when a print job begins.</summary>
    Private m_NextLine As Integer

    Public Sub New(ByVal text As String)
        MyBase.New()
        m_Text = text
    End Sub

    Protected Overrides Sub OnBeginPrint(ByVal e As PrintEventArgs)
        MyBase.OnBeginPrint(e)
        ' RichTextBox text ends its lines with LF alone, a file's text with CRLF.
        m_Lines = Split(Replace(m_Text, vbCr, ""), vbLf)
        m_NextLine = 0
    End Sub

    Protected Overrides Sub OnPrintPage(ByVal e As PrintPageEventArgs)
        MyBase.OnPrintPage(e)
        ' Laid out in points (the margins come in hundredths of an inch): on a printer page, Mono
        ' places text in points whatever the page unit.
        e.Graphics.PageUnit = GraphicsUnit.Point
        Dim area As RectangleF = RectangleF.FromLTRB(e.MarginBounds.Left * 0.72F, e.MarginBounds.Top * 0.72F, e.MarginBounds.Right * 0.72F, e.MarginBounds.Bottom * 0.72F)
        Dim y As Single = area.Top
        Do While m_NextLine < m_Lines.Length
            ' An empty line is measured as a space so that it still takes a line's height.
            Dim sLine As String = If(m_Lines(m_NextLine) = "", " ", m_Lines(m_NextLine))
            Dim height As Single = e.Graphics.MeasureString(sLine, Font, CInt(area.Width)).Height
            ' A line that does not fit goes to the next page, unless the page is still empty (a
            ' line taller than the page is printed, clipped, rather than never).
            If y + height > area.Bottom AndAlso y > area.Top Then Exit Do
            e.Graphics.DrawString(sLine, Font, Brushes.Black, New RectangleF(area.Left, y, area.Width, height))
            y += height
            m_NextLine += 1
        Loop
        e.HasMorePages = m_NextLine < m_Lines.Length
    End Sub

End Class
