' Runs against the page served by "bash run.sh test", on stock rows that each test puts into two stores and takes out again.
Public Class ExpiryItemTests
    Implements IDisposable

    Private Const PageAddress As String = "http://127.0.0.1:8080/PharmacyStore/ExpiryItem.aspx"
    ''' <summary>
    ''' Climbs from the test build directory to the site's web.config, so the tests use the same
    ''' database and store code as the page.
    ''' </summary>
    Private Shared ReadOnly webConfig As XDocument = XDocument.Load(IO.Path.Combine(AppContext.BaseDirectory, "../../../../src/web.config"))
    Private Shared ReadOnly connectionString As String = webConfig.Descendants("add").First(Function(setting) setting.@name = "PharmacyStore").@connectionString
    Private Shared ReadOnly currentStore As String = webConfig.Descendants("add").First(Function(setting) setting.@key = "StoreCode").@value

    Public Sub New()
        ' The current store row may already exist, and because its code is not XT-prefixed,
        ' Dispose leaves it in place.
        Me.Execute("INSERT INTO MCC VALUES (@store, 'Current Store') ON CONFLICT DO NOTHING")
        ' XT1 expired 5 days ago in the current store. XT2 expires in 10 days in both stores, and
        ' the other store's row has no shelf. XT3 expires in 60 days, outside the 30-day window
        ' used by the tests.
        Me.Execute("INSERT INTO MCC VALUES ('XTSTORE', 'Other Store');" &
            "INSERT INTO PSC VALUES ('XTSHELF', 'Test Shelf');" &
            "INSERT INTO MFC VALUES ('XTITEMA', 'Expiry Test Item A'), ('XTITEMB', 'Expiry Test Item B');" &
            "INSERT INTO IT VALUES (@store, 'XTSHELF', 'XTITEMA', 'Tab', 'XT1', CURRENT_DATE - 5, 10, 'CASH', 2.50)," &
            " (@store, 'XTSHELF', 'XTITEMA', 'Tab', 'XT2', CURRENT_DATE + 10, 4, 'CASH', 3)," &
            " ('XTSTORE', NULL, 'XTITEMA', 'Tab', 'XT2', CURRENT_DATE + 10, 6, 'CASH', 3)," &
            " ('XTSTORE', 'XTSHELF', 'XTITEMB', 'Syr', 'XT3', CURRENT_DATE + 60, 1, 'CREDIT', 80)")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Stock rows are deleted before the item, shelf and store rows they refer to, and the XT
        ' prefix confines the deletes to fixture data.
        Me.Execute("DELETE FROM IT WHERE ITC_MFCCODE LIKE 'XT%'; DELETE FROM MFC WHERE MFC_CODE LIKE 'XT%';" &
            "DELETE FROM PSC WHERE PSC_CODE LIKE 'XT%'; DELETE FROM MCC WHERE MCC_CODE LIKE 'XT%'")
    End Sub

    Private Sub Execute(ByVal sql As String)
        Using connection As New NpgsqlConnection(connectionString)
            connection.Open()
            Dim command As New NpgsqlCommand(sql, connection)
            ' Bound on every statement and ignored by those that do not use @store.
            command.Parameters.AddWithValue("store", currentStore)
            command.ExecuteNonQuery()
        End Using
    End Sub

    ' Posts Show with the days and type given and returns the page that comes back.
    Private Function Show(ByVal days As String, ByVal type As String) As String
        Dim client As New HttpClient()
        ' Fetches the page first because the post has to carry its view state.
        Dim page As String = client.GetStringAsync(PageAddress).Result
        ' Naming btnShow as the event target makes the server raise its ServerClick handler.
        Dim form As New Dictionary(Of String, String) From {
            {"__EVENTTARGET", "ctl00$DoctorContentPlaceHolder$btnShow"},
            {"__EVENTARGUMENT", ""},
            {"__VIEWSTATE", Regex.Match(page, "id=""__VIEWSTATE"" value=""([^""]*)""").Groups(1).Value},
            {"ctl00$DoctorContentPlaceHolder$txtdays", days},
            {"ctl00$DoctorContentPlaceHolder$ddltype", type}}
        Return client.PostAsync(PageAddress, New FormUrlEncodedContent(form)).Result.Content.ReadAsStringAsync().Result
    End Function

    ' The test items' rows in the list, each as its shown cells joined by "|", sorted.
    Private Shared Function TestRows(ByVal page As String) As List(Of String)
        Dim rows As New List(Of String)
        ' Each row's cells are stripped of inner tags and trimmed, and only rows naming a test
        ' item are kept.
        For Each row As Match In Regex.Matches(page, "<tr>(.*?)</tr>", RegexOptions.Singleline)
            Dim cells = Regex.Matches(row.Groups(1).Value, "<td[^>]*>(.*?)</td>", RegexOptions.Singleline).
                Select(Function(cell) Regex.Replace(cell.Groups(1).Value, "<[^>]*>", "").Trim()).ToList()
            If row.Value.Contains("Expiry Test Item") Then
                ' Picks the shown cells in the order the assertions use: store, form, item, batch,
                ' expiry, quantity, purchase type, rate, amount and shelf.
                rows.Add(String.Join("|", {3, 5, 7, 9, 11, 13, 14, 15, 16, 17}.Select(Function(index) cells(index))))
            End If
        Next
        ' Sorting makes the comparison independent of the order of rows that share an expiry date.
        rows.Sort(StringComparer.Ordinal)
        Return rows
    End Function

    Private Shared Function Expiry(ByVal days As Integer) As String
        ' Matches the page's DD/MM/YYYY expiry format.
        Return Date.Today.AddDays(days).ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)
    End Function

    <Fact>
    Public Sub PageOpensWithTitleDaysTypeAndShow()
        Dim page As String = New HttpClient().GetStringAsync(PageAddress).Result
        Assert.Contains("Expired Items - As on", page)
        Assert.Contains(Date.Today.ToString("dd MMM yyyy", CultureInfo.InvariantCulture), page)
        Assert.Contains("id=""ctl00_DoctorContentPlaceHolder_txtdays"" type=""text""", page)
        Assert.Contains("<option value=""A"">All Stores</option>", page)
        Assert.Contains("<option value=""C"">Combined</option>", page)
        Assert.Contains("<option value=""R"">Current Store</option>", page)
        Assert.Contains("value=""Show [Alt+H]""", page)
        ' Show posts back in full, since UpdatePanel2 starts hidden.
        Assert.Contains("['ctl00$DoctorContentPlaceHolder$btnShow']", page)
    End Sub

    <Fact>
    Public Sub AllStoresListsEachStoresRowsUpToTheDays()
        ' XT3 is past the 30 days and drops out, the other store's XT2 has a blank shelf, and
        ' XT1's amount is 10 × 2.50 = 25.00.
        Assert.Equal({"Current Store|Tab|Expiry Test Item A|XT1|" & Expiry(-5) & "|10.00|CASH|2.50|25.00|Test Shelf",
            "Current Store|Tab|Expiry Test Item A|XT2|" & Expiry(10) & "|4.00|CASH|3.00|12.00|Test Shelf",
            "Other Store|Tab|Expiry Test Item A|XT2|" & Expiry(10) & "|6.00|CASH|3.00|18.00|"},
            TestRows(Me.Show("30", "A")))
    End Sub

    <Fact>
    Public Sub CurrentStoreListsOnlyTheStoreOfThisInstallation()
        Dim page As String = Me.Show("30", "R")
        Dim rows As List(Of String) = TestRows(page)
        ' Only XT1 and XT2 from the current store remain, both on the test shelf.
        Assert.Equal(2, rows.Count)
        Assert.All(rows, Sub(row) Assert.Contains("Test Shelf", row))
        Assert.DoesNotContain("Other Store", page)
    End Sub

    <Fact>
    Public Sub CombinedAddsUpQuantityAndAmountPerBatchWithNoStore()
        ' XT2 merges 4 + 6 = 10 units at 3.00 into 30.00, even though only one of its rows has a
        ' shelf.
        Assert.Equal({"|Tab|Expiry Test Item A|XT1|" & Expiry(-5) & "|10.00|CASH|2.50|25.00|",
            "|Tab|Expiry Test Item A|XT2|" & Expiry(10) & "|10.00|CASH|3.00|30.00|"},
            TestRows(Me.Show("30", "C")))
    End Sub

    <Fact>
    Public Sub DaysThatAreNotAWholeNumberOrMatchNothingListNoRows()
        Dim page As String = Me.Show("", "A")
        Assert.Contains("Enter the number of days as a whole number.", page)
        ' The results header is absent because the panel stays hidden after invalid days.
        Assert.DoesNotContain("HeaderTable_Price", page)
        Assert.Contains("Enter the number of days as a whole number.", Me.Show("2.5", "A"))
        ' A cutoff about 270 years back lies before every fixture row.
        page = Me.Show("-100000", "A")
        Assert.Contains("No items found.", page)
        Assert.Empty(TestRows(page))
    End Sub
End Class
