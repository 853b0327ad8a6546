Imports System.IO

Public Class PageTests

    <Fact>
    Public Sub SignedInPageShowsHeaderSettingsEmptyListAndTodaysHistory()
        Dim page As PageClient = PageClient.SignIn()
        Assert.Equal(Net.HttpStatusCode.OK, page.Response.StatusCode)
        ' The date is rendered as dd/MM/yyyy followed by a space inside divDate.
        Assert.Matches("id=""divDate""[^>]*>" & Today & " </div>", page.Html)
        Assert.Matches("id=""div_outlet""[^>]*>Main Pharmacy</div>", page.Html)
        Assert.Matches("id=""divHosp""[^>]*>City General Hospital</div>", page.Html)
        Assert.Matches("id=""divUser""[^>]*>Admin User</div>", page.Html)
        Assert.Equal("2", page.Value("hidQtyRound"))
        Assert.Equal("2", page.Value("hidRateRound"))
        Assert.Empty(page.Names("hdnItName"))
        Assert.Equal(Today, page.Value("txtFrmDate"))
        Assert.Contains("<th>S.No</th><th>Date</th>", page.Html)
    End Sub

    <Fact>
    Public Sub PageWithoutSessionSendsToSignIn()
        ' Without SignIn there is no session cookie. The redirect is followed, so the final
        ' request is for the sign-in page.
        Dim page As PageClient = New PageClient().Open(PageClient.PagePath)
        Assert.Equal("/SignIn.aspx", page.Response.RequestMessage.RequestUri.AbsolutePath)
        Assert.DoesNotContain("divUser", page.Html)
    End Sub

    <Fact>
    Public Sub ErrorInSaveIsLoggedAndThePageAnswers()
        Dim log As String = Path.Combine(RepositoryRoot(), "src", "App_Data", "Logs", "error.log")
        ' A log that does not exist yet counts as length 0, so any write afterwards is detected.
        Dim before As Long = If(File.Exists(log), New FileInfo(log).Length, 0)
        Dim page As PageClient = OpenBatches(PageClient.SignIn(), "I002")
        page.Click("btnAddBatchDetails", Row(1, "txtPQty"), "1")
        AddItem(page)
        ' The suffix picks the first RptrAdjBatch rate, in the list's first item. A non-numeric
        ' rate makes the save fail; the page must still answer with its error message, and
        ' error.log must grow.
        page.Click("btSave", "RptrAdjBatch$ctl01$txtRate", "abc")
        Assert.Contains("There is an Error", page.Messages())
        Assert.True(New FileInfo(log).Length > before)
    End Sub

    Public Function RepositoryRoot() As String
        Dim folder As String = AppDomain.CurrentDomain.BaseDirectory
        ' Walks up from the test binaries to the first folder holding src/web.config.
        Do Until File.Exists(Path.Combine(folder, "src", "web.config"))
            folder = Path.GetDirectoryName(folder.TrimEnd(Path.DirectorySeparatorChar))
        Loop
        Return folder
    End Function

End Class
