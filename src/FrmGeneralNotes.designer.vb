<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmGeneralNotes
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmGeneralNotes))
        Me.lblSearchAnything = New System.Windows.Forms.Label()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.lblGeneralNotes = New System.Windows.Forms.Label()
        Me.dgvGeneralNotes = New System.Windows.Forms.DataGridView()
        Me.lblCloseSearch = New System.Windows.Forms.Label()
        Me.grpNote = New System.Windows.Forms.GroupBox()
        Me.txtNote = New ContactM8_AR.RichTextBoxEx()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CutMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasteMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.rtbExPrintFormat = New ContactM8_AR.RichTextBoxEx()
        Me.cboFontSize = New System.Windows.Forms.ComboBox()
        Me.cboFontFamily = New System.Windows.Forms.ComboBox()
        Me.lblFontColour = New System.Windows.Forms.Label()
        Me.lblActiveMode = New System.Windows.Forms.Label()
        Me.txtSubject = New System.Windows.Forms.RichTextBox()
        Me.lblSubject = New System.Windows.Forms.Label()
        Me.dtpNoteTime = New System.Windows.Forms.DateTimePicker()
        Me.lblNoteTime = New System.Windows.Forms.Label()
        Me.dtpNoteDate = New System.Windows.Forms.DateTimePicker()
        Me.lblNoteDate = New System.Windows.Forms.Label()
        Me.btnNew = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.CmdStrikethru = New System.Windows.Forms.Button()
        Me.CmdUnderline = New System.Windows.Forms.Button()
        Me.CmdItalics = New System.Windows.Forms.Button()
        Me.cmdBold = New System.Windows.Forms.Button()
        Me.lblDetails = New System.Windows.Forms.Label()
        Me.btnPrint = New System.Windows.Forms.Button()
        CType(Me.dgvGeneralNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpNote.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblSearchAnything
        '
        Me.lblSearchAnything.AutoSize = True
        Me.lblSearchAnything.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSearchAnything.ForeColor = System.Drawing.Color.Blue
        Me.lblSearchAnything.Location = New System.Drawing.Point(389, 588)
        Me.lblSearchAnything.Name = "lblSearchAnything"
        Me.lblSearchAnything.Size = New System.Drawing.Size(179, 14)
        Me.lblSearchAnything.TabIndex = 4
        Me.lblSearchAnything.Text = "<- Search for anything here"
        '
        'txtSearch
        '
        Me.txtSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSearch.Font = New System.Drawing.Font("Tahoma", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearch.ForeColor = System.Drawing.Color.Gray
        Me.txtSearch.Location = New System.Drawing.Point(243, 584)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtSearch.Size = New System.Drawing.Size(122, 25)
        Me.txtSearch.TabIndex = 3
        Me.txtSearch.Text = "Find"
        '
        'lblGeneralNotes
        '
        Me.lblGeneralNotes.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGeneralNotes.Location = New System.Drawing.Point(25, 588)
        Me.lblGeneralNotes.Name = "lblGeneralNotes"
        Me.lblGeneralNotes.Size = New System.Drawing.Size(206, 18)
        Me.lblGeneralNotes.TabIndex = 2
        Me.lblGeneralNotes.Text = "General Notes"
        '
        'dgvGeneralNotes
        '
        Me.dgvGeneralNotes.AllowUserToAddRows = False
        Me.dgvGeneralNotes.AllowUserToDeleteRows = False
        Me.dgvGeneralNotes.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvGeneralNotes.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvGeneralNotes.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgvGeneralNotes.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvGeneralNotes.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvGeneralNotes.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvGeneralNotes.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.dgvGeneralNotes.Location = New System.Drawing.Point(27, 609)
        Me.dgvGeneralNotes.Name = "dgvGeneralNotes"
        Me.dgvGeneralNotes.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.dgvGeneralNotes.RowHeadersVisible = False
        Me.dgvGeneralNotes.RowHeadersWidth = 50
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvGeneralNotes.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvGeneralNotes.RowTemplate.Height = 18
        Me.dgvGeneralNotes.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvGeneralNotes.ShowCellToolTips = False
        Me.dgvGeneralNotes.Size = New System.Drawing.Size(1215, 307)
        Me.dgvGeneralNotes.TabIndex = 5
        '
        'lblCloseSearch
        '
        Me.lblCloseSearch.AutoSize = True
        Me.lblCloseSearch.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCloseSearch.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblCloseSearch.Location = New System.Drawing.Point(344, 587)
        Me.lblCloseSearch.Name = "lblCloseSearch"
        Me.lblCloseSearch.Size = New System.Drawing.Size(18, 17)
        Me.lblCloseSearch.TabIndex = 3
        Me.lblCloseSearch.Text = "X"
        '
        'grpNote
        '
        Me.grpNote.Controls.Add(Me.txtNote)
        Me.grpNote.Controls.Add(Me.rtbExPrintFormat)
        Me.grpNote.Controls.Add(Me.cboFontSize)
        Me.grpNote.Controls.Add(Me.cboFontFamily)
        Me.grpNote.Controls.Add(Me.lblFontColour)
        Me.grpNote.Controls.Add(Me.lblActiveMode)
        Me.grpNote.Controls.Add(Me.txtSubject)
        Me.grpNote.Controls.Add(Me.lblSubject)
        Me.grpNote.Controls.Add(Me.dtpNoteTime)
        Me.grpNote.Controls.Add(Me.lblNoteTime)
        Me.grpNote.Controls.Add(Me.dtpNoteDate)
        Me.grpNote.Controls.Add(Me.lblNoteDate)
        Me.grpNote.Controls.Add(Me.btnNew)
        Me.grpNote.Controls.Add(Me.btnCancel)
        Me.grpNote.Controls.Add(Me.btnSave)
        Me.grpNote.Controls.Add(Me.btnDelete)
        Me.grpNote.Controls.Add(Me.btnEdit)
        Me.grpNote.Controls.Add(Me.CmdStrikethru)
        Me.grpNote.Controls.Add(Me.CmdUnderline)
        Me.grpNote.Controls.Add(Me.CmdItalics)
        Me.grpNote.Controls.Add(Me.cmdBold)
        Me.grpNote.Controls.Add(Me.lblDetails)
        Me.grpNote.Location = New System.Drawing.Point(19, 20)
        Me.grpNote.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.grpNote.Name = "grpNote"
        Me.grpNote.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.grpNote.Size = New System.Drawing.Size(1111, 542)
        Me.grpNote.TabIndex = 1
        Me.grpNote.TabStop = False
        '
        'txtNote
        '
        Me.txtNote.AcceptsTab = True
        Me.txtNote.ContextMenuStrip = Me.ContextMenuStrip1
        Me.txtNote.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNote.Location = New System.Drawing.Point(9, 116)
        Me.txtNote.Name = "txtNote"
        Me.txtNote.Size = New System.Drawing.Size(1097, 406)
        Me.txtNote.TabIndex = 101
        Me.txtNote.Text = ""
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CutMenuItem, Me.CopyMenuItem, Me.PasteMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(103, 70)
        '
        'CutMenuItem
        '
        Me.CutMenuItem.Name = "CutMenuItem"
        Me.CutMenuItem.Size = New System.Drawing.Size(102, 22)
        Me.CutMenuItem.Text = "Cut"
        '
        'CopyMenuItem
        '
        Me.CopyMenuItem.Name = "CopyMenuItem"
        Me.CopyMenuItem.Size = New System.Drawing.Size(102, 22)
        Me.CopyMenuItem.Text = "Copy"
        '
        'PasteMenuItem
        '
        Me.PasteMenuItem.Name = "PasteMenuItem"
        Me.PasteMenuItem.Size = New System.Drawing.Size(102, 22)
        Me.PasteMenuItem.Text = "Paste"
        '
        'rtbExPrintFormat
        '
        Me.rtbExPrintFormat.Location = New System.Drawing.Point(949, 89)
        Me.rtbExPrintFormat.Name = "rtbExPrintFormat"
        Me.rtbExPrintFormat.Size = New System.Drawing.Size(129, 66)
        Me.rtbExPrintFormat.TabIndex = 15
        Me.rtbExPrintFormat.Text = ""
        '
        'cboFontSize
        '
        Me.cboFontSize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFontSize.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboFontSize.FormattingEnabled = True
        Me.cboFontSize.Location = New System.Drawing.Point(328, 89)
        Me.cboFontSize.Name = "cboFontSize"
        Me.cboFontSize.Size = New System.Drawing.Size(57, 22)
        Me.cboFontSize.Sorted = True
        Me.cboFontSize.TabIndex = 100
        '
        'cboFontFamily
        '
        Me.cboFontFamily.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFontFamily.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboFontFamily.FormattingEnabled = True
        Me.cboFontFamily.Location = New System.Drawing.Point(188, 89)
        Me.cboFontFamily.Name = "cboFontFamily"
        Me.cboFontFamily.Size = New System.Drawing.Size(136, 22)
        Me.cboFontFamily.Sorted = True
        Me.cboFontFamily.TabIndex = 99
        '
        'lblFontColour
        '
        Me.lblFontColour.AutoSize = True
        Me.lblFontColour.BackColor = System.Drawing.Color.White
        Me.lblFontColour.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFontColour.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFontColour.Location = New System.Drawing.Point(479, 91)
        Me.lblFontColour.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblFontColour.Name = "lblFontColour"
        Me.lblFontColour.Size = New System.Drawing.Size(18, 19)
        Me.lblFontColour.TabIndex = 98
        Me.lblFontColour.Text = "A"
        '
        'lblActiveMode
        '
        Me.lblActiveMode.AutoSize = True
        Me.lblActiveMode.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblActiveMode.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblActiveMode.Location = New System.Drawing.Point(220, 15)
        Me.lblActiveMode.Name = "lblActiveMode"
        Me.lblActiveMode.Size = New System.Drawing.Size(0, 29)
        Me.lblActiveMode.TabIndex = 97
        '
        'txtSubject
        '
        Me.txtSubject.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSubject.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtSubject.Location = New System.Drawing.Point(88, 65)
        Me.txtSubject.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.txtSubject.Multiline = False
        Me.txtSubject.Name = "txtSubject"
        Me.txtSubject.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.txtSubject.Size = New System.Drawing.Size(1020, 24)
        Me.txtSubject.TabIndex = 5
        Me.txtSubject.Text = ""
        '
        'lblSubject
        '
        Me.lblSubject.AutoSize = True
        Me.lblSubject.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubject.Location = New System.Drawing.Point(5, 69)
        Me.lblSubject.Name = "lblSubject"
        Me.lblSubject.Size = New System.Drawing.Size(58, 14)
        Me.lblSubject.TabIndex = 4
        Me.lblSubject.Text = "Subject:"
        '
        'dtpNoteTime
        '
        Me.dtpNoteTime.CustomFormat = "HH:mm"
        Me.dtpNoteTime.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpNoteTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpNoteTime.Location = New System.Drawing.Point(88, 38)
        Me.dtpNoteTime.Name = "dtpNoteTime"
        Me.dtpNoteTime.ShowUpDown = True
        Me.dtpNoteTime.Size = New System.Drawing.Size(101, 22)
        Me.dtpNoteTime.TabIndex = 3
        '
        'lblNoteTime
        '
        Me.lblNoteTime.AutoSize = True
        Me.lblNoteTime.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNoteTime.Location = New System.Drawing.Point(5, 41)
        Me.lblNoteTime.Name = "lblNoteTime"
        Me.lblNoteTime.Size = New System.Drawing.Size(72, 14)
        Me.lblNoteTime.TabIndex = 2
        Me.lblNoteTime.Text = "Note Time:"
        '
        'dtpNoteDate
        '
        Me.dtpNoteDate.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpNoteDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpNoteDate.Location = New System.Drawing.Point(88, 11)
        Me.dtpNoteDate.Name = "dtpNoteDate"
        Me.dtpNoteDate.Size = New System.Drawing.Size(101, 22)
        Me.dtpNoteDate.TabIndex = 1
        '
        'lblNoteDate
        '
        Me.lblNoteDate.AutoSize = True
        Me.lblNoteDate.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNoteDate.Location = New System.Drawing.Point(5, 14)
        Me.lblNoteDate.Name = "lblNoteDate"
        Me.lblNoteDate.Size = New System.Drawing.Size(73, 14)
        Me.lblNoteDate.TabIndex = 0
        Me.lblNoteDate.Text = "Note Date:"
        '
        'btnNew
        '
        Me.btnNew.BackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.btnNew.FlatAppearance.BorderSize = 0
        Me.btnNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNew.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNew.ForeColor = System.Drawing.Color.Black
        Me.btnNew.Location = New System.Drawing.Point(676, 14)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(60, 24)
        Me.btnNew.TabIndex = 12
        Me.btnNew.Text = "New"
        Me.btnNew.UseVisualStyleBackColor = False
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.btnCancel.FlatAppearance.BorderSize = 0
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.ForeColor = System.Drawing.Color.Black
        Me.btnCancel.Location = New System.Drawing.Point(939, 14)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(60, 24)
        Me.btnCancel.TabIndex = 15
        Me.btnCancel.Text = "Cancel..."
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.btnSave.FlatAppearance.BorderSize = 0
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.ForeColor = System.Drawing.Color.Black
        Me.btnSave.Location = New System.Drawing.Point(1027, 14)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(60, 24)
        Me.btnSave.TabIndex = 16
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'btnDelete
        '
        Me.btnDelete.BackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.btnDelete.FlatAppearance.BorderSize = 0
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelete.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelete.ForeColor = System.Drawing.Color.Black
        Me.btnDelete.Location = New System.Drawing.Point(855, 14)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(60, 24)
        Me.btnDelete.TabIndex = 14
        Me.btnDelete.Text = "Delete..."
        Me.btnDelete.UseVisualStyleBackColor = False
        '
        'btnEdit
        '
        Me.btnEdit.BackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.btnEdit.FlatAppearance.BorderSize = 0
        Me.btnEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEdit.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEdit.ForeColor = System.Drawing.Color.Black
        Me.btnEdit.Location = New System.Drawing.Point(764, 14)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(60, 24)
        Me.btnEdit.TabIndex = 13
        Me.btnEdit.Text = "Edit"
        Me.btnEdit.UseVisualStyleBackColor = False
        '
        'CmdStrikethru
        '
        Me.CmdStrikethru.BackColor = System.Drawing.Color.White
        Me.CmdStrikethru.FlatAppearance.BorderSize = 0
        Me.CmdStrikethru.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdStrikethru.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdStrikethru.ForeColor = System.Drawing.Color.Black
        Me.CmdStrikethru.Image = CType(resources.GetObject("CmdStrikethru.Image"), System.Drawing.Image)
        Me.CmdStrikethru.Location = New System.Drawing.Point(451, 89)
        Me.CmdStrikethru.Name = "CmdStrikethru"
        Me.CmdStrikethru.Size = New System.Drawing.Size(20, 21)
        Me.CmdStrikethru.TabIndex = 10
        Me.CmdStrikethru.UseVisualStyleBackColor = False
        '
        'CmdUnderline
        '
        Me.CmdUnderline.BackColor = System.Drawing.Color.White
        Me.CmdUnderline.FlatAppearance.BorderSize = 0
        Me.CmdUnderline.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdUnderline.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdUnderline.ForeColor = System.Drawing.Color.Black
        Me.CmdUnderline.Image = CType(resources.GetObject("CmdUnderline.Image"), System.Drawing.Image)
        Me.CmdUnderline.Location = New System.Drawing.Point(429, 89)
        Me.CmdUnderline.Name = "CmdUnderline"
        Me.CmdUnderline.Size = New System.Drawing.Size(20, 21)
        Me.CmdUnderline.TabIndex = 9
        Me.CmdUnderline.UseVisualStyleBackColor = False
        '
        'CmdItalics
        '
        Me.CmdItalics.BackColor = System.Drawing.Color.White
        Me.CmdItalics.FlatAppearance.BorderSize = 0
        Me.CmdItalics.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdItalics.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdItalics.ForeColor = System.Drawing.Color.Black
        Me.CmdItalics.Image = CType(resources.GetObject("CmdItalics.Image"), System.Drawing.Image)
        Me.CmdItalics.Location = New System.Drawing.Point(408, 89)
        Me.CmdItalics.Name = "CmdItalics"
        Me.CmdItalics.Size = New System.Drawing.Size(20, 21)
        Me.CmdItalics.TabIndex = 8
        Me.CmdItalics.UseVisualStyleBackColor = False
        '
        'cmdBold
        '
        Me.cmdBold.BackColor = System.Drawing.Color.White
        Me.cmdBold.FlatAppearance.BorderSize = 0
        Me.cmdBold.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBold.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBold.ForeColor = System.Drawing.Color.Black
        Me.cmdBold.Image = CType(resources.GetObject("cmdBold.Image"), System.Drawing.Image)
        Me.cmdBold.Location = New System.Drawing.Point(391, 89)
        Me.cmdBold.Name = "cmdBold"
        Me.cmdBold.Size = New System.Drawing.Size(20, 21)
        Me.cmdBold.TabIndex = 7
        Me.cmdBold.UseVisualStyleBackColor = False
        '
        'lblDetails
        '
        Me.lblDetails.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDetails.Location = New System.Drawing.Point(5, 95)
        Me.lblDetails.Name = "lblDetails"
        Me.lblDetails.Size = New System.Drawing.Size(66, 18)
        Me.lblDetails.TabIndex = 6
        Me.lblDetails.Text = "Details"
        '
        'btnPrint
        '
        Me.btnPrint.BackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.btnPrint.FlatAppearance.BorderSize = 0
        Me.btnPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrint.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrint.ForeColor = System.Drawing.Color.Black
        Me.btnPrint.Location = New System.Drawing.Point(783, 578)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(60, 24)
        Me.btnPrint.TabIndex = 14
        Me.btnPrint.Text = "Print"
        Me.btnPrint.UseVisualStyleBackColor = False
        '
        'FrmGeneralNotes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1260, 862)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.grpNote)
        Me.Controls.Add(Me.lblCloseSearch)
        Me.Controls.Add(Me.lblSearchAnything)
        Me.Controls.Add(Me.txtSearch)
        Me.Controls.Add(Me.lblGeneralNotes)
        Me.Controls.Add(Me.dgvGeneralNotes)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.MinimumSize = New System.Drawing.Size(903, 530)
        Me.Name = "FrmGeneralNotes"
        Me.Text = " General Notes"
        CType(Me.dgvGeneralNotes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpNote.ResumeLayout(False)
        Me.grpNote.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblSearchAnything As System.Windows.Forms.Label
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents lblGeneralNotes As System.Windows.Forms.Label
    Friend WithEvents dgvGeneralNotes As System.Windows.Forms.DataGridView
    Friend WithEvents lblCloseSearch As System.Windows.Forms.Label
    Friend WithEvents grpNote As System.Windows.Forms.GroupBox
    Friend WithEvents lblActiveMode As System.Windows.Forms.Label
    Friend WithEvents txtSubject As System.Windows.Forms.RichTextBox
    Friend WithEvents lblSubject As System.Windows.Forms.Label
    Friend WithEvents dtpNoteTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblNoteTime As System.Windows.Forms.Label
    Friend WithEvents dtpNoteDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblNoteDate As System.Windows.Forms.Label
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents CmdStrikethru As System.Windows.Forms.Button
    Friend WithEvents CmdUnderline As System.Windows.Forms.Button
    Friend WithEvents CmdItalics As System.Windows.Forms.Button
    Friend WithEvents cmdBold As System.Windows.Forms.Button
    Friend WithEvents lblDetails As System.Windows.Forms.Label
    Friend WithEvents lblFontColour As System.Windows.Forms.Label
    Friend WithEvents cboFontSize As System.Windows.Forms.ComboBox
    Friend WithEvents cboFontFamily As System.Windows.Forms.ComboBox
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CutMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents txtNote As RichTextBoxEx
    Friend WithEvents rtbExPrintFormat As RichTextBoxEx
End Class
