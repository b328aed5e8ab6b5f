' Each job of the page, posted over HTTP to the started site as a browser posts it, and checked in PostgreSQL.
Public Class PageTests
    Const Url As String = "http://127.0.0.1:8080/DoctorIncentive/DoctorIncentiveUpdation.aspx"
    Const Db As String = "Host=127.0.0.1;Database=his;Username=his;Password=his"

    ''' <summary>
    ''' Opens a fresh connection for each call and returns the first column of the first row, or
    ''' Nothing when there is no row.
    ''' </summary>
    Private Shared Function Sql(ByVal text As String) As Object
        Using con As New NpgsqlConnection(Db)
            con.Open()
            Return New NpgsqlCommand(text, con).ExecuteScalar()
        End Using
    End Function

    ''' <summary>
    ''' A plain GET gives a first-visit page with fresh ViewState and an empty doctor table.
    ''' </summary>
    Private Shared Function Open() As String
        Using client As New WebClient()
            Return client.DownloadString(Url)
        End Using
    End Function

    ' Posts the page's form as a browser does: its hidden and text boxes, its checked boxes, then the given
    ' name/value pairs (Nothing takes a field out).
    Private Shared Function Post(ByVal html As String, ByVal ParamArray values As String()) As String
        Dim form As New NameValueCollection()
        ' Only hidden inputs, text inputs and checked check boxes are kept, as a browser posts
        ' them; a button is sent only when a caller passes it.
        For Each input As Match In Regex.Matches(html, "<input [^>]*>")
            Dim name As String = Attribute(input.Value, "name"), type As String = Attribute(input.Value, "type")
            If type = "checkbox" AndAlso input.Value.Contains("checked") Then form(name) = "on"
            ' Attribute values arrive HTML-encoded, so they are decoded before posting, keeping
            ' ViewState as the page wrote it.
            If type = "hidden" OrElse type = "text" Then form(name) = WebUtility.HtmlDecode(If(Attribute(input.Value, "value"), ""))
        Next
        For i As Integer = 0 To values.Length - 1 Step 2
            ' The given pairs are applied after the scraped fields, so they override them, and a
            ' Nothing value drops the field the way an unchecked box sends nothing.
            If values(i + 1) Is Nothing Then form.Remove(values(i)) Else form(values(i)) = values(i + 1)
        Next
        Using client As New WebClient()
            Return Encoding.UTF8.GetString(client.UploadValues(Url, form))
        End Using
    End Function

    Private Shared Function Attribute(ByVal tag As String, ByVal name As String) As String
        ' Matches only a double-quoted attribute preceded by a space; an absent attribute returns
        ' Nothing, which Post treats as an empty value.
        Dim found As Match = Regex.Match(tag, " " & name & "=""([^""]*)""")
        Return If(found.Success, found.Groups(1).Value, Nothing)
    End Function

    ' Chooses a doctor in the footer's box and clicks its add button.
    Private Shared Function Add(ByVal html As String, ByVal code As String, ByVal name As String) As String
        ' The footer's control prefix is read from its add button's name, so the hidden code and
        ' text box names match the footer row.
        Dim footer As String = Regex.Match(html, "name=""([^""]*)\$btnAdd""").Groups(1).Value
        ' The .x and .y pair is how a browser posts a click on an image input, and that click
        ' raises the repeater's AddRow command.
        Return Post(html, footer & "$hidFootDocode", code, footer & "$txtDoctor", name, footer & "$btnAdd.x", "1", footer & "$btnAdd.y", "1")
    End Function

    ' Posts Update for November 2026, confirmed, after clearing every bill's incentive.
    Private Shared Function Update(ByVal html As String, ByVal ParamArray values As String()) As String
        ' Clearing every incentive first makes Incentives show only what this post set.
        Sql("UPDATE BillDetail SET Incentive_Amt = NULL")
        ' The extra pairs come after the defaults, so callers can override a date or the
        ' confirmation.
        Return Post(html, {"txtFromDate", "01/11/2026", "txtToDate", "30/11/2026", "hidConfirm", "Y", "__EVENTTARGET", "btnUpdate"}.Concat(values).ToArray())
    End Function

    Private Shared Function Incentives() As String
        ' Lists the bills in Bill_No order as "Bill_No=amount", with "-" for a null incentive.
        Return CStr(Sql("SELECT string_agg(Bill_No || '=' || coalesce(Incentive_Amt::text, '-'), ' ' ORDER BY Bill_No) FROM BillDetail"))
    End Function

    <Fact>
    Public Sub OpenShowsTheFieldsAndTheLastUpdationDate()
        ' The run is dated a day ahead, so it is the newest for H1 whatever rows already exist,
        ' and the page must show its To_Date.
        Sql("INSERT INTO IncentiveUpdation VALUES ('H1', '2031-01-01', '2031-01-31', now() + interval '1 day')")
        Try
            Dim html As String = Open()
            For Each part As String In {"id=""txtFromDate""", "id=""txtToDate""", "id=""chkAll""", "id=""chkRad""", "Include Radiology",
                                        "S.No", "Doctor Name", "$txtDoctor""", "$btnAdd""", "id=""btnUpdate""", "id=""btnCancel""", "var HoCode = 'H1'"}
                Assert.Contains(part, html)
            Next
            Assert.Matches("id=""hidUpdationdate"" type=""hidden"" value=""31/01/2031""", html)
        Finally
            ' Deleting by the far-future To_Date removes only the row this test added.
            Sql("DELETE FROM IncentiveUpdation WHERE To_Date = '2031-01-31'")
        End Try
    End Sub

    <Fact>
    Public Sub FindListsThisHospitalsDoctorsHoldingTheText()
        Using client As New WebClient()
            Dim json As String = client.DownloadString(Url.Replace("DoctorIncentiveUpdation.aspx", "DoctorSearch.ashx?Text=kum&HoCode=H1"))
            ' Expects only H1's doctors whose names contain "kum" in any case, sorted by name.
            Assert.Equal("[{""Do_Code"":""D01"",""Doc_Name"":""Dr. Anand Kumar""},{""Do_Code"":""D03"",""Doc_Name"":""Dr. Kumaresan""}]", json)
        End Using
    End Sub

    <Fact>
    Public Sub AddListsTheChosenDoctorOnce()
        ' An empty code with a typed name stands for a name not picked from the list, so no row
        ' may appear.
        Dim html As String = Add(Open(), "", "Dr. Anand Kumar")
        Assert.Contains("alert('Select a doctor from the list')", html)
        Assert.DoesNotContain("hidDocode", html)
        html = Add(html, "D01", "Dr. Anand Kumar")
        Assert.Matches("1\s*</td>\s*<td[^>]*>\s*Dr. Anand Kumar", html)
        html = Add(html, "D01", "Dr. Anand Kumar")
        Assert.Contains("alert('This doctor is already listed')", html)
        ' The second add of D01 is refused, leaving exactly one row that holds that code.
        Assert.Single(Regex.Matches(html, "hidDocode_\d+"" type=""hidden"" value=""D01"""))
    End Sub

    <Fact>
    Public Sub RemoveTakesTheDoctorOffTheTable()
        Dim html As String = Add(Add(Open(), "D01", "Dr. Anand Kumar"), "D02", "Dr. Priya Raman")
        ' Takes the repeater item prefix of the row whose hidden code is D01, so that row's delete
        ' image can be clicked.
        Dim row As String = Regex.Match(html, "name=""([^""]*)\$hidDocode""[^>]*value=""D01""").Groups(1).Value
        html = Post(html, row & "$imgDelete.x", "1", row & "$imgDelete.y", "1")
        Assert.DoesNotContain("Dr. Anand Kumar", html)
        Assert.Matches("1\s*</td>\s*<td[^>]*>\s*Dr. Priya Raman", html)
    End Sub

    <Fact>
    Public Sub IncludeAllDoctorHidesTheTableWhileChecked()
        ' Setting __EVENTTARGET to chkAll raises its CheckedChanged on the server.
        Dim html As String = Post(Open(), "chkAll", "on", "__EVENTTARGET", "chkAll")
        Assert.DoesNotContain("id=""tblDoctor""", html)
        ' Dropping the chkAll field posts the box as unchecked, which shows the table again.
        Assert.Contains("id=""tblDoctor""", Post(html, "chkAll", Nothing, "__EVENTTARGET", "chkAll"))
    End Sub

    <Fact>
    Public Sub UpdateSetsTheListedDoctorsIncentiveWithRadiologyOnlyWhenChecked()
        ' Only D01 is listed and radiology is off, so one bill is updated, the shown date becomes
        ' the run's To_Date of 30/11/2026, and hidConfirm is emptied.
        Dim html As String = Update(Add(Open(), "D01", "Dr. Anand Kumar"))
        Assert.Contains("alert('Incentive updated for 1 bill(s)')", html)
        Assert.Equal("B001=100.00 B002=- B003=- B004=- B005=- B006=-", Incentives())
        Assert.Contains("id=""hidUpdationdate"" type=""hidden"" value=""30/11/2026""", html)
        Assert.Matches("id=""hidConfirm""[^>]*class=""textbox"" (value="""" )?/>", html)
        ' The list still holds D01, and with Include Radiology on its radiology bill B002 counts
        ' too, making two bills.
        Assert.Contains("alert('Incentive updated for 2 bill(s)')", Update(html, "chkRad", "on"))
        Assert.Equal("B001=100.00 B002=200.00 B003=- B004=- B005=- B006=-", Incentives())
    End Sub

    <Fact>
    Public Sub UpdateWithIncludeAllDoctorCoversEveryDoctorOfTheHospital()
        ' Every doctor of the hospital is covered, yet B002 stays unset because Include Radiology
        ' is off.
        Assert.Contains("alert('Incentive updated for 2 bill(s)')", Update(Open(), "chkAll", "on"))
        Assert.Equal("B001=100.00 B002=- B003=200.00 B004=- B005=- B006=-", Incentives())
    End Sub

    <Fact>
    Public Sub CancelGoesBackToTheOpeningState()
        ' Builds a changed state first: a listed doctor, a from date and both boxes checked.
        Dim html As String = Post(Add(Open(), "D01", "Dr. Anand Kumar"), "txtFromDate", "01/11/2026", "chkRad", "on", "chkAll", "on", "__EVENTTARGET", "chkAll")
        html = Post(html, "__EVENTTARGET", "btnCancel")
        Assert.Contains("id=""txtFromDate"" type=""text""", html)
        Assert.DoesNotContain("01/11/2026", html)
        Assert.DoesNotContain("checked", html)
        Assert.Contains("id=""tblDoctor""", html)
        Assert.DoesNotContain("hidDocode", html)
    End Sub

    <Fact>
    Public Sub UpdateChangesNothingOnAFault()
        ' Posts each fault path in turn: reversed dates, an impossible date, no doctor, and no
        ' confirmation.
        Dim listed As String = Add(Open(), "D01", "Dr. Anand Kumar")
        Dim updations As Object = Sql("SELECT count(*) FROM IncentiveUpdation")
        Assert.Contains("alert('From Date must not be after To Date')", Update(listed, "txtFromDate", "01/12/2026"))
        Assert.Contains("alert('Enter the dates as dd/mm/yyyy')", Update(listed, "txtToDate", "31/02/2026"))
        Assert.Contains("alert('Add a doctor or check Include All Doctor')", Update(Open()))
        Assert.DoesNotContain("Incentive updated", Update(listed, "hidConfirm", ""))
        Assert.Equal("B001=- B002=- B003=- B004=- B005=- B006=-", Incentives())
        ' None of these posts may add a log row or set any incentive.
        Assert.Equal(updations, Sql("SELECT count(*) FROM IncentiveUpdation"))
    End Sub
End Class
