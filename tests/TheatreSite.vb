Imports System.Net
Imports System.Net.Http
Imports System.Text
Imports System.Text.RegularExpressions
Imports Npgsql

<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>

' One booking row of the page as a user sees it.
Public Class BookingRow
    ''' <summary>
    ''' PtNo and TbSlno are read from hidden inputs, Theatre from the selected option, and Status
    ''' from the legend's title.
    ''' </summary>
    Public PtNo, TbSlno, Theatre, Status As String
    Public ShowsIn, ShowsRevert As Boolean
End Class

' A signed-in visitor of the started program, and the test data of hospitals TA and TB.
Public Class TheatreSite
    ''' <summary>
    ''' Environment variables override the default address and connection.
    ''' </summary>
    Public Shared ReadOnly BaseUrl As String = If(Environment.GetEnvironmentVariable("THEATRE_URL"), "http://127.0.0.1:8080")
    Public Shared ReadOnly PageUrl As String = BaseUrl & "/Theatre/TheaterReception.aspx"
    Private Shared ReadOnly ConnectionString As String = If(Environment.GetEnvironmentVariable("THEATRE_DB"), "Host=localhost;Database=theatre;Username=theatre;Password=theatre")
    ''' <summary>
    ''' The cookie container keeps the session cookie between requests, so one instance acts as one
    ''' visitor. A new instance starts signed out.
    ''' </summary>
    Private ReadOnly client As New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer()})
    ''' <summary>
    ''' Html and LastUrl hold the last response, and every parsing helper reads Html.
    ''' </summary>
    Public Html As String
    Public LastUrl As Uri

    ''' <summary>
    ''' Parameters are bound as p0, p1 and so on, as in DataAccess, but Nothing is not turned into
    ''' DBNull. The result is the first column of the first row, or Nothing when there are no rows.
    ''' count(*) comes back as a Long, hence the 1L in the tests.
    ''' </summary>
    Public Shared Function Sql(ByVal query As String, ByVal ParamArray values() As Object) As Object
        Using connection As New NpgsqlConnection(ConnectionString)
            connection.Open()
            Using command As New NpgsqlCommand(query, connection)
                For index As Integer = 0 To values.Length - 1
                    command.Parameters.AddWithValue("p" & index, values(index))
                Next
                Return command.ExecuteScalar()
            End Using
        End Using
    End Function

    ' Bookings of TA: 1 no status, 2 IN, 3 OUT; in-patient PT00007704 has no booking; TB has booking 5.
    Public Shared Sub MakeData()
        ' Rows that refer to a booking are deleted before the bookings themselves. Theatres are
        ' inserted with ON CONFLICT DO NOTHING and never deleted. The status insert pairs each
        ' booking with the status row of the wanted description, so booking 2 gets IN and booking
        ' 3 gets OUT. Only TREVERT of TA is given the revert right.
        Sql("DELETE FROM theatre_revert_log WHERE tb_slno IN (SELECT tb_slno FROM theatre_booking WHERE ho_code IN ('TA', 'TB'));" &
            "DELETE FROM theatre_booking_status WHERE ho_code IN ('TA', 'TB'); DELETE FROM theatre_booking WHERE ho_code IN ('TA', 'TB');" &
            "DELETE FROM ip_admission WHERE ho_code IN ('TA', 'TB'); DELETE FROM user_rights WHERE ho_code IN ('TA', 'TB');" &
            "DELETE FROM patient WHERE pt_no LIKE 'PT000077%'; DELETE FROM doctor WHERE docode IN ('TD1', 'TD2');" &
            "INSERT INTO theatre VALUES ('TT1', 'TEST THEATRE 1'), ('TT2', 'TEST THEATRE 2') ON CONFLICT DO NOTHING;" &
            "INSERT INTO doctor VALUES ('TD1', 'ZARA KHAN', 'DR ZARA'), ('TD2', 'ZUBIN MEHTA', 'DR ZUBIN');" &
            "INSERT INTO patient VALUES ('PT00007701', 'TESTA ONE'), ('PT00007702', 'TESTA TWO'), ('PT00007703', 'TESTB THREE')," &
            " ('PT00007704', 'TESTA FOUR'), ('PT00007705', 'TESTA FIVE');" &
            "INSERT INTO ip_admission (ip_no, pt_no, ho_code, docode) VALUES ('IPT7702', 'PT00007702', 'TA', 'TD2'), ('IPT7704', 'PT00007704', 'TA', 'TD1');" &
            "INSERT INTO theatre_booking (ho_code, pt_no, ip_no, docode, th_code) VALUES ('TA', 'PT00007701', NULL, 'TD1', 'TT1')," &
            " ('TA', 'PT00007702', 'IPT7702', 'TD2', 'TT2'), ('TA', 'PT00007703', NULL, 'TD1', 'TT1'), ('TB', 'PT00007705', NULL, 'TD1', 'TT2');" &
            "INSERT INTO theatre_booking_status (tb_slno, ho_code, td_code) SELECT b.tb_slno, 'TA', s.td_code FROM theatre_booking b, theatre_status s" &
            " WHERE (b.pt_no, s.tdc_desc) IN (('PT00007702', 'IN'), ('PT00007703', 'OUT'));" &
            "INSERT INTO user_rights VALUES ('TA', 'TREVERT', 'TH', 'S', 'ALLOW_REVERT_STATUS');")
    End Sub

    Public Shared Function Booking(ByVal ptNo As String) As String
        ' The number comes back as text for building JSON. It assumes one booking per patient:
        ' with none, Sql returns Nothing and ToString throws.
        Return Sql("SELECT tb_slno FROM theatre_booking WHERE pt_no = @p0", ptNo).ToString()
    End Function

    Public Sub Open(ByVal url As String)
        ' HttpClient follows redirects, so LastUrl is the final address, for example the sign-in
        ' page.
        Dim response As HttpResponseMessage = client.GetAsync(url).Result
        LastUrl = response.RequestMessage.RequestUri
        Html = response.Content.ReadAsStringAsync().Result
    End Sub

    Public Sub SignIn(ByVal hoCode As String, ByVal userCode As String)
        ' The sign-in answers with a redirect back to the page, so afterwards Html holds the page
        ' as that user.
        Open(BaseUrl & "/Login.aspx?HoCode=" & hoCode & "&UserCode=" & userCode & "&UserName=Test&ReturnUrl=/Theatre/TheaterReception.aspx")
    End Sub

    ' Posts the page back through a button, with the form as it stands and the given fields (short ids) changed.
    Public Sub PostBack(ByVal button As String, ByVal ParamArray fields() As String)
        ' The form is rebuilt from every text and hidden input, so view state and the other page
        ' fields go back with it. Checkboxes and selects are not carried over, so they count only
        ' when named in fields. An input without a value sends an empty string.
        Dim form As New Dictionary(Of String, String)
        For Each input As Match In Regex.Matches(Html, "<input[^>]*type=""(?:hidden|text)""[^>]*>")
            Dim value As Match = Regex.Match(input.Value, "value=""([^""]*)""")
            form(Regex.Match(input.Value, "name=""([^""]*)""").Groups(1).Value) = WebUtility.HtmlDecode(value.Groups(1).Value)
        Next
        For index As Integer = 0 To fields.Length - 1 Step 2
            ' fields holds name/value pairs with short ids. For example, "txtID", "7702" becomes
            ' ctl00$ContentPlaceHolder1$txtID=7702.
            form("ctl00$ContentPlaceHolder1$" & fields(index)) = fields(index + 1)
        Next
        ' __EVENTTARGET names the control whose postback event the page handles.
        form("__EVENTTARGET") = "ctl00$ContentPlaceHolder1$" & button
        Dim response As HttpResponseMessage = client.PostAsync(PageUrl, New FormUrlEncodedContent(form)).Result
        Html = response.Content.ReadAsStringAsync().Result
    End Sub

    Public Function CallMethod(ByVal name As String, ByVal json As String) As String
        ' A page method is called by posting JSON to the page address followed by "/" and the
        ' method name. The raw reply text is returned.
        Return client.PostAsync(PageUrl & "/" & name, New StringContent(json, Encoding.UTF8, "application/json")).Result.Content.ReadAsStringAsync().Result
    End Function

    Public Function FieldValue(ByVal id As String) As String
        ' The lazy match stops at the first value attribute or at the end of the tag, so a field
        ' without a value gives "".
        Return Regex.Match(Html, "id=""ctl00_ContentPlaceHolder1_" & id & """[^>]*?(?:value=""([^""]*)""|/>)").Groups(1).Value
    End Function

    Public Function Rows() As List(Of BookingRow)
        Dim list As New List(Of BookingRow)
        ' A booking row is recognised by its first cell's Showbookingmenu class.
        For Each row As Match In Regex.Matches(Html, "<tr>\s*<td class=""Showbookingmenu"">.*?</tr>", RegexOptions.Singleline)
            Dim text As String = row.Value
            list.Add(New BookingRow With {
                .PtNo = Regex.Match(text, "hidPtno[^>]*value=""([^""]*)""").Groups(1).Value,
                .TbSlno = Regex.Match(text, "hidTBSLNO[^>]*value=""([^""]*)""").Groups(1).Value,
                .Theatre = Regex.Match(text, "option selected=""selected"" value=""([^""]*)""").Groups(1).Value,
                .Status = If(Regex.IsMatch(text, "title=""Theatre not booked"" class=""Legend"" style='height"), "NB",
                             Regex.Match(text, "title=[""']([^""']*)[""'][^>]*style='height").Groups(1).Value),
                .ShowsIn = Regex.IsMatch(text, "BtnArrive[^>]*style=""display:inline;"""),
                .ShowsRevert = Regex.IsMatch(text, "btnRevert[^>]*style=""display: inline;""")})
        Next
        Return list
    End Function

    Public Function PatientNumbers() As String
        ' Patient numbers are joined in page order, for example "PT00007701,PT00007702".
        Return String.Join(",", Rows().ConvertAll(Function(row) row.PtNo))
    End Function
End Class

' A test that starts on fresh test data, signed in as TREVERT of hospital TA, who holds the revert right.
Public MustInherit Class SignedInTest
    Protected ReadOnly site As New TheatreSite

    Protected Sub New()
        ' The data is reset before signing in, and each test gets a new site and so a new session.
        TheatreSite.MakeData()
        site.SignIn("TA", "TREVERT")
    End Sub
End Class
