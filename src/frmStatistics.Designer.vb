<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmStatistics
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
        Dim ChartArea2 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend2 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series2 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmStatistics))
        Me.Chart1 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.LblStatistics = New System.Windows.Forms.Label()
        Me.dtpFromDate = New System.Windows.Forms.DateTimePicker()
        Me.LblBetween = New System.Windows.Forms.Label()
        Me.LblAnd = New System.Windows.Forms.Label()
        Me.DtpToDate = New System.Windows.Forms.DateTimePicker()
        Me.LblComma = New System.Windows.Forms.Label()
        Me.GrpCharts = New System.Windows.Forms.GroupBox()
        Me.BtnContactsVsDistance = New System.Windows.Forms.Button()
        Me.BtnContactsVsLink = New System.Windows.Forms.Button()
        Me.BtnContactsVsDuration = New System.Windows.Forms.Button()
        Me.BtnContactsVsCallsign = New System.Windows.Forms.Button()
        Me.BtnContactsVsCountry = New System.Windows.Forms.Button()
        Me.BtnContactsVsMode = New System.Windows.Forms.Button()
        Me.BtnContactsVsBand = New System.Windows.Forms.Button()
        Me.PicGlobe = New System.Windows.Forms.PictureBox()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpCharts.SuspendLayout()
        CType(Me.PicGlobe, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Chart1
        '
        ChartArea2.Name = "ChartArea1"
        Me.Chart1.ChartAreas.Add(ChartArea2)
        Legend2.Name = "Legend1"
        Me.Chart1.Legends.Add(Legend2)
        Me.Chart1.Location = New System.Drawing.Point(205, 103)
        Me.Chart1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Chart1.Name = "Chart1"
        Series2.ChartArea = "ChartArea1"
        Series2.Legend = "Legend1"
        Series2.Name = "Series1"
        Me.Chart1.Series.Add(Series2)
        Me.Chart1.Size = New System.Drawing.Size(819, 567)
        Me.Chart1.TabIndex = 2
        Me.Chart1.Text = "Chart1"
        '
        'LblStatistics
        '
        Me.LblStatistics.BackColor = System.Drawing.Color.Transparent
        Me.LblStatistics.Font = New System.Drawing.Font("Consolas", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblStatistics.Location = New System.Drawing.Point(33, 59)
        Me.LblStatistics.Name = "LblStatistics"
        Me.LblStatistics.Size = New System.Drawing.Size(991, 48)
        Me.LblStatistics.TabIndex = 11
        Me.LblStatistics.Text = "LblStatistics"
        '
        'dtpFromDate
        '
        Me.dtpFromDate.Font = New System.Drawing.Font("Consolas", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFromDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFromDate.Location = New System.Drawing.Point(119, 28)
        Me.dtpFromDate.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.dtpFromDate.Name = "dtpFromDate"
        Me.dtpFromDate.Size = New System.Drawing.Size(136, 27)
        Me.dtpFromDate.TabIndex = 12
        '
        'LblBetween
        '
        Me.LblBetween.AutoSize = True
        Me.LblBetween.BackColor = System.Drawing.Color.Transparent
        Me.LblBetween.Font = New System.Drawing.Font("Consolas", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblBetween.Location = New System.Drawing.Point(33, 31)
        Me.LblBetween.Name = "LblBetween"
        Me.LblBetween.Size = New System.Drawing.Size(80, 22)
        Me.LblBetween.TabIndex = 13
        Me.LblBetween.Text = "Between"
        '
        'LblAnd
        '
        Me.LblAnd.AutoSize = True
        Me.LblAnd.BackColor = System.Drawing.Color.Transparent
        Me.LblAnd.Font = New System.Drawing.Font("Consolas", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAnd.Location = New System.Drawing.Point(259, 31)
        Me.LblAnd.Name = "LblAnd"
        Me.LblAnd.Size = New System.Drawing.Size(40, 22)
        Me.LblAnd.TabIndex = 14
        Me.LblAnd.Text = "and"
        '
        'DtpToDate
        '
        Me.DtpToDate.Font = New System.Drawing.Font("Consolas", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtpToDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpToDate.Location = New System.Drawing.Point(304, 28)
        Me.DtpToDate.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.DtpToDate.Name = "DtpToDate"
        Me.DtpToDate.Size = New System.Drawing.Size(136, 27)
        Me.DtpToDate.TabIndex = 15
        '
        'LblComma
        '
        Me.LblComma.AutoSize = True
        Me.LblComma.BackColor = System.Drawing.Color.Transparent
        Me.LblComma.Font = New System.Drawing.Font("Consolas", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblComma.Location = New System.Drawing.Point(445, 31)
        Me.LblComma.Name = "LblComma"
        Me.LblComma.Size = New System.Drawing.Size(20, 22)
        Me.LblComma.TabIndex = 16
        Me.LblComma.Text = ","
        '
        'GrpCharts
        '
        Me.GrpCharts.Controls.Add(Me.BtnContactsVsDistance)
        Me.GrpCharts.Controls.Add(Me.BtnContactsVsLink)
        Me.GrpCharts.Controls.Add(Me.BtnContactsVsDuration)
        Me.GrpCharts.Controls.Add(Me.BtnContactsVsCallsign)
        Me.GrpCharts.Controls.Add(Me.BtnContactsVsCountry)
        Me.GrpCharts.Controls.Add(Me.BtnContactsVsMode)
        Me.GrpCharts.Controls.Add(Me.BtnContactsVsBand)
        Me.GrpCharts.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrpCharts.Location = New System.Drawing.Point(37, 159)
        Me.GrpCharts.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GrpCharts.Name = "GrpCharts"
        Me.GrpCharts.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GrpCharts.Size = New System.Drawing.Size(185, 384)
        Me.GrpCharts.TabIndex = 58
        Me.GrpCharts.TabStop = False
        Me.GrpCharts.Text = "Activity Charts"
        '
        'BtnContactsVsDistance
        '
        Me.BtnContactsVsDistance.BackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.BtnContactsVsDistance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnContactsVsDistance.Location = New System.Drawing.Point(13, 310)
        Me.BtnContactsVsDistance.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnContactsVsDistance.Name = "BtnContactsVsDistance"
        Me.BtnContactsVsDistance.Size = New System.Drawing.Size(157, 39)
        Me.BtnContactsVsDistance.TabIndex = 60
        Me.BtnContactsVsDistance.Text = "Contact Distance"
        Me.BtnContactsVsDistance.UseVisualStyleBackColor = False
        '
        'BtnContactsVsLink
        '
        Me.BtnContactsVsLink.BackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.BtnContactsVsLink.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnContactsVsLink.Location = New System.Drawing.Point(13, 263)
        Me.BtnContactsVsLink.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnContactsVsLink.Name = "BtnContactsVsLink"
        Me.BtnContactsVsLink.Size = New System.Drawing.Size(157, 39)
        Me.BtnContactsVsLink.TabIndex = 15
        Me.BtnContactsVsLink.Text = "Via Link"
        Me.BtnContactsVsLink.UseVisualStyleBackColor = False
        '
        'BtnContactsVsDuration
        '
        Me.BtnContactsVsDuration.BackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.BtnContactsVsDuration.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnContactsVsDuration.Location = New System.Drawing.Point(13, 217)
        Me.BtnContactsVsDuration.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnContactsVsDuration.Name = "BtnContactsVsDuration"
        Me.BtnContactsVsDuration.Size = New System.Drawing.Size(157, 39)
        Me.BtnContactsVsDuration.TabIndex = 14
        Me.BtnContactsVsDuration.Text = "QSO Duration"
        Me.BtnContactsVsDuration.UseVisualStyleBackColor = False
        '
        'BtnContactsVsCallsign
        '
        Me.BtnContactsVsCallsign.BackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.BtnContactsVsCallsign.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnContactsVsCallsign.Location = New System.Drawing.Point(13, 171)
        Me.BtnContactsVsCallsign.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnContactsVsCallsign.Name = "BtnContactsVsCallsign"
        Me.BtnContactsVsCallsign.Size = New System.Drawing.Size(157, 39)
        Me.BtnContactsVsCallsign.TabIndex = 13
        Me.BtnContactsVsCallsign.Text = "Callsign"
        Me.BtnContactsVsCallsign.UseVisualStyleBackColor = False
        '
        'BtnContactsVsCountry
        '
        Me.BtnContactsVsCountry.BackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.BtnContactsVsCountry.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnContactsVsCountry.Location = New System.Drawing.Point(13, 126)
        Me.BtnContactsVsCountry.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnContactsVsCountry.Name = "BtnContactsVsCountry"
        Me.BtnContactsVsCountry.Size = New System.Drawing.Size(157, 39)
        Me.BtnContactsVsCountry.TabIndex = 12
        Me.BtnContactsVsCountry.Text = "Country"
        Me.BtnContactsVsCountry.UseVisualStyleBackColor = False
        '
        'BtnContactsVsMode
        '
        Me.BtnContactsVsMode.BackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.BtnContactsVsMode.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnContactsVsMode.Location = New System.Drawing.Point(13, 79)
        Me.BtnContactsVsMode.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnContactsVsMode.Name = "BtnContactsVsMode"
        Me.BtnContactsVsMode.Size = New System.Drawing.Size(157, 39)
        Me.BtnContactsVsMode.TabIndex = 11
        Me.BtnContactsVsMode.Text = "Tx Mode"
        Me.BtnContactsVsMode.UseVisualStyleBackColor = False
        '
        'BtnContactsVsBand
        '
        Me.BtnContactsVsBand.BackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.BtnContactsVsBand.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnContactsVsBand.Location = New System.Drawing.Point(13, 33)
        Me.BtnContactsVsBand.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnContactsVsBand.Name = "BtnContactsVsBand"
        Me.BtnContactsVsBand.Size = New System.Drawing.Size(157, 39)
        Me.BtnContactsVsBand.TabIndex = 10
        Me.BtnContactsVsBand.Text = "Band"
        Me.BtnContactsVsBand.UseVisualStyleBackColor = False
        '
        'PicGlobe
        '
        Me.PicGlobe.Image = CType(resources.GetObject("PicGlobe.Image"), System.Drawing.Image)
        Me.PicGlobe.Location = New System.Drawing.Point(441, 133)
        Me.PicGlobe.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.PicGlobe.Name = "PicGlobe"
        Me.PicGlobe.Size = New System.Drawing.Size(480, 443)
        Me.PicGlobe.TabIndex = 59
        Me.PicGlobe.TabStop = False
        '
        'FrmStatistics
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1376, 697)
        Me.Controls.Add(Me.PicGlobe)
        Me.Controls.Add(Me.GrpCharts)
        Me.Controls.Add(Me.LblComma)
        Me.Controls.Add(Me.DtpToDate)
        Me.Controls.Add(Me.LblAnd)
        Me.Controls.Add(Me.LblBetween)
        Me.Controls.Add(Me.dtpFromDate)
        Me.Controls.Add(Me.LblStatistics)
        Me.Controls.Add(Me.Chart1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "FrmStatistics"
        Me.Text = " Statistics"
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpCharts.ResumeLayout(False)
        CType(Me.PicGlobe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Chart1 As DataVisualization.Charting.Chart
    Friend WithEvents LblStatistics As Label
    Friend WithEvents dtpFromDate As DateTimePicker
    Friend WithEvents LblBetween As Label
    Friend WithEvents LblAnd As Label
    Friend WithEvents DtpToDate As DateTimePicker
    Friend WithEvents LblComma As Label
    Friend WithEvents GrpCharts As GroupBox
    Friend WithEvents BtnContactsVsDuration As Button
    Friend WithEvents BtnContactsVsCallsign As Button
    Friend WithEvents BtnContactsVsCountry As Button
    Friend WithEvents BtnContactsVsMode As Button
    Friend WithEvents BtnContactsVsBand As Button
    Friend WithEvents BtnContactsVsLink As Button
    Friend WithEvents BtnContactsVsDistance As Button
    Friend WithEvents PicGlobe As PictureBox
End Class
