Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection

Public Class SettingsAndHelpersTests

    <Fact>
    Public Sub SettingsFileIsMadeWithDefaultsAndKeepsASavedValueOverRestarts()
        ' A GUID name gives a settings file that does not exist yet, so the first InitAppSettings
        ' has to create it and fill it with defaults.
        Dim SettingsFile As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".config")
        InitAppSettings(SettingsFile)
        Assert.Equal("Your Database Path", AppSettingsSupport.DatabasePath)
        ' Finding the QRZ_URL key in the file itself shows that the defaults are written to disk,
        ' not only held in memory.
        Assert.Contains("key=""QRZ_URL""", File.ReadAllText(SettingsFile))

        SaveAppSetting("MyCallsign", "VK2XYZ", True)
        ' Reloading twice checks that a reload neither overwrites the saved value with its default
        ' nor loses it after the first restart.
        For Start As Integer = 1 To 2
            InitAppSettings(SettingsFile)
            Assert.Equal("VK2XYZ", AppSettingsSupport.MyCallsign)
        Next
    End Sub

    <Fact>
    Public Sub StartOpensTheNotesWindowOnTheDatabaseThatTheSettingsName()
        ' The settings are written to AppSettings.config in the application's Info.DirectoryPath,
        ' because that is the file the start reads.
        Dim App As New ContactM8_AR.My.MyApplication
        Dim DatabasePath As String = NewDatabasePath()
        File.WriteAllText(Path.Combine(App.Info.DirectoryPath, "AppSettings.config"),
                          "<configuration><appSettings><add key=""DatabasePath"" value=""" & DatabasePath & """ /></appSettings></configuration>")

        ' OnCreateMainForm is not public, so reflection calls it the way the framework would at
        ' startup. The call is expected to read the settings, open the database and set MainForm.
        App.GetType().GetMethod("OnCreateMainForm", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(App, Nothing)

        Assert.IsType(Of FrmGeneralNotes)(App.GetType().GetProperty("MainForm", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(App))
        ' The path was new, so the file existing afterwards shows that the start created the
        ' database. Zero notes for an empty filter shows Common.Server now uses that new, empty
        ' file.
        Assert.True(File.Exists(DatabasePath))
        Assert.Equal(0, Common.Server.GetGeneralNotes("").Rows.Count)
    End Sub

    <Fact>
    Public Sub ExportQuotesFieldsThatHoldTheDelimiterOrALineBreakOrWhenAskedAndDoublesTheirQuotes()
        Dim Table As New DataTable
        Table.Columns.Add("Callsign")
        ' This heading holds the delimiter, so the heading line itself has to be quoted.
        Table.Columns.Add("Name, Location")
        Table.Rows.Add("VK2ABC", "Bob ""Sparky"", Sydney")
        Table.Rows.Add("W1AW", "Ann" & vbLf & "Newington")
        Table.Rows.Add("JA1AAA", "Taro")
        Dim ExportFile As String = Path.GetTempFileName()

        ExportDataTableToFile(Table, ExportFile, OpenFolderQuestion:=False)
        ' Worked example: Bob "Sparky", Sydney holds a comma, so its quotes are doubled and it is
        ' wrapped in quotes. The field with a line feed is quoted and spans two lines as read
        ' back, which gives five lines for four records. Taro stays unquoted.
        Assert.Equal({"Callsign,""Name, Location""", "VK2ABC,""Bob """"Sparky"""", Sydney""", "W1AW,""Ann", "Newington""", "JA1AAA,Taro"}, File.ReadAllLines(ExportFile))

        ' QuotedFields quotes every field, even one without a delimiter or a line break. A
        ' semicolon delimiter is used and the heading line is left out.
        ExportDataTableToFile(Table, ExportFile, IncludeHeadings:=False, DelimiterCharacter:=";", QuotedFields:=True, OpenFolderQuestion:=False)
        Assert.Equal("""JA1AAA"";""Taro""", File.ReadAllLines(ExportFile).Last())
    End Sub

    <Fact>
    Public Sub DistanceCalcGivesOneDegreeOfLatitudeInKilometresNauticalAndStatuteMiles()
        ' Each value is one degree of arc along a meridian: about 111.19 km by default, 60
        ' nautical miles with "N" and about 69.09 statute miles with "M". The last Assert argument
        ' is the number of decimal places compared.
        Assert.Equal(111.19, DistanceCalc(0, 0, 1, 0), 2)
        Assert.Equal(60.0, DistanceCalc(0, 0, 1, 0, "N"), 1)
        Assert.Equal(69.09, DistanceCalc(0, 0, 1, 0, "M"), 2)
    End Sub

    <Fact>
    Public Sub QuoteStuffDoublesEveryQuote()
        ' Each single quote is doubled, which is how a single quote is written inside an SQL
        ' string literal.
        Assert.Equal("O''Brien''s ''log''", QuoteStuff("O'Brien's 'log'"))
    End Sub

    <Fact>
    Public Async Function LocationLookupReadsTheMapPageAndCachesTheAnswerButNotAPageWithoutIt() As Task
        ' A new database starts the location cache empty.
        UseNewDatabase()
        ' Port 0 makes the system pick a free port. The probe is stopped so that the HttpListener
        ' can take that port.
        Dim Probe As New TcpListener(IPAddress.Loopback, 0)
        Probe.Start()
        Dim Prefix As String = "http://127.0.0.1:" & CType(Probe.LocalEndpoint, IPEndPoint).Port & "/"
        Probe.Stop()
        AppSettingsSupport.GoogleMaps_URL = Prefix
        Dim Requests As New List(Of String)

        Using Listener As New HttpListener
            Listener.Prefixes.Add(Prefix)
            Listener.Start()
            ' Exactly four requests are served on a background thread. The first two pages hold a
            ' map link whose center parameter is the latitude, an encoded comma and the longitude,
            ' and the last two pages lack it.
            Dim Serve = Task.Run(Sub()
                                     For Each Request As Integer In {1, 2, 3, 4}
                                         Dim Context As HttpListenerContext = Listener.GetContext()
                                         Requests.Add(Context.Request.Url.AbsolutePath)
                                         Dim Page As Byte() = Text.Encoding.UTF8.GetBytes(If(Request > 2, "<p>No match, try again</p>", "<a href=""/map?center=-33.86%2C151.2&amp;zoom=10"">"))
                                         Context.Response.OutputStream.Write(Page, 0, Page.Length)
                                         Context.Response.Close()
                                     Next
                                 End Sub)
            Assert.Equal("-33.86,151.2", GetLatLonFromAddress("Sydney"))
            Assert.Equal("-33.86,151.2", Await GetLatLonFromLocation("Sydney NSW"))
            Assert.Equal("", GetLatLonFromAddress("Nowhere"))
            Assert.Equal("", Await GetLatLonFromLocation("Nowhere"))
            ' Awaiting lets the server loop finish recording all four paths before the listener is
            ' disposed.
            Await Serve
        End Using

        ' The space is sent as %20. Nowhere is requested twice, which shows that the empty answer
        ' was not cached.
        Assert.Equal({"/search/Sydney", "/search/Sydney%20NSW", "/search/Nowhere", "/search/Nowhere"}, Requests)
        ' The listener is closed now, so this answer can only come from the cache saved by the
        ' earlier Sydney NSW lookup.
        Assert.Equal("-33.86,151.2", Await GetLatLonFromLocation("Sydney NSW"))
        ' The failed lookup left no row in the database.
        Assert.Equal(0, Common.Server.GetMyLocationLatLon("Nowhere").Rows.Count)
    End Function

End Class
