Imports System.Drawing.Printing

Namespace Global.SollaRio.PrintStuff
    ''' <summary>
    ''' A RichTextBox that prints its text page by page with System.Drawing, word-wrapped within
    ''' the page's margins, with tab stops every half inch so that tabbed columns stay in line.
    ''' </summary>
    Public Class RichTextBoxEx
        Inherits RichTextBox

        ''' <summary>The tab stop interval in points: half an inch, as in the text box.</summary>
        Private Const TabWidth As Single = 36
        Private m_format As StringFormat
        Private m_font As Font
        Private m_tabWidth As Single

        ''' <summary>
        ''' Lays the text from charFrom up to charTo on e.Graphics within e.MarginBounds and
        ''' returns the index of the first character that did not fit. With measureOnly True
        ''' nothing is drawn.
        ''' </summary>
        Public Function FormatRange(ByVal measureOnly As Boolean, ByVal e As PrintPageEventArgs, ByVal charFrom As Integer, ByVal charTo As Integer) As Integer
            ' Lays out in points, which text and lines share on every printer; the margins come
            ' in hundredths of an inch.
            e.Graphics.PageUnit = GraphicsUnit.Point
            Dim margins As Rectangle = e.MarginBounds
            Dim bounds As New RectangleF(margins.X * 0.72F, margins.Y * 0.72F, margins.Width * 0.72F, margins.Height * 0.72F)
            Dim content As String = Text
            If m_font Is Nothing Then PrepareFont(e.Graphics, content, bounds.Width)
            Dim lineHeight As Single = m_font.GetHeight(e.Graphics)
            Dim x As Single = bounds.Left
            Dim y As Single = bounds.Top
            Dim i As Integer = charFrom
            charTo = Math.Min(charTo, content.Length)
            Do While i < charTo
                Dim c As Char = content(i)
                If c = ControlChars.Lf Then
                    x = bounds.Left
                    y += lineHeight
                    i += 1
                ElseIf c = ControlChars.Cr Then
                    i += 1
                ElseIf c = ControlChars.Tab Then
                    x = bounds.Left + NextTab(x - bounds.Left)
                    i += 1
                Else
                    ' A word with the spaces before it; it moves to a new line when it would
                    ' pass the right margin.
                    Dim wordEnd As Integer = i
                    Do While wordEnd < charTo AndAlso content(wordEnd) = " "c
                        wordEnd += 1
                    Loop
                    Do While wordEnd < charTo AndAlso (" " & vbTab & vbCr & vbLf).IndexOf(content(wordEnd)) < 0
                        wordEnd += 1
                    Loop
                    Dim word As String = content.Substring(i, wordEnd - i)
                    Dim width As Single = e.Graphics.MeasureString(word, m_font, PointF.Empty, m_format).Width
                    If x + width > bounds.Right AndAlso x > bounds.Left Then
                        x = bounds.Left
                        y += lineHeight
                        word = word.TrimStart(" "c)
                        width = e.Graphics.MeasureString(word, m_font, PointF.Empty, m_format).Width
                    End If
                    If y + lineHeight > bounds.Bottom Then Return i
                    If Not measureOnly Then e.Graphics.DrawString(word, m_font, Brushes.Black, x, y, m_format)
                    x += width
                    i = wordEnd
                End If
                If y + lineHeight > bounds.Bottom AndAlso i < charTo Then Return i
            Loop
            Return i
        End Function

        ''' <summary>
        ''' Picks the print font: the text box's font, made smaller when a tabbed line would not
        ''' fit in the page's width, so that no column has to wrap.
        ''' </summary>
        Private Sub PrepareFont(ByVal g As Graphics, ByVal content As String, ByVal pageWidth As Single)
            m_format = CType(StringFormat.GenericTypographic.Clone, StringFormat)
            m_format.FormatFlags = m_format.FormatFlags Or StringFormatFlags.MeasureTrailingSpaces
            m_tabWidth = TabWidth
            Dim widest As Single = 0
            For Each line As String In content.Split(ControlChars.Lf)
                If line.Contains(vbTab) Then
                    Dim parts() As String = line.TrimEnd(ControlChars.Cr).Split(ControlChars.Tab)
                    Dim x As Single = 0
                    For p As Integer = 0 To parts.Length - 1
                        If p > 0 Then x = NextTab(x)
                        x += g.MeasureString(parts(p), Font, PointF.Empty, m_format).Width
                    Next
                    widest = Math.Max(widest, x)
                End If
            Next
            ' Widths are measured in whole units, so the smaller font gets a little room to spare.
            Dim scale As Single = If(widest > pageWidth, pageWidth / widest * 0.95F, 1)
            m_tabWidth = TabWidth * scale
            m_font = New Font(Font.FontFamily, Font.SizeInPoints * scale, Font.Style)
        End Sub

        Private Function NextTab(ByVal x As Single) As Single
            ' The small allowance keeps a position that is already on a stop, give or take
            ' rounding, from taking that stop again.
            Return CSng((Math.Floor(x / m_tabWidth + 0.001) + 1) * m_tabWidth)
        End Function

        ''' <summary>Frees what FormatRange kept for the print job.</summary>
        Public Sub FormatRangeDone()
            If m_format IsNot Nothing Then m_format.Dispose()
            If m_font IsNot Nothing Then m_font.Dispose()
            m_format = Nothing
            m_font = Nothing
        End Sub
    End Class
End Namespace
