' Draws a tabular report onto a print page with GDI+. ReportHeader draws a centred title and an
' optional subtitle. PageHeader draws a page label and bold column captions with a black rule
' under them. ReportData draws one data row per call and rules it off in light gray. Columns come
' from one array of x positions, scaled by 2.54 from the left margin, and the last column runs to
' the right edge. ReportData keeps its vertical cursor in a shared field between calls, so the
' first call of a job must pass prtstarted False.
Imports System.Drawing
Imports System.Drawing.Printing

Namespace bribelix
Public Class Print

    ''' <summary>
    ''' An Algin element left at 0 matches none of these values and is handled by the False case in
    ''' the drawing loops.
    ''' </summary>
    Public Enum DataAlgin
        Left = 1
        Center = 2
        Right = 4
    End Enum

    ''' <summary>
    ''' ReportData's cursor, kept between calls so that rows stack down the page; the other methods
    ''' declare their own local of the same name.
    ''' </summary>
    Private Shared CurrentYPosition As Single

    ''' <summary>
    ''' Returns True only when the cursor had already passed the bottom margin; then nothing is
    ''' drawn and the cursor is moved near the top. ColData and Algin need as many elements as posx,
    ''' and ColName is not read.
    ''' </summary>
    Friend Shared Function ReportData(ByVal e As PrintPageEventArgs, ByVal posx() As Integer, ByVal ColName() As String, ByVal ColData() As String, ByVal Algin() As DataAlgin, ByVal prtstarted As Boolean) As Boolean

        Dim leftMargin As Single = e.MarginBounds.X
        Dim W As Integer = posx.Length - 1

        Dim hdrW As Integer = e.MarginBounds.Width
        Dim myHeight4NextLine As Single
        Dim myrect As RectangleF
        Dim maxX As Single = e.MarginBounds.X + e.MarginBounds.Width
        Dim g As Graphics = e.Graphics
        Dim pagefont As New Font("arial", 24, FontStyle.Regular)
        Dim font As New Font("arial", 6, FontStyle.Regular)

        Dim pgF As Pen = New Pen(Color.LightGray)
        pgF.Width = 1

        Dim left As New StringFormat
        Dim cent As New StringFormat
        Dim right As New StringFormat

        left.Alignment = StringAlignment.Near
        cent.Alignment = StringAlignment.Center
        right.Alignment = StringAlignment.Far

        left.FormatFlags = StringFormatFlags.MeasureTrailingSpaces
        cent.FormatFlags = StringFormatFlags.MeasureTrailingSpaces
        right.FormatFlags = StringFormatFlags.MeasureTrailingSpaces

        If prtstarted = False Then
            CurrentYPosition = e.MarginBounds.Top + 70
        End If


        ' Only the starting Y is tested, so a row that starts above the bottom margin is drawn in
        ' full even when it runs past it.
        If CurrentYPosition > e.MarginBounds.Y + e.MarginBounds.Height Then
            ReportData = True
            CurrentYPosition = e.MarginBounds.Top + 50 - pagefont.Height
        Else
            ReportData = False
            Dim column As Integer
            Dim colwidth As Single
            Dim datacol() As String
            Dim datalinecount As Integer = 1

            For column = 0 To W
                colwidth = 0
                ' Example: posx {0, 40, 100} gives widths of 96.6 and 147.4 for the first two
                ' columns. With a margin width of 650, the last column gets 650 - 254 - 5 = 391.
                If column < W Then
                    colwidth = CSng((posx(column + 1) - posx(column)) * 2.54) - 5
                Else
                    colwidth = (hdrW - (posx(column) * 2.54)) - 5
                End If

                ' Cells are split on CRLF only to count their lines. The row takes the height of
                ' its tallest cell, so cells "a" and "b" CRLF "c" give datalinecount 2.
                datacol = Split(ColData(column), vbCrLf)
                If datalinecount < datacol.Length Then
                    datalinecount = datacol.Length
                End If

                myHeight4NextLine = CSng(font.Height * datacol.Length)

                myrect = New RectangleF(leftMargin + CSng(posx(column) * 2.54), CurrentYPosition, colwidth, myHeight4NextLine)

                ' Select Case True runs the first case that holds; an Algin value of 0 equals
                ' False and is drawn near-aligned, the same as Left.
                Select Case True
                    Case (Algin(column) = False)
                        g.DrawString(ColData(column), font, Brushes.Black, myrect, left)
                    Case (Algin(column) = DataAlgin.Left)
                        g.DrawString(ColData(column), font, Brushes.Black, myrect, left)
                    Case (Algin(column) = DataAlgin.Center)
                        g.DrawString(ColData(column), font, Brushes.Black, myrect, cent)
                    Case (Algin(column) = DataAlgin.Right)
                        g.DrawString(ColData(column), font, Brushes.Black, myrect, right)
                End Select
            Next
            ' Advance by the tallest cell, draw the gray rule there, then add 2 so the next row
            ' starts just below the rule.
            myHeight4NextLine = CSng(font.Height * datalinecount)
            CurrentYPosition += myHeight4NextLine
            g.DrawLine(pgF, leftMargin, CurrentYPosition, maxX, CurrentYPosition)
            CurrentYPosition += 2
        End If
        pagefont.Dispose()
        font.Dispose()
        pgF.Dispose()
        left.Dispose()
        cent.Dispose()
        right.Dispose()
    End Function

    ''' <summary>
    ''' Uses the same posx layout as ReportData, so captions line up with the data, and leaves
    ''' ReportData's cursor unchanged.
    ''' </summary>
    Friend Shared Sub PageHeader(ByVal e As PrintPageEventArgs, ByVal posx() As Integer, ByVal ColName() As String, ByVal myPage As Integer, ByVal Algin() As DataAlgin, Optional ByVal DataHeaderFontSize As Integer = 12)

        Dim topMargin As Integer = e.MarginBounds.Y
        Dim CurrentYPosition As Integer
        Dim myRect As RectangleF
        Dim leftMargin As Integer = e.MarginBounds.X
        Dim hdrW As Integer = e.MarginBounds.Width

        Dim g As Graphics = e.Graphics

        Dim pagefont As New Font("arial", 24, FontStyle.Regular)
        Dim hdrfont As New Font("arial", DataHeaderFontSize, FontStyle.Bold)
        Dim font As New Font("arial", 8, FontStyle.Regular)
        Dim pgF As Pen = New Pen(Color.Black) With {
            .Width = 2
        }
        Dim left As New StringFormat With {
            .Alignment = StringAlignment.Near
        }
        Dim cent As New StringFormat With {
            .Alignment = StringAlignment.Center
        }
        Dim right As New StringFormat With {
            .Alignment = StringAlignment.Far
        }

        Dim W As Integer = posx.Length - 1
        left.FormatFlags = StringFormatFlags.MeasureTrailingSpaces
        cent.FormatFlags = StringFormatFlags.MeasureTrailingSpaces
        right.FormatFlags = StringFormatFlags.MeasureTrailingSpaces

        ' Page 1 puts the label 20 units below the top margin. Later pages start from a local Y of
        ' 0 plus the 24-point font height, which does not depend on the margin.
        If myPage = 1 Then
            CurrentYPosition = topMargin + 20
            myRect = New RectangleF(leftMargin, CurrentYPosition, hdrW, font.Height)

            g.DrawString($"{My.Resources.strReportPage} - {myPage}", font, Brushes.Black, myRect, cent)
            CurrentYPosition += (font.Height + 10)

        Else
            myRect = New RectangleF(leftMargin, CurrentYPosition + pagefont.Height, hdrW, font.Height)
            g.DrawString($"{My.Resources.strReportPage} - {myPage}", font, Brushes.Black, myRect, cent)
            CurrentYPosition += ((font.Height + 10) + pagefont.Height)
        End If

        For column = 0 To W
            Dim colwidth As Single = 0
            If column < W Then
                colwidth = CSng((posx(column + 1) - posx(column)) * 2.54) - 5
            Else
                colwidth = (hdrW - (posx(column) * 2.54)) - 5
            End If
            myRect = New RectangleF(leftMargin + CSng(posx(column) * 2.54), CurrentYPosition, colwidth, hdrfont.Height)
            Select Case True
                Case (Algin(column) = False)
                    g.DrawString(ColName(column), hdrfont, Brushes.Black, myRect, left)
                Case (Algin(column) = DataAlgin.Left)
                    g.DrawString(ColName(column), hdrfont, Brushes.Black, myRect, left)
                Case (Algin(column) = DataAlgin.Center)
                    g.DrawString(ColName(column), hdrfont, Brushes.Black, myRect, cent)
                Case (Algin(column) = DataAlgin.Right)
                    g.DrawString(ColName(column), hdrfont, Brushes.Black, myRect, right)
            End Select
        Next
        CurrentYPosition += hdrfont.Height
        g.DrawLine(pgF, leftMargin, CurrentYPosition, leftMargin + hdrW, CurrentYPosition)

        pagefont.Dispose()
        hdrfont.Dispose()
        font.Dispose()
        pgF.Dispose()
        left.Dispose()
        cent.Dispose()
        right.Dispose()
    End Sub

    ''' <summary>
    ''' Draws the title centred, an optional centred subtitle under it, then a right-aligned line;
    ''' rightMargin holds the margin width and serves as every rectangle's width.
    ''' </summary>
    Friend Shared Sub ReportHeader(ByVal e As PrintPageEventArgs, ByVal Titel As String, Optional ByVal SubTitel As String = "", Optional Datum As String = "")
        Dim leftMargin As Single = e.MarginBounds.X
        Dim rightMargin As Single = e.MarginBounds.Width
        Dim CurrentYPosition As Single
        Dim myrectf As RectangleF

        Dim g As Graphics = e.Graphics
        Dim rptsubttlfont As New Font("arial", 8, FontStyle.Regular)
        Dim rpttitlfont As New Font("arial", 24, FontStyle.Regular)
        Dim font As New Font("arial", 12, FontStyle.Regular)
        Dim right As New StringFormat
        Dim center As New StringFormat
        right.Alignment = StringAlignment.Far
        center.Alignment = StringAlignment.Center

        center.FormatFlags = StringFormatFlags.MeasureTrailingSpaces
        right.FormatFlags = StringFormatFlags.MeasureTrailingSpaces

        Dim topMargin As Single = e.MarginBounds.Y
        Dim rptTitl As String = String.Empty
        ' CurrentYPosition is still 0 here, so the title sits one title-font height below the page
        ' top; the cursor is based on the top margin only afterwards.
        myrectf = New RectangleF(leftMargin, CurrentYPosition + rpttitlfont.Height, rightMargin, rpttitlfont.Height)
        g.DrawString(Titel, rpttitlfont, Brushes.Black, myrectf, center)

        CurrentYPosition = topMargin + rpttitlfont.Height

        If SubTitel.Length > 0 Then
            Dim aData() As String = Split(SubTitel, vbCrLf, -1, CompareMethod.Text)
            ' The subtitle height is its CRLF line count times the 8-point line height.
            Dim hgtT As Integer = (rptsubttlfont.Height * aData.Length)
            myrectf = New RectangleF(leftMargin, CurrentYPosition, rightMargin, hgtT)
            g.DrawString(SubTitel, rptsubttlfont, Brushes.Black, myrectf, center)
            CurrentYPosition += hgtT
        End If

        ' Both Nothing and an empty string compare equal to vbNullString, so either one is
        ' replaced with today's short date.
        If Datum = vbNullString Then
            Datum = Date.Today.ToShortDateString
        End If

        myrectf = New RectangleF(leftMargin, CurrentYPosition, rightMargin, font.Height)
        g.DrawString(rptTitl, font, Brushes.Black, myrectf, right)

        rpttitlfont.Dispose()
        rptsubttlfont.Dispose()
        font.Dispose()
        right.Dispose()
        center.Dispose()
    End Sub

End Class
End Namespace
