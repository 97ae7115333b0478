Imports System.Globalization
Imports System.IO
Imports Microsoft.Data.Sqlite

''' <summary>
''' The SQLite data layer that both windows and the location cache call. A database file that does
''' not exist yet is created with the schema below; an existing one is used as it is.
''' </summary>
Friend Class Server

    Private Const Schema As String = "
        CREATE TABLE GeneralNotes (PkID INTEGER PRIMARY KEY, Subject TEXT, Details TEXT, NoteDate TEXT, NoteTime TEXT, DetailsRTF TEXT);
        CREATE TABLE Setting (Setting_Name TEXT PRIMARY KEY, Setting_Value TEXT);
        CREATE TABLE Band (PkID INTEGER PRIMARY KEY, Band TEXT);
        CREATE TABLE Mode (PkID INTEGER PRIMARY KEY, Mode TEXT);
        CREATE TABLE Country (PkID INTEGER PRIMARY KEY, Country TEXT);
        CREATE TABLE ContactLog (PkID INTEGER PRIMARY KEY, Callsign TEXT, CallName TEXT,
            FkBandID INTEGER REFERENCES Band, Frequency TEXT, FkModeID INTEGER REFERENCES Mode,
            ViaLink TEXT, Location TEXT, State TEXT, FkCountryID INTEGER REFERENCES Country,
            MyLocation TEXT, MyRig TEXT, MyAntenna TEXT, MyCallsign TEXT, MyPower TEXT, MySignal TEXT,
            Duration INTEGER, Readability TEXT, SignalStrength TEXT, Notes TEXT, ExtraNotes TEXT,
            CallDate TEXT, CallTime TEXT, NotesRTF TEXT, LocalDateTime TEXT, UTCDateTime TEXT,
            QSO INTEGER, Distance REAL, LogToRecents INTEGER);
        CREATE TABLE MyLocation (Location TEXT PRIMARY KEY, Latitude TEXT, Longitude TEXT);"

    Private ReadOnly ConnectionString As String

    Public Sub New(DatabasePath As String)
        Dim IsNew As Boolean = Not File.Exists(DatabasePath)
        ConnectionString = New SqliteConnectionStringBuilder With {.DataSource = DatabasePath}.ToString()
        If IsNew Then Execute(Schema)
    End Sub

    ''' <summary>
    ''' Every note, newest first, or with searchText those where a field contains it. The match is
    ''' by LIKE, so _ stands for any one character.
    ''' </summary>
    Public Function GetGeneralNotes(searchText As String) As DataTable
        Return GetTable("SELECT PkID, Subject, Details, NoteDate, NoteTime, DetailsRTF FROM GeneralNotes
                         WHERE @p0 = '' OR Subject LIKE @p1 OR Details LIKE @p1 OR NoteDate LIKE @p1 OR NoteTime LIKE @p1
                         ORDER BY NoteDate DESC, NoteTime DESC, PkID DESC", searchText, "%" & searchText & "%")
    End Function

    ''' <summary>
    ''' Adds the note when its PkID is 0, else changes the note with that PkID.
    ''' </summary>
    Public Sub UpdateGeneralNotes(Note As NoteFields)
        With Note
            If .PkID = 0 Then
                Execute("INSERT INTO GeneralNotes (Subject, Details, NoteDate, NoteTime, DetailsRTF) VALUES (@p0, @p1, @p2, @p3, @p4)",
                        .Subject, .Details, .NoteDate, .NoteTime, .DetailsRTF)
            Else
                Execute("UPDATE GeneralNotes SET Subject = @p0, Details = @p1, NoteDate = @p2, NoteTime = @p3, DetailsRTF = @p4 WHERE PkID = @p5",
                        .Subject, .Details, .NoteDate, .NoteTime, .DetailsRTF, .PkID)
            End If
        End With
    End Sub

    Public Sub DeleteGeneralNoteByPkID(PkID As Integer)
        Execute("DELETE FROM GeneralNotes WHERE PkID = @p0", PkID)
    End Sub

    ''' <summary>
    ''' The stored value, or "" when the setting has none.
    ''' </summary>
    Public Function GetSetting(SettingName As String) As String
        Return ReplaceNull(GetScalar("SELECT Setting_Value FROM Setting WHERE Setting_Name = @p0", SettingName))
    End Function

    Public Sub PutSetting(SettingName As String, SettingValue As String)
        Execute("INSERT OR REPLACE INTO Setting (Setting_Name, Setting_Value) VALUES (@p0, @p1)", SettingName, SettingValue)
    End Sub

    Public Function GetMyLocationLatLon(Location As String) As DataTable
        Return GetTable("SELECT Latitude, Longitude FROM MyLocation WHERE Location = @p0", Location)
    End Function

    Public Sub InsertMyLocation(Location As String, Latitude As String, Longitude As String)
        Execute("INSERT OR REPLACE INTO MyLocation (Location, Latitude, Longitude) VALUES (@p0, @p1, @p2)", Location, Latitude, Longitude)
    End Sub

    ''' <summary>
    ''' The first contact's date in the short date form the date pickers take; today with no contacts.
    ''' </summary>
    Public Function GetFirstContactDate() As String
        Return ToPickerDate(GetScalar("SELECT MIN(CallDate) FROM ContactLog"))
    End Function

    Public Function GetLatestContactDate() As String
        Return ToPickerDate(GetScalar("SELECT MAX(CallDate) FROM ContactLog"))
    End Function

    ''' <summary>
    ''' The distinct values of a field over the contacts between two date picker texts, both ends
    ''' included. The table and field names come from the program, never from the user.
    ''' </summary>
    Public Function GetDistinctValues(TableName As String, FieldName As String, FromDate As String, ToDate As String) As DataTable
        Return GetTable("SELECT DISTINCT """ & FieldName & """ FROM """ & TableName & """ WHERE CallDate BETWEEN @p0 AND @p1",
                        ToDatabaseDate(FromDate), ToDatabaseDate(ToDate))
    End Function

    Public Function GetQSOsByBand(FromDate As String, ToDate As String) As DataTable
        Return CountContacts("Band.Band", "JOIN Band ON Band.PkID = ContactLog.FkBandID", FromDate, ToDate)
    End Function

    Public Function GetQSOsByMode(FromDate As String, ToDate As String) As DataTable
        Return CountContacts("Mode.Mode", "JOIN Mode ON Mode.PkID = ContactLog.FkModeID", FromDate, ToDate)
    End Function

    Public Function GetQSOsByCountry(FromDate As String, ToDate As String) As DataTable
        Return CountContacts("Country.Country", "JOIN Country ON Country.PkID = ContactLog.FkCountryID", FromDate, ToDate)
    End Function

    Public Function GetQSOsByCallsign(FromDate As String, ToDate As String) As DataTable
        Return CountContacts("Callsign", "", FromDate, ToDate)
    End Function

    Public Function GetQSOsByDuration(FromDate As String, ToDate As String) As DataTable
        Return CountContacts("Duration", "", FromDate, ToDate)
    End Function

    Public Function GetQSOsByLink(FromDate As String, ToDate As String) As DataTable
        Return CountContacts("ViaLink", "", FromDate, ToDate)
    End Function

    Public Function GetQSOsByDistance(FromDate As String, ToDate As String) As DataTable
        Return CountContacts("CAST(ROUND(Distance) AS INTEGER) AS Distance", "", FromDate, ToDate)
    End Function

    ''' <summary>
    ''' One row for each value of the label with its contact Count, ordered by the label.
    ''' </summary>
    Private Function CountContacts(Label As String, Join As String, FromDate As String, ToDate As String) As DataTable
        Return GetTable("SELECT " & Label & ", COUNT(*) AS Count FROM ContactLog " & Join &
                        " WHERE CallDate BETWEEN @p0 AND @p1 GROUP BY 1 ORDER BY 1",
                        ToDatabaseDate(FromDate), ToDatabaseDate(ToDate))
    End Function

    ''' <summary>
    ''' A date picker's text, in the current culture's short date form, as the yyyy-MM-dd text that
    ''' CallDate holds.
    ''' </summary>
    Private Function ToDatabaseDate(PickerText As String) As String
        Return Date.Parse(PickerText, CultureInfo.CurrentCulture).ToString("yyyy-MM-dd")
    End Function

    Private Function ToPickerDate(DatabaseDate As Object) As String
        If IsDBNull(DatabaseDate) Then Return Today.ToShortDateString()
        Return Date.ParseExact(DatabaseDate, "yyyy-MM-dd", CultureInfo.InvariantCulture).ToShortDateString()
    End Function

    Private Function GetTable(Sql As String, ParamArray Values() As Object) As DataTable
        Using Connection As New SqliteConnection(ConnectionString), Command As SqliteCommand = NewCommand(Connection, Sql, Values)
            Dim Table As New DataTable
            Table.Load(Command.ExecuteReader())
            Return Table
        End Using
    End Function

    Private Function GetScalar(Sql As String, ParamArray Values() As Object) As Object
        Using Connection As New SqliteConnection(ConnectionString), Command As SqliteCommand = NewCommand(Connection, Sql, Values)
            Return Command.ExecuteScalar()
        End Using
    End Function

    Private Sub Execute(Sql As String, ParamArray Values() As Object)
        Using Connection As New SqliteConnection(ConnectionString), Command As SqliteCommand = NewCommand(Connection, Sql, Values)
            Command.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' Opens the connection and binds Values(n) to the parameter @pn.
    ''' </summary>
    Private Function NewCommand(Connection As SqliteConnection, Sql As String, Values() As Object) As SqliteCommand
        Connection.Open()
        Dim Command As SqliteCommand = Connection.CreateCommand()
        Command.CommandText = Sql
        For Index As Integer = 0 To Values.Length - 1
            Command.Parameters.AddWithValue("@p" & Index, If(Values(Index), DBNull.Value))
        Next
        Return Command
    End Function

End Class
