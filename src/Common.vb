' Shared helpers and state for the forms. They draw a highlight frame around a control, export a
' DataTable as delimited text, work out great-circle distance, and find coordinates by scanning a
' map search page. GetLatLonFromLocation first reads and later stores coordinates through the
' shared Server instance, so Server must be assigned before that call. Most helpers catch their
' own exceptions and return a default instead of throwing.
Imports System.Net
Imports System.Net.Http
Imports System.IO
Imports System.Text
Imports System.Drawing.Color

Module Common

    Public ReadOnly MyGreenColour As Color = Color.FromArgb(&HFF70CC70)
    ''' <summary>
    ''' The same colour as MyGreenColour, held as an ARGB Integer for code that needs the packed
    ''' value.
    ''' </summary>
    Public ReadOnly MyGreen As Integer = MyGreenColour.ToArgb()

    ''' <summary>
    ''' GetLatLonFromLocation looks up and caches coordinates through this instance.
    ''' </summary>
    Public Server As Server
    Public Busy As Boolean = False
    Public DbMode As String = "View"

    ''' <summary>
    ''' Holds one contact record. Distance is a Single, matching the result type of DistanceCalc.
    ''' </summary>
    Structure ContactFields
        Public PkID As Integer
        Public Callsign As String
        Public CallName As String
        Public FkBandID As Integer
        Public Frequency As String
        Public FkModeID As Integer
        Public ViaLink As String
        Public Location As String
        Public State As String
        Public FkCountryID As Integer
        Public MyLocation As String
        Public MyRig As String
        Public MyAntenna As String
        Public MyCallsign As String
        Public MyPower As String
        Public MySignal As String
        Public Duration As Integer
        Public Readability As String
        Public SignalStrength As String
        Public Notes As String
        Public ExtraNotes As String
        Public CallDate As String
        Public CallTime As String
        Public NotesRTF As String
        Public LocalDateTime As String
        Public UTCDateTime As String
        Public QSO As Integer
        Public Distance As Single
        Public LogToRecents As Integer
    End Structure

    Structure NoteFields
        Public PkID As Integer
        Public Subject As String
        Public Details As String
        Public NoteDate As String
        Public NoteTime As String
        Public DetailsRTF As String
    End Structure

    ''' <summary>
    ''' Both Nothing and DBNull map to DefaultValue, so a DBNull field gives "" unless a default is
    ''' passed. Any other value is turned into text with ToString.
    ''' </summary>
    Public Function ReplaceNull(FieldData As Object, Optional DefaultValue As String = "") As String

        Try
            If (FieldData Is Nothing) Then
                Return DefaultValue
            ElseIf IsDBNull(FieldData) Then
                Return DefaultValue
            Else
                Return FieldData.ToString()
            End If

        Catch ex As Exception
            Return FieldData.ToString()
        End Try

    End Function

    ''' <summary>
    ''' Doubles each single quote so the text can sit inside an SQL string literal. For "O'Brien",
    ''' InStr gives 2 (it is 1-based), so Left gives "O'", another quote is added, and the call
    ''' repeats on "Brien", giving "O''Brien". Text that already holds a doubled quote gets four
    ''' quotes.
    ''' </summary>
    Public Function QuoteStuff(sInput As String) As String

        Try
            Dim pos As Integer

            If IsDBNull(sInput) Then
                Return sInput
            End If

            pos = InStr(sInput, "'")

            If pos > 0 Then
                Return Left(sInput, pos) & "'" & QuoteStuff(Right(sInput, sInput.Length - pos))
            Else
                Return sInput
            End If

        Catch ex As Exception
            Return sInput
        End Try

    End Function

    ''' <summary>
    ''' The frame is found by its name, "pnl_" plus the control's name, among the parent's controls.
    ''' The Paint handler is detached before the panel is removed and disposed.
    ''' </summary>
    Friend Sub HighlightOff(c As Control)

        Try
            Dim p As Panel

            p = c.Parent.Controls("pnl_" & c.Name)

            If p IsNot Nothing Then
                RemoveHandler p.Paint, AddressOf PnlPaint
                c.Parent.Controls.Remove(p)
                p.Dispose()
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' The frame extends 4 pixels, that is 3 plus 1, past each side of the control. A 100x25
    ''' control at (10,20) gets a 108x33 panel at (6,16). An existing frame is reused, so repeated
    ''' calls add no second panel.
    ''' </summary>
    Friend Sub HighlightOn(c As Control)

        Try
            Dim p As Panel
            Dim border As Single = 3
            Dim yellowBorder As Single = 1

            p = c.Parent.Controls("pnl_" & c.Name)

            If p Is Nothing Then

                ' Setting Parent adds the panel to the end of the parent's control collection,
                ' which places it behind the control, so only the outer ring shows.
                p = New Panel() With {.Parent = c.Parent}
                p.BackColor = p.Parent.BackColor
                p.Location = New Point(c.Left - border - yellowBorder, c.Top - border - yellowBorder)
                p.Size = New Size(c.Width + (border + yellowBorder) * 2, c.Height + (border + yellowBorder) * 2)
                p.Name = "pnl_" & c.Name
                p.Visible = True

                AddHandler p.Paint, AddressOf PnlPaint

            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' The pen is centred on its line, so offsetting by half the width keeps the 3-pixel stroke
    ''' inside the panel. For a 108x33 panel the rectangle starts at (1.5,1.5) and is 105x30. That
    ''' leaves a 1-pixel ring in the parent's back colour between the stroke and the control.
    ''' </summary>
    Friend Sub PnlPaint(sender As Object, e As PaintEventArgs)

        Try
            Dim border As Single = 3
            Using pn As New Pen(Color.OrangeRed, border)
                e.Graphics.DrawRectangle(pn, (border / 2), (border / 2), sender.width - border, sender.height - border)
            End Using

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Builds the whole text in memory and writes it in one call, replacing any existing file. A
    ''' Nothing table writes nothing and shows no message.
    ''' </summary>
    Friend Sub ExportDataTableToFile(DT As DataTable, Filename As String, Optional IncludeHeadings As Boolean = True, Optional DelimiterCharacter As String = ",", Optional QuotedFields As Boolean = False, Optional OpenFolderQuestion As Boolean = True)

        Try
            If DT Is Nothing Then
                Exit Sub
            End If

            Dim sb As New StringBuilder()
            Dim QuoteMark As String = IIf(QuotedFields, """", "")
            Dim s As String
            Dim HasDelimiter As Boolean

            If IncludeHeadings Then
                For Each dc As DataColumn In DT.Columns

                    s = dc.ColumnName

                    ' Or does not short-circuit, so all three tests run. A field holding a line
                    ' break is quoted even when QuotedFields is off.
                    HasDelimiter = s.Contains(DelimiterCharacter) Or s.Contains(vbCr) Or s.Contains(vbLf)

                    ' A field is quoted when QuotedFields is set or when it contains the
                    ' delimiter or a line break, and embedded quotes are then doubled. For
                    ' example, He said "hi" becomes "He said ""hi""".
                    If (QuotedFields Or HasDelimiter) Then
                        s = s.Replace("""", """""")
                        QuoteMark = """"
                    Else
                        QuoteMark = ""
                    End If

                    sb.Append(QuoteMark & s & QuoteMark & DelimiterCharacter)

                Next

                ' Removes one character, the trailing delimiter when it is a single character. A
                ' table with no columns makes this throw, so no file is written and the message
                ' below is shown.
                sb.Remove(sb.Length - 1, 1)
                sb.AppendLine()
            End If

            For Each dr As DataRow In DT.Rows
                For Each dc As DataColumn In DT.Columns

                    ' A DBNull value gives empty text here.
                    s = dr(dc.ColumnName).ToString()

                    HasDelimiter = s.Contains(DelimiterCharacter) Or s.Contains(vbCr) Or s.Contains(vbLf)

                    If (QuotedFields Or HasDelimiter) Then
                        s = s.Replace("""", """""")
                        QuoteMark = """"
                    Else
                        QuoteMark = ""
                    End If

                    sb.Append(QuoteMark & s & QuoteMark & DelimiterCharacter)

                Next

                ' Removes each row's trailing delimiter before the line break, the same way as the
                ' heading line.
                sb.Remove(sb.Length - 1, 1)
                sb.AppendLine()
            Next

            ' WriteAllText writes UTF-8 without a byte-order mark.
            File.WriteAllText(Filename, sb.ToString())

            'ShellExecute OpenFolder With Export file selected.
            If OpenFolderQuestion Then
                'Use the first type of message box here as we have to send it to MsgBox, not MessageBox.Show
                If MsgBox("Data has been exported to" & vbCrLf & Filename & vbCrLf & vbCrLf & "Do you want to open the containing folder?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, " Export to file") = MsgBoxResult.Yes Then
                    HighlightFileInFolder(Filename)
                End If
            End If

        Catch ex As Exception
            MsgBox("Data could not be exported to" & vbCrLf & Filename & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, " Export to file")
        End Try

    End Sub

    Friend Sub HighlightFileInFolder(filename As String)

        Try

            ' The /select switch opens Explorer with the file selected. The quotes keep paths with
            ' spaces in one argument. Failures are ignored.
            Process.Start("explorer.exe", "/select,""" & filename & """")
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Only counts of exactly 1 stay singular, so 0 gives "contacts" for "contact". The helper just
    ''' appends "s".
    ''' </summary>
    Friend Function PluralizeWord(Count As Integer, Word As String) As String

        Try
            Return Word & IIf(Count = 1, "", "s")

        Catch ex As Exception
            Return Word
        End Try

    End Function

    ''' <summary>
    ''' The unit is upper-cased, so "k" also gives kilometres. Any unit other than K or N leaves
    ''' statute miles. An error returns 0.
    ''' </summary>
    Friend Function DistanceCalc(lat1 As Double, lon1 As Double, lat2 As Double, lon2 As Double, Optional sUnit As String = "K") As Single

        Dim Distance As Single = 0

        Try
            Dim theta As Double

            theta = lon1 - lon2
            ' Spherical law of cosines gives the central angle in degrees; times 60 gives nautical
            ' miles, and times 1.1515 gives statute miles. One degree of latitude is 60 * 1.1515 =
            ' 69.09 miles, or 111.19 km. Rounding can push the cosine just above 1 for the same
            ' point, where Acos would give NaN, so it is held at 1.
            Distance = Rad2Deg(Math.Acos(Math.Min(1.0, Math.Sin(Deg2Rad(lat1)) * Math.Sin(Deg2Rad(lat2)) + Math.Cos(Deg2Rad(lat1)) * Math.Cos(Deg2Rad(lat2)) * Math.Cos(Deg2Rad(theta))))) * 60 * 1.1515

            Select Case UCase(sUnit)
                Case "K" ' Kilometers -> default
                    Distance = Distance * 1.609344
                Case "N" ' Nautical Miles 
                    ' One degree of latitude is 69.09 miles, and 69.09 * 0.8684 gives about 60
                    ' nautical miles, consistent with the 60 used above.
                    Distance = Distance * 0.8684
            End Select

        Catch ex As Exception

        End Try

        Return Distance

    End Function
    Private Function Deg2Rad(Deg As Double) As Double

        Try
            Return (Deg * Math.PI / 180.0)

        Catch ex As Exception
            Return 0
        End Try

    End Function
    Private Function Rad2Deg(Rad As Double) As Double

        Try
            Return (Rad * 180.0 / Math.PI)

        Catch ex As Exception
            Return 0
        End Try

    End Function

    ''' <summary>
    ''' Downloads the page synchronously, so the caller waits for the whole request. The address is
    ''' appended to the search URL as given. The result is "lat,lon" text, or "" on any failure.
    ''' </summary>
    Friend Function GetLatLonFromAddress(sAddress As String) As String

        Dim sLatLon As String = ""

        Try
            Dim MapUrl As String = AppSettingsSupport.GoogleMaps_URL & "search/" & sAddress
            Dim MapPage As String
            Dim imbedLatLonStart As Integer

            Using wc As New WebClient

                MapPage = wc.DownloadString(MapUrl)

            End Using

            ' A page without the marker leaves the result empty.
            imbedLatLonStart = MapPage.IndexOf("center=")

            If imbedLatLonStart > 0 Then
                ' Adds 7, the length of "center=". The text up to "&amp" has %2C turned back into
                ' a comma, so "-33.86%2C151.2" becomes "-33.86,151.2".
                imbedLatLonStart = imbedLatLonStart + 7

                Dim imbedLatLonEnd As Integer
                imbedLatLonEnd = MapPage.IndexOf("&amp", imbedLatLonStart)

                If imbedLatLonEnd > imbedLatLonStart Then
                    sLatLon = MapPage.Substring(imbedLatLonStart, imbedLatLonEnd - imbedLatLonStart).Replace("%2C", ",")
                End If
            End If

        Catch ex As Exception
            sLatLon = ""
        End Try

        Return sLatLon

    End Function

    ''' <summary>
    ''' Checks the database cache through Server first and returns "lat,lon" from its first row. On
    ''' a miss it downloads the map search page with a 15-second timeout, parses it as
    ''' GetLatLonFromAddress does, and stores a found result so later calls hit the cache. Any
    ''' exception, including a timeout, gives "".
    ''' </summary>
    Friend Async Function GetLatLonFromLocation(sLocation As String) As Task(Of String)

        Dim sLatLon As String = ""

        Try
            Dim GoogleMapsURL As String
            Dim dt As DataTable

            dt = Common.Server.GetMyLocationLatLon(sLocation)

            If dt.Rows.Count > 0 Then
                ' The two column values are joined with a comma, the same format the page parsing
                ' produces.
                sLatLon = dt.Rows(0)("Latitude") & "," & dt.Rows(0)("Longitude")
            Else
                GoogleMapsURL = AppSettingsSupport.GoogleMaps_URL & "search/" & sLocation
                Dim MapPage As String
                Dim imbedLatLonStart As Integer

                Using httpClient As New HttpClient() With {
                                    .Timeout = TimeSpan.FromSeconds(15)
                                    }

                    MapPage = Await httpClient.GetStringAsync(New Uri(GoogleMapsURL))

                End Using

                ' A page without the marker leaves the result empty, so nothing is cached.
                imbedLatLonStart = MapPage.IndexOf("center=")

                If imbedLatLonStart > 0 Then
                    imbedLatLonStart = imbedLatLonStart + 7

                    Dim imbedLatLonEnd As Integer
                    imbedLatLonEnd = MapPage.IndexOf("&amp", imbedLatLonStart)

                    If imbedLatLonEnd > imbedLatLonStart Then
                        sLatLon = MapPage.Substring(imbedLatLonStart, imbedLatLonEnd - imbedLatLonStart).Replace("%2C", ",")
                    End If
                End If

                If sLatLon.Length > 0 Then
                    ' The parsed text is split on its comma, so the part before it is stored as
                    ' the latitude and the part after it as the longitude.
                    Dim Lat = sLatLon.Split(",")(0)
                    Dim Lon = sLatLon.Split(",")(1)

                    Common.Server.InsertMyLocation(sLocation, Lat, Lon)
                End If
            End If

        Catch ex As Exception
            sLatLon = ""
        End Try

        Return sLatLon

    End Function

End Module
