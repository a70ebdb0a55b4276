'Each test writes its own rows and reads the page as the started site serves it.
Public Class PageTests
    ''' <summary>
    ''' The tests expect the page to carry this script when the history list has no rows.
    ''' </summary>
    Private Const HideHistory As String = "$('#divReferenceHistory').hide();"

    Private Shared Function AddPatient(ByVal name As String, ByVal sex As String) As String
        Dim ptNo As String = NewKey()
        ' The birth date is 34 years and a day before today, so date_part('year', age(...)) gives
        ' 34 and the page is expected to show "34 Y".
        Execute("INSERT INTO patient VALUES (@p0, @p1, '12 Main St', 'Ward 3', 'Kochi', 'Kerala', @p2, @p3)",
                ptNo, name, sex, Date.Today.AddYears(-34).AddDays(-1))
        Return ptNo
    End Function

    Private Shared Function AddDoctor(ByVal name As String) As String
        Dim doCode As String = NewKey()
        Execute("INSERT INTO doctor VALUES (@p0, @p1, 'Cardiology')", doCode, name)
        Return doCode
    End Function

    Private Shared Function AddHospital() As String
        Dim mhCode As String = NewKey()
        Execute("INSERT INTO hospital VALUES (@p0, 'City Hospital', 'MG Road', 'Kochi', 'info@city.test')", mhCode)
        Return mhCode
    End Function

    'A referral to a new doctor at a new hospital.
    Private Shared Function AddReferral(ByVal ptNo As String, ByVal reqDate As Date, Optional ByVal byDoCode As String = Nothing,
                                       Optional ByVal toDoctor As String = "Asha Rao", Optional ByVal remarks As String = "") As String
        Dim slNo As String = NewKey()
        Execute("INSERT INTO visittype VALUES (@p0, 'Out Patient', 'O')", slNo)
        ' @p0 serves as both the referral number and its own visit type code, so the LEFT JOIN on
        ' visittypecode finds the row inserted just above. A Nothing byDoCode is stored as NULL by
        ' Execute.
        Execute("INSERT INTO referral (vreqslno, pt_no, vreqdate, vreqbydocode, vreqtodocode, vrc_reqtomhcode, visittypecode, visitremarks) " &
                "VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p0, @p6)", slNo, ptNo, reqDate, byDoCode, AddDoctor(toDoctor), AddHospital(), remarks)
        Return slNo
    End Function

    'The referral numbers of the rows, in the page's order.
    Private Shared Function ReferralNumbers(ByVal html As String) As String()
        ' The value of each hidden input whose id ends in hdnVrqSlno_ and digits is captured in
        ' document order, which is the order the page lists the referrals.
        Return Regex.Matches(html, "hdnVrqSlno_\d+"" type=""hidden"" value=""([^""]*)""").Select(Function(m) m.Groups(1).Value).ToArray()
    End Function

    <Fact>
    Public Sub HistoryListShowsEachReferralNewestFirst()
        Dim ptNo As String = AddPatient("JOHN SMITH", "F")
        ' The line feed in the remark is expected to show as a line break in the page.
        Dim older As String = AddReferral(ptNo, #12/1/2026#, remarks:="line1" & vbLf & "line2")
        Dim newer As String = AddReferral(ptNo, #12/10/2026#)
        Dim cvSlNo As String = NewKey()
        ' The second value ties this consultation to the older referral, so only that row carries
        ' cvSlNo.
        Execute("INSERT INTO consultation VALUES (@p0, @p1, 'Y', 'IP9', 'IP', 'closed ok', 'Y')", cvSlNo, older)

        Dim html As String = GetPage("PT_NO=" & ptNo & "&MenuName=Reference%20History")

        Assert.Contains(">Reference History</div>", html)
        ' 10 Dec sorts before 1 Dec because the query orders by vreqdate descending.
        Assert.Equal({newer, older}, ReferralNumbers(html))
        ' to_char's DD/MM/YYYY turns 1 Dec 2026 into 01/12/2026.
        Assert.Contains("01/12/2026", html)
        Assert.Contains("Dr.Asha Rao", html)
        Assert.Matches("line1\s*<br />line2", html)
        Assert.Contains("value=""" & cvSlNo & """", html)
    End Sub

    <Fact>
    Public Sub HospitalHeaderShowsNameAddressAndEmail()
        ' A fresh PT_NO matches no patient, so only the hospital header is under test.
        Dim html As String = GetPage("PT_NO=" & NewKey() & "&hsptl_head=Y&Mhcode=" & AddHospital())

        Assert.Contains(">City Hospital</h1>", html)
        Assert.Matches("MG Road,\s*Kochi,\s*Email:info@city.test", html)
    End Sub

    <Fact>
    Public Sub PatientBlockReplacesTheTitle()
        Dim ptNo As String = AddPatient("JOHN SMITH", "F")

        Dim html As String = GetPage("PT_NO=" & ptNo & "&EntryFrom=PR&MenuName=Referrals")

        Assert.Matches(">\s*Referrals</th>", html)
        Assert.Contains("<strong> " & ptNo & " </strong>", html)
        ' The stored "JOHN SMITH" is expected back as "John Smith", and sex "F" as Female below.
        Assert.Contains("<strong>John Smith</strong>", html)
        Assert.Matches("12 Main St\s*Ward 3 <br><br>\s*Kochi\s*Kerala", html)
        Assert.Matches("34 Y\s*/ Female", html)
        Assert.DoesNotContain("id=""divtitle""", html)
    End Sub

    <Theory>
    <InlineData("M", "Male")>
    <InlineData("T", "Transgender")>
    <InlineData("X", "Others")>
    Public Sub GenderCodesAreNamed(ByVal sex As String, ByVal name As String)
        Assert.Contains("/ " & name & "</strong>", GetPage("PT_NO=" & AddPatient("A B", sex) & "&EntryFrom=PR"))
    End Sub

    <Fact>
    Public Sub OneReferralShowsOnlyThatRow()
        Dim ptNo As String = AddPatient("JOHN SMITH", "F")
        Dim first As String = AddReferral(ptNo, #12/1/2026#)
        AddReferral(ptNo, #12/10/2026#)

        ' The query returns both referrals; with EntryFrom=PRC the page is expected to keep only
        ' the row whose number VREQSLNO gives.
        Assert.Equal({first}, ReferralNumbers(GetPage("PT_NO=" & ptNo & "&EntryFrom=PRC&VREQSLNO=" & first)))
    End Sub

    <Fact>
    Public Sub OneReferralWithNoMatchHidesTheHistory()
        Dim ptNo As String = AddPatient("JOHN SMITH", "F")
        AddReferral(ptNo, #12/1/2026#)

        ' A fresh key matches no referral, so the filtered list is empty.
        Dim html As String = GetPage("PT_NO=" & ptNo & "&EntryFrom=PRC&VREQSLNO=" & NewKey())

        Assert.Empty(ReferralNumbers(html))
        Assert.Contains(HideHistory, html)
    End Sub

    <Fact>
    Public Sub DoctorCodeKeepsReferralsMadeByThatDoctor()
        Dim ptNo As String = AddPatient("JOHN SMITH", "F")
        Dim doCode As String = AddDoctor("Ravi Nair")
        Dim byHim As String = AddReferral(ptNo, #12/1/2026#, doCode)
        AddReferral(ptNo, #12/10/2026#, AddDoctor("Mary Paul"))

        ' DOCODE reaches the query's vreqbydocode filter, so the referral made by Mary Paul is
        ' dropped.
        Assert.Equal({byHim}, ReferralNumbers(GetPage("PT_NO=" & ptNo & "&DOCODE=" & doCode)))
    End Sub

    <Fact>
    Public Sub NamesAreHtmlEncoded()
        Dim ptNo As String = AddPatient("<i>x</i>", "F")
        AddReferral(ptNo, #12/1/2026#, toDoctor:="<i>y</i>")

        Dim html As String = GetPage("PT_NO=" & ptNo & "&EntryFrom=PR")

        ' No raw <i> tag may appear anywhere in the page, in any letter case.
        Assert.DoesNotMatch("(?i)<i>", html)
        Assert.Matches("(?i)<strong>&lt;i&gt;x&lt;/i&gt;</strong>", html)
        Assert.Contains("Dr.&lt;i&gt;y&lt;/i&gt;", html)
    End Sub

    <Fact>
    Public Sub NoReferralHidesTheHistoryWithTheJQueryThePageLoads()
        Dim html As String = GetPage("PT_NO=" & AddPatient("JOHN SMITH", "F"))

        Assert.Empty(ReferralNumbers(html))
        Assert.Contains(HideHistory, html)
        Dim jQuery As String = Regex.Match(html, "src=""([^""]*jquery-1\.9\.0\.js)""").Groups(1).Value
        ' The script path is resolved against PageUrl, so a relative src is fetched from the
        ' running site.
        Assert.Contains("jQuery JavaScript Library v1.9", GetText(New Uri(New Uri(PageUrl), jQuery).ToString()))
    End Sub

    <Fact>
    Public Sub CommonScriptDefinesDispAlt()
        Dim html As String = GetPage("PT_NO=" & NewKey())
        Dim script As String = Regex.Match(html, "src=""([^""]*commonScript\.js)""").Groups(1).Value

        Assert.Contains("function dispAlt(msg)", GetText(New Uri(New Uri(PageUrl), script).ToString()))
    End Sub

    <Fact>
    Public Sub ErrorIsLoggedAndThePageStillRenders()
        Dim before As String = If(IO.File.Exists(LogFile), IO.File.ReadAllText(LogFile), "")

        ' The Mhcode is a fresh key with no hospital row, and the test expects that failure to be
        ' logged while the page still renders.
        Dim html As String = GetPage("PT_NO=" & NewKey() & "&hsptl_head=Y&Mhcode=" & NewKey())

        Assert.Contains("</html>", html)
        Dim after As String = IO.File.ReadAllText(LogFile)
        ' The log must only have grown by appending, so the new text is whatever follows the old
        ' content.
        Assert.StartsWith(before, after)
        ' The new entry must begin with the dd/MM/yyyy HH:mm:ss stamp that AddToLogFile writes.
        Assert.Matches("^\d\d/\d\d/\d{4} \d\d:\d\d:\d\d PatientReferenceHistory:\S", after.Substring(before.Length))
    End Sub
End Class
