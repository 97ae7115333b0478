' Shows contact-log statistics for the date range set in two date pickers. It does this as a
' summary sentence built from distinct-value counts, plus an optional bar chart of contact counts
' grouped by band, mode, country, callsign, duration, link or distance. Load prepares the chart's
' background images, and Shown restores the saved window placement and sets both pickers from the
' server's first and latest contact dates. Every picker change runs DtpDates_ValueChanged, which
' rebuilds the summary label and redraws whichever chart button was last clicked. All data and
' settings go through the shared Server object taken from Common in Load, and placement is saved
' back to it when the form closes.
Imports System.ComponentModel
Imports System.Windows.Forms.DataVisualization.Charting

Public Class FrmStatistics

    ''' <summary>
    ''' Set from Common.Server in Load; every query and every setting read or write goes through it,
    ''' so nothing here works before Load has run.
    ''' </summary>
    Private Server As Server
    ''' <summary>
    ''' Last chart button clicked, or Nothing until the user clicks one; while Nothing, date changes
    ''' refresh only the summary label.
    ''' </summary>
    Private ChartButton As Button

    Private Sub FrmStatistics_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Try
            ' Parks the form far off-screen during loading; Shown later applies the saved Left, or
            ' resets Left to 0 if it is still off-screen (with Width 800, -10000 < 100 - 800, so
            ' Left becomes 0).
            Me.Left = -10000
            Me.Server = Common.Server
            Me.Text = " Statistics"

            ' The colour is an Integer converted with ColorTranslator.FromWin32, so Common.MyGreen
            ' must hold a Win32 colour value rather than an ARGB value.
            ColouredBorderOn(Me, Common.MyGreen)
            Me.KeyPreview = True

            Dim Image As System.Drawing.Image
            Dim NamedImage As DataVisualization.Charting.NamedImage

            ' Images are registered under names so the chart routines can switch BackImage by
            ' string: "bgMap" for country and distance, "bgClock" for duration and "bgLink" for
            ' link, while the other charts set "" to clear it.
            Image = My.Resources.WorldMap_Outline
            NamedImage = New DataVisualization.Charting.NamedImage("bgMap", Image)
            Me.Chart1.Images.Add(NamedImage)

            Image = My.Resources.Digital_Clocks
            NamedImage = New DataVisualization.Charting.NamedImage("bgClock", Image)
            Me.Chart1.Images.Add(NamedImage)

            Image = My.Resources.Radio_Repeater
            NamedImage = New DataVisualization.Charting.NamedImage("bgLink", Image)
            Me.Chart1.Images.Add(NamedImage)

            ' Scaled stretches the background image to fill the chart area rather than tiling it.
            Me.Chart1.ChartAreas(0).BackImageWrapMode = DataVisualization.Charting.ChartImageWrapMode.Scaled
            Me.Chart1.Series(0).IsVisibleInLegend = False
            ' Changing a picker's text can raise ValueChanged, which runs the statistics queries.
            ' Server is already set above, and ChartButton is still Nothing, so only the label is
            ' filled.
            Me.dtpFromDate.Text = "03/01/1958"
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The lambda captures BorderColour and adds a new Paint handler on each call, so calling this
    ''' twice on one control draws the frame twice; returning the control lets calls be chained.
    ''' </summary>
    Private Function ColouredBorderOn(ByVal c As Control, ByVal BorderColour As Integer) As Control
        Try
            AddHandler c.Paint, Sub(sender, e) PaintColouredBorderOnControl(sender, e, BorderColour)
        Catch ex As Exception
        End Try
        Return c
    End Function

    Private Sub PaintColouredBorderOnControl(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs, ByVal BorderColour As Integer)
        Try
            ' A pen's stroke is centred on the outline, so insetting by half the width and
            ' shrinking by the full width keeps the stroke inside the client area: a 400x300
            ' client gives a rectangle at (2.5, 2.5) sized 395x295, with the stroke spanning 0 to
            ' 400. sender is an Object, so ClientRectangle is resolved late-bound at run time.
            Dim BorderSize As Single = 5
            Using BorderPen As New Pen(System.Drawing.ColorTranslator.FromWin32(BorderColour), BorderSize)
                e.Graphics.DrawRectangle(BorderPen, BorderSize / 2, BorderSize / 2, sender.ClientRectangle.Width - BorderSize, sender.ClientRectangle.Height - BorderSize)
            End Using
        Catch ex As Exception
        End Try
    End Sub


    Private Sub FrmStatistics_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Resize
        Try
            ' Fits the chart to the form minus fixed margins; for a form 1000 wide with the chart
            ' at Left 20, the width is 1000 - 20 - 35 = 945. The outer Width and Height are used,
            ' not ClientSize, so the margins absorb the window frame.
            Me.Chart1.Size = New Size(Me.Width - Me.Chart1.Left - 35, Me.Height - Me.Chart1.Top - 55)
            ' The label gets equal margins on both sides, equal to its Left offset.
            Me.LblStatistics.Width = Me.Width - (2 * Me.LblStatistics.Left)
            Me.Refresh()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Shown is the point where the final placement and the real date range are applied.
    ''' </summary>
    Private Sub FrmStatistics_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Runs once, as on .NET: Mono raises Shown again from the Show() below.
        RemoveHandler MyBase.Shown, AddressOf FrmStatistics_Shown
        Try
            ' Hidden so the move from the off-screen load position to the saved position is not
            ' seen.
            Me.Hide()
            ' This needs Server, which Load has already set, and it must run before the Left check
            ' below so that a saved but off-screen Left is caught.
            GetAppSettings(Me.Name)
            If Me.Left < 100 - Me.Width Then
                Me.Left = 0                                     ' make sure if left is -ve or window is not visible, default it
            End If

            ' Ensure initial size
            FrmStatistics_Resize(Nothing, Nothing)
            ' Each assignment raises ValueChanged, which reruns all the summary queries and redraws
            ' any selected chart. Setting From then To means the queries run twice.
            Me.dtpFromDate.Text = Me.Server.GetFirstContactDate
            ' If either date assignment throws, the Catch skips the rest, and the pickers keep
            ' whatever values they had at that point.
            Me.DtpToDate.Text = Me.Server.GetLatestContactDate
            Me.Show()
        Catch ex As Exception
            ' The window was hidden above, so it is shown again even when the dates fail.
            Me.Show()
        End Try
    End Sub

    ''' <summary>
    ''' Saving here pairs with GetAppSettings in Shown; both use the same keys, made from the form's
    ''' Name.
    ''' </summary>
    Private Sub FrmStatistics_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing                ' default window placement and size when form closed
        Try
            SaveAppSettings(Me.Name)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Each key is the form name plus "_Left", "_Top", "_Width" or "_Height". An empty value means
    ''' nothing was saved, so the current value is kept. Val reads the leading number and gives 0
    ''' for non-numeric text. Any exception stops the remaining reads and keeps the values already
    ''' applied.
    ''' </summary>
    Private Sub GetAppSettings(FormName As String)
        Try
            Dim Value As String
            Value = Me.Server.GetSetting(FormName & "_Left")
            If Value.Length > 0 Then Me.Left = Val(Value)
            Value = Me.Server.GetSetting(FormName & "_Top")
            If Value.Length > 0 Then Me.Top = Val(Value)
            Value = Me.Server.GetSetting(FormName & "_Width")
            If Value.Length > 0 Then Me.Width = Val(Value)
            Value = Me.Server.GetSetting(FormName & "_Height")
            If Value.Length > 0 Then Me.Height = Val(Value)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Values are written as whole-number strings, so Val in GetAppSettings reads them back
    ''' unchanged. A failure partway through leaves the earlier keys written.
    ''' </summary>
    Private Sub SaveAppSettings(FormName As String)
        Try
            With Me.Server
                .PutSetting(FormName & "_Left", Me.Left.ToString)
                .PutSetting(FormName & "_Top", Me.Top.ToString)
                .PutSetting(FormName & "_Width", Me.Width.ToString)
                .PutSetting(FormName & "_Height", Me.Height.ToString)
            End With
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Builds the summary from five distinct-value queries on ContactLog, each using the picker
    ''' text as the date range. Each count is the row count of the returned table, so contacts are
    ''' counted by distinct PkID and the others by distinct foreign key or callsign.
    ''' </summary>
    Private Function GetStatisticsText() As String
        Try
            Dim sb As New System.Text.StringBuilder
            Dim FromDate As String = Me.dtpFromDate.Text
            Dim ToDate As String = Me.DtpToDate.Text
            Dim ContactCount As Integer = Me.Server.GetDistinctValues("ContactLog", "PkID", FromDate, ToDate).Rows.Count

            Dim CountryCount As Integer
            Using dtStats As DataTable = Me.Server.GetDistinctValues("ContactLog", "FkCountryID", FromDate, ToDate)
                CountryCount = dtStats.Rows.Count
            End Using

            Dim CallsignCount As Integer
            Using dtStats As DataTable = Me.Server.GetDistinctValues("ContactLog", "CallSign", FromDate, ToDate)
                CallsignCount = dtStats.Rows.Count
            End Using

            Dim BandCount As Integer
            Using dtStats As DataTable = Me.Server.GetDistinctValues("ContactLog", "FkBandID", FromDate, ToDate)
                BandCount = dtStats.Rows.Count
            End Using

            Dim ModeCount As Integer
            Using dtStats As DataTable = Me.Server.GetDistinctValues("ContactLog", "FkModeID", FromDate, ToDate)
                ModeCount = dtStats.Rows.Count
            End Using

            ' A zero contact count skips the other figures entirely, even though their queries
            ' have already run.
            If ContactCount > 0 Then
                sb.Append("you made " & ContactCount.ToString & " " & PluralizeWord(ContactCount, "contact") & " ")
                sb.Append("with " & CallsignCount.ToString & " amateur " & PluralizeWord(CallsignCount, "operator") & " ")
                ' Country is pluralised with IIf because "countries" is not formed by the pattern
                ' used for the other words, which go through PluralizeWord with their own counts.
                sb.Append("from " & CountryCount.ToString & " " & IIf(CountryCount = 1, "country", "countries") & " ")
                sb.Append("on " & BandCount.ToString & " " & PluralizeWord(BandCount, "band") & " ")
                sb.Append("using " & ModeCount.ToString & " Tx " & PluralizeWord(ModeCount, "mode") & ". ")
            Else
                sb.Append("you made no contacts.")
            End If

            Return sb.ToString
        Catch ex As Exception
            ' Any failure in any of the five queries gives the same text as an empty range, so an
            ' error cannot be told apart from having no data.
            Return "you made no contacts."
        End Try
    End Function

    ''' <summary>
    ''' All seven chart buttons share this handler. Storing sender lets later date changes redraw
    ''' the same chart. PicGlobe is hidden once any chart is shown and is not made visible again
    ''' anywhere in this class.
    ''' </summary>
    Private Sub BtnChart_Click(sender As Object, e As EventArgs) Handles BtnContactsVsBand.Click, BtnContactsVsCallsign.Click,
                                                                         BtnContactsVsCountry.Click, BtnContactsVsDuration.Click,
                                                                         BtnContactsVsMode.Click, BtnContactsVsLink.Click,
                                                                         BtnContactsVsDistance.Click
        Me.PicGlobe.Visible = False
        Me.ChartButton = sender
        ShowChart(ChartButton)
    End Sub

    Private Sub ShowChart(ChartButton As Button)
        If ChartButton IsNot Nothing Then
            ' The caption is uppercased and stripped of spaces, so "Tx Mode" matches "TXMODE". A
            ' caption not listed here leaves the chart unchanged, so renaming a button's text
            ' silently disconnects its chart.
            Select Case UCase(ChartButton.Text).Replace(" ", "")
                Case "BAND" : ShowChart_ContactsVsBand()
                Case "TXMODE" : ShowChart_ContactsVsMode()
                Case "COUNTRY" : ShowChart_ContactsVsCountry()
                Case "CALLSIGN" : ShowChart_ContactsVsCallsign()
                Case "QSODURATION" : ShowChart_ContactsVsDuration()
                Case "VIALINK" : ShowChart_ContactsVsLink()
                Case "CONTACTDISTANCE" : ShowChart_ContactsVsDistance()
            End Select
        End If
    End Sub

    ''' <summary>
    ''' The chart routines share one pattern: query grouped counts for the picker dates, set the
    ''' title and background image, bind "Count" as Y against a label column as X, build per-point
    ''' tooltips, then style the axes. They all reuse Series(0) and ChartAreas(0), so each one
    ''' overwrites the settings left by the previous chart, and none catches exceptions.
    ''' </summary>
    Private Sub ShowChart_ContactsVsBand()
        Using dt As DataTable = Me.Server.GetQSOsByBand(Me.dtpFromDate.Text, Me.DtpToDate.Text)
            With Me.Chart1
                .ChartAreas(0).BackImage = ""
                .Titles.Clear()
                .Titles.Add("Contacts vs Band")
                .Titles(0).Font = New System.Drawing.Font("Tahoma", 10, FontStyle.Bold)
            End With

            With Me.Chart1.Series(0)
                .IsVisibleInLegend = False
                .Font = New System.Drawing.Font("Tahoma", 10, FontStyle.Regular)
                .BackGradientStyle = DataVisualization.Charting.GradientStyle.TopBottom
                .Color = Drawing.Color.Magenta
                .BackSecondaryColor = Drawing.Color.Purple
                .IsValueShownAsLabel = True
                .LabelBackColor = Drawing.Color.Transparent
                .LabelForeColor = Drawing.Color.Purple
                ' The table must have columns named "Band" and "Count". The X value becomes each
                ' point's AxisLabel, which the tooltip loop below reads.
                .Points.DataBind(dt.DefaultView, "Band", "Count", Nothing)
                ' PixelPointWidth fixes the bars at 30 pixels for the band and mode charts only;
                ' the other charts use the default width.
                .CustomProperties = "DrawingStyle = Cylinder, PixelPointWidth = 30"

                Dim qsoCount As Integer
                For idx As Integer = 0 To .Points.Count - 1
                    ' YValues(0) is a Double and is converted implicitly to Integer here. A count
                    ' of 3 on band "20m" gives the count, the pluralised " QSO", then " on the 20m
                    ' band".
                    qsoCount = .Points(idx).YValues(0)
                    .Points(idx).ToolTip = qsoCount & PluralizeWord(qsoCount, " QSO") & " on the " & .Points(idx).AxisLabel.Trim & " band"
                Next
            End With

            With Me.Chart1.ChartAreas(0)
                ' Opaque light grey in ARGB form, the same background used by every chart.
                .BackColor = Color.FromArgb(&HFFF7F7F7)
                ' An interval of 1 labels every bar, and the -90 angle sets the labels vertical so
                ' long labels do not overlap.
                .AxisX.Interval = 1
                .AxisX.LabelStyle.Angle = -90
                .AxisX.Title = "Band"
                .AxisY.Title = "Contact Count"

                .AxisX.TitleFont = New System.Drawing.Font("Tahoma", 9, FontStyle.Bold)
                ' The Y title reuses the same Font instance as the X title.
                .AxisY.TitleFont = .AxisX.TitleFont
                .AxisX.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                .AxisY.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.Solid
            End With
        End Using
    End Sub

    Private Sub ShowChart_ContactsVsMode()
        Using dt As DataTable = Me.Server.GetQSOsByMode(Me.dtpFromDate.Text, Me.DtpToDate.Text)
            With Me.Chart1
                .ChartAreas(0).BackImage = ""
                .Titles.Clear()
                .Titles.Add("Contacts vs Mode")
                .Titles(0).Font = New System.Drawing.Font("Tahoma", 10, FontStyle.Bold)
            End With

            With Me.Chart1.Series(0)
                .IsVisibleInLegend = False
                .Font = New System.Drawing.Font("Tahoma", 10, FontStyle.Regular)
                .BackGradientStyle = DataVisualization.Charting.GradientStyle.TopBottom
                .Color = Drawing.Color.Aqua
                .BackSecondaryColor = Drawing.Color.Blue
                .IsValueShownAsLabel = True
                .LabelBackColor = Drawing.Color.Transparent
                .LabelForeColor = Drawing.Color.Blue
                .Points.DataBind(dt.DefaultView, "Mode", "Count", Nothing)
                .CustomProperties = "DrawingStyle = Cylinder, PixelPointWidth = 30"

                Dim qsoCount As Integer
                For idx As Integer = 0 To .Points.Count - 1
                    qsoCount = .Points(idx).YValues(0)
                    ' The mode tooltip orders its parts as count, space, mode name, then the
                    ' pluralised word, so the mode reads as a qualifier of "contact".
                    .Points(idx).ToolTip = .Points(idx).YValues(0) & " " & .Points(idx).AxisLabel.Trim & PluralizeWord(qsoCount, " contact")
                Next
            End With

            With Me.Chart1.ChartAreas(0)
                .BackColor = Color.FromArgb(&HFFF7F7F7)
                .AxisX.Interval = 1
                .AxisX.LabelStyle.Angle = -90
                .AxisX.Title = "Tx Mode"
                .AxisY.Title = "Contact Count"

                .AxisX.TitleFont = New System.Drawing.Font("Tahoma", 9, FontStyle.Bold)
                .AxisY.TitleFont = .AxisX.TitleFont
                .AxisX.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                .AxisY.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.Solid
            End With
        End Using
    End Sub

    Private Sub ShowChart_ContactsVsCountry()
        Using dt As DataTable = Me.Server.GetQSOsByCountry(Me.dtpFromDate.Text, Me.DtpToDate.Text)
            With Me.Chart1
                ' The world map sits behind the country bars; the distance chart reuses the same
                ' image.
                .ChartAreas(0).BackImage = "bgMap"
                .Titles.Clear()
                .Titles.Add("Contacts vs Country")
                .Titles(0).Font = New System.Drawing.Font("Tahoma", 10, FontStyle.Bold)
            End With

            With Me.Chart1.Series(0)
                .IsVisibleInLegend = False
                .Font = New System.Drawing.Font("Tahoma", 10, FontStyle.Regular)
                .BackGradientStyle = DataVisualization.Charting.GradientStyle.TopBottom
                .Color = Drawing.Color.LightGreen
                .BackSecondaryColor = Drawing.Color.Green
                .IsValueShownAsLabel = True
                .LabelBackColor = Drawing.Color.Transparent
                .LabelForeColor = Drawing.Color.DarkGreen
                .Points.DataBind(dt.DefaultView, "Country", "Count", Nothing)
                .CustomProperties = "DrawingStyle = Cylinder"

                Dim qsoCount As Integer
                For idx As Integer = 0 To .Points.Count - 1
                    qsoCount = .Points(idx).YValues(0)
                    ' The axis label is trimmed so any padding from the data does not appear in
                    ' the tooltip.
                    .Points(idx).ToolTip = .Points(idx).YValues(0) & PluralizeWord(qsoCount, " contact") & " from " & .Points(idx).AxisLabel.Trim
                Next
            End With

            With Me.Chart1.ChartAreas(0)
                .BackColor = Color.FromArgb(&HFFF7F7F7)
                .AxisX.Interval = 1
                .AxisX.LabelStyle.Angle = -90
                .AxisX.Title = "Country"
                .AxisY.Title = "Contact Count"

                .AxisX.TitleFont = New System.Drawing.Font("Tahoma", 9, FontStyle.Bold)
                .AxisY.TitleFont = .AxisX.TitleFont
                .AxisX.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                .AxisY.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.Solid
            End With
        End Using
    End Sub

    Private Sub ShowChart_ContactsVsCallsign()
        Using dt As DataTable = Me.Server.GetQSOsByCallsign(Me.dtpFromDate.Text, Me.DtpToDate.Text)
            With Me.Chart1
                .ChartAreas(0).BackImage = ""
                .Titles.Clear()
                .Titles.Add("Contacts vs Callsign")
                .Titles(0).Font = New System.Drawing.Font("Tahoma", 10, FontStyle.Bold)
            End With

            With Me.Chart1.Series(0)
                .IsVisibleInLegend = False
                .Font = New System.Drawing.Font("Tahoma", 10, FontStyle.Regular)
                .BackGradientStyle = DataVisualization.Charting.GradientStyle.TopBottom
                .Color = Drawing.Color.HotPink
                .BackSecondaryColor = Drawing.Color.Red
                .IsValueShownAsLabel = True
                .LabelBackColor = Drawing.Color.Transparent
                .LabelForeColor = Drawing.Color.Red
                ' Every distinct callsign becomes its own bar with Interval 1, so a long log
                ' produces a crowded axis.
                .Points.DataBind(dt.DefaultView, "Callsign", "Count", Nothing)
                .CustomProperties = "DrawingStyle = Cylinder"

                Dim qsoCount As Integer
                For idx As Integer = 0 To .Points.Count - 1
                    qsoCount = .Points(idx).YValues(0)
                    .Points(idx).ToolTip = .Points(idx).YValues(0) & PluralizeWord(qsoCount, " QSO") & " with " & .Points(idx).AxisLabel.Trim
                Next
            End With

            With Me.Chart1.ChartAreas(0)
                .BackColor = Color.FromArgb(&HFFF7F7F7)
                .AxisX.Interval = 1
                .AxisX.LabelStyle.Angle = -90
                .AxisX.Title = "Callsign"
                .AxisY.Title = "Contact Count"

                .AxisX.TitleFont = New System.Drawing.Font("Tahoma", 9, FontStyle.Bold)
                .AxisY.TitleFont = .AxisX.TitleFont
                .AxisX.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                .AxisY.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.Solid
            End With
        End Using
    End Sub

    Private Sub ShowChart_ContactsVsDuration()
        Using dt As DataTable = Me.Server.GetQSOsByDuration(Me.dtpFromDate.Text, Me.DtpToDate.Text)
            With Me.Chart1
                .ChartAreas(0).BackImage = "bgClock"
                .Titles.Clear()
                .Titles.Add("Contacts vs Duration")
                .Titles(0).Font = New System.Drawing.Font("Tahoma", 10, FontStyle.Bold)
            End With

            With Me.Chart1.Series(0)
                .IsVisibleInLegend = False
                .Font = New System.Drawing.Font("Tahoma", 10, FontStyle.Regular)
                .BackGradientStyle = DataVisualization.Charting.GradientStyle.TopBottom
                .Color = Drawing.Color.Yellow
                .BackSecondaryColor = Drawing.Color.Orange
                .IsValueShownAsLabel = True
                .LabelBackColor = Drawing.Color.Transparent
                .LabelForeColor = Drawing.Color.Red
                .Points.DataBind(dt.DefaultView, "Duration", "Count", Nothing)
                .CustomProperties = "DrawingStyle = Cylinder"

                Dim qsoCount As Integer
                For idx As Integer = 0 To .Points.Count - 1
                    qsoCount = .Points(idx).YValues(0)
                    ' The duration label is shown as a number of minutes, matching the axis title
                    ' "Duration (minutes)".
                    .Points(idx).ToolTip = .Points(idx).YValues(0) & PluralizeWord(qsoCount, " QSO") & " of " & .Points(idx).AxisLabel.Trim & " mins duration"
                Next
            End With

            With Me.Chart1.ChartAreas(0)
                .BackColor = Color.FromArgb(&HFFF7F7F7)
                .AxisX.Interval = 1
                .AxisX.LabelStyle.Angle = -90
                .AxisX.Title = "Duration (minutes)"
                .AxisY.Title = "Contact Count"

                .AxisX.TitleFont = New System.Drawing.Font("Tahoma", 9, FontStyle.Bold)
                .AxisY.TitleFont = .AxisX.TitleFont
                .AxisX.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                .AxisY.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.Solid
            End With
        End Using
    End Sub

    Private Sub ShowChart_ContactsVsLink()
        Using dt As DataTable = Me.Server.GetQSOsByLink(Me.dtpFromDate.Text, Me.DtpToDate.Text)
            With Me.Chart1
                .ChartAreas(0).BackImage = "bgLink"
                .Titles.Clear()
                .Titles.Add("Contacts vs Link")
                .Titles(0).Font = New System.Drawing.Font("Tahoma", 10, FontStyle.Bold)
            End With

            With Me.Chart1.Series(0)
                .IsVisibleInLegend = False
                .Font = New System.Drawing.Font("Tahoma", 10, FontStyle.Regular)
                .BackGradientStyle = DataVisualization.Charting.GradientStyle.TopBottom
                .Color = Drawing.Color.Turquoise
                .BackSecondaryColor = Drawing.Color.Blue
                .IsValueShownAsLabel = True
                .LabelBackColor = Drawing.Color.Transparent
                .LabelForeColor = Drawing.Color.Blue
                ' The link chart binds the "ViaLink" column, so the X labels are whatever link
                ' values the query returns.
                .Points.DataBind(dt.DefaultView, "ViaLink", "Count", Nothing)
                .CustomProperties = "DrawingStyle = Cylinder"

                Dim qsoCount As Integer
                For idx As Integer = 0 To .Points.Count - 1
                    qsoCount = .Points(idx).YValues(0)
                    .Points(idx).ToolTip = .Points(idx).YValues(0) & PluralizeWord(qsoCount, " contact") & " via " & .Points(idx).AxisLabel.Trim
                Next
            End With

            With Me.Chart1.ChartAreas(0)
                .BackColor = Color.FromArgb(&HFFF7F7F7)
                .AxisX.Interval = 1
                .AxisX.LabelStyle.Angle = -90
                .AxisX.Title = "Link"
                .AxisY.Title = "Contact Count"

                .AxisX.TitleFont = New System.Drawing.Font("Tahoma", 9, FontStyle.Bold)
                .AxisY.TitleFont = .AxisX.TitleFont
                .AxisX.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                .AxisY.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.Solid
            End With
        End Using
    End Sub

    Private Sub ShowChart_ContactsVsDistance()
        Using dt As DataTable = Me.Server.GetQSOsByDistance(Me.dtpFromDate.Text, Me.DtpToDate.Text)
            With Me.Chart1
                .ChartAreas(0).BackImage = "bgMap"
                .Titles.Clear()
                .Titles.Add("Contacts vs Distance")
                .Titles(0).Font = New System.Drawing.Font("Tahoma", 10, FontStyle.Bold)
            End With

            With Me.Chart1.Series(0)
                .IsVisibleInLegend = False
                .Font = New System.Drawing.Font("Tahoma", 10, FontStyle.Regular)
                .BackGradientStyle = DataVisualization.Charting.GradientStyle.TopBottom
                .Color = Drawing.Color.Orange
                .BackSecondaryColor = Drawing.Color.OrangeRed
                .IsValueShownAsLabel = True
                .LabelBackColor = Drawing.Color.Transparent
                .LabelForeColor = Drawing.Color.Red
                .Points.DataBind(dt.DefaultView, "Distance", "Count", Nothing)
                .CustomProperties = "DrawingStyle = Cylinder"

                Dim qsoCount As Integer
                For idx As Integer = 0 To .Points.Count - 1
                    qsoCount = .Points(idx).YValues(0)
                    ' The distance label is followed by " km", so the query's Distance column must
                    ' already be in kilometres as a label.
                    .Points(idx).ToolTip = .Points(idx).YValues(0) & PluralizeWord(qsoCount, " contact") & " of a distance " & .Points(idx).AxisLabel.Trim & " km"
                Next
            End With

            With Me.Chart1.ChartAreas(0)
                .BackColor = Color.FromArgb(&HFFF7F7F7)
                .AxisX.Interval = 1
                .AxisX.LabelStyle.Angle = -90
                .AxisX.Title = "Distance (km)"
                .AxisY.Title = "Contact Count"

                .AxisX.TitleFont = New System.Drawing.Font("Tahoma", 9, FontStyle.Bold)
                .AxisY.TitleFont = .AxisX.TitleFont
                .AxisX.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                .AxisY.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.Solid
            End With
        End Using
    End Sub

    ''' <summary>
    ''' Both pickers share this handler, and it fires on programmatic Text changes in Load and Shown
    ''' as well as on user edits. Each change runs five summary queries plus one chart query. It has
    ''' no Try, so an exception from a chart query reaches whatever raised the change.
    ''' </summary>
    Private Sub DtpDates_ValueChanged(sender As Object, e As EventArgs) Handles dtpFromDate.ValueChanged, DtpToDate.ValueChanged
        Me.LblStatistics.Text = GetStatisticsText()
        ' Redraws with the stored button so the visible chart always matches the current dates;
        ' Nothing skips drawing.
        ShowChart(Me.ChartButton)
    End Sub
End Class
