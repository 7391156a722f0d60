<Collection("Site")>
Public Class PageTests
    Private ReadOnly _site As Site

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test starts from this state. Saved
    ''' settings are deleted before the users they belong to.
    ''' </summary>
    Public Sub New(ByVal site As Site)
        _site = site
        ' Test users: TA and TB active, TX inactive; none with saved settings.
        Site.Sql("DELETE FROM HK_USER_GROUP_SETTINGS WHERE USERCODE LIKE 'T%'; DELETE FROM USER_PROFILE WHERE UserCode LIKE 'T%';
                  INSERT INTO USER_PROFILE (UserCode, UserName, Active) VALUES ('TA', 'TEST USER A', 'Y'), ('TB', 'TEST USER B', 'Y'), ('TX', 'TEST USER X', 'N')")
    End Sub

    ''' <summary>
    ''' Each saved row has either HL_CODE or BD_CODE, and COALESCE takes the one that is set. The
    ''' cast makes both kinds text, so they sort together: for example "1", "3", "B102". Note that
    ''' "10" would sort before "2".
    ''' </summary>
    Private Shared Function Saved(ByVal userCode As String) As String()
        Return (From r As DataRow In Site.Sql("SELECT COALESCE(CAST(HL_CODE AS TEXT), BD_CODE) FROM HK_USER_GROUP_SETTINGS WHERE USERCODE = @p0 ORDER BY 1", userCode).Rows
                Select CStr(r(0))).ToArray()
    End Function

    <Fact>
    Public Sub SignedInPage_ListsActiveUsersLocationsAndBedsFromTheDatabase()
        Dim html As String = New Browser(_site).SignIn("TA")

        ' These are the expected dropdown entries: active users only, ordered by name without
        ' regard to case.
        Dim users As String() = (From r As DataRow In Site.Sql("SELECT UserCode FROM USER_PROFILE WHERE Active = 'Y' ORDER BY UserName COLLATE NOCASE").Rows Select CStr(r(0))).ToArray()
        Dim options As String() = (From m As Match In Regex.Matches(html, "<option[^>]* value=""([^""]*)"">([^<]*)<") Select m.Groups(1).Value).ToArray()
        ' The list must be the placeholder "0" followed by exactly those codes, in that order.
        Assert.Equal({"0"}.Concat(users), options)
        Assert.DoesNotContain("TX", options)
        Assert.Contains("<option value=""0"">--Select--</option>", html)

        Dim locations As DataTable = Site.Sql("SELECT HL_CODE, LOCATION FROM HK_LOCATION ORDER BY HL_CODE")
        ' Each row is captured as three groups: its data-locode, the serial number cell, and the
        ' location text just before the checkbox input.
        Dim shown = Regex.Matches(html, "<tr data-locode='(\d+)'>\s*<td[^>]*>\s*(\d+)\s*</td>\s*<td[^>]*>\s*([^<]*?)\s*<input")
        Assert.Equal(locations.Rows.Count, shown.Count)
        For i As Integer = 0 To shown.Count - 1
            ' Serial numbers start at 1, and names are shown in proper case, so a row "MAIN WARD"
            ' is expected as "Main Ward".
            Assert.Equal({CStr(locations.Rows(i)(0)), CStr(i + 1), StrConv(CStr(locations.Rows(i)(1)), VbStrConv.ProperCase)},
                         {shown(i).Groups(1).Value, shown(i).Groups(2).Value, shown(i).Groups(3).Value})
        Next
        Dim beds As DataTable = Site.Sql("SELECT BD_CODE, NS, BDC_NO FROM BED_MASTER ORDER BY BD_CODE")
        ' Singleline lets .*? reach across lines from the second cell to the third, which is group
        ' 4 (the bed number).
        shown = Regex.Matches(html, "<tr data-bdcode='([^']*)'>\s*<td[^>]*>\s*(\d+)\s*</td>\s*<td[^>]*>\s*([^<]*?)\s*<input.*?<td[^>]*>\s*([^<]*?)\s*<input", RegexOptions.Singleline)
        Assert.Equal(beds.Rows.Count, shown.Count)
        For i As Integer = 0 To shown.Count - 1
            Assert.Equal({CStr(beds.Rows(i)(0)), CStr(i + 1), StrConv(CStr(beds.Rows(i)(1)), VbStrConv.ProperCase), StrConv(CStr(beds.Rows(i)(2)), VbStrConv.ProperCase)},
                         {shown(i).Groups(1).Value, shown(i).Groups(2).Value, shown(i).Groups(3).Value, shown(i).Groups(4).Value})
        Next
    End Sub

    <Fact>
    Public Sub UnsignedRequest_IsSentToSignInAndThePageIsNotRendered()
        ' With redirects off, the client sees the 302 answer itself rather than the sign-in page
        ' it points to.
        Using client As New HttpClient(New HttpClientHandler With {.AllowAutoRedirect = False})
            Dim answer As HttpResponseMessage = client.GetAsync(_site.PageUrl).Result
            Assert.Equal(Net.HttpStatusCode.Found, answer.StatusCode)
            ' HttpUtility.UrlEncode writes lowercase hex, hence %2f. The path is the LoginUrl
            ' setting made absolute.
            Assert.Equal("/stubs/SignIn.aspx?ReturnUrl=%2fHK%2fUserGroupWiseSettings.aspx", answer.Headers.Location.OriginalString)
            ' Ending the response at the redirect means none of the page's markup is sent.
            Assert.DoesNotContain("cmbUsers", answer.Content.ReadAsStringAsync().Result)
        End Using
    End Sub

    <Fact>
    Public Sub Save_StoresTheTicks_ChoosingTheUserShowsThem_AndASecondSaveReplacesThem()
        Dim browser As New Browser(_site)
        Dim html As String = browser.SignIn("TA")
        Dim form = Browser.Form(html)
        form("cmbUsers") = "TA"
        ' Posting with cmbUsers as the event target is how a user gets chosen. The answer then
        ' shows that user's saved ticks.
        html = browser.PostBack(form, "cmbUsers")
        form = Browser.Form(html)
        Browser.Tick(form, html, "data-locode", "1")
        Browser.Tick(form, html, "data-locode", "3")
        Browser.Tick(form, html, "data-bdcode", "B102")
        html = browser.PostBack(form, "btnSave")
        Assert.Contains("ShowError('Info','Data Saved Successfully')", html)
        ' Saved sorts its result, so locations and beds come back in a single ordered list.
        Assert.Equal({"1", "3", "B102"}, Saved("TA"))

        ' Another user with nothing saved clears every tick; choosing TA again ticks exactly its own.
        form = Browser.Form(html)
        ' TB has nothing saved, because the constructor cleared it.
        form("cmbUsers") = "TB"
        html = browser.PostBack(form, "cmbUsers")
        Assert.Empty(Browser.Ticked(html, "data-locode").Concat(Browser.Ticked(html, "data-bdcode")))
        form = Browser.Form(html)
        form("cmbUsers") = "TA"
        html = browser.PostBack(form, "cmbUsers")
        Assert.Equal({"1", "3"}, Browser.Ticked(html, "data-locode"))
        Assert.Equal({"B102"}, Browser.Ticked(html, "data-bdcode"))

        ' The checked attributes are stripped so the earlier ticks are not posted. Tick still
        ' reads the original HTML, where the box names are the same. The result must be {"2"}, not
        ' "2" added to the old ticks.
        form = Browser.Form(html.Replace("checked=""checked""", ""))
        Browser.Tick(form, html, "data-locode", "2")
        html = browser.PostBack(form, "btnSave")
        Assert.Contains("ShowError('Info','Data Saved Successfully')", html)
        Assert.Equal({"2"}, Saved("TA"))
        Assert.Equal({"2"}, Browser.Ticked(html, "data-locode"))
        Assert.Empty(Browser.Ticked(html, "data-bdcode"))
    End Sub

    <Fact>
    Public Sub Save_OfAHospitalWithThousandsOfBeds_StoresEveryTick()
        ' Two thousand more beds make the page's form post well over a megabyte.
        Site.Sql("WITH RECURSIVE n(i) AS (SELECT 1 UNION ALL SELECT i + 1 FROM n WHERE i < 2000)
                  INSERT INTO BED_MASTER (BD_CODE, NS, BDC_NO) SELECT printf('TBED%04d', i), 'TEST NS', 'TEST BED ' || i FROM n")
        Try
            Dim browser As New Browser(_site)
            Dim form = Browser.Form(browser.SignIn("TA"))
            form("cmbUsers") = "TA"
            Dim html As String = browser.PostBack(form, "cmbUsers")
            form = Browser.Form(html)
            ' This ticks every bed box by its repeater field name, including the beds that were
            ' there before.
            For Each m As Match In Regex.Matches(html, "name=""(RptBeds\$ctl\d+\$chkRoWSelect)""")
                form(m.Groups(1).Value) = "on"
            Next
            html = browser.PostBack(form, "btnSave")
            Assert.Contains("ShowError('Info','Data Saved Successfully')", html)
            ' Every bed must be saved: the row count in BED_MASTER equals the number of saved
            ' codes.
            Assert.Equal(CLng(Site.Sql("SELECT COUNT(*) FROM BED_MASTER").Rows(0)(0)), Saved("TA").LongLength)
        Finally
            Site.Sql("DELETE FROM BED_MASTER WHERE BD_CODE LIKE 'TBED%'")
        End Try
    End Sub

    <Fact>
    Public Sub Save_WithNoUserChosen_WarnsAndSavesNothing()
        Dim browser As New Browser(_site)
        Dim html As String = browser.SignIn("TA")
        Dim before As Object = Site.Sql("SELECT COUNT(*) FROM HK_USER_GROUP_SETTINGS").Rows(0)(0)
        Dim form = Browser.Form(html)
        ' cmbUsers stays as the page rendered it after sign-in, with no user chosen.
        Browser.Tick(form, html, "data-locode", "1")
        html = browser.PostBack(form, "btnSave")
        Assert.Contains("ShowError('Warning','Please select a user name')", html)
        Assert.DoesNotContain("Data Saved Successfully", html)
        Assert.Equal(before, Site.Sql("SELECT COUNT(*) FROM HK_USER_GROUP_SETTINGS").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub Save_RefusedByTheDatabase_AnswersFailedToSave_LogsIt_AndKeepsTheEarlierSettings()
        ' TA gets one saved location, 4, and a trigger that aborts only TA's bed inserts. The seed
        ' row carries no BD_CODE, so it gets through. During the save, the delete and the B101
        ' insert run inside one transaction. The abort stops it before Commit, so both are undone.
        Site.Sql("INSERT INTO HK_USER_GROUP_SETTINGS (USERCODE, HL_CODE) VALUES ('TA', 4);
                  CREATE TRIGGER TestRefuse BEFORE INSERT ON HK_USER_GROUP_SETTINGS WHEN NEW.USERCODE = 'TA' AND NEW.BD_CODE IS NOT NULL
                  BEGIN SELECT RAISE(ABORT, 'refused by test'); END")
        Try
            Dim browser As New Browser(_site)
            Dim form = Browser.Form(browser.SignIn("TA"))
            form("cmbUsers") = "TA"
            Dim html As String = browser.PostBack(form, "cmbUsers")
            ' Unticking location 4 means only B101 is posted, and that is the insert the trigger
            ' refuses.
            form = Browser.Form(html.Replace("checked=""checked""", ""))
            Browser.Tick(form, html, "data-bdcode", "B101")
            ' Only log text written after this point is searched.
            Dim logLength As Long = If(File.Exists(Site.LogFile), New FileInfo(Site.LogFile).Length, 0)
            html = browser.PostBack(form, "btnSave")
            Assert.Contains("ShowError('Error','Failed To Save')", html)
            ' Location 4 survives, because the delete was rolled back along with the failed
            ' insert.
            Assert.Equal({"4"}, Saved("TA"))
            Assert.Contains("refused by test", File.ReadAllText(Site.LogFile).Substring(CInt(logLength)))
        Finally
            Site.Sql("DROP TRIGGER TestRefuse")
        End Try
    End Sub

    <Fact>
    Public Sub UnreadableLocations_AreLoggedAndReported_AndThePageStillRenders()
        Dim browser As New Browser(_site)
        browser.SignIn("TA")
        Dim logLength As Long = If(File.Exists(Site.LogFile), New FileInfo(Site.LogFile).Length, 0)
        ' Renaming the table makes the location query fail with "no such table". The Finally
        ' restores it even if the request throws.
        Site.Sql("ALTER TABLE HK_LOCATION RENAME TO HK_LOCATION_HIDDEN")
        Dim html As String
        Try
            html = browser.SignIn("TA")
        Finally
            Site.Sql("ALTER TABLE HK_LOCATION_HIDDEN RENAME TO HK_LOCATION")
        End Try
        ' Users and beds must still render even though the locations failed to load.
        Assert.Contains("ShowError('Error','Failed to load List ');", html)
        Assert.Contains("id=""cmbUsers""", html)
        Assert.Contains("data-bdcode='B101'", html)
        Dim entry As String = File.ReadAllText(Site.LogFile).Substring(CInt(logLength))
        ' The log entry names the failing method and carries SQLite's message.
        Assert.Contains("Method : FillLocation , Exception: ", entry)
        Assert.Contains("no such table: HK_LOCATION", entry)
    End Sub

    <Fact>
    Public Sub SaveByPartialPostback_AnswerCarriesEveryRegisteredScript()
        Dim browser As New Browser(_site)
        Dim form = Browser.Form(browser.SignIn("TA"))
        form("cmbUsers") = "TB"
        ' The form is posted as an asynchronous postback of the UpdParameter panel. TB has nothing
        ' ticked, so empty lists are saved.
        Dim delta As String = browser.PostBack(form, "btnSave", inPanel:=True)
        ' All four scripts must reach the delta answer, not only the last one registered.
        For Each script As String In {"ShowError('Info','Data Saved Successfully')", "$('#rptLocation_chkSelectAll').prop('checked', '');",
                                      "$('#RptBeds_chkSelectAll').prop('checked', '');", "SetDatatable();"}
            Assert.Contains(script, delta)
        Next
        ' In the delta format, this marks the section that carries the panel's new content.
        Assert.Contains("|updatePanel|UpdParameter|", delta)
    End Sub
End Class
