Imports System.Drawing.Printing
Imports System.ComponentModel
Public Class FrmGeneralNotes
    Dim Server As Server
    Dim fontColour As Color
    Dim fontName As String
    Dim fontSize As Single

    ' This records the position to break the printed pages.
    Private m_nFirstCharOnPage As Integer

    ' This control will be used to print.
    Private MyRichTextbox As New RichTextBoxEx

    Public Property ActiveMode As String
        '=========================================================================================================================================
        ' This is a "wrapper" for DbMode property that will change the Detail Page case name to blank or similar if View, or the field to enter
        '=========================================================================================================================================
        Get
            Return DbMode
        End Get
        Set(value As String)
            DbMode = value
            ' "View" clears the mode label. Any other value shows as "<value> Note", for example
            ' "Edit Note".
            If DbMode = "View" Then
                lblActiveMode.Text = ""
            Else
                lblActiveMode.Text = DbMode & " Note"
            End If

            If DbMode = "View" Then
                HighlightOff(grpNote)
            Else
                HighlightOn(grpNote)
            End If

        End Set
    End Property

    Private Sub FrmGeneralNotes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' The form starts far off-screen so it is not seen at its designer size before Shown
            ' restores the saved bounds.
            Me.Left = -10000
            ' Keeps the print formatting box inside grpNote but left of its visible area.
            rtbExPrintFormat.Left = -rtbExPrintFormat.Width - 100
            Me.Server = Common.Server

            Me.Text = " General Notes"
            ColouredBorderOn(Me, MyGreen)

            ' Set up Edit help to display when hover over the control
            Dim ttEditHelp As New ToolTip()
            ttEditHelp.SetToolTip(txtSearch, "Enter text to find." & ControlChars.CrLf & "Underscore is wild character.")

            Me.KeyPreview = True

            ' Must be set before the first data bind in Shown, since the template only affects
            ' rows created afterwards.
            dgvGeneralNotes.RowTemplate.Height = 22
            PopulateFontComboBoxes()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub PopulateFontComboBoxes()
        '=========================================================================================================================================
        ' Populates the font family and font sizes combo boxes.
        '=========================================================================================================================================
        Try
            Dim installedFonts As New Drawing.Text.InstalledFontCollection()
            For Each family As FontFamily In installedFonts.Families
                cboFontFamily.Items.Add(family.Name)
            Next
            ' This raises SetNoteFont while fontSize is still 0. The Font constructor rejects size
            ' 0 and the Catch there ignores it, so the font is applied once the size is set below.
            cboFontFamily.Text = "Tahoma"
            ' The designer sets Sorted. Turning it off keeps the sizes in numeric order rather
            ' than text order, where "10.5" would sort before "5.25".
            cboFontSize.Sorted = False
            For i = 5 To 50
                ' Example values: 5 gives 5.25, 9 gives 9, 10 gives 9.75 and 11 gives 11.25.
                ' Whole-point inputs never round to the same value, so the list has no duplicates.
                cboFontSize.Items.Add(GetActualPoints(i))
            Next
            ' GetActualPoints(9) is exactly 9, so this matches an item in the list.
            cboFontSize.Text = 9
        Catch ex As Exception

        End Try
    End Sub

    Private Function GetActualPoints(ByVal points As Single) As Single
        '=======================================================================================================
        ' Font sizes int points are approximated to the nearest point size in pixels that the computer can
        ' display. Therefore, not all the font sizes in points are valid, hence the difference in the combo box
        ' values. This function corrects the size and can be used to get the displayed font size.
        '=======================================================================================================
        Try
            ' Rounds to the nearest multiple of 0.75. For example, 10 / 0.75 = 13.33, which rounds
            ' to 13, and 13 times 0.75 gives 9.75.
            Return Math.Round(points / 0.75F) * 0.75
        Catch
            Return points
        End Try
    End Function

    Private Function ColouredBorderOn(ByVal c As Control, ByVal BorderColour As Int32) As Control
        '=========================================================================================================================================
        ' This will create a BorderColour border on the selected control. Usually called by the SettingsModule.BorderOn function.
        ' Note that this border does not avoid using Space before moving onto the next field, which happens with the original border.
        '=========================================================================================================================================
        Try
            ' Every call adds another Paint handler, and none is ever removed.
            AddHandler c.Paint, Sub(sender As Object, e As PaintEventArgs) PaintColouredBorderOnControl(sender, e, BorderColour)
        Catch ex As Exception

        End Try
        Return c
    End Function

    Private Sub PaintColouredBorderOnControl(ByVal sender As Object, ByVal e As PaintEventArgs, ByVal BorderColour As Int32)
        '=========================================================================================================================================
        ' This will create a coloured border on the selected control as specified by the setting. Called by BorderOn FUNCTION.
        '=========================================================================================================================================
        Try
            Dim BorderWidth As Single = 5
            Using borderPen As New Pen(ColorTranslator.FromWin32(BorderColour), BorderWidth)
                ' The rectangle is inset by half the pen width so the whole 5-pixel line stays inside.
                ' A 1260 by 862 client area gives a rectangle at (2.5, 2.5) sized 1255 by 857.
                e.Graphics.DrawRectangle(borderPen, BorderWidth / 2, BorderWidth / 2, sender.ClientRectangle.Width - BorderWidth, sender.ClientRectangle.Height - BorderWidth)
            End Using
        Catch ex As Exception

        End Try
    End Sub

    Private Sub FrmGeneralNotes_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        '=========================================================================================================================================
        ' Handles resizing of this Notes form. 
        '=========================================================================================================================================
        Try
            ' By default a form repaints only newly exposed areas on resize. Without a full
            ' refresh, the border drawn at the old edges would remain.
            Me.Refresh()

            grpNote.Location = New Point(25, 25)
            ' The note group takes two thirds of the height left after 100 pixels. A client height
            ' of 862 gives (862 - 100) * 2 / 3 = 508.
            grpNote.Size = New Size(Me.ClientRectangle.Width - 50, (Me.ClientRectangle.Height - 100) * 2 / 3)
            txtNote.Size = New Size(grpNote.ClientRectangle.Width - 20, grpNote.ClientRectangle.Height - lblDetails.Bottom - 10)
            txtSubject.Width = txtNote.Width - txtSubject.Left + txtNote.Left

            lblGeneralNotes.Location = New Point(grpNote.Left, grpNote.Bottom + 15)
            dgvGeneralNotes.Location = New Point(grpNote.Left, lblGeneralNotes.Bottom + 5)
            dgvGeneralNotes.Size = New Size(grpNote.Width, Me.ClientRectangle.Height - dgvGeneralNotes.Top - 25)

            txtSearch.Top = lblGeneralNotes.Top - 4
            lblCloseSearch.Top = txtSearch.Top + 2
            lblSearchAnything.Top = lblCloseSearch.Top + 1

            ' Buttons are placed right to left from the note box's right edge with 10-pixel gaps:
            ' Save, Cancel, Delete, Edit, New.
            btnSave.Left = txtNote.Right - btnSave.Width
            btnCancel.Left = btnSave.Left - btnCancel.Width - 10
            btnDelete.Left = btnCancel.Left - btnDelete.Width - 10
            btnEdit.Left = btnDelete.Left - btnEdit.Width - 10
            btnNew.Left = btnEdit.Left - btnNew.Width - 10
            ' btnEdit.Left is relative to grpNote, so adding grpNote.Left lines Print up with Edit
            ' in form coordinates.
            btnPrint.Location = New Point(grpNote.Left + btnEdit.Left, lblSearchAnything.Top - 5)

        Catch ex As Exception
        End Try
    End Sub

    Private Sub FrmGeneralNotes_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Runs once, as on .NET: Mono raises Shown again from the Show() below.
        RemoveHandler MyBase.Shown, AddressOf FrmGeneralNotes_Shown
        Try
            Me.Hide()
            RefreshData()
            ' Column widths can only be restored after RefreshData has bound the grid, since the
            ' columns come from the data source.
            GetAppSettings(Me.Name)
            ' Brings the window back when less than 100 pixels of it lie right of x = 0. Width 900
            ' with Left -850 leaves 50, so Left becomes 0. This also covers the -10000 set during
            ' Load when no Left was saved.
            If Me.Left < (100 - Me.Width) Then
                Me.Left = 0
            End If
            FrmGeneralNotes_Resize(Nothing, Nothing)
            Me.Show()
            txtSubject.Select()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub FrmGeneralNotes_Closing(sender As Object, e As CancelEventArgs) Handles MyBase.Closing
        Try
            ' Closing is refused outside View mode, and window settings are saved only when the
            ' close goes ahead.
            If ActiveMode <> "View" Then
                MsgBox("Please Save or Cancel your changes before closing this form.", MsgBoxStyle.Information, Title:=" Active Edit")
                e.Cancel = True
            Else
                SaveAppSettings(Me.Name)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TxtSearch_TextChanged(sender As Object, e As EventArgs) Handles txtSearch.TextChanged
        Try
            Dim searchText As String = sender.text
            If searchText.Length = 0 Then
                searchText = "Find"
                txtSearch.ForeColor = Color.DarkGray
                RefreshData()
            Else
                ' "Find" in any case counts as the placeholder and runs no search.
                If searchText.ToUpper = "FIND" Then
                    searchText = "Find"
                    txtSearch.ForeColor = Color.DarkGray
                Else
                    txtSearch.ForeColor = Color.Blue
                    SearchGeneralNotes(searchText)
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TxtSearch_LostFocus(sender As Object, e As EventArgs) Handles txtSearch.LostFocus
        Try
            If txtSearch.Text.Length = 0 Then
                txtSearch.Text = "Find"
                txtSearch.ForeColor = Color.DarkGray
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TxtSearch_GotFocus(sender As Object, e As EventArgs) Handles txtSearch.GotFocus
        Try
            If txtSearch.Text = "Find" Then
                txtSearch.Text = ""
                txtSearch.ForeColor = Color.Black
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub LblCloseSearch_Click(sender As Object, e As EventArgs) Handles lblCloseSearch.Click
        Try
            txtSearch.Text = "Find"
            ' The text "Find" set above is treated as the placeholder and reloads nothing, so the
            ' reload is done here.
            RefreshData()
            dgvGeneralNotes.Select()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub RefreshData()
        Try
            Dim searchText As String = txtSearch.Text
            If searchText.Length > 0 And searchText.ToUpper <> "FIND" Then
                SearchGeneralNotes(searchText)
            Else
                dgvGeneralNotes.DataSource = Server.GetGeneralNotes("")
                ' Hides the key and RTF columns only when the data source produced columns,
                ' because indexing by name on an empty grid would throw.
                If dgvGeneralNotes.Columns.Count > 0 Then
                    dgvGeneralNotes.Columns("PkID").Visible = False
                    dgvGeneralNotes.Columns("DetailsRTF").Visible = False
                End If
                ' "General Notes" marks the unfiltered list, while SearchGeneralNotes labels its
                ' results "Matching Notes".
                lblGeneralNotes.Text = "General Notes (" & dgvGeneralNotes.Rows.Count.ToString & ")"
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub SearchGeneralNotes(searchText As String)
        Try
            dgvGeneralNotes.DataSource = Server.GetGeneralNotes(searchText)
            dgvGeneralNotes.Columns("PkID").Visible = False
            If dgvGeneralNotes.DataSource IsNot Nothing Then
                dgvGeneralNotes.Columns("DetailsRTF").Visible = False
            End If

            lblGeneralNotes.Text = "Matching Notes (" & dgvGeneralNotes.Rows.Count.ToString & ")"
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DgvGeneralNotes_SelectionChanged(sender As Object, e As EventArgs) Handles dgvGeneralNotes.SelectionChanged
        Try
            If dgvGeneralNotes.SelectedRows.Count > 0 Then
                Dim myCell As DataGridViewCellCollection = dgvGeneralNotes.SelectedRows(0).Cells
                'Only if adding a new note, we reset the date and time to current. Otherwise keep them from the selected note.
                If ActiveMode <> "New" Then
                    ' In New mode the date and time of the note being added are kept, but subject
                    ' and details are still replaced by the selected row.
                    dtpNoteDate.Value = ReplaceNull(myCell("NoteDate").Value, Now.ToString)
                    dtpNoteTime.Text = ReplaceNull(myCell("NoteTime").Value, "")
                End If
                txtSubject.Text = ReplaceNull(myCell("Subject").Value, "")
                txtNote.Text = ReplaceNull(myCell("Details").Value, "")
                ' When present, the RTF replaces the plain Details text set above. Notes without
                ' RTF show only the plain text.
                If ReplaceNull(myCell("DetailsRTF").Value, "").Length > 0 Then
                    txtNote.Rtf = ReplaceNull(myCell("DetailsRTF").Value, "")
                End If

                myCell = Nothing
            Else
                txtSubject.Text = ""
                txtNote.Text = ""
                dtpNoteDate.Value = Now
                dtpNoteTime.Value = Now
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub GetAppSettings(FormName As String)
        ' Gets the settings stored in the database against the form name in the Setting table.
        ' This should be Setting_Name: FormName_Left; Setting_Value: ######
        ' And Setting_Name: FormName_Top; Setting_Value: ######
        '=========================================================================================================================================
        Try
            Dim SettingValue As String
            SettingValue = Server.GetSetting(FormName & "_Left")
            If SettingValue.Length > 0 Then Me.Left = Val(SettingValue)
            SettingValue = Server.GetSetting(FormName & "_Top")
            If SettingValue.Length > 0 Then Me.Top = Val(SettingValue)
            SettingValue = Server.GetSetting(FormName & "_Width")
            If SettingValue.Length > 0 Then Me.Width = Val(SettingValue)
            SettingValue = Server.GetSetting(FormName & "_Height")
            If SettingValue.Length > 0 Then Me.Height = Val(SettingValue)
            For Each dc As DataGridViewColumn In Me.dgvGeneralNotes.Columns
                SettingValue = Server.GetSetting("GN_" & dc.Name & "_Width")
                If SettingValue.Length > 0 Then dc.Width = Val(SettingValue)
            Next
        Catch
            'Ignore any errors
        End Try
    End Sub

    Private Sub SaveAppSettings(FormName As String)
        '=========================================================================================================================================
        ' Saves the setting to the database against the form name in the Setting table.
        ' This should be Setting_Name: FormName_Left; Setting_Value: ######
        ' And Setting_Name: FormName_Top; Setting_Value: ######
        '=========================================================================================================================================
        Try
            With Server
                .PutSetting(FormName & "_Left", Me.Left.ToString)
                .PutSetting(FormName & "_Top", Me.Top.ToString)
                .PutSetting(FormName & "_Width", Me.Width.ToString)
                .PutSetting(FormName & "_Height", Me.Height.ToString)
                For Each dc As DataGridViewColumn In Me.dgvGeneralNotes.Columns
                    .PutSetting("GN_" & dc.Name & "_Width", dc.Width.ToString)
                Next
            End With
        Catch
            'Ignore any errors
        End Try
    End Sub

    Private Sub BtnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        Try
            If ActiveMode = "View" Then
                ActiveMode = "New"
                txtSubject.Text = ""
                txtNote.Text = ""
                dtpNoteDate.Value = Now
                dtpNoteTime.Value = Now
                txtSubject.Focus()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        Try
            If ActiveMode = "View" Then
                ActiveMode = "Edit"
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            Dim noteRecord As New NoteFields

            ' Stays Nothing for a New note; the Edit branch fills it from the selected row.
            noteRecord.PkID = Nothing
            noteRecord.Subject = txtSubject.Text
            noteRecord.Details = txtNote.Text
            'This is a plain text field to be searchable:
            noteRecord.NoteDate = Format(dtpNoteDate.Value, "yyyy-MM-dd")
            noteRecord.NoteTime = Format(dtpNoteTime.Value, "HH:mm")
            'This is an RTF document:
            noteRecord.DetailsRTF = txtNote.Rtf

            ' At least one of Subject or Details must be non-blank after trimming.
            If noteRecord.Subject.Trim.Length > 0 Or noteRecord.Details.Trim.Length > 0 Then
                Select Case ActiveMode
                    Case "New"
                        Server.UpdateGeneralNotes(noteRecord)
                        Busy = False
                        ActiveMode = "View"
                        ' A Refresh will also update the RecordCount display...
                        RefreshData()
                    Case "Edit"
                        Dim rowNumber As Integer = 0
                        ' With no row selected nothing is saved, yet the mode still returns to
                        ' View and the edit is dropped.
                        If dgvGeneralNotes.SelectedRows.Count > 0 Then
                            rowNumber = dgvGeneralNotes.SelectedRows(0).Index
                            ' Get the PkID of the selected note and use it to update that note
                            noteRecord.PkID = dgvGeneralNotes.SelectedRows(0).Cells("PkID").Value

                            Server.UpdateGeneralNotes(noteRecord)
                        End If
                        Busy = False
                        ActiveMode = "View"
                        'A Refresh will also update the RecordCount display...
                        RefreshData()
                        ' Reselects by position, not by PkID, so this relies on the refreshed list
                        ' keeping the note at the same index. An index past the end throws after
                        ' the save has been made.
                        dgvGeneralNotes.Rows(rowNumber).Selected = True
                    Case Else
                        ' Nothing...
                End Select
            Else
                MsgBox("Notes missing." & ControlChars.CrLf & ControlChars.CrLf &
                       "A Subject or Details must be entered before Save can occur.", MsgBoxStyle.Exclamation,
                       Title:=" Unable to Save")
            End If
        Catch ex As Exception
            ' The mode is back to View only once the note has been saved.
            If ActiveMode <> "View" Then MsgBox("The note could not be saved." & ControlChars.CrLf & ControlChars.CrLf & ex.Message, MsgBoxStyle.Exclamation, Title:=" Unable to Save")
        End Try
    End Sub

    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Try
            If dgvGeneralNotes.SelectedRows.Count > 0 Then
                Dim myCell As DataGridViewCellCollection = dgvGeneralNotes.SelectedRows(0).Cells
                Dim theID As Integer = myCell("PkID").Value
                ' Only rows with a positive PkID can be deleted.
                If theID > 0 Then
                    Dim subject As String = myCell("Subject").Value
                    Dim noteDate As String = myCell("NoteDate").Value
                    Dim noteTime As String = myCell("NoteTime").Value
                    If MsgBox("General note entry " & subject & ControlChars.CrLf &
                              "made on " & noteDate & " " & noteTime & " will be deleted." &
                              ControlChars.CrLf & ControlChars.CrLf & "Do you want to proceed?",
                              MsgBoxStyle.Question + MsgBoxStyle.YesNo, Title:=" Confirm Delete") = vbYes Then
                        Server.DeleteGeneralNoteByPkID(theID)
                        ' Rowcount query already in RefreshData...
                        RefreshData()
                    End If
                End If
                myCell = Nothing
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Try
            Busy = False
            ActiveMode = "View"
            RefreshData()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CmdBold_Click(sender As Object, e As EventArgs) Handles cmdBold.Click
        ' If a region is highlighted in the RichTextBox, make it bold; otherwise, toggle BOLD at the cursor.
        Try
            With txtNote
                ' SelectionFont is Nothing when the selection mixes fonts, so the button then does
                ' nothing.
                If .SelectionFont IsNot Nothing Then
                    ' Get the current font of the selected text
                    Dim currentFont As Font = .SelectionFont
                    Dim newFontStyle As FontStyle
                    If .SelectionFont.Bold = True Then
                        ' FontStyle is a flag set. Subtracting is correct only because this branch
                        ' knows the bit is set, and adding only because the other branch knows it
                        ' is clear. Example: Bold Or Italic is 3, and 3 minus Bold (1) leaves 2,
                        ' which is Italic.
                        newFontStyle = currentFont.Style - FontStyle.Bold
                    Else
                        newFontStyle = currentFont.Style + FontStyle.Bold
                    End If

                    ' Set the new font for the selected text
                    .SelectionFont = New Font(currentFont.FontFamily, currentFont.Size, newFontStyle)
                End If
            End With
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CmdItalics_Click(sender As Object, e As EventArgs) Handles CmdItalics.Click
        ' If a region is highlighted in the RichTextBox, make it Italic; otherwise, toggle ITALIC at the cursor.
        Try
            With txtNote
                If .SelectionFont IsNot Nothing Then
                    ' Get the current font of the selected text
                    Dim currentFont As Font = .SelectionFont
                    Dim newFontStyle As FontStyle
                    ' Same flag arithmetic as CmdBold_Click: each branch relies on knowing whether
                    ' the bit is already set.
                    If .SelectionFont.Italic = True Then
                        newFontStyle = currentFont.Style - FontStyle.Italic
                    Else
                        newFontStyle = currentFont.Style + FontStyle.Italic
                    End If

                    ' Set the new font for the selected text
                    .SelectionFont = New Font(currentFont.FontFamily, currentFont.Size, newFontStyle)
                End If
            End With
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CmdUnderline_Click(sender As Object, e As EventArgs) Handles CmdUnderline.Click
        ' If a region is highlighted in the RichTextBox, make it Underline; otherwise, toggle Underline at the cursor.
        Try
            With txtNote
                If .SelectionFont IsNot Nothing Then
                    ' Get the current font of the selected text
                    Dim currentFont As Font = .SelectionFont
                    Dim newFontStyle As FontStyle
                    If .SelectionFont.Underline = True Then
                        newFontStyle = currentFont.Style - FontStyle.Underline
                    Else
                        newFontStyle = currentFont.Style + FontStyle.Underline
                    End If

                    ' Set the new font for the selected text
                    .SelectionFont = New Font(currentFont.FontFamily, currentFont.Size, newFontStyle)
                End If
            End With
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CmdStrikethru_Click(sender As Object, e As EventArgs) Handles CmdStrikethru.Click
        ' If a region is highlighted in the RichTextBox, make it StrikeOut; otherwise, toggle StrikeOut at the cursor.
        Try
            With txtNote
                If .SelectionFont IsNot Nothing Then
                    ' Get the current font of the selected text
                    Dim currentFont As Font = .SelectionFont
                    Dim newFontStyle As FontStyle
                    If .SelectionFont.Strikeout = True Then
                        newFontStyle = currentFont.Style - FontStyle.Strikeout
                    Else
                        newFontStyle = currentFont.Style + FontStyle.Strikeout
                    End If

                    ' Set the new font for the selected text
                    .SelectionFont = New Font(currentFont.FontFamily, currentFont.Size, newFontStyle)
                End If
            End With
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TxtNote_LinkClicked(sender As Object, e As LinkClickedEventArgs) Handles txtNote.LinkClicked
        ' Mono cannot start a link by itself, so there the desktop's xdg-open opens it.
        Try
            If Type.GetType("Mono.Runtime") Is Nothing Then
                System.Diagnostics.Process.Start(e.LinkText)
            Else
                System.Diagnostics.Process.Start("xdg-open", e.LinkText)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub LblFontColour_Click(sender As Object, e As EventArgs) Handles lblFontColour.Click
        Try
            Using ColorDlg As New ColorDialog()
                ' Cancel leaves the selection's colour as it is.
                If (ColorDlg.ShowDialog() <> System.Windows.Forms.DialogResult.Cancel) Then
                    fontColour = ColorDlg.Color
                    lblFontColour.ForeColor = fontColour
                Else
                    Exit Sub
                End If
            End Using
        Catch
            fontColour = Color.Black
        End Try

        Try
            txtNote.SelectionColor = fontColour
        Catch
        End Try
    End Sub

    Private Sub CboFontFamily_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboFontFamily.SelectedIndexChanged
        Try
            fontName = cboFontFamily.Text
            SetNoteFont()
        Catch
        End Try
    End Sub

    Private Sub CboFontSize_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboFontSize.SelectedIndexChanged
        Try
            fontSize = cboFontSize.Text
            SetNoteFont()
        Catch
        End Try
    End Sub

    Private Sub SetNoteFont()
        Try
            With txtNote
                Dim currentFont As Font = .SelectionFont

                ' A mixed-font selection gives Nothing here. The selection is then collapsed to
                ' the end of the text, so the new font and colour apply to text typed there, not
                ' to the selected range.
                If .SelectionFont Is Nothing Then
                    .SelectionStart = .Text.Length
                    .SelectionLength = 0
                    .SelectionColor = fontColour
                    .SelectionFont = New Font(fontName, fontSize, .Font.Style)
                Else
                    ' Only family and size come from the combo boxes. The style is kept from the
                    ' current selection, so bold or italic text stays so.
                    .SelectionFont = New Font(fontName, fontSize, currentFont.Style)
                End If
            End With
        Catch
        End Try
    End Sub

    Private Sub TxtNote_SelectionChanged(sender As Object, e As EventArgs) Handles txtNote.SelectionChanged
        Try
            If txtNote.SelectionFont IsNot Nothing Then
                Dim currentFont As String = txtNote.SelectionFont.Name
                Dim currentFontSize As Single = txtNote.SelectionFont.Size
                Dim currentFontColour As Color = txtNote.SelectionColor

                ' Setting these combo boxes raises their SelectedIndexChanged handlers. Those call
                ' SetNoteFont and reapply the font, with its own style, to the current selection.
                cboFontFamily.Text = currentFont
                cboFontSize.Text = currentFontSize
                lblFontColour.ForeColor = currentFontColour
            End If
        Catch
        End Try
    End Sub


    Private Sub CutMenuItem_Click(sender As Object, e As EventArgs) Handles CutMenuItem.Click
        Me.txtNote.Cut()
    End Sub

    Private Sub CopyMenuItem_Click(sender As Object, e As EventArgs) Handles CopyMenuItem.Click
        Me.txtNote.Copy()
    End Sub

    Private Sub PasteMenuItem_Click(sender As Object, e As EventArgs) Handles PasteMenuItem.Click
        Me.txtNote.Paste()
    End Sub

    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        Try
            ' Printing loads each note into the editors, so an open edit must be saved or cancelled first.
            If ActiveMode <> "View" Then
                MsgBox("Please Save or Cancel your changes before printing.", MsgBoxStyle.Information, Title:=" Active Edit")
                Exit Sub
            End If
            ' Printing replaces whatever the user had on the clipboard, since each note body is
            ' copied through it below.
            Clipboard.Clear()
            ' May need to clean the hidden posting control each time to prevent inheriting formats from the visible one.
            rtbExPrintFormat.Clear()

            ' Get a list of the selected rows
            Dim myList As New List(Of Integer)
            ' The selected row indexes are taken before the loop because setting CurrentCell
            ' replaces the grid selection with that one row.
            For r = 0 To dgvGeneralNotes.RowCount - 1
                If dgvGeneralNotes.Rows(r).Selected Then
                    myList.Add(r)
                End If
            Next
            With rtbExPrintFormat
                ' Move to the start of the text is on a separate line
                .SelectionStart = 0
                .SelectionLength = 0
                .SelectionColor = Color.Black
                .SelectionFont = New Font("Tahoma", 14, FontStyle.Underline)
                .AppendText("General Notes from ContactM8-AR   Printed: " & Now.ToString("dd-MMM-yyyy HH:mm") & ControlChars.NewLine & ControlChars.NewLine)
            End With
            ' Ensure that all rows are displayed in the controls by scrolling to bottom row first,
            ' otherwise controls not realized are not readable which gives a crash.
            dgvGeneralNotes.CurrentCell = dgvGeneralNotes.Rows(dgvGeneralNotes.Rows.Count - 1).Cells(0)
            ' With an empty grid, the scroll line above indexes row -1 and throws. The outer Catch
            ' then ends the print with nothing sent to the printer.
            For Each n As Integer In myList
                ' Moving the current cell raises SelectionChanged, which loads that row into
                ' txtSubject, txtNote and the date pickers. The lines below read the note from
                ' those editors, so this step must come first.
                dgvGeneralNotes.CurrentCell = dgvGeneralNotes.Rows(n).Cells(0)
                With rtbExPrintFormat
                    .SelectionStart = .TextLength
                    .SelectionLength = 0
                    .SelectionColor = Color.Blue
                    .SelectionFont = New Font("Tahoma", 13, FontStyle.Regular)
                    .AppendText(txtSubject.Text & StrDup(3, " "))
                    .SelectionStart = .TextLength
                    .SelectionLength = 0
                    .SelectionColor = Color.Black
                    .SelectionFont = New Font("Tahoma", 7, FontStyle.Regular)
                    .AppendText("(" & dtpNoteDate.Text & " " & dtpNoteTime.Text & ")" & ControlChars.NewLine & ControlChars.NewLine)

                    rtbExPrintFormat.SelectionStart = rtbExPrintFormat.TextLength
                    ' The body goes through the clipboard so its formatting is kept. Empty notes
                    ' are skipped because an empty selection copies nothing, and Paste would
                    ' insert the previous note's body again.
                    If txtNote.TextLength > 0 Then
                        txtNote.SelectAll()
                        txtNote.Copy()
                        rtbExPrintFormat.Paste()
                    End If

                    .SelectionStart = .TextLength
                    .SelectionLength = 0
                    .SelectionColor = Color.Gray
                    .SelectionFont = New Font("Tahoma", 10, FontStyle.Regular)
                    .AppendText(ControlChars.NewLine & ControlChars.NewLine & StrDup(80, "_") & ControlChars.NewLine & ControlChars.NewLine)
                End With
            Next n
            With rtbExPrintFormat
                .SelectionStart = .TextLength
                .SelectionLength = 0
                .SelectionColor = Color.Black
                .SelectionFont = New Font("Tahoma", 7, FontStyle.Regular)
                ' For example, 1 gives "1 note printed" and 3 gives "3 notes printed".
                .AppendText(myList.Count.ToString & " note" & IIf(myList.Count = 1, "", "s") & " printed" & ControlChars.NewLine)
            End With

            PrintRichTextContents(rtbExPrintFormat)
        Catch ex As Exception
        End Try
    End Sub

    Public Sub PrintRichTextContents(ByVal rtb As RichTextBox)
        ' The control passed in must be a RichTextBoxEx. Any other RichTextBox throws here,
        ' outside any Try.
        MyRichTextbox = CType(rtb, RichTextBoxEx)

        ' Create a PrintDocument. add the handlers to it. Print.
        Dim print_doc As New PrintDocument
        ' A new PrintDocument is made per call, so each handler is attached once per print run.
        AddHandler print_doc.BeginPrint, AddressOf PrintDoc_BeginPrint
        AddHandler print_doc.PrintPage, AddressOf PrintDoc_PrintPage
        AddHandler print_doc.EndPrint, AddressOf PrintDoc_EndPrint
        print_doc.Print()
    End Sub

    ' Initialize to start printing at the beginning of the text.
    Private Sub PrintDoc_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs)
        m_nFirstCharOnPage = 0
    End Sub

    ' Print another page.
    Private Sub PrintDoc_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        ' The returned index is where the next page starts. BeginPrint resets it to 0, so each
        ' print run begins at the first character.
        m_nFirstCharOnPage = MyRichTextbox.FormatRange( _
            False, e, m_nFirstCharOnPage, MyRichTextbox.TextLength)

        ' Pages keep coming while the next start index is still below the text length.
        If m_nFirstCharOnPage < MyRichTextbox.TextLength Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If
    End Sub

    ' Let the RichTextBox free cached information.
    Private Sub PrintDoc_EndPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs)
        MyRichTextbox.FormatRangeDone()
    End Sub

End Class
