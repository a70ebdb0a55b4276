'The started site (start.sh) and its database, as web.config names them.
Public Module Site
    Public Const PageUrl As String = "http://127.0.0.1:8080/EMR/PatientReferenceHistory.aspx"
    Public ReadOnly Root As String = FindSiteRoot()
    Private ReadOnly Config As XDocument = XDocument.Load(IO.Path.Combine(Root, "web.config"))
    Private ReadOnly Client As New HttpClient()

    Private Function FindSiteRoot() As String
        Dim dir As String = AppContext.BaseDirectory
        ' The search climbs from the test binaries until it finds a folder holding src/web.config.
        Do Until IO.File.Exists(IO.Path.Combine(dir, "src", "web.config"))
            ' Trimming the trailing separator makes GetDirectoryName return the parent rather than
            ' the same folder.
            dir = IO.Path.GetDirectoryName(dir.TrimEnd(IO.Path.DirectorySeparatorChar))
        Loop
        Return IO.Path.Combine(dir, "src")
    End Function

    Public ReadOnly Property LogFile As String
        Get
            Dim value As String = Config...<appSettings>.<add>.First(Function(a) a.@key = "LogFile").@value
            ' Leading "~" and "/" are stripped so that an app-relative path such as ~/x.log joins
            ' under Root.
            Return IO.Path.Combine(Root, value.TrimStart("~"c, "/"c))
        End Get
    End Property

    'A key no other test run uses.
    Public Function NewKey() As String
        ' "T" plus 12 hex digits of a new Guid gives a 13-character key.
        Return "T" & Guid.NewGuid().ToString("N").Substring(0, 12)
    End Function

    'Runs SQL with @p0, @p1... taking the values.
    Public Sub Execute(ByVal sql As String, ByVal ParamArray values() As Object)
        ' The first connection string in web.config is used.
        Using con As New NpgsqlConnection(Config...<connectionStrings>.<add>.First().@connectionString)
            con.Open()
            Using cmd As New NpgsqlCommand(sql, con)
                For i As Integer = 0 To values.Length - 1
                    ' Nothing values are sent as DBNull, so they are stored as SQL NULL.
                    cmd.Parameters.AddWithValue("p" & i, If(values(i), DBNull.Value))
                Next
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Public Function GetPage(ByVal query As String) As String
        Return GetText(PageUrl & "?" & query)
    End Function

    Public Function GetText(ByVal url As String) As String
        Using response As HttpResponseMessage = Client.GetAsync(url).Result
            ' A non-success status throws, so a server error page fails the test instead of being
            ' read as HTML.
            response.EnsureSuccessStatusCode()
            Return response.Content.ReadAsStringAsync().Result
        End Using
    End Function
End Module
