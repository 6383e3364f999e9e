' Stand-in for the outside control library RichTextBoxPrintCtrl: a RichTextBox that lays its own
' content out on printed pages. Only the member that the program calls, Print, is written here.
Namespace RichTextBoxPrintCtrl

    Public Class RichTextBoxPrintCtrl
        Inherits RichTextBox

        ' Draws the characters from charFrom up to charTo inside e.MarginBounds, each in its own font
        ' and colour, and returns the index of the first character that did not fit on the page.
        Public Function Print(ByVal charFrom As Integer, ByVal charTo As Integer,
                              ByVal e As PrintPageEventArgs) As Integer
            Dim content As String = Text
            Dim selStart As Integer = SelectionStart
            Dim selLength As Integer = SelectionLength
            Dim format As New StringFormat(StringFormat.GenericTypographic)
            format.FormatFlags = format.FormatFlags Or StringFormatFlags.MeasureTrailingSpaces
            ' Mono's printer, whose Graphics has the printer's resolution, draws text in points, where
            ' the margins and the preview have hundredths of an inch.
            ' That printer keeps one Graphics for all pages, so the scale is undone at the end.
            Dim state As Drawing2D.GraphicsState = e.Graphics.Save()
            If e.Graphics.DpiX = e.PageSettings.PrinterResolution.X Then e.Graphics.ScaleTransform(0.72F, 0.72F)
            Dim area As Rectangle = e.MarginBounds
            Dim y As Single = area.Top
            Dim pos As Integer = charFrom

            Do While pos < charTo
                ' One printed line: up to the line break, or up to the last space that fits in
                ' the width; a word wider than the page is broken at the margin.
                Dim fonts As New List(Of Font), colors As New List(Of Color), sizes As New List(Of SizeF)
                Dim lineWidth As Single = 0, lineHeight As Single = 0, wrapAt As Integer = 0
                Dim count As Integer = 0, lineBreak As Integer = 0
                Do While pos + count < charTo
                    Me.Select(pos + count, 1)
                    Dim ch As String = content(pos + count)
                    Dim font As Font = SelectionFont
                    ' Sizes are measured, not taken from the font: Mono draws text at the size it
                    ' measures, not at the font's own height.
                    Dim size As SizeF = e.Graphics.MeasureString(If(ch = vbLf, " ", ch), font, PointF.Empty, format)
                    lineHeight = Math.Max(lineHeight, size.Height)
                    If ch = vbLf Then
                        lineBreak = 1
                        Exit Do
                    End If
                    If count > 0 AndAlso lineWidth + size.Width > area.Width Then
                        If wrapAt > 0 Then count = wrapAt
                        Exit Do
                    End If
                    fonts.Add(font)
                    colors.Add(SelectionColor)
                    sizes.Add(size)
                    lineWidth += size.Width
                    count += 1
                    If ch = " " Then wrapAt = count
                Loop

                ' A page always takes at least one line, however tall.
                If y > area.Top AndAlso y + lineHeight > area.Bottom Then Exit Do

                ' Runs of the same font and colour are drawn as one string, on a common bottom.
                Dim x As Single = area.Left
                Dim runStart As Integer = 0
                For i As Integer = 1 To count
                    If i = count OrElse Not fonts(i).Equals(fonts(runStart)) OrElse colors(i) <> colors(runStart) Then
                        Using brush As New SolidBrush(colors(runStart))
                            e.Graphics.DrawString(content.Substring(pos + runStart, i - runStart), fonts(runStart), brush,
                                                  x, y + lineHeight - sizes(runStart).Height, format)
                        End Using
                        For j As Integer = runStart To i - 1
                            x += sizes(j).Width
                        Next
                        runStart = i
                    End If
                Next
                y += lineHeight
                pos += count + lineBreak
            Loop

            e.Graphics.Restore(state)
            Me.Select(selStart, selLength)
            Return pos
        End Function

    End Class

End Namespace
