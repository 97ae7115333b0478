Imports System.Drawing.Printing

''' <summary>
''' Drives the notes window through its buttons and menus, then checks its labels and boxes against
''' what Server.GetGeneralNotes reads back from the database.
''' </summary>
Public Class GeneralNotesTests

    <Fact>
    Public Sub NewThenSaveAddsTheNoteWithItsApostropheAndCountsIt()
        UseNewDatabase()
        Using Notes = Show(Of FrmGeneralNotes)()
            Notes.btnNew.PerformClick()
            Notes.txtSubject.Text = "Bob's QSL card"
            Notes.txtNote.Text = "Card from VK3XYZ arrived."
            Notes.btnSave.PerformClick()

            Assert.Equal("General Notes (1)", Notes.lblGeneralNotes.Text)
            Assert.Equal("", Notes.lblActiveMode.Text)
            ' An empty search text takes the @p0 = '' branch of GetGeneralNotes, so every note
            ' comes back, newest first; with one note, Rows(0) is the one just saved.
            Dim Saved As DataRow = Common.Server.GetGeneralNotes("").Rows(0)
            Assert.Equal("Bob's QSL card", Saved("Subject"))
            ' The note is expected to be stored with today's date as yyyy-MM-dd text, not in the
            ' date picker's short form.
            Assert.Equal(Today.ToString("yyyy-MM-dd"), Saved("NoteDate"))
        End Using
    End Sub

    <Fact>
    Public Sub EditThenSaveChangesTheSelectedNoteAndCancelDropsAnEdit()
        UseNewDatabase()
        AddNote("Antenna", "Dipole for 40m", "2026-11-30")
        Using Notes = Show(Of FrmGeneralNotes)()
            Assert.Equal("Antenna", Notes.txtSubject.Text)
            Assert.Equal(New Date(2026, 11, 30), Notes.dtpNoteDate.Value.Date)

            Notes.btnEdit.PerformClick()
            Assert.Equal("Edit Note", Notes.lblActiveMode.Text)
            Notes.txtSubject.Text = "Antenna tuned"
            Notes.btnSave.PerformClick()
            ' A second edit is cancelled, so the subject must go back to the saved text and not
            ' keep Dropped.
            Notes.btnEdit.PerformClick()
            Notes.txtSubject.Text = "Dropped"
            Notes.btnCancel.PerformClick()

            Assert.Equal("General Notes (1)", Notes.lblGeneralNotes.Text)
            Assert.Equal("Antenna tuned", Notes.txtSubject.Text)
            ' The count staying at 1 means the save changed the existing row and added none, which
            ' in UpdateGeneralNotes is the non-zero PkID path.
            Assert.Equal("Antenna tuned", Common.Server.GetGeneralNotes("").Rows(0)("Subject"))
        End Using
    End Sub

    <Fact>
    Public Sub SaveWithSubjectAndDetailsBlankSaysNotesMissingAndSavesNothing()
        UseNewDatabase()
        Using Notes = Show(Of FrmGeneralNotes)()
            Notes.btnNew.PerformClick()
            ' A subject of only spaces, with the note body still empty, is expected to count as
            ' blank.
            Notes.txtSubject.Text = "  "
            Notes.btnSave.PerformClick()

            Assert.StartsWith("Notes missing.", MessageBoxTexts.Single())
            Assert.Equal("New Note", Notes.lblActiveMode.Text)
            Assert.Equal(0, Common.Server.GetGeneralNotes("").Rows.Count)
            ' Cancel ends the New Note mode before the Using block disposes the window.
            Notes.btnCancel.PerformClick()
        End Using
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheSelectedNoteOnlyWhenConfirmed()
        UseNewDatabase()
        AddNote("Keep", "", "2026-01-01")
        AddNote("Remove", "", "2026-02-01")
        Using Notes = Show(Of FrmGeneralNotes)()
            ' Remove has the later NoteDate, so it sorts first under NoteDate DESC and is the
            ' selected note that the confirmation names.
            MessageBoxAnswer = "No"
            Notes.btnDelete.PerformClick()
            Assert.Contains("Remove", MessageBoxTexts.Single())
            Assert.Equal("General Notes (2)", Notes.lblGeneralNotes.Text)

            MessageBoxAnswer = "Yes"
            Notes.btnDelete.PerformClick()
            Assert.Equal("General Notes (1)", Notes.lblGeneralNotes.Text)
            Assert.Equal("Keep", Common.Server.GetGeneralNotes("").Rows(0)("Subject"))
        End Using
    End Sub

    <Fact>
    Public Sub FindMatchesAnyFieldWithUnderscoreForOneCharacterAndXRestoresTheList()
        UseNewDatabase()
        AddNote("QSL card", "", "2026-01-01")
        AddNote("Antenna", "Sent QSL", "2026-01-02")
        AddNote("Contest", "", "2026-03-15")
        Using Notes = Show(Of FrmGeneralNotes)()
            ' In LIKE, _ stands for any one character, so %Q_L% matches the QSL card subject and
            ' the Sent QSL details: two notes.
            Notes.txtSearch.Text = "Q_L"
            Assert.Equal("Matching Notes (2)", Notes.lblGeneralNotes.Text)
            ' 03-1 occurs only in the Contest note's NoteDate, 2026-03-15, which shows that dates
            ' are searched too.
            Notes.txtSearch.Text = "03-1"
            Assert.Equal("Contest", Notes.dgvGeneralNotes.Rows.Cast(Of DataGridViewRow).Single().Cells("Subject").Value)

            ClickOn(Notes.lblCloseSearch)
            Assert.Equal("Find", Notes.txtSearch.Text)
            Assert.Equal("General Notes (3)", Notes.lblGeneralNotes.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ClosingIsRefusedWhileEditingAndBothWindowsReopenWhereTheyWereClosed()
        UseNewDatabase()
        AddNote("Antenna", "", "2026-01-01")
        Dim Notes = Show(Of FrmGeneralNotes)()
        Notes.btnEdit.PerformClick()
        ' Closing during an edit must be refused: the window stays undisposed, and only after
        ' Cancel does the next Close go through.
        Notes.Close()
        Assert.StartsWith("Please Save or Cancel", MessageBoxTexts.Single())
        Assert.False(Notes.IsDisposed)
        Notes.btnCancel.PerformClick()
        ' The bounds and column width set here are what the reopened windows are expected to
        ' restore.
        Notes.Bounds = New Rectangle(120, 80, 900, 700)
        Notes.dgvGeneralNotes.Columns("Subject").Width = 222
        Notes.Close()

        Dim Statistics = Show(Of FrmStatistics)()
        Statistics.Bounds = New Rectangle(60, 40, 1000, 650)
        Statistics.Close()

        Using Reopened = Show(Of FrmGeneralNotes)()
            Assert.Equal(New Rectangle(120, 80, 900, 700), Reopened.Bounds)
            Assert.Equal(222, Reopened.dgvGeneralNotes.Columns("Subject").Width)
        End Using
        Using Reopened = Show(Of FrmStatistics)()
            Assert.Equal(New Rectangle(60, 40, 1000, 650), Reopened.Bounds)
        End Using
    End Sub

    <Fact>
    Public Sub StyleButtonsToggleOnTheSelectionAndTheMenuCutsAndPastes()
        UseNewDatabase()
        Using Notes = Show(Of FrmGeneralNotes)()
            Notes.txtNote.Text = "Hello world"
            ' Each button is clicked twice on the same five characters: the first click adds its
            ' style and the second takes it away, leaving Regular.
            For Each Style In {(Notes.cmdBold, FontStyle.Bold), (Notes.CmdItalics, FontStyle.Italic),
                               (Notes.CmdUnderline, FontStyle.Underline), (Notes.CmdStrikethru, FontStyle.Strikeout)}
                Notes.txtNote.Select(0, 5)
                Style.Item1.PerformClick()
                Assert.Equal(Style.Item2, Notes.txtNote.SelectionFont.Style)
                Style.Item1.PerformClick()
                Assert.Equal(FontStyle.Regular, Notes.txtNote.SelectionFont.Style)
            Next

            ' A new size keeps the style, also when selecting the text sets the size box again.
            Notes.txtNote.Select(0, 5)
            Notes.cmdBold.PerformClick()
            Notes.cboFontSize.SelectedItem = 12.0F
            Notes.txtNote.Select(7, 0)
            Notes.txtNote.Select(0, 5)
            Assert.Equal((12.0F, FontStyle.Bold), (Notes.txtNote.SelectionFont.Size, Notes.txtNote.SelectionFont.Style))

            ' Cutting Hello leaves " world"; pasting at the end gives " worldHello", and TrimEnd
            ' drops any line feeds the box holds after the paste.
            Notes.CutMenuItem.PerformClick()
            Notes.txtNote.Select(Notes.txtNote.TextLength, 0)
            Notes.PasteMenuItem.PerformClick()
            Assert.Equal(" worldHello", Notes.txtNote.Text.TrimEnd(vbLf))
        End Using
    End Sub

    <Fact>
    Public Sub PrintLaysTheSelectedNotesOutUnderTheHeadingInTheirFormats()
        UseNewDatabase()
        AddNote("Contest summary", "Worked 20m and 40m", "2026-01-01")
        AddNote("QSL card", "Card arrived", "2026-02-01")
        Using Notes = Show(Of FrmGeneralNotes)()
            ' The newer note's body is rich text, as a saved edit leaves it.
            Notes.btnEdit.PerformClick()
            Notes.txtNote.Select(0, 4)
            Notes.cmdBold.PerformClick()
            ' Print waits for the edit to be saved, and leaves it as it is.
            Notes.btnPrint.PerformClick()
            Assert.StartsWith("Please Save or Cancel", MessageBoxTexts.Single())
            ' The bold from the unsaved edit must still be on the first four characters after the
            ' refused print.
            Assert.True(Notes.txtNote.SelectionFont.Bold)
            Notes.btnSave.PerformClick()
            For Each Row As DataGridViewRow In Notes.dgvGeneralNotes.Rows
                Row.Selected = True
            Next
            ' With no printer here Print fails after the layout, inside the handler's Try.
            Notes.btnPrint.PerformClick()

            ' rtbExPrintFormat holds the text laid out for printing, so its contents can be
            ' checked without a printer.
            Dim Printed As String = Notes.rtbExPrintFormat.Text
            Assert.StartsWith("General Notes from", Printed)
            ' Both notes are selected, so both subjects, both bodies and the count line must
            ' appear.
            For Each Part In {"QSL card", "Card arrived", "Contest summary", "Worked 20m and 40m", "2 notes printed"}
                Assert.Contains(Part, Printed)
            Next
            ' Selecting one character reads its colour the way ReadCharacterFormats does; the
            ' subject is expected in blue.
            Notes.rtbExPrintFormat.Select(Printed.IndexOf("Contest summary"), 1)
            Assert.Equal(Color.Blue.ToArgb(), Notes.rtbExPrintFormat.SelectionColor.ToArgb())
        End Using
    End Sub

    <Fact>
    Public Sub FormatRangePagesALongNoteAtLineStartsAndFitsAShortOneOnOnePage()
        UseNewDatabase()
        ' Counted in hundredths of an inch, the bitmap is 8.5 by 11 inches, and the margins leave
        ' an inch on each side: 100 + 650 + 100 = 850 across and 100 + 900 + 100 = 1100 down.
        Using Notes = Show(Of FrmGeneralNotes)(), Page As New Bitmap(850, 1100), g As Graphics = Graphics.FromImage(Page)
            Dim Box As RichTextBoxEx = Notes.rtbExPrintFormat
            Dim Args As New PrintPageEventArgs(g, New Rectangle(100, 100, 650, 900), New Rectangle(0, 0, 850, 1100), Nothing)
            ' The 150 lines are joined by line feeds, so in FormatRange each line ends at its
            ' vbLf, and together they are taller than the 900-unit margin height.
            Box.Text = String.Join(vbLf, Enumerable.Range(1, 150).Select(Function(n) "Line " & n & " of a note that needs more than one page"))

            Dim PageStarts As New List(Of Integer) From {0}
            ' Each call starts where the last page stopped, since FormatRange returns the first
            ' character that did not fit.
            Do While PageStarts.Last() < Box.TextLength
                Dim NextStart As Integer = Box.FormatRange(False, Args, PageStarts.Last(), Box.TextLength)
                ' Every page must take at least one character or the loop would not end;
                ' FormatRange stops a page only once LineTop has moved below Bounds.Top.
                Assert.InRange(NextStart, PageStarts.Last() + 1, Box.TextLength)
                ' A page breaks only before a whole line, so the character before the break is the
                ' line feed that ended the last line drawn.
                Assert.True(NextStart = Box.TextLength OrElse Box.Text(NextStart - 1) = vbLf)
                PageStarts.Add(NextStart)
            Loop
            ' With 0 and TextLength both in the list, more than two entries means at least two
            ' pages.
            Assert.True(PageStarts.Count > 2)
            ' Without FormatRangeDone, the next FormatRange would skip ReadCharacterFormats and
            ' reuse the fonts and colours read for the 150-line text.
            Box.FormatRangeDone()

            Box.Text = "A short note"
            ' With measureOnly the text is laid out but not drawn; the one-line note fits, so
            ' FormatRange returns charTo, here TextLength.
            Assert.Equal(Box.TextLength, Box.FormatRange(True, Args, 0, Box.TextLength))
            Box.FormatRangeDone()
        End Using
    End Sub

End Class
