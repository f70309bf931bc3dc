Imports System.IO
Imports System.Net.Http
Imports System.Text.RegularExpressions
Imports Npgsql
Imports Xunit

' The page's jobs, tried over HTTP on the started site as a user's browser would.
Public Class BedStatusTests

    ''' <summary>
    ''' Start runs once, when the class is first used, and starts only what does not answer yet, so
    ''' every test here talks to the same running site.
    ''' </summary>
    Private Shared ReadOnly Address As String = Site.Start()

    ' Keeps this run's rows apart from any others in the database.
    Private Shared ReadOnly RunId As String = DateTime.Now.ToString("HHmmssfff")

    <Fact>
    Public Sub OpeningThePage_ShowsTheCounterAndTheSignedInCodesHospitalsOnly()
        ' The sign-in module puts this HoCode into each new session. Row A belongs to the
        ' signed-in code and row B, whose code has an X prefix, does not.
        Dim hoCode As String = Site.WebConfigValue("/configuration/appSettings/add[@key='HoCode']/@value")
        ' Both rows carry this run's id in their code and name, so the assertions and the cleanup
        ' touch only these rows.
        Sql("INSERT INTO HOSPITAL VALUES (@p0, @p1, @p2), (@p3, @p4, @p5)", "A" & RunId, "Own Hospital " & RunId, hoCode, "B" & RunId, "Other Hospital " & RunId, "X" & hoCode)
        Try
            ' A fresh HttpClient brings no session cookie, so the request opens a new session and
            ' the sign-in module fills in HoCode and CounterName.
            Dim page As String = New HttpClient().GetStringAsync(Address).Result
            ' Matching up to the closing span tag checks that nothing follows the counter name in
            ' the title.
            Assert.Contains("Bed Status - " & Site.WebConfigValue("/configuration/appSettings/add[@key='CounterName']/@value") & "</span>", page)
            Dim hospitals As List(Of String) = HospitalOptions(page)
            ' The placeholder comes first, ahead of any hospital read from the database.
            Assert.Equal("--Select--", hospitals(0))
            Assert.Contains("Own Hospital " & RunId, hospitals)
            Assert.DoesNotContain("Other Hospital " & RunId, hospitals)
        Finally
            ' This runs even when an assertion fails, so no test rows are left behind.
            Sql("DELETE FROM HOSPITAL WHERE MH_CODE IN (@p0, @p1)", "A" & RunId, "B" & RunId)
        End Try
    End Sub

    <Fact>
    Public Sub BedDetailsPostback_ListsTheBedsCurrentOccupantsAndTheirCount()
        Dim bed As String = "B" & RunId
        Sql("INSERT INTO PATIENT (PT_NO, PTC_PTNAME) VALUES (@p0, @p1), (@p2, @p3), (@p4, @p5)", "P" & RunId, "Patient " & RunId, "S" & RunId, "Bystander " & RunId, "D" & RunId, "Discharged " & RunId)
        ' Each IP_NO reuses its patient's number. Two admissions on the bed are still open, one
        ' with OCCUPTYPE P and one with B. The third has a discharge date, so the query's
        ' IPD_DISDATE IS NULL filter must leave it out.
        Sql("INSERT INTO ADMISSION (IP_NO, PT_NO, BED_NO, OCCUPTYPE, IPD_DATE, IPD_DISDATE) VALUES (@p0, @p0, @p1, 'P', '2026-12-01', NULL), (@p2, @p2, @p1, 'B', '2026-12-02', NULL), (@p3, @p3, @p1, 'P', '2026-11-01', '2026-11-05')", "P" & RunId, bed, "S" & RunId, "D" & RunId)
        Try
            ' Both postbacks share one client, and each BedDetails call first fetches the page
            ' again to get fresh view state.
            Dim client As New HttpClient()
            Dim details As String = BedDetails(client, bed)
            ' The count field must say 2: the two open admissions, without the discharged one.
            Assert.Matches("id=""ctl00_DoctorContentPlaceHolder_noofpat""[^>]*value=""2""", details)
            ' Singleline lets the dot cross lines, and the greedy match runs to the last closing
            ' table tag in the response.
            Dim table As String = Regex.Match(details, "<table id=""tblBedDetails""[^>]*>.*</table>", RegexOptions.Singleline).Value
            Assert.Equal("Patient", OccupiedBy(table, "Patient " & RunId))
            Assert.Equal("By Stander", OccupiedBy(table, "Bystander " & RunId))
            Assert.DoesNotContain("Discharged " & RunId, details)
            ' A bed number that matches no admission must give a count of 0.
            Assert.Matches("id=""ctl00_DoctorContentPlaceHolder_noofpat""[^>]*value=""0""", BedDetails(client, ""))
        Finally
            ' Admissions go before patients, the reverse of the inserts.
            Sql("DELETE FROM ADMISSION WHERE BED_NO = @p0", bed)
            Sql("DELETE FROM PATIENT WHERE PT_NO IN (@p0, @p1, @p2)", "P" & RunId, "S" & RunId, "D" & RunId)
        End Try
    End Sub

    <Fact>
    Public Sub FailureWhileLoadingTheHospitals_IsLoggedAndThePageStillOpens()
        Dim log As String = Path.Combine(Site.WebRoot, "App_Data", "Casualty.log")
        ' Only text added to the log after this length is checked further down, so earlier entries
        ' cannot satisfy the assertions.
        Dim logged As Long = If(File.Exists(log), New FileInfo(log).Length, 0)
        ' With the table renamed, the hospital query fails during Page_Load. The rename back sits
        ' in Finally so later tests find the table even if the request throws.
        Sql("ALTER TABLE HOSPITAL RENAME TO HOSPITAL_AWAY")
        Dim page As String
        Try
            page = New HttpClient().GetStringAsync(Address).Result
        Finally
            Sql("ALTER TABLE HOSPITAL_AWAY RENAME TO HOSPITAL")
        End Try
        Assert.Contains("Bed Status - ", page)
        ' Only the placeholder is left, because the failed query added no rows.
        Assert.Equal({"--Select--"}, HospitalOptions(page))
        Dim added As String = File.ReadAllText(log).Substring(CInt(logged))
        Assert.Contains("Method : Page_Load", added)
        ' PostgreSQL folds unquoted names to lower case, so the error names hospital.
        Assert.Contains("relation ""hospital"" does not exist", added)
    End Sub

    ' Opens the page, then sends the bed-details async postback that the page's script sends for a bed.
    Private Shared Function BedDetails(ByVal client As HttpClient, ByVal bed As String) As String
        ' The GET supplies the __VIEWSTATE and __EVENTVALIDATION that ASP.NET checks on every
        ' postback.
        Dim page As String = client.GetStringAsync(Address).Result
        ' The ScriptManager value has the form panel|trigger. Together with __ASYNCPOST and the
        ' X-MicrosoftAjax header, it makes the server answer with a partial-render delta for
        ' UpdatePanel2 instead of a whole page.
        Dim form As New Dictionary(Of String, String) From {
            {"__VIEWSTATE", HiddenField(page, "__VIEWSTATE")},
            {"__EVENTVALIDATION", HiddenField(page, "__EVENTVALIDATION")},
            {"__EVENTTARGET", ""},
            {"__EVENTARGUMENT", ""},
            {"ctl00$DoctorContentPlaceHolder$bno_hidden", bed},
            {"ctl00$DoctorContentPlaceHolder$bed_detailsBtn", ""},
            {"ctl00$ScriptManager1", "ctl00$DoctorContentPlaceHolder$UpdatePanel2|ctl00$DoctorContentPlaceHolder$bed_detailsBtn"},
            {"__ASYNCPOST", "true"}}
        Dim request As New HttpRequestMessage(HttpMethod.Post, Address)
        request.Headers.Add("X-MicrosoftAjax", "Delta=true")
        request.Content = New FormUrlEncodedContent(form)
        Return client.SendAsync(request).Result.Content.ReadAsStringAsync().Result
    End Function

    ' What the bed details show under Occupied By for the occupant of that name.
    Private Shared Function OccupiedBy(ByVal table As String, ByVal name As String) As String
        ' The lazy match takes the first Occupied By cell after the name's cell, and group 1 is
        ' that row's value cell without surrounding spaces. The result is an empty string when
        ' nothing matches.
        Return Regex.Match(table, name & "\s*</td>.*?Occupied By\s*</td>\s*<td[^>]*>\s*([^<]*?)\s*</td>", RegexOptions.Singleline).Groups(1).Value
    End Function

    Private Shared Function HiddenField(ByVal page As String, ByVal name As String) As String
        ' The pattern expects id followed by value, separated by one space, and gives an empty
        ' string when the field is absent.
        Return Regex.Match(page, "id=""" & name & """ value=""([^""]*)""").Groups(1).Value
    End Function

    Private Shared Function HospitalOptions(ByVal page As String) As List(Of String)
        ' The lazy match stops at the first closing select tag after the list's id, so options
        ' from other lists are not included.
        Dim list As String = Regex.Match(page, "id=""ctl00_DoctorContentPlaceHolder_DdlHospital"".*?</select>", RegexOptions.Singleline).Value
        Return Regex.Matches(list, "<option[^>]*>([^<]*)</option>").Cast(Of Match)().Select(Function(m) m.Groups(1).Value).ToList()
    End Function

    Private Shared Sub Sql(ByVal text As String, ByVal ParamArray values() As Object)
        Using con As New NpgsqlConnection(Site.ConnectionString), cmd As New NpgsqlCommand(text, con)
            For i As Integer = 0 To values.Length - 1
                ' Values bind by position as p0, p1 and so on, matching the @p placeholders in the
                ' text. Each call uses its own connection and no transaction.
                cmd.Parameters.AddWithValue("p" & i, values(i))
            Next
            con.Open()
            cmd.ExecuteNonQuery()
        End Using
    End Sub
End Class
