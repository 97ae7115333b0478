Imports Microsoft.Data.Sqlite

Public Class StatisticsTests

    ''' <summary>
    ''' Three contacts: two with VK2ABC on 20m from Australia, one with JA1AAA on 40m from Japan.
    ''' </summary>
    Private Sub AddContacts()
        ' UseNewDatabase points Common.Server at a fresh file. The inserts go in through a
        ' separate connection and rely on the Band, Mode, Country and ContactLog tables already
        ' being in that file.
        Using Connection As New SqliteConnection("Data Source=" & UseNewDatabase())
            Connection.Open()
            Using Command As SqliteCommand = Connection.CreateCommand()
                ' The lookup rows get explicit IDs so that the contacts' foreign keys match them.
                ' The two empty ViaLink values and the fractional distances feed the link and
                ' distance charts.
                Command.CommandText = "
                    INSERT INTO Band VALUES (1, '20m'), (2, '40m');
                    INSERT INTO Mode VALUES (1, 'SSB'), (2, 'CW'), (3, 'FT8');
                    INSERT INTO Country VALUES (1, 'Australia'), (2, 'Japan');
                    INSERT INTO ContactLog (Callsign, FkBandID, FkModeID, FkCountryID, Duration, ViaLink, Distance, CallDate) VALUES
                        ('VK2ABC', 1, 1, 1, 5, '', 120.4, '2026-01-10'),
                        ('JA1AAA', 2, 2, 2, 10, 'VK2RWI', 7800.6, '2026-02-15'),
                        ('VK2ABC', 1, 3, 1, 5, '', 850, '2026-03-20');"
                Command.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub SentenceCountsTheContactsBetweenTheFirstAndLatestContact()
        AddContacts()
        ' Show answers any message boxes. Using disposes the window, which also disposes the
        ' polling timer.
        Using Statistics = Show(Of FrmStatistics)()
            ' The date pickers open at the earliest and the latest contact dates.
            Assert.Equal(New Date(2026, 1, 10), Statistics.dtpFromDate.Value.Date)
            Assert.Equal(New Date(2026, 3, 20), Statistics.DtpToDate.Value.Date)
            ' Worked count: 3 rows, 2 distinct callsigns, 2 countries, 2 bands and 3 modes (SSB,
            ' CW, FT8). The trailing space is part of the text.
            Assert.Equal("you made 3 contacts with 2 amateur operators from 2 countries on 2 bands using 3 Tx modes. ", Statistics.LblStatistics.Text)
        End Using
    End Sub

    <Fact>
    Public Sub SentenceWithoutContactsSaysNoContacts()
        UseNewDatabase()
        Using Statistics = Show(Of FrmStatistics)()
            ' With no rows the sentence drops all counts.
            Assert.Equal("you made no contacts.", Statistics.LblStatistics.Text)
        End Using
    End Sub

    <Fact>
    Public Sub BandChartCountsEachBandAndANarrowerRangeRedoesSentenceAndChart()
        AddContacts()
        Using Statistics = Show(Of FrmStatistics)()
            Statistics.BtnContactsVsBand.PerformClick()
            Dim Points = Statistics.Chart1.Series(0).Points
            Assert.Equal({"20m", "40m"}, Points.Select(Function(p) p.AxisLabel))
            ' The counts are two 20m contacts and one 40m contact.
            Assert.Equal({2.0, 1.0}, Points.Select(Function(p) p.YValues(0)))
            Assert.Equal("2 QSOs on the 20m band", Points(0).ToolTip)
            Assert.Equal("Contacts vs Band", Statistics.Chart1.Titles(0).Text)

            ' Changing only the upper date, to one that leaves just the first contact, recomputes
            ' both the sentence and the chart without another button click.
            Statistics.DtpToDate.Value = New Date(2026, 1, 31)
            ' Counts of one switch every noun to the singular.
            Assert.Equal("you made 1 contact with 1 amateur operator from 1 country on 1 band using 1 Tx mode. ", Statistics.LblStatistics.Text)
            ' The chart keeps the band view after the range changes.
            Assert.Equal("1 QSO on the 20m band", Statistics.Chart1.Series(0).Points.Single().ToolTip)
        End Using
    End Sub

    <Fact>
    Public Sub EachChartButtonCountsContactsByItsOwnValue()
        AddContacts()
        Using Statistics = Show(Of FrmStatistics)()
            ' Each tuple holds a button, its expected labels and its expected counts. Durations
            ' run 5 before 10, so they are ordered as numbers. The empty ViaLink label gives the
            ' leading space. The distances are rounded, for example 7800.6 becomes 7801.
            For Each Chart In {(Statistics.BtnContactsVsMode, "CW FT8 SSB", "1 1 1"),
                               (Statistics.BtnContactsVsCountry, "Australia Japan", "2 1"),
                               (Statistics.BtnContactsVsCallsign, "JA1AAA VK2ABC", "1 2"),
                               (Statistics.BtnContactsVsDuration, "5 10", "2 1"),
                               (Statistics.BtnContactsVsLink, " VK2RWI", "2 1"),
                               (Statistics.BtnContactsVsDistance, "120 850 7801", "1 1 1")}
                Chart.Item1.PerformClick()
                Dim Points = Statistics.Chart1.Series(0).Points
                Assert.Equal(Chart.Item2, String.Join(" ", Points.Select(Function(p) p.AxisLabel)))
                ' The Y values are doubles that String.Join writes as whole numbers, for example
                ' 2.0 becomes 2.
                Assert.Equal(Chart.Item3, String.Join(" ", Points.Select(Function(p) p.YValues(0))))
            Next
        End Using
    End Sub

End Class
