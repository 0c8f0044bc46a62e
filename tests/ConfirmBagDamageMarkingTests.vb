' Tests over HTTP against the site that start.sh serves, checking PostgreSQL through Npgsql.
Public Class ConfirmBagDamageMarkingTests

    ''' <summary>
    ''' HoCode has to equal web.config's HoCode, because Session_Start copies that setting into the
    ''' session and the data calls match bags by hospital.
    ''' </summary>
    Private Const PageUrl As String = "http://127.0.0.1:8080/BloodBank/ConfirmBagDamageMarking.aspx"
    Private Const ConnectionString As String = "Host=127.0.0.1;Port=5432;Database=bloodbank;Username=bloodbank;Password=bloodbank"
    Private Const HoCode As String = "HO01"

    Private Shared Function Sql(ByVal text As String, ParamArray values() As Object) As Object
        Using con As New Npgsql.NpgsqlConnection(ConnectionString), cmd As New Npgsql.NpgsqlCommand(text, con)
            con.Open()
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("p" & i, values(i))
            Next
            Return cmd.ExecuteScalar()
        End Using
    End Function

    Private Shared Function NewBag(ByVal hospital As String) As String
        ' A T followed by 12 upper-case hex digits from a new GUID, so each test gets its own bag;
        ' the upper case matters to the lower-case save case.
        Dim bagNo As String = "T" & Guid.NewGuid().ToString("N").Substring(0, 12).ToUpper()
        Sql("INSERT INTO blood_bag (bag_no, ho_code, blood_group_name, component, blood_volume, bagged_time, expiry_time) VALUES (@p0, @p1, 'AB-', 'PLATELETS', 350.5, '2026-03-05 14:30', '2026-03-10 09:05')", bagNo, hospital)
        Return bagNo
    End Function

    ''' <summary>
    ''' Joins bag_mark and mark_remarks with a bar and reads nulls as empty, so an unmarked bag
    ''' gives just "|".
    ''' </summary>
    Private Shared Function Mark(ByVal bagNo As String) As String
        Return Sql("SELECT coalesce(bag_mark, '') || '|' || coalesce(mark_remarks, '') FROM blood_bag WHERE bag_no = @p0", bagNo).ToString()
    End Function

    ' Opens the page for a bag, then posts Save back with the given boxes ticked and reason.
    Private Shared Function Save(ByVal bagNo As String, ByVal boxes As String, ByVal remarks As String) As String
        Using client As New WebClient()
            Dim page As String = client.DownloadString(PageUrl & "?BagNo=" & bagNo)
            Dim form As New Specialized.NameValueCollection()
            For Each hidden As Match In Regex.Matches(page, "<input[^>]*type=""hidden""[^>]*>")
                ' Copies every hidden input, including view state, so the page accepts the post as
                ' one of its own postbacks.
                form(Regex.Match(hidden.Value, "name=""([^""]*)""").Groups(1).Value) = Regex.Match(hidden.Value, "value=""([^""]*)""").Groups(1).Value
            Next
            For Each box As String In boxes.Split({","c}, StringSplitOptions.RemoveEmptyEntries)
                ' "on" is what a browser posts for a ticked check box; unticked boxes are left out
                ' of the form.
                form(box) = "on"
            Next
            form("txtRemarks") = remarks
            ' Posting the Save button's name is what makes the page treat the request as a click
            ' on Save.
            form("btnRegistration") = "Save"
            Return Text.Encoding.UTF8.GetString(client.UploadValues(PageUrl & "?BagNo=" & bagNo, form))
        End Using
    End Function

    <Fact>
    Public Sub OpeningABagFillsItsDetails()
        Dim page As String = New WebClient().DownloadString(PageUrl & "?BagNo=" & NewBag(HoCode))
        Assert.Contains("value=""AB-""", page)
        Assert.Contains("value=""PLATELETS""", page)
        ' The stored volume 350.5 is expected to show as 350. The whole tag is matched, which also
        ' fixes the attribute order.
        Assert.Contains("id=""txtBloodVolume"" type=""text"" disabled=""disabled"" placeholder=""Blood Volume"" style=""width: 95%;color:Navy;"" autocomplete=""off"" maxlength=""100"" class=""NewText Mandatory"" value=""350""", page)
        ' Times are expected as day/month/year on a 12-hour clock, so 14:30 shows as 02:30 PM.
        Assert.Contains("value=""05/03/2026 02:30 PM""", page)
        Assert.Contains("value=""10/03/2026 09:05 AM""", page)
    End Sub

    ''' <summary>
    ''' Only one mark is stored, taking the first ticked box in the order Damaged, Unuseful,
    ''' Expired; Unuseful with Expired, for example, stores U.
    ''' </summary>
    <Theory>
    <InlineData("chkExpired", "E")>
    <InlineData("chkUnuseful,chkExpired", "U")>
    <InlineData("ChkDamaged,chkUnuseful,chkExpired", "D")>
    Public Sub SavingStoresTheFirstTickedMarkAndTheReason(ByVal boxes As String, ByVal expected As String)
        Dim bagNo As String = NewBag(HoCode)
        ' The bag number is sent in lower case, yet the bag stored in upper case still has to be
        ' marked.
        Assert.Contains("ShowSuccess();", Save(bagNo.ToLower(), boxes, "Seal broken"))
        Assert.Equal(expected & "|Seal broken", Mark(bagNo))
    End Sub

    <Theory>
    <InlineData("", "Seal broken", "Bag Status Cannot Be Blank")>
    <InlineData("ChkDamaged", "  ", "Reason Cannot Be Blank")>
    Public Sub SavingWithoutAStatusOrReasonWarnsAndStoresNothing(ByVal boxes As String, ByVal remarks As String, ByVal warning As String)
        Dim bagNo As String = NewBag(HoCode)
        Dim page As String = Save(bagNo, boxes, remarks)
        Assert.Contains("ShowError('Warning','" & warning & "');", page)
        Assert.DoesNotContain("ShowSuccess();", page)
        ' "|" means both columns are still null, so nothing was written.
        Assert.Equal("|", Mark(bagNo))
    End Sub

    <Theory>
    <InlineData(True)>
    <InlineData(False)>
    Public Sub SavingABagOfAnotherHospitalOrNoBagFails(ByVal otherHospital As Boolean)
        ' NOSUCHBAG has no row, so Mark would get Nothing back; it is checked only for the other
        ' hospital's bag.
        Dim bagNo As String = If(otherHospital, NewBag("HO99"), "NOSUCHBAG")
        Assert.Contains("Sorry, Unable to save", Save(bagNo, "chkExpired", "Seal broken"))
        If otherHospital Then Assert.Equal("|", Mark(bagNo))
    End Sub

    ' What the request adds to the site's error log.
    Private Shared Function LoggedBy(ByVal url As String, ByRef page As String) As String
        ' The log lies under src/App_Data, four folders above the test output folder. The length
        ' before the request marks where that request's text begins.
        Dim logFile As String = IO.Path.GetFullPath(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../src/App_Data/ErrorLog.txt"))
        Dim before As Long = If(IO.File.Exists(logFile), New IO.FileInfo(logFile).Length, 0)
        page = New WebClient().DownloadString(url)
        Return IO.File.ReadAllText(logFile).Substring(CInt(before))
    End Function

    <Fact>
    Public Sub OpeningWithoutABagNumberRendersEmptyAndLogsTheError()
        Dim page As String = Nothing
        Assert.Contains("Method : InitializeData", LoggedBy(PageUrl, page))
        ' Without a BagNo, the detail boxes render with no value attribute.
        Assert.Contains("name=""txtBloodGroup"" id=""txtBloodGroup"" type=""text"" disabled=""disabled"" placeholder=""Blood Group"" style=""width: 90%;color:Navy;"" autocomplete=""off"" maxlength=""100"" class=""NewText Mandatory"" />", page)
    End Sub

    <Fact>
    Public Sub AScriptErrorReportIsLogged()
        Dim page As String = Nothing
        Dim entry As String = LoggedBy("http://127.0.0.1:8080/ErrorLogFile/SaveErrorLogFile.aspx?PageName=ConfirmBagDamageMarking.aspx&ErrorLine=42&ErrorMessage=ShowSuccess%20is%20not%20defined&Type=JS", page)
        ' GenFunction writes the page, type and message separated by " | ", with the script line
        ' number folded into the message.
        Assert.Contains("ConfirmBagDamageMarking.aspx | JS | Line : 42 , Message : ShowSuccess is not defined", entry)
    End Sub

End Class
