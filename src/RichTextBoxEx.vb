Imports System.Drawing.Printing

''' <summary>
''' A RichTextBox that lays its text out on printed pages. It draws with Graphics, each character in
''' the font and colour that the box holds for it, since Mono's RichTextBox has no EM_FORMATRANGE.
''' </summary>
Public Class RichTextBoxEx
    Inherits RichTextBox

    ' The font and colour of each character, read at the first page and kept until FormatRangeDone.
    Private CharFonts As Font()
    Private CharColours As Color()

    ''' <summary>
    ''' Lays out the characters from charFrom to charTo inside e.MarginBounds, wrapping at the last
    ''' space before the margin, and draws them unless measureOnly. Returns the index of the first
    ''' character that did not fit on the page, or charTo when all did.
    ''' </summary>
    Public Function FormatRange(measureOnly As Boolean, e As PrintPageEventArgs, charFrom As Integer, charTo As Integer) As Integer
        If CharFonts Is Nothing Then ReadCharacterFormats()

        Dim g As Graphics = e.Graphics
        Dim Characters As String = Text
        Dim Layout As New StringFormat(StringFormat.GenericTypographic)
        Layout.FormatFlags = Layout.FormatFlags Or StringFormatFlags.MeasureTrailingSpaces
        Dim Bounds As Rectangle = e.MarginBounds
        Dim LineTop As Single = Bounds.Top
        ' Mono's printer pages take text one point to a unit, where MarginBounds counts hundredths
        ' of an inch, so there the text is drawn scaled to land where .NET puts it.
        If Type.GetType("Mono.Runtime") IsNot Nothing Then g.Transform = New Drawing2D.Matrix(0.72F, 0, 0, 0.72F, 0, 0)
        Dim LineStart As Integer = charFrom

        Do While LineStart < charTo
            ' Find where the line ends: after a newline, after the last space that fits, or at the
            ' first character past the margin when the line has no space.
            Dim LineEnd As Integer = LineStart
            Dim BreakAfterSpace As Integer = -1
            Dim LineWidth As Single = 0
            Dim CharWidths As New List(Of Single)
            Do While LineEnd < charTo
                Dim Character As Char = Characters(LineEnd)
                If Character = vbLf Then
                    LineEnd += 1
                    Exit Do
                End If
                Dim CharWidth As Single = CharacterWidth(g, Character, CharFonts(LineEnd), Layout)
                If LineWidth + CharWidth > Bounds.Width AndAlso LineEnd > LineStart Then
                    If BreakAfterSpace > 0 Then LineEnd = BreakAfterSpace
                    Exit Do
                End If
                LineWidth += CharWidth
                CharWidths.Add(CharWidth)
                LineEnd += 1
                If Character = " "c Then BreakAfterSpace = LineEnd
            Loop

            ' The characters share a baseline under the tallest ascent.
            Dim Ascent As Single = 0
            Dim Descent As Single = 0
            For Index As Integer = LineStart To LineEnd - 1
                Ascent = Math.Max(Ascent, FontAscent(g, CharFonts(Index)))
                Descent = Math.Max(Descent, CharFonts(Index).GetHeight(g) - FontAscent(g, CharFonts(Index)))
            Next
            If LineTop + Ascent + Descent > Bounds.Bottom AndAlso LineTop > Bounds.Top Then Return LineStart

            If Not measureOnly Then
                Dim X As Single = Bounds.Left
                For Index As Integer = LineStart To LineEnd - 1
                    If Not Char.IsControl(Characters(Index)) Then
                        Using Brush As New SolidBrush(CharColours(Index))
                            g.DrawString(Characters(Index), CharFonts(Index), Brush, X, LineTop + Ascent - FontAscent(g, CharFonts(Index)), Layout)
                        End Using
                        X += CharWidths(Index - LineStart)
                    End If
                Next
            End If

            LineTop += Ascent + Descent
            LineStart = LineEnd
        Loop

        Return charTo
    End Function

    ''' <summary>
    ''' Mono's RichTextBox selects nothing here once its Rtf has been set.
    ''' </summary>
    Public Shadows Sub SelectAll()
        [Select](0, TextLength)
    End Sub

    ''' <summary>
    ''' Pastes as RichTextBox does. After rich text is pasted Mono's RichTextBox appends later text
    ''' in the pasted format, whatever format is set for it, so the box reloads its own Rtf.
    ''' </summary>
    Public Shadows Sub Paste()
        MyBase.Paste()
        Rtf = Rtf
        [Select](TextLength, 0)
    End Sub

    ''' <summary>
    ''' Frees the character formats that FormatRange keeps between pages.
    ''' </summary>
    Public Sub FormatRangeDone()
        CharFonts = Nothing
        CharColours = Nothing
    End Sub

    Private Sub ReadCharacterFormats()
        ReDim CharFonts(TextLength - 1)
        ReDim CharColours(TextLength - 1)
        For Index As Integer = 0 To TextLength - 1
            [Select](Index, 1)
            CharFonts(Index) = If(SelectionFont, Font)
            CharColours(Index) = SelectionColor
        Next
    End Sub

    ''' <summary>
    ''' Line ends and other control characters take no room.
    ''' </summary>
    Private Function CharacterWidth(g As Graphics, Character As Char, CharFont As Font, Layout As StringFormat) As Single
        If Char.IsControl(Character) Then Return 0
        Return g.MeasureString(Character, CharFont, PointF.Empty, Layout).Width
    End Function

    Private Function FontAscent(g As Graphics, CharFont As Font) As Single
        Return CharFont.GetHeight(g) * CharFont.FontFamily.GetCellAscent(CharFont.Style) / CharFont.FontFamily.GetLineSpacing(CharFont.Style)
    End Function

End Class
